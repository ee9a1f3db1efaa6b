' Handles the form's toolbar buttons and button-edit clicks: special-code lookups, printing, row
' editing on three grids, and opening stock detail or card forms for the code in a grid's focused
' row. GridView1 holds the main lines; GridView2 and GridView3 get the same add, delete, best-fit,
' column-chooser and detail actions. Paste and copy move lines between the clipboard and GridView1
' as code-tab-quantity text in the TEKHARSTKKOD and TEKHARMIKTAR columns. Changing the type combo
' calls FiyatlariYenile, which rebinds all three grids to fresh tables and calls UrunGetir row by
' row. The Bekle flag marks unsaved data: print and save-as ask first when it is set, and
' FiyatlariYenile sets it.
Imports ObredexCommon
Imports ObredexCommon.Obredex

Partial Public Class FrmTeklif
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One handler serves all three special-code button-edits. The sender's name picks the field
    ''' number 1, 2 or 3, which goes with the fixed value 1003 to FrmListOzkod. Any exception is
    ''' swallowed without a message.
    ''' </summary>
    Private Sub txtOzkod1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOzkod3.ButtonClick, txtOzkod2.ButtonClick, txtOzkod1.ButtonClick
        Try
            Dim numara As Integer
            Dim m As Integer
            m = 1003
            Dim ozelKod As ObredexForms.FrmListOzkod
            ' sender.name is late-bound, so this needs Option Strict Off. A name matching none of
            ' the three cases leaves numara at 0.
            Select Case sender.name
                Case txtOzkod1.Name : numara = 1
                Case txtOzkod2.Name : numara = 2
                Case txtOzkod3.Name : numara = 3
            End Select
            ozelKod = New ObredexForms.FrmListOzkod(numara, m)
            If ozelKod.ShowDialog = DialogResult.OK Then
                ' Only the first selected entry is used, trimmed, and written into whichever
                ' editor raised the click.
                TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Text = ozelKod.Result(0).OzKod.Trim
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to continue when the record with this id already has a nonzero TEKFISSIPREFNO.
    ''' Otherwise it opens FrmTekSiparis modally for the same id.
    ''' </summary>
    Private Sub BarButtonItem16_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKazanildi.ItemClick
        Try
            ' The text converts implicitly to Integer, so a blank or non-numeric id throws and is
            ' reported by Msg.Hata.
            Dim tklfid As Integer = txtId.Text.Trim
            ' The shared connection is closed first when open, so Open always starts from a closed
            ' state.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlClient.SqlCommand
            Dim T As SqlClient.SqlDataReader
            Komut.Connection = Baglan
            ' A row comes back only when the record exists and TEKFISSIPREFNO is not 0, so T.Read
            ' being true means the stop case.
            Komut.CommandText = "select * from TMACTEKFIS WHERE TEKFISSIPREFNO<>0 AND TEKFISID='" & tklfid & "'"
            T = Komut.ExecuteReader
            If T.Read Then
                Msg.Mesaj("Teklif Zaten Kazanılmış ...", True)
                T.Close()
                ' The connection is closed on this early exit as well as on the normal path,
                ' before any dialog is shown.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If
            T.Close()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Dim siparis As New FrmTekSiparis(tklfid)
            siparis.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Turkish and English print buttons share this handler. e.Item.Name tells TeklifYazdir
    ''' which button was pressed, after the print permission check passes.
    ''' </summary>
    Private Sub btnTurkishTeklif_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTurkishTeklif.ItemClick, btnEnglishTeklif.ItemClick
        Try
            If Yetki.ObredexTeklif(ObredexCommon.Obredex.Yetki.ObredexTeklif.Yazdir, True) = False Then Exit Sub
            Islemler.TeklifYazdir(txtId.Text.Trim, e.Item.Name)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The GridView3 toolbar handlers swallow their exceptions silently, unlike the GridView1
    ''' handlers, which report through Msg.Hata.
    ''' </summary>
    Private Sub btnSarfSatirEkle_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSarfSatirEkle.ItemClick
        Try
            Me.GridView3.AddNewRow()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The focused handle is passed to DeleteRow as it is, without the non-negative check that
    ''' btnSatirSil makes.
    ''' </summary>
    Private Sub btnSarfSatirSil_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSarfSatirSil.ItemClick
        Try
            Me.GridView3.DeleteRow(Me.GridView3.FocusedRowHandle)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSarfOtomatikGenislik_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSarfOtomatikGenislik.ItemClick
        Try
            Me.GridView3.BestFitColumns()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSarfSutunSecimi_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSarfSutunSecimi.ItemClick
        Try
            Me.GridView3.ShowCustomization()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A negative handle means no data row has focus, so nothing opens.
    ''' </summary>
    Private Sub btnSarfDetay_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSarfDetay.ItemClick
        Try
            If Me.GridView3.FocusedRowHandle < 0 Then Exit Sub
            ' A DBNull cell gives "" from ToString, so the next check exits. A Nothing value
            ' throws instead and is swallowed.
            Dim stokkodu = Me.GridView3.GetFocusedRowCellValue("TEKHARSTKKOD").ToString
            If stokkodu = "" Then Exit Sub
            Dim deskart As New ObredexStokForms.FrmDetayStk(stokkodu)
            deskart.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' These handlers mirror the GridView3 ones above, but act on GridView2.
    ''' </summary>
    Private Sub btnOpsSatirEkle_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpsSatirEkle.ItemClick
        Try
            Me.GridView2.AddNewRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOpsSatirSil_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpsSatirSil.ItemClick
        Try
            Me.GridView2.DeleteRow(Me.GridView2.FocusedRowHandle)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOpsOtomatikGenislik_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpsOtomatikGenislik.ItemClick
        Try
            Me.GridView2.BestFitColumns()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOpsSutunSecimi_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpsSutunSecimi.ItemClick
        Try
            Me.GridView2.ShowCustomization()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOpsDetay_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpsDetay.ItemClick
        Try
            ' Same guards as btnSarfDetay: a data row must have focus and the code must be
            ' non-empty before FrmDetayStk opens.
            If Me.GridView2.FocusedRowHandle < 0 Then Exit Sub
            Dim stokkodu = Me.GridView2.GetFocusedRowCellValue("TEKHARSTKKOD").ToString
            If stokkodu = "" Then Exit Sub
            Dim deskart As New ObredexStokForms.FrmDetayStk(stokkodu)
            deskart.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inserting the new row is left to Views.Grid.ArayaSatir; failures are shown through Msg.Hata.
    ''' </summary>
    Private Sub btnSatirEkle_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirEkle.ItemClick
        Try
            Views.Grid.ArayaSatir(Me.GridView1)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSatirSil_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirSil.ItemClick
        Try
            ' Deletes only when a real data row has focus; negative handles are ignored.
            If Me.GridView1.FocusedRowHandle >= 0 Then
                Me.GridView1.DeleteRow(Me.GridView1.FocusedRowHandle)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Private Sub btnOtomatikGenislik_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOtomatikGenislik.ItemClick
        Try
            Me.GridView1.BestFitColumns()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens GridView1's column chooser; errors are reported, unlike the GridView2 and GridView3
    ''' versions.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSutunSecimi.ItemClick
        Try
            Me.GridView1.ShowCustomization()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parses clipboard text into KOD/MIKTAR pairs, then writes them into GridView1 starting at the
    ''' focused row.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYapistir.ItemClick
        ' A typed buffer: the MIKTAR column is Decimal, so a non-numeric quantity fails here,
        ' before any grid row is added or changed.
        Dim TableCopy As New DataTable
        With TableCopy.Columns
            .Add("KOD", GetType(String))
            .Add("MIKTAR", GetType(Decimal))
        End With
        Dim numara As Integer
        Try
            Dim panoMetni As String
            ' Line feeds and runs of three tabs are removed, then the text is split on CR.
            ' Example: "A1\t5\r\nB2\t3\r\n" becomes the lines "A1\t5", "B2\t3" and "", and the
            ' empty one is skipped.
            panoMetni = Clipboard.GetText.Replace(Chr(10), "").Replace(Chr(9) & Chr(9) & Chr(9), "")
            Dim lines = panoMetni.Split(vbCr)

            For a = 0 To lines.Length - 1
                Dim satirstr As String = lines(a).Replace(Chr(10), "")
                If satirstr = "" Then Continue For
                ' A line with one field gets quantity 0, and a line with two fields gets code and
                ' quantity. Lines with three or more fields are dropped.
                Select Case satirstr.Split(Chr(9)).Length
                    Case 0
                    Case 1
                        TableCopy.Rows.Add(satirstr.Split(Chr(9))(0), 0)
                    Case 2
                        ' The quantity string is converted to Decimal by the DataTable. Example:
                        ' "B2\t3" adds KOD "B2", MIKTAR 3.
                        TableCopy.Rows.Add(satirstr.Split(Chr(9))(0), satirstr.Split(Chr(9))(1))
                End Select
            Next
            ' numara is the focused handle minus 1, so pasted row k lands at handle focused + k.
            numara = Me.GridView1.FocusedRowHandle - 1
            For a = 0 To TableCopy.Rows.Count - 1
                ' One AddNewRow call is made per pasted line, before any values are written.
                Me.GridView1.AddNewRow()
            Next
            For k = 0 To TableCopy.Rows.Count - 1
                ' Example: with focus on handle 2 and two pasted lines, handles 2 and 3 receive
                ' the codes and quantities, replacing what those rows held.
                Me.GridView1.FocusedRowHandle = numara + 1 + k
                GridView1.SetFocusedRowCellValue("TEKHARSTKKOD", TableCopy.Rows(k).Item(0).ToString.Trim)
                GridView1.SetFocusedRowCellValue("TEKHARMIKTAR", TableCopy.Rows(k).Item(1).ToString.Trim)
            Next
        Catch ex As Exception
            TableCopy.Dispose()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the focused product line as code, a tab and quantity, the form that Yapıştır reads.
    ''' </summary>
    Private Sub btnCopy_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCopy.ItemClick
        Try
            ' With no focused row the cell value is Nothing, so ToString throws and Msg.Hata
            ' reports it.
            Clipboard.SetText(GridView1.GetFocusedRowCellValue("TEKHARSTKKOD").ToString & Chr(9) & GridView1.GetFocusedRowCellValue("TEKHARMIKTAR").ToString & vbCrLf)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYukari_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYukari.ItemClick
        Try
            ' The move is done by the Views.Grid wrapper around GridView1; failures are swallowed.
            Dim grd As New Views.Grid(Me.GridView1)
            grd.UpRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAsagi_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAsagi.ItemClick
        Try
            Dim grd As New Views.Grid(Me.GridView1)
            grd.DownRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisardanAl.ItemClick
        Try
            ' Hands GridView1 itself to FrmImports together with 1003, the same value passed to
            ' FrmListOzkod above.
            Dim form As New ObredexForms.FrmImports(Me.GridView1, 1003)
            form.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDetay_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDetay.ItemClick
        Try
            Dim stokkodu As String
            ' With no data row focused the handler does nothing; with an empty code it shows a
            ' message instead of the detail form.
            If Me.GridView1.FocusedRowHandle >= 0 Then
                stokkodu = Me.GridView1.GetFocusedRowCellValue("TEKHARSTKKOD").ToString.Trim
                If stokkodu = "" Then
                    Msg.Mesaj("Lütfen Önce Ürün Seçimi Yapınız ...", True)
                    Exit Sub
                Else
                    Dim deskart As New ObredexStokForms.FrmDetayStk(Me.GridView1.GetFocusedRowCellValue("TEKHARSTKKOD").ToString.Trim)
                    deskart.ShowDialog()
                End If
            Else

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The print permission is checked first. When Bekle is set, the user must answer OK to go on
    ''' with unsaved data.
    ''' </summary>
    Private Sub butonYazdir_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles butonYazdir.ItemClick
        Try
            'Yetkiler
            If Yetki.ObredexTeklif(ObredexCommon.Obredex.Yetki.ObredexTeklif.Yazdir, True) = False Then Exit Sub

            If Bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbCrLf & "Yinede Devam Etmek İstediğinizden Emin Misiniz ...", True) = Windows.Forms.DialogResult.OK Then
                Else : Exit Sub
                End If
            End If

            ' Opens the design-type list for the TTeklif module and the current id, with an empty
            ' string and 0 for the other arguments.
            Dim a As New ObredexForms.FrmListDizaynTip(Obredex.Enums.Design.Moduller.TTeklif, txtId.Text.Trim, "", 0)
            a.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtteslimatsekli_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtteslimatsekli.ButtonClick
        Try
            ' Only the editor button at index 1 reacts. The editor itself goes to TeslimatTip
            ' along with Islemler.Command.
            If e.Button.Index = 1 Then

                Dim f As New ObredexCommon.Obredex.Data.TTech.Repository.TeslimatTip(ObredexCommon.Islemler.Command, txtteslimatsekli)

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtOdemeSekli_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOdemeSekli.ButtonClick
        Try
            ' Only the button at index 1 calls OdemeGetir; other buttons do nothing.
            If e.Button.Index = 1 Then
                OdemeGetir()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFarkliKaydet.ItemClick

        Try

            ' Same unsaved-data prompt as printing, using Msg.AskSaveAs; only OK reaches
            ' FarkliKaydet.
            If Bekle = True Then
                If Msg.Sor(Msg.AskSaveAs, True) = Windows.Forms.DialogResult.OK Then
                Else : Exit Sub
                End If
            End If
            FarkliKaydet()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnSeciliUrunKart_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliUrunKart.ItemClick
        Try
            Dim stokkodu As String
            ' There is no focus check: a Nothing cell value throws on ToString and is swallowed.
            stokkodu = Me.GridView1.GetFocusedRowCellValue("TEKHARSTKKOD").ToString.Trim()

            If stokkodu = "" Then
                Msg.Mesaj("Lütfen Ürün Seçimi Yapınız ...", True)
                Exit Sub
            Else
                ' The card opens only when MdlUrun is set in the first Config entry. Show is
                ' modeless, so several cards can stay open at once.
                If ObredexCommon.Islemler.Config(0).MdlUrun = True Then
                    Dim Urun As New ObredexStokForms.FrmStkKart
                    Urun.Eski_stok(stokkodu)
                    Urun.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSeciliOpsKartı_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliOpsKartı.ItemClick
        Try
            Dim stokkodu As String
            ' Same as btnSeciliUrunKart_ItemClick_1, but reads the focused row of GridView2.
            stokkodu = Me.GridView2.GetFocusedRowCellValue("TEKHARSTKKOD").ToString.Trim()

            If stokkodu = "" Then
                Msg.Mesaj("Lütfen Ürün Seçimi Yapınız ...", True)
                Exit Sub
            Else

                If ObredexCommon.Islemler.Config(0).MdlUrun = True Then
                    Dim Urun As New ObredexStokForms.FrmStkKart
                    Urun.Eski_stok(stokkodu)
                    Urun.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSeciliSarfKartı_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliSarfKartı.ItemClick
        Try
            Dim stokkodu As String
            ' Same again, for the focused row of GridView3.
            stokkodu = Me.GridView3.GetFocusedRowCellValue("TEKHARSTKKOD").ToString.Trim()

            If stokkodu = "" Then
                Msg.Mesaj("Lütfen Ürün Seçimi Yapınız ...", True)
                Exit Sub
            Else
                If ObredexCommon.Islemler.Config(0).MdlUrun = True Then
                    Dim Urun As New ObredexStokForms.FrmStkKart
                    Urun.Eski_stok(stokkodu)
                    Urun.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub checkRevizyon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkRevizyon.CheckedChanged
        Try
            If checkRevizyon.Checked = True Then
                txtrevizyontar.Visible = True
                lblrevizyontar.Visible = True
                ' A value of "01.01.1900", empty text or Nothing all count as unset, and get
                ' today's date in the current culture's short format.
                If txtrevizyontar.EditValue = "01.01.1900" Or txtrevizyontar.Text = "" Or txtrevizyontar.EditValue Is Nothing Then
                    txtrevizyontar.EditValue = Now.ToShortDateString
                End If
            Else
                txtrevizyontar.Visible = False
                lblrevizyontar.Visible = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtTeklifTipi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTeklifTipi.EditValueChanged
        Try
            ' TeklifTipiDegisiyor is true while FiyatlariYenile runs, so changes made during the
            ' reload do not start another prompt.
            If Me.TeklifTipiDegisiyor Then Return
            If Me.txtTeklifTipi.SelectedIndex < 0 Then Return

            Dim seciliTip As Integer = Me.txtTeklifTipi.SelectedIndex
            Dim urunVarMi As Boolean = False

            ' The prompt is skipped entirely when no GridView1 row has a non-empty, non-null code.
            For i As Integer = 0 To Me.GridView1.DataRowCount - 1
                Dim val As Object = Me.GridView1.GetRowCellValue(i, "TEKHARSTKKOD")
                If val IsNot Nothing AndAlso val IsNot DBNull.Value AndAlso _
                   val.ToString.Trim <> "" Then
                    urunVarMi = True
                    Exit For
                End If
            Next

            If Not urunVarMi Then Return

            Dim mesaj As String
            ' Index 0 asks about domestic prices; any other index asks about foreign prices.
            If seciliTip = 0 Then
                mesaj = "Yurt İçi Stok Fiyatları Yüklensin Mi ?"
            Else
                mesaj = "Yurt Dışı Stok Fiyatları Yüklensin Mi ?"
            End If

            ' Declining leaves the new type selected without reloading prices.
            If Msg.Sor(mesaj, False) <> Windows.Forms.DialogResult.OK Then Return

            Me.TeklifTipiDegisiyor = True
            ' The inner Finally clears the guard even when FiyatlariYenile throws; the outer Catch
            ' then reports the error.
            Try
                FiyatlariYenile()
            Finally
                Me.TeklifTipiDegisiyor = False
            End Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the GridView1 lines from their stock codes alone and re-runs UrunGetir on each, so
    ''' prices come from the current lookup.
    ''' </summary>
    Private Sub FiyatlariYenile()
        ' Posting the editor and the current row first makes sure an in-progress edit is part of
        ' the snapshot taken below.
        Me.GridView1.PostEditor()
        Me.GridView1.UpdateCurrentRow()

        Dim dt As DataTable = TryCast(Me.GridControl1.DataSource, DataTable)
        If dt Is Nothing Then Return

        ' Clone copies only the schema. tempDt then receives every non-deleted row with a
        ' non-empty code, with its values.
        Dim tempDt As DataTable = dt.Clone()

        For i As Integer = 0 To Me.GridView1.DataRowCount - 1
            Dim row As DataRow = Me.GridView1.GetDataRow(i)
            If row Is Nothing OrElse row.RowState = DataRowState.Deleted Then Continue For

            Dim stkKodu As String
            If row.IsNull("TEKHARSTKKOD") Then
                stkKodu = ""
            Else
                stkKodu = row("TEKHARSTKKOD").ToString.Trim
            End If
            If stkKodu <> "" Then
                tempDt.ImportRow(row)
            End If
        Next

        ' yeniDt2 and yeniDt3 start empty and nothing is imported into them, so GridView2 and
        ' GridView3 end up with no rows.
        Dim yeniDt As DataTable = dt.Clone()

        Dim dt2 As DataTable = TryCast(Me.GridControl2.DataSource, DataTable)
        Dim dt3 As DataTable = TryCast(Me.GridControl3.DataSource, DataTable)
        ' A side grid whose DataSource is not a DataTable gets a table with dt's schema instead.
        Dim yeniDt2 As DataTable = If(dt2 Is Nothing, dt.Clone(), dt2.Clone())
        Dim yeniDt3 As DataTable = If(dt3 Is Nothing, dt.Clone(), dt3.Clone())

        ' YanBekle stays true while the grids are rebound and rows are imported, and the Finally
        ' resets it even on failure.
        Me.YanBekle = True
        Try
            Me.GridControl1.DataSource = yeniDt
            Me.GridControl2.DataSource = yeniDt2
            Me.GridControl3.DataSource = yeniDt3

            For Each row As DataRow In tempDt.Rows
                yeniDt.ImportRow(row)
            Next
        Finally
            Me.YanBekle = False
        End Try

        ' YanBekle is false again here. Each row is focused before UrunGetir so the call works on
        ' that row of GridView1.
        For i As Integer = 0 To Me.GridView1.DataRowCount - 1
            Dim stkKodu As String = Me.GridView1.GetRowCellValue(i, "TEKHARSTKKOD").ToString.Trim
            If stkKodu = "" Then Continue For

            Me.GridView1.FocusedRowHandle = i
            UrunGetir(stkKodu, Me.GridView1)
        Next
        Me.YanBekle = True
        Try
            ' 0 To 20 is inclusive, so 21 blank rows are appended after the reloaded lines.
            For i As Integer = 0 To 20
                Me.GridView1.AddNewRow()
            Next
        Finally
            Me.YanBekle = False
        End Try
        ' Each grid's focus goes to its first row, or to -1 when the grid is empty.
        Me.GridView1.FocusedRowHandle = If(Me.GridView1.DataRowCount > 0, 0, -1)
        Me.GridView2.FocusedRowHandle = If(Me.GridView2.DataRowCount > 0, 0, -1)
        Me.GridView3.FocusedRowHandle = If(Me.GridView3.DataRowCount > 0, 0, -1)
        ' Setting Bekle marks the form as changed, so printing and save-as ask before continuing.
        Me.Bekle = True

    End Sub

End Class
