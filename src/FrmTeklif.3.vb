Imports DevExpress.Data
Imports DevExpress.Export.Xl
Imports DevExpress.ImportExport.Xl
Imports System.Data.SqlClient
Imports ObredexCommon.Islemler
Imports ObredexStokForms
Imports ObredexForms
Imports ObredexCariForms
Imports ObredexCrmForms
Imports ObredexOrderForms
Imports ObredexCommon.Modul

Partial Public Class FrmTeklif
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts a copy of the current quote. Customer, address, contact, ids and document number are
    ''' cleared. Lines, currency, payment, delivery time, warranty, subject and notes stay as they
    ''' are.
    ''' </summary>
    Public Sub FarkliKaydet()
        Try
            txtTar.EditValue = Now
            txtEvrNo.Text = ""
            txtteslimatsekli.EditValue = -1
            txtMusteriTip.SelectedItem = "Kayıtlı"
            txtCarKod.Text = ""
            txtCarUnvan.Text = ""
            txtCarYetkili.Text = ""
            txtEposta.Text = ""
            txtId.Text = ""
            txtSipNo.Text = ""
            txtSatKod.Text = ObredexCommon.Islemler.KulKod
            txtAdr1.Text = ""
            txtAdr2.Text = ""
            txtAdr3.Text = ""
            txtUlke.Text = ""
            txtIl.Text = ""
            txtIlce.Text = ""
            txtTel.Text = ""
            txtTel2.Text = ""
            txtTel3.Text = ""
            txtOzkod1.Text = ""
            txtOzkod2.Text = ""
            txtOzkod3.Text = ""
            TeklifTipiniSessizAyarla(0)
            pngLogo.Image = My.Resources.Resources.ResimYok
            txtTar.Focus()
            ' False means nothing to confirm, so the New button won't ask before discarding.
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every field for a new quote and rebuilds all three grids.
    ''' </summary>
    Public Sub Yeni()
        Try
            txtTar.EditValue = Now
            txtEvrNo.Text = ""
            txtOdemeSekli.EditValue = -1
            txtteslimatsekli.EditValue = -1
            txtTeslimatSure.Text = ""
            txtGarantiSure.Text = ""
            txtMusteriTip.SelectedItem = "Kayıtlı"
            txtCarKod.Text = ""
            txtCarUnvan.Text = ""
            txtCarYetkili.Text = ""
            txtEposta.Text = ""
            txtId.Text = ""
            txtAciklama.Text = ""
            txtKonu.Text = ""
            checkRevizyon.Checked = False
            txtGecerlilikSure.Text = ""
            txtSatKod.Text = ObredexCommon.Islemler.KulKod
            txtAdr1.Text = ""
            txtSipNo.Text = ""
            txtAdr2.Text = ""
            txtAdr3.Text = ""
            txtUlke.Text = ""
            txtIl.Text = ""
            txtIlce.Text = ""
            txtTel.Text = ""
            txtTel2.Text = ""
            txtTel3.Text = ""
            txtOzkod1.Text = ""
            txtOzkod2.Text = ""
            txtOzkod3.Text = ""
            TeklifTipiniSessizAyarla(0)
            txtDovKod.Text = ""
            txtNot.Text = ""
            txtDovKur.EditValue = 0D
            pngLogo.Image = My.Resources.Resources.ResimYok
            GridControl1.DataSource = liste()
            ' The option and consumable grids get copies of the line table so their columns match
            ' what OpsSarfListe fills.
            GridControl2.DataSource = TryCast(GridControl1.DataSource, DataTable).Copy
            GridControl3.DataSource = TryCast(GridControl1.DataSource, DataTable).Copy
            ' 0 To 20 is inclusive, so 21 blank lines are added.
            For i As Integer = 0 To 20
                GridView1.AddNewRow()
            Next
            GridView1.FocusedRowHandle = 0
            ' -1 leaves the option and consumable grids with no focused row.
            GridView2.FocusedRowHandle = -1
            GridView3.FocusedRowHandle = -1
            txtTar.Focus()
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            ' Confirmation is only asked when Bekle marks pending changes. Anything but OK keeps
            ' the current quote.
            If Bekle Then
                If Msg.Sor(Msg.AskNew, True) = DialogResult.OK Then
                Else
                    Exit Sub
                End If
            End If
            Yeni()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secStkKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secStkKod.ButtonClick
        Try
            Dim ListeyeGetir As Integer = 0
            Dim OzelKolon As String = ""
            Dim OzelAlan1 As Decimal = 0
            Dim OzelAlan2 As Decimal = 0

            Dim Frm As FrmListStk
            Frm = New FrmListStk(True)

            ' Only the first picked item is used. Its code goes into the focused line of
            ' GridView1.
            If Frm.ShowDialog = DialogResult.OK Then
                GridView1.SetFocusedRowCellValue("TEKHARSTKKOD", Frm.Result(0).StkKod)
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the option and consumable rows whose parent product code is StkKod. Type 1 rows go to
    ''' GridControl2 and type 2 rows to GridControl3. Fill adds to the rows already there, so both
    ''' tables must exist (Yeni creates them) and are never cleared here.
    ''' </summary>
    Public Sub OpsSarfListe(StkKod As String, FiyTip As Integer)

        Try
            ' Any open state is closed first so Open always starts from a closed connection. The
            ' connection is left open afterwards.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim komut As New SqlCommand
            komut.Connection = Baglan
            ' One @StkKod parameter serves both passes of the loop. A Nothing code is sent as "",
            ' which matches no parent code.
            komut.Parameters.AddWithValue("@StkKod", If(StkKod, ""))

            ' Each row gets quantity 1. A missing price or discount becomes 0. TEKHARTUTAR is
            ' price × (1 − discount/100), so a price of 200 with a 15 discount gives 170.
            For i As Integer = 1 To 2
                komut.CommandText = "SELECT *,1 AS TEKHARMIKTAR,ISNULL((SELECT TOP 1 STKFIYTUTAR FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0) AS TEKHARFIYAT,
ISNULL((SELECT TOP 1 STKFIYISKYUZ1 FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0) AS TEKHARISKYUZ1,
ISNULL((SELECT TOP 1 STKFIYTUTAR FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0)*(1-((ISNULL((SELECT TOP 1 STKFIYISKYUZ1 FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0))/100)) AS TEKHARTUTAR
FROM (
select STKOPSSTKKOD TEKHARSTKKOD,STKOPSSTKCINS TEKHARSTKCINS,STKOPSMAMKOD TEKHARSTKMAMKOD,STKOPSTIP,ISNULL((select TOP 1 STKOTOCIKFIY from STKKART WHERE STKKOD=STKOPSSTKKOD),'') AS STKOTOCIKFIY  from TSTKOPSTAN WITH(NOLOCK))SS
WHERE STKOPSTIP='" & i & "' and TEKHARSTKMAMKOD=@StkKod"

                Dim da As New SqlDataAdapter(komut)

                If i = 1 Then
                    da.Fill(TryCast(Me.GridControl2.DataSource, DataTable))
                ElseIf i = 2 Then
                    da.Fill(TryCast(Me.GridControl3.DataSource, DataTable))
                End If
            Next

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick

        Try
            Me.Close()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick

        Try
            Dim frm As New FrmExport(GridView1, Me.Text)
            frm.ShowDialog()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when STKKOD matches a stock card. Otherwise it shows an error with the
    ''' code and returns False. The caller's command must already have an open connection.
    ''' </summary>
    Public Function Sart(komut As SqlCommand, StkKod As String) As Boolean
        Try
            Sart = False
            komut.CommandText =
                    vbCrLf & "SELECT TOP 1  * FROM STKKART WITH(NOLOCK) WHERE STKKOD = @SartStkKod"
            ' Removing the parameter first means a reused command never carries @SartStkKod twice.
            If komut.Parameters.Contains("@SartStkKod") Then komut.Parameters.RemoveAt("@SartStkKod")
            komut.Parameters.AddWithValue("@SartStkKod", If(StkKod, ""))
            Dim dr As SqlDataReader = komut.ExecuteReader
            ' The parameter is dropped right after execution so the caller's command comes back
            ' with its own parameters only.
            komut.Parameters.RemoveAt("@SartStkKod")
            ' The reader is closed on both branches so the connection can run the next command.
            If dr.Read Then
                dr.Close()
                Sart = True
            Else
                dr.Close()
                Msg.Hata("Seçmiş Olduğunuz Ürün Mevcut Değil..." & vbCrLf & StkKod)
                Sart = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
