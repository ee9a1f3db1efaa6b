' Sets up the form: the constructor resets it with Yeni, fills the payment-method lookup and the
' other lookups, then applies quantity and price digit formats to grid columns. On load, the
' country combo is filled, grid layouts are tied to per-user save and restore, and the activity
' grid is loaded for the current record id and date. OdemeGetir, AktiviteGetir and the region
' loader share one SqlConnection, Baglan; each loader here closes and reopens it before querying.
' A flag lets code change the type selection in a way that other code can recognise.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab
Imports System.ComponentModel.Design
Imports DevExpress.Data.Extensions
Imports DevExpress.Utils
Imports DevExpress.Utils.About
Imports DevExpress.Utils.Gesture
Imports DevExpress.XtraEditors.Third_Party_Support.Accessibility
Imports DevExpress.XtraEditors.Repository
Imports System.Text

Imports ObredexCommon
Imports ObredexCariForms
Imports ObredexOrderForms

Imports ObredexResources.Enums
Imports ObredexResources.Class

Partial Public Class FrmTeklif
    Inherits DevExpress.XtraEditors.XtraForm

    Private Bekle As Boolean = False
    Private YanBekle As Boolean = False
    Dim Con As New Obredex.Convert
    ''' <summary>
    ''' True only while TeklifTipiniSessizAyarla is setting the index, so a check on it can tell a
    ''' programmatic change from a user one.
    ''' </summary>
    Private TeklifTipiDegisiyor As Boolean = False
    ''' <summary>
    ''' Built from Command's connection string, so the lookups run on their own connection rather
    ''' than on Command's. The same object is handed to bolge below.
    ''' </summary>
    Private ReadOnly Baglan As New SqlClient.SqlConnection(Command.Connection.ConnectionString)
    Private ReadOnly bolge As New Obredex.Data.Eta.Repository.BolgeDoldur(Baglan, MasterName, "", "")
    Private ReadOnly komut As New SqlClient.SqlCommand
    Private ReadOnly Msg As New Obredex.Editors.Messages(ApplicationName)
    Private ReadOnly Yetki As New Obredex.Yetki.Controls(KulInfo.KULYETKIKOD, Command)
    Public Sub New()
        InitializeComponent()
        ' Yeni runs before any lookup data source is set, and it must set txtId and txtTar before
        ' AktiviteGetir runs on load.
        Yeni()
        ' The instance is not kept; only the work its constructor does on txtteslimatsekli
        ' matters.
        Dim teslim As New Obredex.Data.TTech.Repository.TeslimatTip(Command, txtteslimatsekli)
        OdemeGetir()
        GetirGaranti()
        GetirGecerlilikSure()
        BaslikGetir()

        'grid birim
        Obredex.Editors.HaneBoy.Column(GridColumn28, HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        ' The three quantity columns share the Miktar digit setting and get no editor button.
        Obredex.Editors.HaneBoy.Column(GridColumn29, HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn30, HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)

        ' grid fiyat


        Obredex.Editors.HaneBoy.Column(GridColumn12, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        ' The price columns use the Fiyat digit setting instead.
        Obredex.Editors.HaneBoy.Column(GridColumn13, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn14, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn15, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn16, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)


        Obredex.Editors.HaneBoy.Column(GridColumn20, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn21, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn22, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn23, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn24, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)

        Obredex.Editors.HaneBoy.Column(GridColumn4, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn5, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn6, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn7, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(GridColumn8, HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)


    End Sub
#Region "ODEME"
    Public Sub OdemeGetir()
        Try

            ' Closing first keeps Open from throwing InvalidOperationException when an earlier
            ' loader left the connection open; it stays open after this method returns.
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' SirketName is concatenated in as the database prefix. NOLOCK reads without shared
            ' locks, so uncommitted rows can appear.
            cmd.CommandText = "SELECT * FROM " & SirketName & "..TTANODEME WITH(NOLOCK) ORDER BY ODEMEID"
            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            Dim datatable As New DataTable
            sda.Fill(datatable)
            txtOdemeSekli.Properties.DataSource = datatable
            ' Value and display are both the description text, so the editor's value is the text
            ' and not ODEMEID.
            txtOdemeSekli.Properties.ValueMember = "ODEMEACIKLAMA"
            txtOdemeSekli.Properties.DisplayMember = "ODEMEACIKLAMA"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmTeklif_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            bolge.UlkeCombo(txtUlke)

            ' Layouts are stored under LayoutPath for user KulKod, keyed by the form name.
            Dim SaveRestore As New Obredex.Editors.SaveRestore(LayoutPath, KulKod)
            SaveRestore.EventObject(GridView1, Me.Name)
            SaveRestore.EventObject(GridView2, Me.Name)
            SaveRestore.EventObject(GridView3, Me.Name)
            SaveRestore.EventObject(SplitContainerControl1, Me.Name)
            SaveRestore.EventObject(GridView4, Me.Name)
            GridView1.ClearColumnsFilter()
            Dim Grid1 As New Obredex.Views.Grid(GridView1)
            Grid1.VeriListeAyar(50)
            Dim Grid2 As New Obredex.Views.Grid(GridView2)
            Dim Grid3 As New Obredex.Views.Grid(GridView3)
            Dim Grid4 As New Obredex.Views.Grid(GridView4)
            Grid1.Indicator(50)
            Grid2.Indicator(50)
            Grid3.Indicator(50)
            Grid2.VeriListeAyar(50)
            Grid3.VeriListeAyar(50)
            ' GridView4 is set up with ListeAyar and gets no Indicator call, unlike the other
            ' three views.
            Grid4.ListeAyar(50, True)
            ' Hiding the column and removing it from the customization form keeps the user from
            ' showing it again.
            GridColumn27.Visible = False
            GridColumn27.OptionsColumn.ShowInCustomizationForm = False

            ' Called last, after layout restore, so the activity grid fills once its view is
            ' configured.
            AktiviteGetir()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Public Sub AktiviteGetir()
        Try
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If
            Baglan.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' Users come from the master database; secKullanici maps KULKOD to the displayed
            ' KULADI.
            cmd.CommandText = "select KULKOD,KULADI FROM " & MasterName & "..TKULDETAY ORDER BY KULADI"
            secKullanici.DataSource = Obredex.Data.DataFill.Datatable(cmd)
            secKullanici.ValueMember = "KULKOD"
            secKullanici.DisplayMember = "KULADI"

            ' Activities are joined to their TEKAKTILG rows on ref number and row number; LIKE '%'
            ' drops rows whose TEKAKTILGSATKOD is null. An empty txtId gives 0, while a
            ' non-numeric id makes CInt throw. The range runs from txtTar to Donem followed by
            ' 1231, and CDate throws on an empty or unparseable date. Any of these errors goes to
            ' Msg.Hata.
            cmd.CommandText = "select DISTINCT * FROM " & SirketName & "..TEKAKT 
INNER JOIN (select TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO from " & SirketName & "..TEKAKTILG WHERE  TEKAKTILGSATKOD LIKE '%')SS
ON SS.TEKAKTILGREFNO=TEKAKTREFNO AND SS.TEKAKTILGSIRANO=TEKAKTSIRANO WHERE  TEKAKTMODUL=" & Modul.Teklif & " AND TEKAKTREFNO=" & If(txtId.Text.Trim = "", 0, CInt(txtId.Text.Trim)) & "  
AND cast(TEKAKTGUNCELLEMETAR as DATE) BETWEEN '" & CDate(txtTar.Text.Trim).ToString("yyyyMMdd") & "' AND '" & Donem & "1231'"
            Dim DtAktivite As New DataTable
            Dim AdpAktivite As New SqlClient.SqlDataAdapter(cmd)
            AdpAktivite.Fill(DtAktivite)
            GridControl4.DataSource = DtAktivite


        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
#End Region
    Private Sub TeklifTipiniSessizAyarla(Index As Integer)
        TeklifTipiDegisiyor = True
        Try
            ' The Finally clears the flag even if setting the index throws, so it cannot stay
            ' True.
            txtTeklifTipi.SelectedIndex = Index
        Finally
            TeklifTipiDegisiyor = False
        End Try
    End Sub
End Class
