' Resets the quote form for a new or copied entry, loads the second and third line grids for a
' chosen product, and writes the whole quote to the database in one transaction. Yeni clears every
' header field and binds all three grids to copies of the table from liste, while FarkliKaydet
' clears only the record and customer fields, so the terms and lines stay and can be saved as a
' new quote. OpsSarfListe fills the second and third grids from TSTKOPSTAN with prices from
' STKFIYAT. Kaydet reads the three grids back, checks each stock code through Sart on its own
' command and transaction, then inserts or updates the header and rewrites the lines.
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
    ''' Clears only the fields that tie the form to a saved quote and a customer, and sets the
    ''' salesperson code back to the current user. Payment terms, subject, notes, currency and every
    ''' grid line are kept as they are.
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
            ' With txtId empty, the next Kaydet takes its insert path and creates a new TMACTEKFIS
            ' row instead of overwriting the loaded one.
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
            ' With Bekle False, the btnYeni handler resets the form without asking for
            ' confirmation.
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Full reset: unlike FarkliKaydet, this also clears the terms, subject, revision flag, notes
    ''' and currency, sets the rate to 0 and rebuilds all three grids.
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
            ' GridControl2 and GridControl3 get separate copies of the first grid's table. The
            ' three grids share one column layout but not rows, which lets Kaydet read the same
            ' column names from each.
            GridControl1.DataSource = liste()
            GridControl2.DataSource = TryCast(GridControl1.DataSource, DataTable).Copy
            GridControl3.DataSource = TryCast(GridControl1.DataSource, DataTable).Copy
            ' Runs 0 to 20, so 21 blank rows are added. Blank rows do no harm on save, because
            ' Kaydet skips rows whose TEKHARSTKKOD is empty.
            For i As Integer = 0 To 20
                GridView1.AddNewRow()
            Next
            GridView1.FocusedRowHandle = 0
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
            If Bekle Then
                ' Any answer other than OK leaves the form untouched.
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
            Dim Frm As FrmListStk
            Frm = New FrmListStk(True)

            If Frm.ShowDialog = DialogResult.OK Then
                ' Only the first entry of the picker's result is used, and it goes into the
                ' focused row of GridView1.
                GridView1.SetFocusedRowCellValue("TEKHARSTKKOD", Frm.Result(0).StkKod)
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same query twice, for STKOPSTIP 1 and then 2, over the TSTKOPSTAN rows whose
    ''' STKOPSMAMKOD equals StkKod. Each row gets quantity 1, plus the price and first discount from
    ''' the first STKFIYAT row with price number FiyTip (0 if there is none). TEKHARTUTAR is
    ''' price*(1-discount/100). Type 1 rows go to GridControl2 and type 2 rows to GridControl3.
    ''' </summary>
    Public Sub OpsSarfListe(StkKod As String, FiyTip As Integer)

        Try
            ' Whatever state an earlier call left the shared connection in, the method starts on a
            ' freshly opened one.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim komut As New SqlCommand
            komut.Connection = Baglan
            ' The @StkKod parameter is added once and reused in both passes; only CommandText
            ' changes between them.
            komut.Parameters.AddWithValue("@StkKod", If(StkKod, ""))

            For i As Integer = 1 To 2
                komut.CommandText = "SELECT *,1 AS TEKHARMIKTAR,ISNULL((SELECT TOP 1 STKFIYTUTAR FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0) AS TEKHARFIYAT,
ISNULL((SELECT TOP 1 STKFIYISKYUZ1 FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0) AS TEKHARISKYUZ1,
ISNULL((SELECT TOP 1 STKFIYTUTAR FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0)*(1-((ISNULL((SELECT TOP 1 STKFIYISKYUZ1 FROM STKFIYAT WHERE STKFIYSTKKOD=TEKHARSTKKOD AND STKFIYNO='" & FiyTip & "'),0))/100)) AS TEKHARTUTAR
FROM (
select STKOPSSTKKOD TEKHARSTKKOD,STKOPSSTKCINS TEKHARSTKCINS,STKOPSMAMKOD TEKHARSTKMAMKOD,STKOPSTIP,ISNULL((select TOP 1 STKOTOCIKFIY from STKKART WHERE STKKOD=STKOPSSTKKOD),'') AS STKOTOCIKFIY  from TSTKOPSTAN WITH(NOLOCK))SS
WHERE STKOPSTIP='" & i & "' and TEKHARSTKMAMKOD=@StkKod"

                Dim da As New SqlDataAdapter(komut)

                ' Fill adds rows to the tables already bound to the grids; nothing here empties
                ' them first, so rows from an earlier call stay in place.
                If i = 1 Then
                    da.Fill(TryCast(Me.GridControl2.DataSource, DataTable))
                ElseIf i = 2 Then
                    da.Fill(TryCast(Me.GridControl3.DataSource, DataTable))
                End If
            Next

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller carries on.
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
            ' Only GridView1 is passed to the export form.
            Dim frm As New FrmExport(GridView1, Me.Text)
            frm.ShowDialog()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the header into TMACTEKFIS and the lines of the three grids into TMACTEKHAR
    ''' (TEKHARSTKTIP 0, 1 and 2, numbered in grid order; lines without a stock code are skipped).
    ''' An empty txtId inserts a new quote and takes its TEKFISID; otherwise the header is updated
    ''' and its lines replaced. Every stock code passes Sart first, or nothing is written.
    ''' </summary>
    Public Sub Kaydet()
        ' The header and every line are written through this one transaction, so a failed line
        ' insert also undoes the header change.
        If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Baglan.Open()
        Dim tr As SqlTransaction = Baglan.BeginTransaction
        Try
            Dim komut As New SqlCommand("", Baglan, tr)
            ' The rows of each grid that hold a stock code, in the order the grid shows them.
            Dim Gridler = {GridView1, GridView2, GridView3}.Select(Function(v) Enumerable.Range(0, v.DataRowCount).Select(Function(i) v.GetDataRow(i)).Where(Function(r) r("TEKHARSTKKOD").ToString.Trim <> "").ToList).ToList
            ' Every code is checked before anything is written. On the first unknown code the
            ' method rolls back and returns without an exception, so txtId and Bekle keep their
            ' values; Finally still closes the connection.
            For Each Satirlar In Gridler
                For Each dr As DataRow In Satirlar
                    If Not Sart(komut, dr("TEKHARSTKKOD").ToString.Trim) Then
                        tr.Rollback() : Exit Sub
                    End If
                Next
            Next
            ' These parameters go on the same command that Sart has just used and that later runs
            ' the line inserts. Sart removes its own parameter, so the names do not clash.
            With komut.Parameters
                .AddWithValue("@TAR", CDate(txtTar.EditValue))
                .AddWithValue("@EVRNO", txtEvrNo.Text)
                .AddWithValue("@ODEMESEKLI", txtOdemeSekli.Text)
                ' An empty delivery method is saved as -1, the same value Yeni puts in the field.
                .AddWithValue("@TESLIMATSEKLI", CInt(If(txtteslimatsekli.EditValue, -1)))
                .AddWithValue("@TESLIMATSURE", txtTeslimatSure.Text)
                .AddWithValue("@GARANTISURE", txtGarantiSure.Text)
                .AddWithValue("@CARTIP", If(txtMusteriTip.SelectedItem, "").ToString)
                .AddWithValue("@CARKOD", txtCarKod.Text)
                .AddWithValue("@CARUNVAN", txtCarUnvan.Text)
                .AddWithValue("@YETKILI", txtCarYetkili.Text)
                .AddWithValue("@EPOSTA", txtEposta.Text)
                .AddWithValue("@ACIKLAMA", txtAciklama.Text)
                .AddWithValue("@SATKOD", txtSatKod.Text)
                .AddWithValue("@KONU", txtKonu.Text)
                .AddWithValue("@ADR1", txtAdr1.Text)
                .AddWithValue("@ADR2", txtAdr2.Text)
                .AddWithValue("@ADR3", txtAdr3.Text)
                .AddWithValue("@ULKE", txtUlke.Text)
                .AddWithValue("@IL", txtIl.Text)
                .AddWithValue("@ILCE", txtIlce.Text)
                .AddWithValue("@TEL", txtTel.Text)
                .AddWithValue("@TEL2", txtTel2.Text)
                .AddWithValue("@TEL3", txtTel3.Text)
                .AddWithValue("@OZKOD1", txtOzkod1.Text)
                .AddWithValue("@OZKOD2", txtOzkod2.Text)
                .AddWithValue("@OZKOD3", txtOzkod3.Text)
                .AddWithValue("@TIPI", txtTeklifTipi.SelectedIndex)
                .AddWithValue("@DOVKUR", CDec(If(txtDovKur.EditValue, 0)))
                .AddWithValue("@DOVKOD", txtDovKod.Text)
                .AddWithValue("@GECERLILIKSURE", txtGecerlilikSure.Text)
                ' A blank order number is stored as 0. Any other text must parse as an integer, or
                ' CInt throws and the Catch rolls the transaction back.
                .AddWithValue("@SIPREFNO", If(txtSipNo.Text.Trim = "", 0, CInt(txtSipNo.Text)))
                .AddWithValue("@NOT", txtNot.Text)
                .AddWithValue("@REVFLAG", If(checkRevizyon.Checked, 1, 0))
                ' When the revision date is not a date, 1/1/1900 is stored in its place.
                .AddWithValue("@REVTAR", If(IsDate(txtrevizyontar.EditValue), CDate(txtrevizyontar.EditValue), #1/1/1900#))
                .AddWithValue("@KULKOD", KulKod)
            End With
            If txtId.Text.Trim = "" Then
                ' SCOPE_IDENTITY in the same batch returns the new TEKFISID, and this becomes @ID
                ' for the line inserts below.
                komut.CommandText = "INSERT INTO TMACTEKFIS (TEKFISTAR,TEKFISEVRNO,TEKFISODEMESEKLI,TEKFISTESLIMATSEKLI,TEKFISTESLIMATSURE,TEKFISGARANTISURE,TEKFISCARTIP,TEKFISCARKOD,TEKFISCARUNVAN,TEKFISYETKILI,TEKFISEPOSTA,TEKFISACIKLAMA,TEKFISSATKOD,TEKFISKONU,TEKFISCARADR1,TEKFISCARADR2,TEKFISCARADR3,TEKFISCARULKE,TEKFISCARIL,TEKFISCARILCE,TEKFISCARTEL,TEKFISCARTEL2,TEKFISCARTEL3,TEKFISOZKOD1,TEKFISOZKOD2,TEKFISOZKOD3,TEKFISTIPI,TEKFISDOVKUR,TEKFISDOVKOD,TEKFISGECERLILIKSURE,TEKFISSIPREFNO,TEKFISNOT,TEKFISREVFLAG,TEKFISREVTAR,TEKFISILKKULKOD)
VALUES (@TAR,@EVRNO,@ODEMESEKLI,@TESLIMATSEKLI,@TESLIMATSURE,@GARANTISURE,@CARTIP,@CARKOD,@CARUNVAN,@YETKILI,@EPOSTA,@ACIKLAMA,@SATKOD,@KONU,@ADR1,@ADR2,@ADR3,@ULKE,@IL,@ILCE,@TEL,@TEL2,@TEL3,@OZKOD1,@OZKOD2,@OZKOD3,@TIPI,@DOVKUR,@DOVKOD,@GECERLILIKSURE,@SIPREFNO,@NOT,@REVFLAG,@REVTAR,@KULKOD);
SELECT CAST(SCOPE_IDENTITY() AS INT)"
                komut.Parameters.AddWithValue("@ID", CInt(komut.ExecuteScalar))
            Else
                komut.Parameters.AddWithValue("@ID", CInt(txtId.Text))
                ' The header update and the deletion of the old lines run in one batch. The lines
                ' are then fully rewritten from the grids, never matched to existing rows.
                komut.CommandText = "UPDATE TMACTEKFIS SET TEKFISTAR=@TAR,TEKFISEVRNO=@EVRNO,TEKFISODEMESEKLI=@ODEMESEKLI,TEKFISTESLIMATSEKLI=@TESLIMATSEKLI,TEKFISTESLIMATSURE=@TESLIMATSURE,TEKFISGARANTISURE=@GARANTISURE,TEKFISCARTIP=@CARTIP,TEKFISCARKOD=@CARKOD,TEKFISCARUNVAN=@CARUNVAN,TEKFISYETKILI=@YETKILI,TEKFISEPOSTA=@EPOSTA,TEKFISACIKLAMA=@ACIKLAMA,TEKFISSATKOD=@SATKOD,TEKFISKONU=@KONU,TEKFISCARADR1=@ADR1,TEKFISCARADR2=@ADR2,TEKFISCARADR3=@ADR3,TEKFISCARULKE=@ULKE,TEKFISCARIL=@IL,TEKFISCARILCE=@ILCE,TEKFISCARTEL=@TEL,TEKFISCARTEL2=@TEL2,TEKFISCARTEL3=@TEL3,TEKFISOZKOD1=@OZKOD1,TEKFISOZKOD2=@OZKOD2,TEKFISOZKOD3=@OZKOD3,TEKFISTIPI=@TIPI,TEKFISDOVKUR=@DOVKUR,TEKFISDOVKOD=@DOVKOD,TEKFISGECERLILIKSURE=@GECERLILIKSURE,TEKFISSIPREFNO=@SIPREFNO,TEKFISNOT=@NOT,TEKFISREVFLAG=@REVFLAG,TEKFISREVTAR=@REVTAR WHERE TEKFISID=@ID;
DELETE FROM TMACTEKHAR WHERE TEKHARTEKFISID=@ID"
                komut.ExecuteNonQuery()
            End If
            ' Each name is both a TMACTEKHAR column and a column of the grid tables. Each saved
            ' DataRow must contain all of these columns, or dr(Alan) throws.
            Dim Alanlar() As String = {"TEKHARSTKKOD", "TEKHARSTKCINS", "TEKHARSTKMAMKOD", "TEKHARMIKTAR", "TEKHARFIYAT", "TEKHARISKYUZ1", "TEKHARTUTAR", "TEKHARESFIYAT", "TEKHARESISKYUZ1", "TEKHARACIKLAMA"}
            ' The "@" prefix plus a join on ",@" turns the list into the values part:
            ' @TEKHARSTKKOD,@TEKHARSTKCINS,…,@TEKHARACIKLAMA.
            komut.CommandText = "INSERT INTO TMACTEKHAR (TEKHARTEKFISID,TEKHARSTKTIP,TEKHARSIRANO," & String.Join(",", Alanlar) & ") VALUES (@ID,@STKTIP,@SIRANO,@" & String.Join(",@", Alanlar) & ")"
            ' Parameters are created once with placeholder values; each row below only reassigns
            ' .Value.
            komut.Parameters.AddWithValue("@STKTIP", 0)
            komut.Parameters.AddWithValue("@SIRANO", 0)
            For Each Alan In Alanlar
                komut.Parameters.AddWithValue("@" & Alan, DBNull.Value)
            Next
            ' Tip indexes Gridler, so lines from GridView1 get TEKHARSTKTIP 0, GridView2 gets 1
            ' and GridView3 gets 2. SiraNo restarts for each grid: three coded rows in GridView2
            ' are saved as type 1 with numbers 1, 2 and 3.
            For Tip As Integer = 0 To 2
                Dim SiraNo As Integer = 0
                For Each dr As DataRow In Gridler(Tip)
                    SiraNo += 1
                    komut.Parameters("@STKTIP").Value = Tip
                    komut.Parameters("@SIRANO").Value = SiraNo
                    For Each Alan In Alanlar
                        komut.Parameters("@" & Alan).Value = dr(Alan)
                    Next
                    komut.ExecuteNonQuery()
                Next
            Next
            tr.Commit()
            ' After the commit, txtId holds the saved id, so saving again takes the update path.
            txtId.Text = komut.Parameters("@ID").Value.ToString
            Bekle = False
        Catch ex As Exception
            ' After a Commit or Rollback the transaction's Connection is Nothing, so the check
            ' prevents a second rollback. Throw then passes the error on to the caller.
            If tr.Connection IsNot Nothing Then tr.Rollback()
            Throw
        Finally
            Baglan.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Borrows the caller's command, with its connection and transaction, and overwrites its
    ''' CommandText. Returns True when STKKART has a row with that code; otherwise it shows an error
    ''' naming the code and returns False.
    ''' </summary>
    Public Function Sart(komut As SqlCommand, StkKod As String) As Boolean
        Try
            Sart = False
            komut.CommandText =
                    vbCrLf & "SELECT TOP 1  * FROM STKKART WITH(NOLOCK) WHERE STKKOD = @SartStkKod"
            ' Removes any leftover @SartStkKod so the add below cannot fail on a duplicate name.
            If komut.Parameters.Contains("@SartStkKod") Then komut.Parameters.RemoveAt("@SartStkKod")
            komut.Parameters.AddWithValue("@SartStkKod", If(StkKod, ""))
            Dim dr As SqlDataReader = komut.ExecuteReader
            ' Removed right after execution, so the parameter does not stay on the shared command
            ' for the header and line statements.
            komut.Parameters.RemoveAt("@SartStkKod")
            If dr.Read Then
                ' The reader is closed on both branches before returning, because the caller runs
                ' more statements on the same connection, and a still-open reader would make those
                ' fail.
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
