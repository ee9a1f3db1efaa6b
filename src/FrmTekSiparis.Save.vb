' Turns the selected lines of a quotation grid into a sales order and records the quotation as
' won. btnKaydet_ItemClick checks the activity note, the row selection and the order type, then
' resolves the account code and its exemption days. It validates and fills the dates on the
' selected rows, asks for confirmation, and does all database writes inside one transaction on
' Baglan. The form field Bekle links the handlers: edits set it to True, a successful save sets it
' to False, and FormClosing asks the user only while it is True. Degistir copies the header termin
' date to every grid line that has a stock code.
Imports TfonCommon

Partial Public Class FrmTekSiparis
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each check below exits before any write. Baglan is opened at the connection step and closed
    ''' on every exit path that follows.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try
            ' The note is required because it becomes both TEKAKTOKMESAJ and TEKAKTNOT of the
            ' activity row inserted just before the commit.
            If txtAktivite.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Aktivite Notu Giriniz ...", True)
                txtAktivite.Focus()
                Exit Sub
            End If

            ' Only selected rows are date-checked and turned into order lines, so at least one
            ' must be selected.
            If GridView2.SelectedRowsCount = 0 Then
                Msg.Mesaj("Lütfen Teklif Kalemi Seçiniz ...", True)
                GridView2.Focus()
                Exit Sub
            End If

            ' The first entry returned by the dialog gives FisTipNo, which is stored as
            ' SIPFISTIPI. Cancelling exits before the connection is opened.
            Dim Frm As New TfonOrderForms.FrmSipFisTipList(2, 1)
            Dim SipTipi As Integer = 0
            If Frm.ShowDialog = DialogResult.OK Then
                SipTipi = Frm.Result(0).FisTipNo
            Else
                Exit Sub
            End If


            ' Closing first stops Open from throwing when an earlier run left the connection open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Baglan
            Dim Muafiyet As Integer = 0
            Dim Dr As SqlClient.SqlDataReader = Nothing
            Dim CarOzelKod As String = ""

            ' A card already marked "Kayıtlı" skips the CAROZELKARTNO lookup, and txtCarKod is
            ' used directly as CARKOD.
            If CarTip = "Kayıtlı" Then
                GoTo Atla
            End If

            ' Otherwise the text box value is matched against CAROZELKARTNO. A hit replaces the
            ' text with the real CARKOD and marks the card "Kayıtlı", so the later queries and
            ' SIPFISCARKOD use that code. Setting the text also raises TextChanged, which sets
            ' Bekle.
            Cmd.CommandText = "SELECT * FROM CARKART WHERE CAROZELKARTNO=@Kod"
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@Kod", txtCarKod.Text.Trim)
            Dr = Cmd.ExecuteReader

            If Dr.Read Then
                CarOzelKod = Dr("CARKOD").ToString.Trim
                txtCarKod.Text = CarOzelKod
                CarTip = "Kayıtlı"
                Dr.Close()
            Else
                CarOzelKod = ""
                Dr.Close()
            End If

            ' When no card matches, the save stops with the connection closed and nothing written.
            If CarOzelKod = "" Then
                Msg.Mesaj("Lütfen Potansiyel Kartı Cari Karta Dönüştürünüz ...", True)
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

Atla:

            ' Registered accounts take their exemption days from CARMUAFGUN, all others from
            ' SATMUAFGUN. If no row is found or the days are empty, Muafiyet stays 0 and due dates
            ' become today.
            If CarTip = "Kayıtlı" Then
                Cmd.CommandText = "SELECT top 1 * FROM CARKART WHERE CARKOD=@Kod"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@Kod", txtCarKod.Text.Trim)
                Dr = Cmd.ExecuteReader
                If Dr.Read Then
                    ' An empty CARMUAFGUN gives 0. For example, "30" gives Muafiyet 30. Text that
                    ' is not numeric makes CInt throw, and the outer handler catches it.
                    Muafiyet = If(Dr("CARMUAFGUN").ToString = "", 0, CInt(Dr("CARMUAFGUN").ToString))
                    Dr.Close()
                Else
                    Dr.Close()
                End If
            Else
                Cmd.CommandText = "SELECT TOP 1 * FROM SATKART WHERE SATKOD=@Kod"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@Kod", txtCarKod.Text.Trim)
                Dr = Cmd.ExecuteReader
                If Dr.Read Then
                    Muafiyet = If(Dr("SATMUAFGUN").ToString = "", 0, CInt(Dr("SATMUAFGUN").ToString))
                    Dr.Close()
                Else
                    Dr.Close()
                End If
            End If
            ' Clearing the parameters means the later commands on the shared Cmd start without the
            ' leftover @Kod.
            Cmd.Parameters.Clear()

            ' The first pass checks every selected row before anything is written. An empty cell
            ' becomes CDate(Nothing), whose year is 1. Year 1900 is also treated as unset.
            For i As Integer = 0 To GridView2.DataRowCount - 1
                If GridView2.IsRowSelected(i) Then
                    Dim TerTar As Date = If(GridView2.GetRowCellValue(i, "TEKHARTERMINTAR").ToString = "", CDate(Nothing), CDate(GridView2.GetRowCellValue(i, "TEKHARTERMINTAR").ToString))
                    Dim VadeTar As Date = If(GridView2.GetRowCellValue(i, "TEKHARVADETAR").ToString = "", CDate(Nothing), CDate(GridView2.GetRowCellValue(i, "TEKHARVADETAR").ToString))

                    ' A missing termin date stops the save at the first such row and focuses it.
                    ' Earlier selected rows may already have had their due dates filled.
                    If TerTar.Year = 1 Or TerTar.Year = 1900 Then
                        Msg.Mesaj("Lütfen Termin Tarihi Giriniz ...", True)
                        GridView2.FocusedRowHandle = i
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If

                    If VadeTar.Year = 1 Or VadeTar.Year = 1900 Then
                        ' A missing due date becomes now plus Muafiyet days, so Muafiyet 30 gives
                        ' today plus 30 days at the current time of day. The value goes back into
                        ' the grid, and the second loop reads it as TEKHARVADETAR.
                        GridView2.SetRowCellValue(i, "TEKHARVADETAR", Now.AddDays(Muafiyet))
                    End If
                End If
            Next

            ' The confirmation comes after the grid edits, so declining still leaves the filled
            ' due dates in the grid.
            If Msg.Sor(Msg.AskSave, False) = Windows.Forms.DialogResult.OK Then
            Else
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

            ' An empty box gives 0. That value goes to SIPFISREFNO and to every line's
            ' SIPHARREFNO.
            Dim SipRefno As Integer = If(txtSipRefno.Text.Trim = "", 0, CInt(txtSipRefno.Text.Trim))

            ' ManageSiparis, Mizan and ManageAktivite all receive this Cmd, which carries the
            ' transaction, so their work commits or rolls back together with the statements below.
            Dim Transaction As SqlClient.SqlTransaction = Baglan.BeginTransaction
            Cmd.Transaction = Transaction
            Try
                Dim ManageSiparis As New Tfon.Data.Eta.Manage.ManageSiparis(Cmd, Islemler.MasterName, Islemler.KulKod)
                Dim Fis As New List(Of Tfon.Data.Eta.Models.ModelSiparisGrup.SIPFIS)
                Dim Hrk As New List(Of Tfon.Data.Eta.Models.ModelSiparisGrup.SIPHAR)

                Dim Miz As New Tfon.Data.Eta.Mizan(Cmd)

                ' The second pass walks the same selection as the first, so every line built here
                ' has passed the date check. Unit ADET, depot D-01, VAT 20 and SIPHARKODTIP 1 are
                ' fixed for every line.
                For i As Integer = 0 To GridView2.DataRowCount - 1
                    If GridView2.IsRowSelected(i) Then
                        Dim dRow As DataRow
                        dRow = GridView2.GetDataRow(i)

                        Dim DoviKod As String = dRow.Item("TEKFISDOVKOD").ToString.Trim
                        ' An empty rate or price gives 0. TEKHARTUTAR is converted implicitly, so
                        ' a DBNull there throws and the whole transaction rolls back.
                        Dim DoviKur As Decimal = If(dRow.Item("TEKFISDOVKUR").ToString = "", 0, CDec(dRow.Item("TEKFISDOVKUR").ToString))
                        Dim TuFiyat As Decimal = If(dRow.Item("TEKHARFIYAT").ToString = "", 0, CDec(dRow.Item("TEKHARFIYAT").ToString))
                        Dim TopTutar As Decimal = dRow.Item("TEKHARTUTAR")

                        Hrk.Add(New Tfon.Data.Eta.Models.ModelSiparisGrup.SIPHAR() With {
                                    .SIPHARACIKLAMA = dRow.Item("TEKHARACIKLAMA").ToString.Trim,
                                    .SIPHARSTKKOD = dRow.Item("TEKHARSTKKOD").ToString.Trim,
                                    .SIPHARSTKCINS = dRow.Item("TEKHARSTKCINS"),
                                    .SIPHARSTKBRM = "ADET",
                                    .SIPHARDOVFIYAT = TuFiyat,
                                    .SIPHARDOVKOD = DoviKod,
                                    .SIPHARDOVKUR = DoviKur,
                                    .SIPHARMIKTAR = dRow.Item("TEKHARMIKTAR"),
                                    .SIPHARDEPOKOD = "D-01",
                                    .SIPHARKDVYUZ = 20,
                                    .SIPHARISKYUZ1 = dRow.Item("TEKHARISKYUZ1"),
                                    .SIPHARDOVTUTAR = TopTutar,
                                    .SIPHARVADETAR = dRow.Item("TEKHARVADETAR"),
                                    .SIPHARTERMINTAR = dRow.Item("TEKHARTERMINTAR"),
                                    .SIPHARKODTIP = 1,
                                    .SIPHARREFNO = SipRefno
                                      })
                    End If
                Next

                ' One header carries every built line through SIPHAREKET. It records the quotation
                ' as SIPFISEVRAKNO2 and the source as SIPFISKAYNAK 17. An empty txtDovKur gives a
                ' rate of 0.
                Fis.Add(New Tfon.Data.Eta.Models.ModelSiparisGrup.SIPFIS() With {.SIPFISREFNO = SipRefno,
                                                                                .SIPFISTAR = CType(txttar.EditValue, Date),
                                                                                .SIPFISKARSILAFLAG = 1,
                                                                                .SIPFISTIPI = SipTipi,
                                                                                .SIPFISEVRAKNO2 = TeklifNo,
                                                                                .SIPHAREKET = Hrk,
                                                                                .SIPFISSEVNO = Islemler.KulSevNo,
                                                                                .SIPFISISYKOD = Islemler.Ozellikler.IsyeriKodu,
                                                                                .SIPFISKAYNAK = 17,
                                                                                .SIPFISKESINFLAG = 1,
                                                                                .SIPFISSATKOD = Islemler.KulKod,
                                                                                .SIPFISCARKOD = txtCarKod.Text.Trim,
                                                                                .SIPFISCARUNVAN = txtCarUnvan.Text.Trim,
                                                                                .SIPFISADRES1 = txtAdr1.Text.Trim,
                                                                                .SIPFISADRES2 = txtAdr2.Text.Trim,
                                                                                .SIPFISADRES3 = txtAdr3.Text.Trim,
                                                                                .SIPFISULKE = txtUlke.Text.Trim,
                                                                                .SIPFISIL = txtIl.Text.Trim,
                                                                                .SIPFISILCE = txtIlce.Text.Trim,
                                                                                .SIPFISACIKLAMA2 = If(txtteslimatsekli.EditValue, "").ToString,
                                                                                .SIPFISADRSEVKTELEFON = txtTel.Text.Trim,
                                                                                .SIPFISDOVKOD = txtDovKod.Text.Trim,
                                                                                .SIPFISDOVKUR = If(txtDovKur.Text = "", 0, CType(txtDovKur.EditValue, Decimal)),
                                                                                .SIPFISADRSEVKYETKILI = txtcaryetkili.Text.Trim,
                                                                                .SIPFISOZKOD1 = txtOzkod1.Text.Trim,
                                                                                .SIPFISOZKOD2 = txtOzkod2.Text.Trim,
                                                                                .SIPFISOZKOD3 = txtOzkod3.Text.Trim,
                                                                                .SIPFISACIKLAMA3 = txtAciklama.Text.Trim,
                                                                                .SIPFISHAZKOD = Islemler.KulKod,
                                                                                .SIPFISHAZTAR = Now
                                                                                 })

                Dim Sonuc As New List(Of Tfon.Data.Eta.Manage.ManageSiparis.Result)
                ' Only the first result is used. Its RefNo drives the Mizan call, the text box and
                ' the follow-up statements.
                Sonuc = ManageSiparis.CreateSiparis(Fis)

                Miz.Siparis(Sonuc(0).RefNo)

                ' The box is filled before the statements below because they read the order number
                ' from its text.
                txtSipRefno.Text = Sonuc(0).RefNo

                ' Errors in these three statements are caught here and ignored, so the activity
                ' insert and the commit still run.
                Try
                    ' Links the quotation row, found by Id, to the new order number.
                    Cmd.CommandText = "UPDATE TMACTEKFIS SET TEKFISSIPREFNO='" & txtSipRefno.Text & "' WHERE TEKFISID='" & Id & "'"
                    Cmd.ExecuteNonQuery()

                    ' Deleting before inserting leaves one ACIKLAMALAR row for this order, holding
                    ' the contact name from txtcaryetkili.
                    Cmd.CommandText = "DELETE FROM ACIKLAMALAR WHERE ACIKREFNO='" & txtSipRefno.Text & "' "
                    Cmd.ExecuteNonQuery()

                    Cmd.CommandText = "INSERT INTO ACIKLAMALAR VALUES('" & 17 & "',1,2,'','" & txtSipRefno.Text & "',1,@Yetkili)"
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@Yetkili", txtcaryetkili.Text.Trim)
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                Catch ex As Exception

                End Try

                ' The activity row points at the quotation through TEKAKTREFNO = Id. It is marked
                ' complete with status "Kazanıldı".
                Dim ManageAktivite As New Tfon.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)
                Dim Aktivite As New Tfon.Data.TTech.MdlAktivite.Aktivite
                Aktivite.TEKAKTTAR = Now
                Aktivite.TEKAKTSIRANO = 0
                Aktivite.TEKAKTREFNO = Id
                Aktivite.TEKAKTOKMESAJ = txtAktivite.Text.Trim
                Aktivite.TEKAKTTAMAM = True
                Aktivite.TEKAKTNOT = txtAktivite.Text.Trim
                Aktivite.TEKAKTMODUL = Tfon.Enums.Moduller.TeklifSiparis
                Aktivite.TEKAKTEKLEYEN = Islemler.KulKod
                Aktivite.TEKAKTGUNCELLEYEN = Islemler.KulKod
                Aktivite.TEKAKTEKLEMETAR = Now
                Aktivite.TEKAKTGUNCELLEMETAR = Now
                Aktivite.TEKAKTDURUMU = "Kazanıldı"

                ManageAktivite.InsertAktivite(Aktivite)

                ' After the commit, Bekle is reset so that closing the form does not ask about
                ' unsaved changes.
                Transaction.Commit()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

                Msg.Mesaj("Teklif Başarıyla Siparişe Dönüştürülmüştür ...", False)
                Bekle = False
            Catch ex As Exception
                ' The rollback is wrapped because it can throw itself, and the original exception
                ' must still reach Msg.Hata.
                Try
                    Transaction.Rollback()
                Catch
                End Try
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try
        Catch ex As Exception
            ' Catches failures before the transaction starts, such as conversion errors in the
            ' exemption days or dates.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' An edit to the code, the title or the activity note marks the form as having unsaved
    ''' changes.
    ''' </summary>
    Private Sub txtCarKod_TextChanged(sender As Object, e As EventArgs) Handles txtCarKod.TextChanged, txtCarUnvan.TextChanged, txtAktivite.TextChanged
        Try
            Bekle = True
        Catch
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' While Bekle is True, the form closes only when the user answers OK. Otherwise the close is
    ''' cancelled.
    ''' </summary>
    Private Sub FrmTekSiparis_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Try
                If Bekle Then
                    If Msg.Sor(Msg.AskCloseSave, True) = Windows.Forms.DialogResult.OK Then
                        e.Cancel = False
                    Else
                        e.Cancel = True
                    End If
                Else
                    e.Cancel = False
                End If
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        Catch
        End Try
    End Sub

    Private Sub txtDovTar_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTerminTar.ButtonClick
        ' Only the button at index 1 runs the bulk update, and only txtTerminTar is wired to this
        ' handler.
        If e.Button.Index = 1 Then Degistir(sender)
    End Sub

    ''' <summary>
    ''' Applies the chosen header value to every grid row, selected or not, after one confirmation.
    ''' </summary>
    Sub Degistir(ByVal sender As Object)
        Try
            Dim Str As String = ""
            Dim Deger As String = ""
            Dim Kolon As String = ""

            If sender.name = txtTerminTar.Name Then
                ' Exits before the confirmation when no date has been entered, so no row changes.
                If txtTerminTar.EditValue Is Nothing Or txtTerminTar.Text = "" Then
                    Msg.Mesaj("Lütfen Termin Tarihi Girişi Sağlayınız ...", True)
                    Exit Sub
                End If
                ' The string form of EditValue is written into the TEKHARTERMINTAR column of each
                ' row.
                Deger = txtTerminTar.EditValue.ToString.Trim
                Kolon = "TEKHARTERMINTAR"
                Str = "Termin Tarihlerini"
            End If

            If Msg.Sor("Tüm " & Str & " Değiştirmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                For i As Integer = 0 To GridView2.DataRowCount - 1
                    Dim Stkkod As String = GridView2.GetRowCellValue(i, "TEKHARSTKKOD").ToString.Trim
                    ' Rows without a stock code keep their current value.
                    If Not Stkkod = "" Then
                        GridView2.SetRowCellValue(i, Kolon, Deger)
                    End If
                Next
            End If
        Catch
        End Try
    End Sub
End Class
