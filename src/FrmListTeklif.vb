' Shows the records of TMACTEKFIS in the upper grid and, whenever a row gains focus, loads that
' record's TMACTEKHAR lines into the lower grid. Load sets up grid layouts and column captions,
' binds the salesperson lookup, and then fills the upper grid through FisGetir. Both queries share
' the SqlCommand Komut and the connection Baglan, opening and closing them around each fill.
' Opening a row by double-click, Enter or the edit button either returns its TEKFISID through
' Result in dialog mode or opens FrmTeklif on it. Row colours depend on the SQL-computed DURUM
' column and on the age of TEKFISTAR.
Imports ObredexCrmForms
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexForms
Public Class FrmListTeklif
    ''' <summary>
    ''' Set only by the constructor; when true, Load hides Bar1 and opening a row reports its id
    ''' through Result instead of opening the editor.
    ''' </summary>
    Private FormDialog As Boolean = False
    ''' <summary>
    ''' Shared by FisGetir and the focused-row loader; each one resets Connection and CommandText
    ''' before use, and only the line query adds a parameter.
    ''' </summary>
    Dim Komut As New SqlClient.SqlCommand
    ''' <summary>
    ''' Holds the upper grid's rows; SqlDataAdapter.Fill appends, so refresh clears the rows before
    ''' refilling. The line loader declares its own local Dt instead.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Filled only in dialog mode, one entry per opened row; this form never clears it.
    ''' </summary>
    Public Result As New List(Of IResult)

    Public Class IResult
        Public Property Id As Integer
    End Class

    Public Baglan As New SqlClient.SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    Public Msg As New Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Private Yetki As New Obredex.Yetki.Controls(ObredexCommon.Islemler.KulInfo.KULYETKIKOD, ObredexCommon.Islemler.Command)



    ''' <summary>
    ''' The flag is stored before Load runs, which reads it; the repository editor changes how
    ''' GridColumn5 displays its values.
    ''' </summary>
    Sub New(ByVal formDialog_ As Boolean)
        FormDialog = formDialog_
        InitializeComponent()
        Dim repoTeslimatTipi As New Obredex.Data.PrileZo.Repository.TeslimatTipGrid(ObredexCommon.Islemler.Command)
        GridColumn5.ColumnEdit = repoTeslimatTipi
    End Sub

    Sub PlasiyerGetir()
        Try
            secPlasiyer.DataSource = ObredexCommon.Islemler.DtPlasiyerler
            secPlasiyer.ValueMember = "SATPLSKOD"
            secPlasiyer.DisplayMember = "SATPLSUNVAN"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Sub FisGetir()
        Try
            ' SqlConnection.Open throws if the connection is already open, so any open state is
            ' closed first.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Komut.Connection = Baglan
            ' A TEKFISTIPI of 1 gives one label and any other value, NULL included, gives the
            ' other. DURUM is the TEKAKTDURUMU of the newest TEKAKT row by TEKAKTTAR for this
            ' record with module 1003, or 'Bekliyor' when there is none. Rows come newest
            ' TEKFISTAR first.
            Komut.CommandText = "SELECT CASE WHEN TEKFISTIPI=1 THEN 'Yurt Dışı' else 'Yurt İçi' end TEKFISTIPI2,CAST(TEKFISREVFLAG AS BIT) AS TEKFISREVFLAG2,
ISNULL((SELECT TOP 1 TEKAKTDURUMU FROM TEKAKT WHERE TEKAKTREFNO=TEKFISID AND TEKAKTMODUL='" & 1003 & "' ORDER BY TEKAKTTAR DESC),'Bekliyor') AS DURUM,* FROM TMACTEKFIS ORDER BY TEKFISTAR DESC"

            Dim adp As New SqlClient.SqlDataAdapter(Komut)
            ' Appends to the shared Dt, so a caller must clear it first; on the first call from
            ' Load it is still empty.
            adp.Fill(Dt)
            GridControl1.DataSource = Dt
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmListTeklif_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If FormDialog Then
                Bar1.Visible = False
            Else
                Bar1.Visible = True
            End If

            ' Saves and restores the layout of both grids per user, keyed by the form name.
            Dim sesst As New Obredex.Editors.SaveRestore(ObredexCommon.Islemler.LayoutPath, ObredexCommon.Islemler.KulKod)
            sesst.EventObject(GridObmelioListFisTeklif, Me.Name)
            sesst.EventObject(GridObmelioListHarTeklif, Me.Name)

            Dim Grid As New Obredex.Views.Grid(GridObmelioListFisTeklif)
            Grid.ListeAyar(50, True)

            Dim GridHar As New Obredex.Views.Grid(GridObmelioListHarTeklif)
            GridHar.ListeAyar(50, True)

            GridObmelioListFisTeklif.OptionsView.EnableAppearanceEvenRow = False
            GridObmelioListFisTeklif.OptionsView.EnableAppearanceOddRow = False

            ' Captions and the lookup are set up before FisGetir binds any rows.
            FisBaslikGetir()
            KalemBaslikGetir()
            PlasiyerGetir()
            FisGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            ' Without this clear, FisGetir would append a second copy of every row.
            Dt.Rows.Clear()
            FisGetir()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim lst As New FrmTeklif
            lst.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            ' The edit button reuses the double-click path, so it follows the same dialog-mode
            ' rule.
            GridControl1_DoubleClick(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            Dim port As New FrmExport(GridObmelioListFisTeklif, Me.Text)
            port.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' Negative handles are not data rows, so nothing opens when no record row is focused.
            If GridObmelioListFisTeklif.FocusedRowHandle >= 0 Then
                Dim TeklifId As Integer = CDec(GridObmelioListFisTeklif.GetFocusedRowCellValue("TEKFISID").ToString.Trim)

                If FormDialog Then
                    ' Setting DialogResult closes a form shown modally, and the caller then reads
                    ' Result.
                    Me.Result.Add(New IResult With {.Id = TeklifId})
                    Me.DialogResult = DialogResult.OK
                Else
                    Dim lst As New FrmTeklif
                    lst.Eski(TeklifId)
                    lst.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridObmelioListFisTeklif.RowStyle
        Try
            If e.RowHandle >= 0 Then
                Dim Durum As String = GridObmelioListFisTeklif.GetRowCellValue(e.RowHandle, "DURUM").ToString
                ' The two final statuses get the success or danger fill. Any other status turns
                ' yellow only when TEKFISTAR is more than 7 days old: 10 days gives 10 > 7 and
                ' yellow, while exactly 7 days stays uncoloured.
                If Durum = "Kazanıldı" Or Durum = "Kaybedildi" Then

                    If Durum = "Kazanıldı" Then
                        e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                    ElseIf Durum = "Kaybedildi" Then
                        e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                    End If
                Else
                    ' The string is converted to a DateTime implicitly, so it is parsed using the
                    ' current culture.
                    Dim FarkGun As Integer = TarihFarki(GridObmelioListFisTeklif.GetRowCellValue(e.RowHandle, "TEKFISTAR").ToString, Now)
                    If FarkGun > 7 Then
                        e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.IconColors.Yellow
                    End If
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the whole days from Dt1 to Dt2, truncated, for example 7 days 23 hours gives 7. The
    ''' result is negative when Dt1 is the later date.
    ''' </summary>
    Public Function TarihFarki(Dt1 As DateTime, Dt2 As DateTime) As Integer
        Try
            Return (Dt2 - Dt1).Days
        Catch ex As Exception
            Throw
        End Try

    End Function

    Private Sub BarButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnaktivite.ItemClick
        Try
            ' An empty TEKFISID becomes 0. Module 1003 matches the value used in the DURUM
            ' subquery.
            Dim teklifId As Integer = If(GridObmelioListFisTeklif.GetFocusedRowCellValue("TEKFISID").ToString = "", 0, CInt(GridObmelioListFisTeklif.GetFocusedRowCellValue("TEKFISID").ToString))
            Dim lst As New FrmAktivite(teklifId, "", 1003)
            lst.Yeni_teklifduz_activite()
            lst.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Sub KalemBaslikGetir()
        Try
            ' StokKart titles label the five STKOZKOD columns, and StokAciklama titles label the
            ' five STKACIK columns.
            Dim titles As New Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, Obredex.Enums.Moduller.PrileZo)
            Dim stok = titles.Islem(Obredex.Data.Eta.Titles.Type.StokKart)
            colSTKOZKOD1.Caption = stok.Saha1
            colSTKOZKOD2.Caption = stok.Saha2
            colSTKOZKOD3.Caption = stok.Saha3
            colSTKOZKOD4.Caption = stok.Saha4
            colSTKOZKOD5.Caption = stok.Saha5


            stok = titles.Islem(Obredex.Data.Eta.Titles.Type.StokAciklama)
            colSTKACIK1.Caption = stok.Saha1
            colSTKACIK2.Caption = stok.Saha2
            colSTKACIK3.Caption = stok.Saha3
            colSTKACIK4.Caption = stok.Saha4
            colSTKACIK5.Caption = stok.Saha5
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_FocusedRowObjectChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridObmelioListFisTeklif.FocusedRowObjectChanged
        Try
            If GridObmelioListFisTeklif.FocusedRowHandle >= 0 Then
                Dim HandleId As Integer = CInt(GridObmelioListFisTeklif.GetFocusedRowCellValue("TEKFISID").ToString.Trim)
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Komut.Connection = Baglan
                ' TEKHARSTKTIP 0 and 1 get their own labels and every other value falls to the
                ' third. The LEFT JOIN keeps lines that have no STKKART match, and their stock
                ' columns come back NULL. NOLOCK reads without taking shared locks.
                Komut.CommandText = "SELECT 
    TMACTEKHAR.*,STKKART.STKACIK1,STKACIK2,STKACIK3,STKACIK4,STKACIK5,STKOZKOD1,STKOZKOD2,STKOZKOD3,STKOZKOD4,STKOZKOD5,
    CASE 
        WHEN TEKHARSTKTIP = 0 THEN 'Mamül'
        WHEN TEKHARSTKTIP = 1 THEN 'Opsiyon'
        ELSE 'Sarf'
    END AS URUNTIP
FROM TMACTEKHAR WITH (NOLOCK)
LEFT JOIN STKKART WITH (NOLOCK) 
    ON STKKART.STKKOD = TMACTEKHAR.TEKHARSTKKOD  WHERE TEKHARTEKFISID=@TeklifId"
                ' Komut is shared, so earlier parameters are cleared before @TeklifId is added;
                ' the id is sent as a string.
                Komut.Parameters.Clear()
                Komut.Parameters.AddWithValue("@TeklifId", HandleId.ToString)
                Dim adp As New SqlClient.SqlDataAdapter(Komut)
                ' A new table on each focus change replaces the lower grid's source, so nothing
                ' has to be cleared.
                Dim Dt As New DataTable
                adp.Fill(Dt)
                GridControl2.DataSource = Dt
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            End If
            ' Runs even when no record row is focused, expanding whatever the lower grid currently
            ' holds.
            GridObmelioListHarTeklif.ExpandAllGroups()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridObmelioListFisTeklif.KeyDown
        Try
            ' Enter behaves exactly like a double-click on the focused row.
            If e.KeyCode = Keys.Enter Then
                GridControl1_DoubleClick(sender, e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTurkishTeklif_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTurkishTeklif.ItemClick, btnEnglishTeklif.ItemClick
        Try
            If GridObmelioListFisTeklif.FocusedRowHandle >= 0 Then
                Dim teklifId As Integer = CInt(GridObmelioListFisTeklif.GetFocusedRowCellValue("TEKFISID").ToString.Trim)
                ' One handler serves both buttons; the clicked item's Name tells TeklifYazdir
                ' which button was used.
                Islemler.TeklifYazdir(teklifId, e.Item.Name)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Sub FisBaslikGetir()
        Try
            Dim titles As New Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, Obredex.Enums.Moduller.TTeklif)
            Dim sip = titles.Islem(Obredex.Data.Eta.Titles.Type.ModulAciklama)
            colTEKFISOZKOD1.Caption = sip.Saha1
            colTEKFISOZKOD2.Caption = sip.Saha2
            colTEKFISOZKOD3.Caption = sip.Saha3
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridObmelioListFisTeklif.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "TEKFISREVTAR" Then
                ' A null value or a year of 1900 shows as blank, and any other date keeps e.Value
                ' as its text. Exceptions are swallowed, which leaves the default text.
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub butonYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles butonYazdir.ItemClick
        Try
            If GridObmelioListFisTeklif.FocusedRowHandle >= 0 Then
                Dim ClsKod As Integer = CInt(GridObmelioListFisTeklif.GetFocusedRowCellValue("TEKFISID").ToString.Trim)
                ' If the print permission check returns false, the design list never opens.
                If Yetki.ObredexTeklif(Obredex.Yetki.ObredexTeklif.BasimYetki, True) Then

                Else
                    Exit Sub
                End If

                Dim Lst As New FrmListDizaynTip(Obredex.Enums.Design.Moduller.TTeklif, ClsKod, "", "0")
                Lst.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
