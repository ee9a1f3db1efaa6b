' Stand-in for the ERP library ObredexCommon: data helpers, captions from the titles table, region lists and delivery types.
Namespace ObredexCommon.Obredex

    ''' <summary>Conversion helpers; the module only creates one.</summary>
    Public Class Convert
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Data

    Public Class DataFill
        ''' <summary>The rows of the command; a closed connection is opened and closed again by Fill.</summary>
        Public Shared Function Datatable(cmd As SqlCommand) As System.Data.DataTable
            Dim dt As New System.Data.DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Data.Eta

    ''' <summary>Captions (special codes, descriptions) of a module, one TBASLIK row per module and kind.</summary>
    Public Class Titles
        Public Enum Type
            Code = 1
            Description = 2
            Other = 3
            StokKart = 4
            StokAciklama = 5
            ModulAciklama = 6
            Okuma = 7
            EtaUrunEk = 8
        End Enum

        Public Class IResult
            Public Property Saha1 As String = ""
            Public Property Saha2 As String = ""
            Public Property Saha3 As String = ""
            Public Property Saha4 As String = ""
            Public Property Saha5 As String = ""
        End Class

        Private ReadOnly Komut As SqlCommand
        Private ReadOnly Modul As Integer

        Public Sub New(komut As SqlCommand, modul As Enums.Moduller)
            Me.Komut = komut
            Me.Modul = modul
        End Sub

        ''' <summary>The five captions of the kind; empty texts when the module has no row for it.</summary>
        Public Function Islem(tip As Type) As IResult
            Dim dt = Tablo(Komut.Connection.ConnectionString, "SELECT TOP 1 BASSAHA1, BASSAHA2, BASSAHA3, BASSAHA4, BASSAHA5 FROM TBASLIK WHERE BASMODUL=@Modul AND BASTIP=@Tip",
                           "@Modul", Modul, "@Tip", CInt(tip))
            Dim r As New IResult
            If dt.Rows.Count > 0 Then
                Dim s = dt.Rows(0)
                r.Saha1 = s(0).ToString : r.Saha2 = s(1).ToString : r.Saha3 = s(2).ToString : r.Saha4 = s(3).ToString : r.Saha5 = s(4).ToString
            End If
            Return r
        End Function
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Data.Eta.Repository

    ''' <summary>
    ''' Country, province and district lists (TULKE, TIL, TILCE in the master database) for combo
    ''' boxes. It reads on a connection of its own, so a reader open on the caller's is no matter.
    ''' </summary>
    Public Class BolgeDoldur
        Private ReadOnly Baglanti As String
        Private ReadOnly Onek As String
        Private ReadOnly Ulke As String
        Private ReadOnly Il As String

        ''' <summary>ulke and il, when not empty, are put into the combos that UlkeCombo and IlCombo fill.</summary>
        Public Sub New(baglan As SqlConnection, masterName As String, ulke As String, il As String)
            Baglanti = baglan.ConnectionString
            Onek = If(String.IsNullOrEmpty(masterName), "", masterName & "..")
            Me.Ulke = ulke
            Me.Il = il
        End Sub

        Public Sub UlkeCombo(combo As DevExpress.XtraEditors.ComboBoxEdit)
            Doldur(combo, "SELECT ULKEADI FROM " & Onek & "TULKE ORDER BY ULKEADI", Ulke)
        End Sub

        Public Sub IlCombo(ulke As String, combo As DevExpress.XtraEditors.ComboBoxEdit)
            Doldur(combo, "SELECT ILADI FROM " & Onek & "TIL WHERE ILULKE=@Ust ORDER BY ILADI", Il, ulke)
        End Sub

        Public Sub IlceCombo(il As String, combo As DevExpress.XtraEditors.ComboBoxEdit)
            Doldur(combo, "SELECT ILCEADI FROM " & Onek & "TILCE WHERE ILCEIL=@Ust ORDER BY ILCEADI", "", il)
        End Sub

        Private Sub Doldur(combo As DevExpress.XtraEditors.ComboBoxEdit, sql As String, secili As String, Optional ust As String = Nothing)
            Dim dt = Tablo(Baglanti, sql, "@Ust", If(ust, ""))
            combo.Properties.Items.Clear()
            For Each r As DataRow In dt.Rows
                combo.Properties.Items.Add(r(0).ToString)
            Next
            If Not String.IsNullOrEmpty(secili) AndAlso combo.Text = "" Then combo.Text = secili
        End Sub
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Data.TTech.Repository

    ''' <summary>Loads the delivery types (TTANTESLIMAT) into a look-up: value TESLIMID, text TESLIMATACIKLAMA.</summary>
    Public Class TeslimatTip
        Public Sub New(komut As SqlCommand, edit As DevExpress.XtraEditors.LookUpEdit)
            edit.Properties.DataSource = Liste(komut)
            edit.Properties.ValueMember = "TESLIMID"
            edit.Properties.DisplayMember = "TESLIMATACIKLAMA"
        End Sub

        Friend Shared Function Liste(komut As SqlCommand) As DataTable
            Return Tablo(komut.Connection.ConnectionString, "SELECT TESLIMID, TESLIMATACIKLAMA FROM TTANTESLIMAT ORDER BY TESLIMID")
        End Function
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Data.PrileZo.Repository

    ''' <summary>The delivery types as a grid column editor: the column's TESLIMID shows its description.</summary>
    Public Class TeslimatTipGrid
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit

        Public Sub New(komut As SqlCommand)
            DataSource = TTech.Repository.TeslimatTip.Liste(komut)
            ValueMember = "TESLIMID"
            DisplayMember = "TESLIMATACIKLAMA"
        End Sub
    End Class
End Namespace
