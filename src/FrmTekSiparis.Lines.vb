' Loads an offer's header and its line items into an editable order form, then keeps each line's
' amount and the totals of the selected lines up to date. The constructor fills the grid from the
' lines joined to their header, then reuses the same command to copy header fields into the
' editors. Cell edits go through GridView2_CellValueChanged into YanTopla, which writes a new
' TEKHARTUTAR. YanBekle is raised around that write, so the CellValueChanged it triggers skips
' YanTopla and only re-runs Toplam. Selection changes also call Toplam, which sums selected rows
' only.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Data.TTech.Repository
Imports ObredexCommon.Obredex.Enums

Partial Public Class FrmTekSiparis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Offer number and customer type copied from the loaded header; they stay empty if no header
    ''' row is found.
    ''' </summary>
    Public TeklifNo As String = ""
    Public CarTip As String = ""
    ''' <summary>
    ''' Cleared at the end of a successful constructor run; not read anywhere in this file.
    ''' </summary>
    Dim Bekle As Boolean = False
    Dim Baglan As New SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    Public Sub New(_Id As Int32)
        InitializeComponent()
        Try
            ' The constructor argument is the value bound to @Id in both queries below.
            Id = _Id
            Dim repoTeslimatTipi As New TeslimatTip(ObredexCommon.Islemler.Command, txtteslimatsekli)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlCommand
            komut.Connection = Baglan
            ' Each line row also carries every header column, so Toplam can read the rate and
            ' currency code per row. URUNTIP turns the stock type into a label: 0 and 1 get their
            ' own names and any other value falls to the last one.
            komut.CommandText = "SELECT *,CASE " & vbCrLf & _
            "WHEN TEKHARSTKTIP=0 THEN 'Mamül'" & vbCrLf & _
            "WHEN TEKHARSTKTIP = 1 THEN 'Opsiyon'" & vbCrLf & _
            "ELSE 'Sarf'" & vbCrLf & _
            "END URUNTIP FROM TMACTEKHAR WITH(NOLOCK),TMACTEKFIS WITH(NOLOCK) WHERE TEKHARTEKFISID=@Id" & vbCrLf & _
            "AND TEKHARTEKFISID=TEKFISID" & vbCrLf & _
            "ORDER BY TEKHARSTKTIP,TEKHARSIRANO"
            komut.Parameters.AddWithValue("@Id", CStr(Id))
            Dim da As New SqlDataAdapter(komut)
            Dim dtr As New DataTable
            da.Fill(dtr)

            ' Both date columns are added after the fill, so they start empty on every row.
            dtr.Columns.Add("TEKHARVADETAR", GetType(Date))
            dtr.Columns.Add("TEKHARTERMINTAR", GetType(Date))
            GridControl2.DataSource = dtr
            ' The parameters stay on the command, so @Id still applies to this header query.
            komut.CommandText = "SELECT top 1 * FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID=@Id"
            Dim dtrFis As SqlDataReader
            dtrFis = komut.ExecuteReader

            If dtrFis.Read = True Then
                ' A null date makes its conversion throw. The error is shown and the fields after
                ' it stay unset. A missing delivery type or rate reads as 0.
                txttar.EditValue = CDate(dtrFis("TEKFISTAR").ToString)
                txtgecerliliksure.Text = dtrFis("TEKFISGECERLILIKSURE").ToString
                txtevrno.Text = dtrFis("TEKFISEVRNO").ToString
                ' An empty string here covers a DBNull value, because its ToString is empty. The
                ' same check guards the rate below.
                txtteslimatsekli.EditValue = If(dtrFis("TEKFISTESLIMATSEKLI").ToString = "", 0, CInt(dtrFis("TEKFISTESLIMATSEKLI").ToString))
                txtMusteriTip.SelectedItem = dtrFis("TEKFISCARTIP").ToString
                txtCarKod.Text = dtrFis("TEKFISCARKOD").ToString
                txtCarUnvan.Text = dtrFis("TEKFISCARUNVAN").ToString
                txtcaryetkili.Text = dtrFis("TEKFISYETKILI").ToString
                txtEposta.Text = dtrFis("TEKFISEPOSTA").ToString
                txtId.Text = dtrFis("TEKFISID").ToString
                txtAciklama.Text = dtrFis("TEKFISACIKLAMA").ToString
                txtSatKod.Text = dtrFis("TEKFISSATKOD").ToString
                txtAdr1.Text = dtrFis("TEKFISCARADR1").ToString
                txtAdr2.Text = dtrFis("TEKFISCARADR2").ToString
                txtAdr3.Text = dtrFis("TEKFISCARADR3").ToString
                txtUlke.Text = dtrFis("TEKFISCARULKE").ToString
                txtIl.Text = dtrFis("TEKFISCARIL").ToString
                txtIlce.Text = dtrFis("TEKFISCARILCE").ToString
                txtTel.Text = dtrFis("TEKFISCARTEL").ToString
                txtTel2.Text = dtrFis("TEKFISCARTEL2").ToString
                txtTel3.Text = dtrFis("TEKFISCARTEL3").ToString
                txtOzkod1.Text = dtrFis("TEKFISOZKOD1").ToString.Trim
                txtOzkod2.Text = dtrFis("TEKFISOZKOD2").ToString.Trim
                txtOzkod3.Text = dtrFis("TEKFISOZKOD3").ToString.Trim
                txtDovKur.EditValue = If(dtrFis("TEKFISDOVKUR").ToString = "", 0, CDec(dtrFis("TEKFISDOVKUR").ToString))
                txtDovKod.Text = dtrFis("TEKFISDOVKOD").ToString
                ' These trimmed values replace the untrimmed ones set a few lines above.
                txtCarKod.Text = dtrFis("TEKFISCARKOD").ToString.Trim
                txtCarUnvan.Text = dtrFis("TEKFISCARUNVAN").ToString.Trim
                TeklifNo = dtrFis("TEKFISEVRNO").ToString.Trim
                CarTip = dtrFis("TEKFISCARTIP").ToString
                dtrFis.Close()
            Else
                dtrFis.Close()
            End If
            Bekle = False
        Catch ex As Exception
            ' On failure the connection is closed before the error is shown.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub FrmTekSiparis_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' BaslikGetir shows its own errors. Anything else thrown during load is swallowed.
        Try
            BaslikGetir()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only selected rows count. For a row with a rate and a code, for example rate 30, price 10,
    ''' quantity 5 and discount 20: the row discount is 10*20/100*5 = 10 and the amount is 40.
    ''' GenTop gains 1200, IndTop gains 300, DovMalTop gains 50 and DovIndTop gains 10.
    ''' </summary>
    Public Sub Toplam()
        Try
            Dim GenTop As Decimal = 0
            Dim IndTop As Decimal = 0
            Dim DovIndTop As Decimal = 0
            Dim DovMalTop As Decimal = 0
            For I As Int32 = 0 To GridView2.DataRowCount - 1
                If GridView2.IsRowSelected(I) = True Then
                    Dim dr As DataRow = GridView2.GetDataRow(I)
                    ' An empty string check treats DBNull as 0. The cell object is then converted
                    ' to Decimal.
                    Dim DovKur As Decimal = If(dr("TEKFISDOVKUR").ToString = "", 0, dr("TEKFISDOVKUR"))
                    Dim DovKod As String = dr("TEKFISDOVKOD").ToString.Trim
                    Dim DovTutar As Decimal = If(dr("TEKHARTUTAR").ToString = "", 0, dr("TEKHARTUTAR"))
                    Dim DovFiyat As Decimal = If(dr("TEKHARFIYAT").ToString = "", 0, dr("TEKHARFIYAT"))
                    Dim DovMiktar As Decimal = If(dr("TEKHARMIKTAR").ToString = "", 0, dr("TEKHARMIKTAR"))
                    Dim DovIsk1 As Decimal = If(dr("TEKHARISKYUZ1").ToString = "", 0, dr("TEKHARISKYUZ1"))
                    Dim DovMIndTop As Decimal = DovFiyat * DovIsk1 / 100 * DovMiktar
                    ' A row counts as foreign currency only when it has both a non-zero rate and a
                    ' non-empty code. Otherwise its amounts are added as they are and the currency
                    ' totals do not change.
                    If DovKur <> 0 And DovKod <> "" Then
                        DovMalTop += DovFiyat * DovMiktar
                        DovIndTop += DovMIndTop
                        GenTop += DovTutar * DovKur
                        IndTop += DovMIndTop * DovKur
                    Else
                        DovMalTop += 0
                        DovIndTop += 0
                        GenTop += DovTutar
                        IndTop += DovMIndTop
                    End If
                End If
            Next
            txtGenTop.EditValue = GenTop
            txtIndTop.EditValue = IndTop
            txtMalTop.EditValue = GenTop + IndTop
            ' Net currency total is gross currency less the currency discount, 50 - 10 = 40 in the
            ' example above.
            txtGenDovTop.EditValue = DovMalTop - DovIndTop
            txtDovIndTop.EditValue = DovIndTop
            txtDovMalTop.EditValue = DovMalTop
        Catch ex As Exception
        End Try
    End Sub
    Private Sub secDovKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secDovKod.ButtonClick
        Try
            Dim liste As New ObredexForms.FrmListDovizKod
            If liste.ShowDialog = DialogResult.OK Then
                ' Only the first returned selection is used. Writing the cell raises
                ' CellValueChanged, which recalculates the totals.
                GridView2.SetFocusedRowCellValue("TEKFISDOVKOD", liste.Result(0).DovKod)
            End If
            liste.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView2_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView2.SelectionChanged
        Try
            Toplam()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' True only while YanTopla writes TEKHARTUTAR, so that write does not recompute the same row
    ''' again.
    ''' </summary>
    Dim YanBekle As Boolean = False
    Private Sub GridView2_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GridView2.CellValueChanged
        Try
            If YanBekle = False Then
                YanTopla(sender, e)
            End If
            ' Runs for every edited column, including those YanTopla ignores.
            Toplam()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub BaslikGetir()
        Try

            Dim tit As New ObredexCommon.Obredex.Data.Eta.Titles(ObredexCommon.Islemler.Command, Moduller.ObreDex)
            Dim tit_sonuc As ObredexCommon.Obredex.Data.Eta.Titles.IResult
            ' The three captions Saha1 to Saha3 label the special-code editors whose values the
            ' constructor loads.
            tit_sonuc = tit.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.EtaUrunEk)
            lblOzkod1.Text = tit_sonuc.Saha1
            lblOzkod2.Text = tit_sonuc.Saha2
            lblOzkod3.Text = tit_sonuc.Saha3

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Recomputes a line's amount when its price, quantity or discount percent changes. Price 10,
    ''' quantity 5 and discount 20 give a gross of 50, a discount of 10 and an amount of 40. Edits
    ''' to other columns change nothing here.
    ''' </summary>
    Public Sub YanTopla(sender As Object, e As CellValueChangedEventArgs)
        Try
            Dim View As GridView = TryCast(sender, GridView)
            ' Negative row handles are skipped, so only data rows are recalculated.
            If e.RowHandle >= 0 Then

                Dim fiyat As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARFIYAT").ToString = "", 0, View.GetRowCellValue(e.RowHandle, "TEKHARFIYAT"))
                Dim miktar As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR").ToString = "", 0, View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR"))
                Dim isk1 As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARISKYUZ1").ToString = "", 0, View.GetRowCellValue(e.RowHandle, "TEKHARISKYUZ1"))
                ' TEKHARESISKYUZ1 is the discount cap that applies when Islemler.YetkiTeklif is
                ' False.
                Dim esisk1 As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARESISKYUZ1").ToString = "",
                0, View.GetRowCellValue(e.RowHandle, "TEKHARESISKYUZ1"))
                Dim iskonto As Decimal = 0
                Dim tutar As Decimal = 0
                Select Case e.Column.FieldName
                    Case "TEKHARFIYAT"
                        ' The edited value replaces the one read from the row. An empty value
                        ' counts as 0.
                        fiyat = If(e.Value.ToString = "", 0, e.Value.ToString)
                        Dim FT As Decimal = fiyat * miktar
                        iskonto = (FT * isk1) / 100
                        tutar = FT - iskonto
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARTUTAR", tutar)
                        YanBekle = False
                    Case "TEKHARMIKTAR"
                        miktar = If(e.Value.ToString = "", 0, e.Value.ToString)
                        Dim FT As Decimal = fiyat * miktar
                        iskonto = (FT * isk1) / 100
                        tutar = FT - iskonto
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARTUTAR", tutar)
                        YanBekle = False
                    Case "TEKHARISKYUZ1"
                        isk1 = If(e.Value.ToString = "", 0, e.Value.ToString)
                        ' For example, entering 25 when the cap is 15 stores 15. That write raises
                        ' CellValueChanged again with YanBekle False, and the second pass leaves
                        ' 15 in place because it is not above the cap.
                        If Islemler.YetkiTeklif = False And isk1 > esisk1 Then
                            isk1 = esisk1
                            ' This writes to the focused row, which is assumed to be the row being
                            ' edited.
                            View.SetFocusedRowCellValue("TEKHARISKYUZ1", isk1)
                        End If
                        Dim FT As Decimal = fiyat * miktar
                        iskonto = (FT * isk1) / 100
                        tutar = FT - iskonto
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARTUTAR", tutar)
                        YanBekle = False
                End Select


            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
