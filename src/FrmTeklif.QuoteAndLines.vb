' Loads a quote into the form, fills its dropdowns and recalculates its line totals as grid cells
' change. Eski reads one quote header into the form fields and loads its lines into three grids,
' one per stock type. Cell edits in any of the three grid views go through one handler into
' YanTopla, which may call UrunGetir to price a newly entered product. The YanBekle flag is raised
' around programmatic cell writes so they do not re-enter YanTopla. Bekle marks unsaved changes:
' text edits and cell edits set it, loading clears it, and closing checks it. Every method that
' queries through the shared Baglan connection first closes it if it is open and then reopens it.
Imports ObredexCrmForms
Imports ObredexCariForms
Imports ObredexForms
Imports ObredexCommon.Islemler
Imports ObredexCommon.SessionModule
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Dialog
Imports ObredexCommon.Obredex.Connection
Imports ObredexCommon.Obredex.Data.Bntp
Imports ObredexCommon.Obredex.Data.Bntp.Bhar
Imports System.Data

Partial Public Class FrmTeklif
    ''' <summary>
    ''' Fills the validity-period dropdown with each distinct TEKFISGECERLILIKSURE found on saved
    ''' quote headers; GROUP BY returns one row per distinct value, and a NULL group becomes an
    ''' empty item through ToString. Errors are shown by Msg.Hata.
    ''' </summary>
    Public Sub GetirGecerlilikSure()
        Try
            Dim tdt_I As New DataTable
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim tcmd_i As New SqlCommand
            tcmd_i.Connection = Baglan
            tcmd_i.CommandText = "select TEKFISGECERLILIKSURE FROM TMACTEKFIS group by TEKFISGECERLILIKSURE"
            Dim tdad_i As New SqlDataAdapter(tcmd_i)
            tdad_i.Fill(tdt_I)
            Baglan.Close()
            ' The dropdown is cleared first so that repeated calls do not add the same values
            ' twice.
            txtGecerlilikSure.Properties.Items.Clear()
            For i As Integer = 0 To tdt_I.Rows.Count - 1
                txtGecerlilikSure.Properties.Items.Add(tdt_I.Rows(i)(0).ToString)
            Next
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception

            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same pattern as GetirGecerlilikSure, but for the warranty-period dropdown and the
    ''' distinct TEKFISGARANTISURE values.
    ''' </summary>
    Public Sub GetirGaranti()
        Try
            Dim tdt_I As New DataTable
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim tcmd_i As New SqlCommand
            tcmd_i.Connection = Baglan
            tcmd_i.CommandText = "select TEKFISGARANTISURE FROM TMACTEKFIS group by TEKFISGARANTISURE"
            Dim tdad_i As New SqlDataAdapter(tcmd_i)
            tdad_i.Fill(tdt_I)
            Baglan.Close()
            txtGarantiSure.Properties.Items.Clear()
            For i As Integer = 0 To tdt_I.Rows.Count - 1
                txtGarantiSure.Properties.Items.Add(tdt_I.Rows(i)(0).ToString)
            Next
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception

            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns an empty DataTable that has the column schema of TMACTEKHAR; WHERE 1=0 matches no
    ''' rows, but Fill still creates the columns. Unlike the other methods here, it rethrows errors
    ''' to the caller instead of showing them.
    ''' </summary>
    Public Function liste() As DataTable
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim tcmd_i As New SqlCommand
            tcmd_i.Connection = Baglan
            tcmd_i.CommandText = "select * from TMACTEKHAR WITH(NOLOCK) WHERE 1=0"
            Dim tdad_i As New SqlDataAdapter(tcmd_i)
            Dim tdt_i As New DataTable
            tdad_i.Fill(tdt_i)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Return tdt_i
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Loads the quote whose TEKFISID equals Id. If the permission check fails, Bekle is cleared
    ''' and the form is left untouched. Otherwise the header fills the fields, and lines of stock
    ''' types 0, 1 and 2 go to GridControl1, 2 and 3. Each view then gets blank entry rows.
    ''' </summary>
    Public Sub Eski(Id As Integer)
        Try
            If Not Yetki.ObredexTeklif(Obredex.Yetki.ObredexTeklif.Eski, True) Then
                Bekle = False : Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim tcmd_i As New SqlCommand
            tcmd_i.Connection = Baglan

            ' The same command object is reused for the line queries below, so the reader opened
            ' here has to be closed before those run.
            tcmd_i.CommandText = "select TOP 1 * from TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID='" & Id & "'"
            Dim tdre_i As SqlDataReader = tcmd_i.ExecuteReader
            If tdre_i.Read Then
                ' TEKFISTAR and TEKFISREVTAR must hold convertible values. Otherwise the catch
                ' reports the error and the grids below are not loaded. A missing delivery type or
                ' rate reads as 0.
                txtTar.EditValue = CDate(tdre_i("TEKFISTAR").ToString)
                txtEvrNo.Text = tdre_i("TEKFISEVRNO").ToString
                txtOdemeSekli.EditValue = tdre_i("TEKFISODEMESEKLI").ToString
                txtteslimatsekli.EditValue = If(tdre_i("TEKFISTESLIMATSEKLI").ToString = "", 0, CInt(tdre_i("TEKFISTESLIMATSEKLI").ToString))
                txtTeslimatSure.Text = tdre_i("TEKFISTESLIMATSURE").ToString
                txtGarantiSure.Text = tdre_i("TEKFISGARANTISURE").ToString
                txtMusteriTip.SelectedItem = tdre_i("TEKFISCARTIP").ToString
                txtCarKod.Text = tdre_i("TEKFISCARKOD").ToString
                txtCarUnvan.Text = tdre_i("TEKFISCARUNVAN").ToString
                txtCarYetkili.Text = tdre_i("TEKFISYETKILI").ToString
                txtEposta.Text = tdre_i("TEKFISEPOSTA").ToString
                txtId.Text = tdre_i("TEKFISID").ToString
                txtAciklama.Text = tdre_i("TEKFISACIKLAMA").ToString
                txtSatKod.Text = tdre_i("TEKFISSATKOD").ToString
                txtKonu.Text = tdre_i("TEKFISKONU").ToString
                txtAdr1.Text = tdre_i("TEKFISCARADR1").ToString
                txtAdr2.Text = tdre_i("TEKFISCARADR2").ToString
                txtAdr3.Text = tdre_i("TEKFISCARADR3").ToString
                txtUlke.Text = tdre_i("TEKFISCARULKE").ToString
                txtIl.Text = tdre_i("TEKFISCARIL").ToString
                txtIlce.Text = tdre_i("TEKFISCARILCE").ToString
                txtTel.Text = tdre_i("TEKFISCARTEL").ToString
                txtTel2.Text = tdre_i("TEKFISCARTEL2").ToString
                txtTel3.Text = tdre_i("TEKFISCARTEL3").ToString
                txtOzkod1.Text = tdre_i("TEKFISOZKOD1").ToString.Trim
                txtOzkod2.Text = tdre_i("TEKFISOZKOD2").ToString.Trim
                txtOzkod3.Text = tdre_i("TEKFISOZKOD3").ToString.Trim
                ' TEKFISTIPI is converted without an empty check, so a NULL value there raises a
                ' cast error that goes to the catch, and the grids are then not loaded.
                TeklifTipiniSessizAyarla(CInt(tdre_i("TEKFISTIPI")))
                txtDovKur.EditValue = If(tdre_i("TEKFISDOVKUR").ToString = "", 0, CDec(tdre_i("TEKFISDOVKUR").ToString))
                txtDovKod.Text = tdre_i("TEKFISDOVKOD").ToString
                txtGecerlilikSure.Text = tdre_i("TEKFISGECERLILIKSURE").ToString.Trim
                txtSipNo.Text = tdre_i("TEKFISSIPREFNO").ToString
                txtNot.Text = tdre_i("TEKFISNOT").ToString.Trim
                ' The revision box is checked only when the stored flag equals 1.
                checkRevizyon.Checked = tdre_i("TEKFISREVFLAG") = 1
                txtrevizyontar.EditValue = CDate(tdre_i("TEKFISREVTAR").ToString)
                ' Runs after txtCarKod and txtMusteriTip are set, because the logo lookup uses the
                ' customer code and type just read.
                ResimGetir(txtCarKod.Text, CStr(txtMusteriTip.SelectedItem), pngLogo)
                tdre_i.Close()
            Else
                ' If no header matches, the fields keep their previous values, but the line
                ' queries below still run and bind whatever rows match Id.
                tdre_i.Close()

            End If
            ' The stock-type value i picks the target grid: 0 goes to GridControl1, 1 to
            ' GridControl2 and 2 to GridControl3. For i = 3 no adapter is filled.
            For i = 0 To 3

                tcmd_i.CommandText = "SELECT * FROM TMACTEKHAR WITH(NOLOCK) where TEKHARTEKFISID = '" & Id & "' AND TEKHARSTKTIP='" & i & "'"
                Dim tdad_i1 As New SqlDataAdapter(tcmd_i)
                If i = 0 Then
                    Dim tdt_i1 As New DataTable
                    tdad_i1.Fill(tdt_i1)
                    GridControl1.DataSource = tdt_i1
                ElseIf i = 1 Then
                    Dim tdt_i1 As New DataTable
                    tdad_i1.Fill(tdt_i1)
                    GridControl2.DataSource = tdt_i1
                ElseIf i = 2 Then
                    Dim tdt_i1 As New DataTable
                    tdad_i1.Fill(tdt_i1)
                    GridControl3.DataSource = tdt_i1
                Else

                End If

            Next
            ' 0 To 10 runs eleven times, so each of the three views gets eleven new blank rows
            ' after the loaded lines.
            For i = 0 To 10
                GridView1.AddNewRow()
                GridView2.AddNewRow()
                GridView3.AddNewRow()

            Next
            GridView1.FocusedRowHandle = 0
            GridView2.FocusedRowHandle = 0
            GridView3.FocusedRowHandle = 0
            ' Bekle is cleared last, so the TextChanged handlers fired while the fields were being
            ' filled do not leave a freshly loaded quote marked as unsaved.
            Bekle = False
        Catch ex As Exception

            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the focused row of View for stock code Kod. It reads the stock description, picks a
    ''' price-list number from the grid and the quote type, reads that price row, and writes the
    ''' description, price and discount into the row. If the code is unknown, it blanks these fields
    ''' instead.
    ''' </summary>
    Public Sub UrunGetir(Kod As String, View As DevExpress.XtraGrid.Views.Grid.GridView)
        Try

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim tcmd As New SqlCommand
            tcmd.Connection = Baglan
            tcmd.CommandText = "SELECT TOP 1 STKOTOCIKFIY,STKCINSI FROM STKKART WITH(NOLOCK) WHERE STKKOD=@Kod"
            tcmd.Parameters.AddWithValue("@Kod", If(Kod, ""))
            Dim tdre As SqlDataReader = tcmd.ExecuteReader
            Dim Cins As String = ""
            Dim Otocik As String
            Dim Fiyat As Decimal = 0
            Dim Iskonto As Decimal = 0
            If tdre.Read Then
                Cins = tdre("STKCINSI").ToString
                Otocik = tdre("STKOTOCIKFIY").ToString
                tdre.Close()
                ' The price-list number depends on the grid and the quote type. In GridView1,
                ' index 0 gives 4 and any other index gives 5. In the other views, 0 gives 18 and
                ' any other index gives 17. For example, GridView2 with index 1 reads price list
                ' 17.
                If View.Name = "GridView1" Then
                    If txtTeklifTipi.SelectedIndex = 0 Then '0 m2,1 aded
                        Otocik = 4 '4 m2,5 aded
                    Else
                        Otocik = 5 '4 m2,5 aded
                    End If
                ElseIf View.Name = "GridView2" Then
                    If txtTeklifTipi.SelectedIndex = 0 Then '0 m2,1 aded
                        Otocik = 18 'aksesuar
                    Else
                        Otocik = 17 'aksesuar
                    End If

                Else
                    If txtTeklifTipi.SelectedIndex = 0 Then '0 m2,1 aded
                        Otocik = 18 'aksesuar
                    Else
                        Otocik = 17 'aksesuar
                    End If

                End If
                tcmd.CommandText = "select top 1 * from STKFIYAT WITH(NOLOCK) WHERE STKFIYNO='" & Otocik & "' and STKFIYSTKKOD=@Kod"
                ' The first reader was closed above, so this command can run again on the same
                ' connection with the same @Kod parameter. If no price row matches, Fiyat and
                ' Iskonto stay 0.
                tdre = tcmd.ExecuteReader
                If tdre.Read Then
                    Fiyat = tdre("STKFIYTUTAR")
                    Iskonto = tdre("STKFIYISKYUZ1")
                    tdre.Close()
                    ' A discount whose text starts with "0" is scaled as a fraction, so 0.15
                    ' becomes 15. A stored 0 also matches this test and stays 0.
                    If Iskonto.ToString.StartsWith("0") Then Iskonto = Iskonto * 100 'Bazı önceki veriler hatalı
                Else
                    tdre.Close()
                End If
                ' While YanBekle is set, the writes of description, discount, reference price and
                ' reference discount do not trigger YanTopla. TEKHARESISKYUZ1 holds the discount
                ' ceiling that YanTopla enforces.
                YanBekle = True
                View.SetFocusedRowCellValue("TEKHARSTKCINS", Cins)
                View.SetFocusedRowCellValue("TEKHARISKYUZ1", Iskonto)
                View.SetFocusedRowCellValue("TEKHARESISKYUZ1", Iskonto)
                View.SetFocusedRowCellValue("TEKHARESFIYAT", Fiyat)
                YanBekle = False
                ' This write happens after YanBekle is cleared, so it passes through YanTopla's
                ' TEKHARFIYAT branch and recomputes TEKHARTUTAR.
                View.SetFocusedRowCellValue("TEKHARFIYAT", Fiyat)
                ' Otocik is set back to the accessory price list, 18 or 17 by quote type, before
                ' being passed to OpsSarfListe. That call is made only for the GridView1 grid.
                If txtTeklifTipi.SelectedIndex = 0 Then '0 m2,1 aded
                    Otocik = 18 'aksesuar
                Else
                    Otocik = 17 'aksesuar
                End If


                If View.Name = "GridView1" Then OpsSarfListe(Kod, CInt(Otocik))
            Else
                ' YanBekle is not raised around these writes, so each one passes through the
                ' CellValueChanged handler.
                tdre.Close()
                View.SetFocusedRowCellValue("TEKHARSTKCINS", Cins)
                View.SetFocusedRowCellValue("TEKHARFIYAT", Fiyat)
                View.SetFocusedRowCellValue("TEKHARISKYUZ1", Iskonto)
                View.SetFocusedRowCellValue("TEKHARESFIYAT", Fiyat)
                View.SetFocusedRowCellValue("TEKHARESISKYUZ1", Iskonto)
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the captions defined for the quote module's three special-code fields and shows them
    ''' on lblOzkod1 to lblOzkod3.
    ''' </summary>
    Public Sub BaslikGetir()
        Try
            Dim Baslik01 = New Data.Eta.Titles(Islemler.Command, Moduller.Teklif)
            Dim t0 = Baslik01.Islem(Data.Eta.Titles.Type.Okuma)
            lblOzkod1.Text = t0.Saha1
            lblOzkod2.Text = t0.Saha2
            lblOzkod3.Text = t0.Saha3
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes a line after one of its cells changes. Price, discount percent, discount ceiling
    ''' and quantity are read from the row, with empty cells counting as 0. The changed column then
    ''' decides the calculation. Every write back is wrapped in YanBekle, except the capped-discount
    ''' write, so the handler does not loop.
    ''' </summary>
    Public Sub YanTopla(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try
            ' Any cell change marks the quote as having unsaved changes.
            Bekle = True
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            If e.RowHandle >= 0 Then
                Dim fiyat As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARFIYAT").ToString = "", 0, CDec(View.GetRowCellValue(e.RowHandle, "TEKHARFIYAT").ToString))
                Dim iskyuzde As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARISKYUZ1").ToString = "", 0, CDec(View.GetRowCellValue(e.RowHandle, "TEKHARISKYUZ1").ToString))
                Dim eiskyuzde As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARESISKYUZ1").ToString = "", 0, CDec(View.GetRowCellValue(e.RowHandle, "TEKHARESISKYUZ1").ToString))
                Dim miktar As Decimal = If(View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR").ToString = "", 0, CDec(View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR").ToString))
                Dim urunkod As String = View.GetRowCellValue(e.RowHandle, "TEKHARSTKKOD").ToString
                Dim IskTutar As Decimal = 0
                Dim tutar As Decimal = 0
                Dim col As String = e.Column.FieldName
                If urunkod <> "" Then
                    ' A line that has a product code but an empty quantity gets a default quantity
                    ' of 1.
                    If View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR").ToString.Trim.Length = 0 Or View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR").ToString = "" Then
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARMIKTAR", 1D)
                        YanBekle = False
                    End If
                End If

                Select Case col
                    Case "TEKHARFIYAT"
                        fiyat = If(e.Value.ToString = "", 0, CDec(e.Value.ToString))

                        ' Total is price × quantity minus the discount percent of that amount. For
                        ' example, price 200, quantity 3 and 10% give 600 − 60 = 540.
                        Dim tFiyat As Decimal = fiyat * miktar
                        IskTutar = tFiyat * iskyuzde / 100
                        tutar = tFiyat - IskTutar
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARTUTAR", tutar)
                        YanBekle = False
                    Case "TEKHARMIKTAR"
                        miktar = If(e.Value.ToString = "", 0, CDec(e.Value.ToString))
                        Dim tFiyat As Decimal = fiyat * miktar
                        IskTutar = tFiyat * iskyuzde / 100
                        tutar = tFiyat - IskTutar
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARTUTAR", tutar)
                        YanBekle = False
                    Case "TEKHARISKYUZ1"
                        iskyuzde = If(e.Value.ToString = "", 0, CDec(e.Value.ToString))
                        ' Without YetkiTeklif, a discount above the row's TEKHARESISKYUZ1 ceiling
                        ' is lowered to that ceiling. For example, a ceiling of 10 turns an
                        ' entered 15 into 10 before the total is computed.
                        If Not YetkiTeklif And iskyuzde > eiskyuzde Then iskyuzde = eiskyuzde : View.SetFocusedRowCellValue("TEKHARISKYUZ1", iskyuzde)
                        Dim tFiyat As Decimal = fiyat * miktar
                        IskTutar = tFiyat * iskyuzde / 100
                        tutar = tFiyat - IskTutar
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARTUTAR", tutar)
                        YanBekle = False
                    ' An edited total is turned back into a discount percent. With price 200,
                    ' quantity 3 and total 450, the result is 100 − (450/600 × 100) = 25%. The
                    ' value is clamped to 0–100 and rounded to two decimals.
                    Case "TEKHARTUTAR"
                        fiyat = If(View.GetRowCellValue(e.RowHandle, "TEKHARFIYAT").ToString = "", 0, CDec(View.GetRowCellValue(e.RowHandle, "TEKHARFIYAT")))
                        miktar = If(View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR").ToString = "", 0, CDec(View.GetRowCellValue(e.RowHandle, "TEKHARMIKTAR")))
                        Dim c_tutar As Decimal = If(e.Value.ToString = "", 0, CDec(e.Value.ToString))
                        Dim c_iskyuzde As Decimal = 0
                        ' A zero price or quantity gives 0% and avoids dividing by zero.
                        If fiyat = 0 OrElse miktar = 0 Then
                            c_iskyuzde = 0
                        Else
                            Dim ct As Decimal = fiyat * miktar
                            c_iskyuzde = 100 - ((c_tutar / ct) * 100)
                            If c_iskyuzde < 0 Then c_iskyuzde = 0
                            If c_iskyuzde > 100 Then c_iskyuzde = 100
                        End If
                        YanBekle = True
                        View.SetRowCellValue(e.RowHandle, "TEKHARISKYUZ1", Math.Round(c_iskyuzde, 2))
                        YanBekle = False
                    ' A non-empty product code prices the row through UrunGetir. An empty code
                    ' resets the description, prices and discounts, with YanBekle raised so these
                    ' resets do not recalculate.
                    Case "TEKHARSTKKOD"
                        Dim ukod As String = View.GetRowCellValue(e.RowHandle, "TEKHARSTKKOD").ToString
                        If ukod <> "" Then
                            UrunGetir(ukod, View)
                        Else
                            YanBekle = True
                            View.SetFocusedRowCellValue("TEKHARSTKCINS", "")
                            View.SetFocusedRowCellValue("TEKHARFIYAT", 0)
                            View.SetFocusedRowCellValue("TEKHARISKYUZ1", 0)
                            View.SetFocusedRowCellValue("TEKHARESFIYAT", 0)
                            View.SetFocusedRowCellValue("TEKHARESISKYUZ1", 0)
                            YanBekle = False
                        End If
                End Select
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The save toolbar button delegates to Kaydet and shows any error it raises.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try
            Kaydet()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all three grid views. It does nothing while YanBekle is set, so
    ''' programmatic writes are not recalculated. Errors from YanTopla are already shown inside it,
    ''' and this handler discards anything else.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged, GridView2.CellValueChanged, GridView3.CellValueChanged
        Try
            If YanBekle Then Exit Sub
            Call YanTopla(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When changes are unsaved, the form closes only if the user answers OK to the confirmation;
    ''' any other answer cancels the close. Nothing is saved here.
    ''' </summary>
    Private Sub FrmTeklif_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Bekle Then
                If Msg.Sor(Msg.AskCloseSave, True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A text change in any of these header fields marks the quote as having unsaved changes.
    ''' </summary>
    Private Sub txtTar_TextChanged(sender As Object, e As EventArgs) Handles txtTeslimatSure.TextChanged, txtCarUnvan.TextChanged, txtMusteriTip.TextChanged, txtKonu.TextChanged, txtCarYetkili.TextChanged, txtGarantiSure.TextChanged
        Try
            Bekle = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the customer fields from CARKART when Tip is "Kayıtlı" and from SATKART otherwise. The
    ''' SATKART columns are aliased to the CARKART names, and CARBAKIYE is fixed at 0, so the code
    ''' below reads either table the same way. The address and logo are then loaded.
    ''' </summary>
    Public Sub CariGetir(Kod As String, Tip As String)
        Try
            Dim YAZADRNO As Integer = 0
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim tcmd_i As New SqlCommand
            tcmd_i.Connection = Baglan
            If Tip = "Kayıtlı" Then
                tcmd_i.CommandText = "select TOP 1 CARKOD,CARUNVAN,CARYETKILI,CARCALFLAG,CARKARALISTEFLAG,CARUYARI,CARMUAFGUN,CARBAKIYE,CAROZKOD2,CARHESAPGUN,CARYAZADRNO" &
                     " FROM CARKART WITH(NOLOCK) WHERE CARKOD=@Kod"
            Else
                tcmd_i.CommandText = "select TOP 1 SATYAZADRNO CARYAZADRNO,SATHESAPGUN CARHESAPGUN,SATKOD CARKOD,SATUNVAN CARUNVAN,SATYETKILI CARYETKILI," &
                    "SATCALFLAG CARCALFLAG,SATKARALISTEFLAG as CARKARALISTEFLAG ,SATOZKOD2 AS CAROZKOD2,SATUYARI CARUYARI,SATMUAFGUN AS CARMUAFGUN,0 AS CARBAKIYE" &
                    " FROM SATKART WITH(NOLOCK) WHERE SATKOD=@Kod"
            End If
            tcmd_i.Parameters.AddWithValue("@Kod", If(Kod, ""))
            Dim tdre_i As SqlDataReader = tcmd_i.ExecuteReader
            If tdre_i.Read Then
                ' A customer whose working flag is "0" is rejected with a message, and the form
                ' fields are not changed.
                If tdre_i("CARCALFLAG").ToString.Trim = "0" Then
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Msg.Mesaj("Seçmiş Olduğunuz Müşteri Çalışma Durumu Kapalı Olarak İşaretlenmiş ...", True)
                    Exit Sub
                End If
                ' A blacklisted customer (flag "1") is filled in only if the user confirms with
                ' OK.
                If tdre_i("CARKARALISTEFLAG").ToString.Trim = "1" Then
                    If Msg.Sor("Dikkat Müşteri Kara Liste Olarak İşaretlenmiş." & vbNewLine & "Yinede Devam Etmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    Else
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If

                End If

                btnCariKart.Enabled = True
                txtCarKod.Text = tdre_i("CARKOD").ToString.Trim
                txtCarUnvan.Text = tdre_i("CARUNVAN").ToString.Trim
                txtCarYetkili.Text = tdre_i("CARYETKILI").ToString.Trim
                ' An address number of 0 is treated as address 1. An empty CARYAZADRNO fails CInt
                ' and goes to the catch before any address is loaded.
                YAZADRNO = CInt(tdre_i("CARYAZADRNO").ToString.Trim)
                YAZADRNO = If(YAZADRNO = 0, 1, YAZADRNO)
                ' The reader is closed before AdresGetir and ResimGetir run, since they follow
                ' this query.
                tdre_i.Close()
                AdresGetir(Kod, YAZADRNO, Tip)

                ResimGetir(Kod, Tip, pngLogo)

            Else
                ' An unknown code clears the customer code and title, but it leaves the contact,
                ' address and logo as they were.
                txtCarKod.Text = ""
                txtCarUnvan.Text = ""
                tdre_i.Close()

                Exit Sub
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
