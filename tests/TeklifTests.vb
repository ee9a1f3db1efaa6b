Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Obredex.Editors

''' <summary>The quote editor FrmTeklif as the example opens it.</summary>
Public Class TeklifTests
    Implements IDisposable

    ''' <summary>
    ''' Empties the shared message log so that each test's assertions on Messages.Log see only the
    ''' messages raised during that test.
    ''' </summary>
    Public Sub New()
        Messages.Log.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kapat runs after every test, so forms left open by one test do not carry over into the
        ' next.
        Kapat()
    End Sub

    Private Shared Function Yeni() As DalneLor.FrmTeklif
        ' FormAc returns the form by name, and the cast lets the tests reach FrmTeklif's controls
        ' directly. The form is shown before it is returned, so every test works on a visible
        ' editor.
        Dim f = CType(DalneLor.Example.Host.FormAc("FrmTeklif"), DalneLor.FrmTeklif)
        f.Show()
        Return f
    End Function

    Private Shared Function Eski(id As Integer) As DalneLor.FrmTeklif
        Dim f = Yeni()
        ' Opens a blank editor first and then loads the saved quote with the given id into it. The
        ' tests use this form to check what was written to the database.
        f.Eski(id)
        Return f
    End Function

    Private Shared Sub Yaz(v As GridView, satir As Integer, alan As String, deger As Object)
        ' Focuses the row first and then sets the cell through the focused row, as a user edit
        ' would. The line recomputations the tests check depend on this path.
        v.FocusedRowHandle = satir
        v.SetFocusedRowCellValue(alan, deger)
    End Sub

    ''' <summary>The rows of a grid that hold a stock code, as "code quantity price discount total".</summary>
    Private Shared Function Satirlar(v As GridView) As String()
        ' Keeps only rows whose stock code reads as non-empty, so the form's blank lines drop out.
        ' Decimals are printed with "0.##" in the invariant culture, so 48000.00 becomes "48000"
        ' and 12.40 becomes "12.4", whatever the machine's locale.
        Return Enumerable.Range(0, v.DataRowCount).Where(Function(i) v.GetRowCellValue(i, "TEKHARSTKKOD").ToString <> "").
            Select(Function(i) String.Join(" ", {"TEKHARSTKKOD", "TEKHARMIKTAR", "TEKHARFIYAT", "TEKHARISKYUZ1", "TEKHARTUTAR"}.Select(Function(a) If(TypeOf v.GetRowCellValue(i, a) Is Decimal, CDec(v.GetRowCellValue(i, a)).ToString("0.##", Globalization.CultureInfo.InvariantCulture), v.GetRowCellValue(i, a).ToString)))).ToArray
    End Function

    <Fact>
    Public Sub NewQuoteSavesAndReadsBackAndResavingReplacesItsLines()
        Dim id As Integer
        Ui(Sub()
               Dim f = Yeni()
               Assert.Equal(Today, CDate(f.txtTar.EditValue).Date)
               ' A new quote starts with 21 empty lines in the main grid.
               Assert.Equal(21, f.GridView1.DataRowCount)
               Assert.Equal("Kaynak", f.lblOzkod1.Text)
               f.txtCarKod.Text = "C001"
               f.txtKonu.Text = "Deneme"
               Yaz(f.GridView1, 0, "TEKHARSTKKOD", "LVL-XS40")
               Yaz(f.GridView1, 1, "TEKHARSTKKOD", "DBR-300S-1")
               ' Only row 0 gets quantity 2, so row 1 keeps the default quantity of 1.
               Yaz(f.GridView1, 0, "TEKHARMIKTAR", 2D)
               f.btnKaydet.PerformClick()
               ' A successful save fills txtId with the new header id, and the database checks
               ' after the UI block use it.
               id = CInt(f.txtId.Text)
               Dim g = Eski(id)
               Assert.Equal("Deneme", g.txtKonu.Text)
               ' Reloaded totals are quantity × price less discount. For example, 2 × 48000 less
               ' 10 % gives 86400, and 1 × 64000 less 10 % gives 57600.
               Assert.Equal({"LVL-XS40 2 48000 10 86400", "DBR-300S-1 1 64000 10 57600"}, Satirlar(g.GridView1))
               ' The option and third grids were never edited, yet the reload shows lines in them.
               ' Picking the main stock codes filled them in before the save.
               Assert.Equal({"OPS-VAKUM 1 4200 5 3990", "OPS-KONV 1 3100 5 2945"}, Satirlar(g.GridView2))
               Assert.Equal(2, Satirlar(g.GridView3).Length)
               Yaz(g.GridView1, 0, "TEKHARMIKTAR", 1D)
               g.GridView2.DeleteRow(0)
               g.btnKaydet.PerformClick()
           End Sub)
        ' The stored creator is the logged-in user, and it is checked later by the delete rule.
        Assert.Equal("ADMIN", Deger("SELECT TEKFISILKKULKOD FROM TMACTEKFIS WHERE TEKFISID=@ID", "@ID", id))
        ' Lines come back ordered by stock type (0 main, 1 option, 2 the third grid) and then by
        ' line number. The deleted option is gone, and OPS-KONV now carries number 1.
        Assert.Equal({"0 1 LVL-XS40 1", "0 2 DBR-300S-1 1", "1 1 OPS-KONV 1", "2 1 SRF-ZIM-120 1", "2 2 SRF-FIRCA 1"},
                     Sql("SELECT TEKHARSTKTIP,TEKHARSIRANO,TEKHARSTKKOD,TEKHARMIKTAR FROM TMACTEKHAR WHERE TEKHARTEKFISID=@ID ORDER BY TEKHARSTKTIP,TEKHARSIRANO", "@ID", id).Rows.Cast(Of DataRow).
                     Select(Function(r) $"{r(0)} {r(1)} {r(2)} {CDec(r(3)):0.##}"))
    End Sub

    <Fact>
    Public Sub SaveRefusesAnUnknownStockCode()
        ' The header count taken before the attempt must be unchanged afterwards, which proves
        ' that nothing was written.
        Dim sayi = Deger("SELECT COUNT(*) FROM TMACTEKFIS")
        Ui(Sub()
               Dim f = Yeni()
               Yaz(f.GridView1, 0, "TEKHARSTKKOD", "YOK-BOYLE-KOD")
               f.btnKaydet.PerformClick()
               ' An empty id shows that the save stopped before inserting a header.
               Assert.Equal("", f.txtId.Text)
           End Sub)
        ' The refusal message names the unknown code.
        Assert.Contains(Messages.Log, Function(m) m.Contains("YOK-BOYLE-KOD"))
        Assert.Equal(sayi, Deger("SELECT COUNT(*) FROM TMACTEKFIS"))
    End Sub

    <Fact>
    Public Sub StockCodeBringsListPricesByQuoteTypeAndATypeChangeReloadsThem()
        Ui(Sub()
               Dim f = Yeni()
               Yaz(f.GridView1, 0, "TEKHARSTKKOD", "LVL-XS40")
               Assert.Equal("Leveltech XS40 Kalibrasyon Makinesi", f.GridView1.GetRowCellValue(0, "TEKHARSTKCINS"))
               ' Picking the code alone fills the description and a list price with its discount:
               ' 48000 less 10 % gives 43200.
               Assert.Equal({"LVL-XS40 1 48000 10 43200"}, Satirlar(f.GridView1))
               Assert.Equal({"OPS-VAKUM 1 4200 5 3990", "OPS-KONV 1 3100 5 2945"}, Satirlar(f.GridView2))
               Assert.Equal({"SRF-ZIM-120 1 45 0 45", "SRF-FIRCA 1 380 10 342"}, Satirlar(f.GridView3))
               f.btnOpsSatirEkle.PerformClick()
               ' The new option row gets its own price the same way: 5800 less 5 % gives 5510.
               Yaz(f.GridView2, 2, "TEKHARSTKKOD", "OPS-TOZ")
               Assert.Equal("OPS-TOZ 1 5800 5 5510", Satirlar(f.GridView2)(2))
               ' Changing the quote type reprices the lines already entered. Type 1 gives 52000
               ' less 5 % = 49400 in the main grid, and options without a discount.
               f.txtTeklifTipi.SelectedIndex = 1
               Assert.Equal({"LVL-XS40 1 52000 5 49400"}, Satirlar(f.GridView1))
               Assert.Equal({"OPS-VAKUM 1 4600 0 4600", "OPS-KONV 1 3400 0 3400"}, Satirlar(f.GridView2))
           End Sub)
    End Sub

    <Fact>
    Public Sub OptionRowIsAddedPickedWhileItsEditorIsOpenAndDeleted()
        Ui(Sub()
               Dim f = Yeni()
               Dim v = f.GridView2
               f.btnOpsSatirEkle.PerformClick()
               ' InnerGrid is a DataGridView, so the test edits it at that level to open a real
               ' cell editor.
               Dim g = f.GridControl2.InnerGrid
               ' Selects the stock-code column on the row just added, so BeginEdit opens the
               ' editor on that cell.
               g.CurrentCell = g(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "TEKHARSTKKOD").Index, v.FocusedRowHandle)
               Assert.True(g.BeginEdit(False))
               ' Registers the reply for the stock list dialog before the cell button opens it.
               ' The dialog then picks the code while the editor is still open.
               Diyalog(Of ObredexStokForms.FrmListStk)(Sub(d) d.Sec("OPS-TOZ"))
               v.PressCellButton()
               ' The picked code must land in the open editing control, not only in the underlying
               ' row.
               Assert.Equal("OPS-TOZ", g.EditingControl.Text)
               ' The line fills in and prices only after EndEdit commits the edit.
               g.EndEdit()
               Assert.Equal({"OPS-TOZ 1 5800 5 5510"}, Satirlar(v))
               f.btnOpsSatirSil.PerformClick()
               Assert.Empty(Satirlar(v))
           End Sub)
    End Sub

    <Fact>
    Public Sub LineEditsRecomputeAndTheDiscountIsCappedWithoutPermission()
        Ui(Sub()
               Dim f = Yeni()
               Dim v = f.GridView1
               Yaz(v, 0, "TEKHARISKYUZ1", 10D)
               Yaz(v, 0, "TEKHARMIKTAR", 2D)
               Yaz(v, 0, "TEKHARFIYAT", 50D)
               ' Price and quantity edits recompute the total: 2 × 50 less 10 % = 90.
               Assert.Equal(90D, CDec(v.GetRowCellValue(0, "TEKHARTUTAR")))
               Yaz(v, 0, "TEKHARTUTAR", 80D)
               ' Editing the total works backwards to the discount: 80 out of a gross 100 is a 20
               ' % discount.
               Assert.Equal(20D, CDec(v.GetRowCellValue(0, "TEKHARISKYUZ1")))
               Yaz(v, 1, "TEKHARTUTAR", 80D)
               ' Row 1 has no stock code or price, so a typed total leaves its discount at 0.
               Assert.Equal(0D, CDec(v.GetRowCellValue(1, "TEKHARISKYUZ1")))
               Yaz(v, 2, "TEKHARSTKKOD", "LVL-XS40")
               ' The permission flag is restored in Finally, so a failing edit cannot leave later
               ' tests without the discount permission.
               DalneLor.Islemler.YetkiTeklif = False
               Try
                   Yaz(v, 2, "TEKHARISKYUZ1", 25D)
               Finally
                   DalneLor.Islemler.YetkiTeklif = True
               End Try
               ' Satirlar lists only rows with a code, so element 0 is row 2. Its discount stays
               ' at the list value of 10 instead of the 25 requested without permission.
               Assert.Equal("LVL-XS40 1 48000 10 43200", Satirlar(v)(0))
           End Sub)
    End Sub

    <Fact>
    Public Sub CustomerCodeAndEnterLoadsOneHitAndRefusesAClosedCustomer()
        ' The inserted customer has both status flags set to 0. The test expects Enter on this
        ' code to be refused.
        Sql("INSERT INTO CARKART (CARKOD,CARUNVAN,CARYETKILI,CARCALFLAG,CARKARALISTEFLAG,CARYAZADRNO) VALUES ('KAPALI1','Kapanmış Firma','Kimse',0,0,1)")
        Using b As New Bitmap(5, 5), ms As New IO.MemoryStream
            b.Save(ms, Imaging.ImageFormat.Png)
            ' Stores a 5-pixel PNG as the customer's picture, so the logo width shows which image
            ' the form loaded.
            Sql("INSERT INTO RESIMLER (RESIMKOD,RESIMMODUL,RESIMITEMNO,RESIMDETAY) VALUES ('C001',2,1,@R)", "@R", ms.ToArray)
        End Using
        Try
            Ui(Sub()
                   Dim f = Yeni()
                   ' OnKeyDown is protected, so reflection calls it to deliver an Enter key to the
                   ' text box.
                   Dim enter = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' The box holds the code followed by a name fragment, and Enter must still
                   ' resolve to the single matching customer and replace the text with its code.
                   f.txtCarKod.Text = "C001 Anadolu"
                   enter.Invoke(f.txtCarKod, {New KeyEventArgs(Keys.Return)})
                   Assert.Equal("C001 Anadolu Metal Sanayi A.Ş. Organize Sanayi Bölgesi 5. Cad. Bursa", $"{f.txtCarKod.Text} {f.txtCarUnvan.Text} {f.txtAdr1.Text} {f.txtIl.Text}")
                   Assert.Equal(5, f.pngLogo.Image.Width)
                   ' A form whose connections share a pool of one: a picture load that kept its
                   ' connection would leave the next one waiting until it times out.
                   Dim oturum = ObredexCommon.Islemler.Command.Connection
                   Dim eski = oturum.ConnectionString
                   ' The narrowed string is applied only while the form is created and is restored
                   ' in Finally, so later forms get the normal pool.
                   oturum.ConnectionString = Baglanti & ";Max Pool Size=1;Connect Timeout=2"
                   Dim h As DalneLor.FrmTeklif
                   Try
                       h = Yeni()
                   Finally
                       oturum.ConnectionString = eski
                   End Try
                   ' Loading twice in a row checks that the first load handed its connection back.
                   For i = 1 To 2
                       h.ResimGetir("C001", "Kayıtlı", h.pngLogo)
                       Assert.Equal(5, h.pngLogo.Image.Width)
                   Next
                   Dim g = Yeni()
                   g.txtCarKod.Text = "KAPALI1"
                   enter.Invoke(g.txtCarKod, {New KeyEventArgs(Keys.Return)})
                   ' A refused customer leaves the name box empty, and the reason appears in the
                   ' log checked after the UI block.
                   Assert.Equal("", g.txtCarUnvan.Text)
               End Sub)
        Finally
            ' The picture row is removed in Finally so other tests see a customer without a logo.
            Sql("DELETE FROM RESIMLER WHERE RESIMKOD='C001'")
        End Try
        Assert.Contains(Messages.Log, Function(m) m.Contains("Kapalı"))
    End Sub

    <Fact>
    Public Sub SaveAsKeepsLinesAndClearsCustomerAndId()
        Dim id = TeklifYaz("C001", Now)
        SatirYaz(id, "LVL-XS40", 1, 100, 0)
        Ui(Sub()
               Dim f = Eski(id)
               f.btnFarkliKaydet.PerformClick()
               ' The three pipes joining empty values give "||". Id, customer code and name must
               ' all be cleared while the lines stay.
               Assert.Equal("||", f.txtId.Text & "|" & f.txtCarKod.Text & "|" & f.txtCarUnvan.Text)
               Assert.Equal({"LVL-XS40 1 100 0 100"}, Satirlar(f.GridView1))
           End Sub)
    End Sub

    <Fact>
    Public Sub OnlyTheCreatorDeletesAQuoteWithItsLinesAndActivities()
        Dim benim = TeklifYaz("C001", Now)
        ' The third argument records a different user as the creator of this quote.
        Dim baskasi = TeklifYaz("C001", Now, "SATIS1")
        For Each id In {benim, baskasi}
            SatirYaz(id, "LVL-XS40", 1, 100, 0)
            ' Each quote gets one line and one activity row, so a delete has something to cascade
            ' to.
            Sql("INSERT INTO TEKAKT (TEKAKTREFNO,TEKAKTSIRANO,TEKAKTMODUL,TEKAKTTAR,TEKAKTDURUMU) VALUES (@ID,1,1003,@T,'Bekliyor')", "@ID", id, "@T", Now)
        Next
        Ui(Sub()
               Eski(benim).btnSil.PerformClick()
               Eski(baskasi).btnSil.PerformClick()
           End Sub)
        ' Counts header, lines and activities for one id. "0 0 0" means everything was removed,
        ' and "1 1 1" means nothing was.
        Dim say = Function(id As Integer) $"{Deger("SELECT COUNT(*) FROM TMACTEKFIS WHERE TEKFISID=@ID", "@ID", id)} {Deger("SELECT COUNT(*) FROM TMACTEKHAR WHERE TEKHARTEKFISID=@ID", "@ID", id)} {Deger("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTREFNO=@ID", "@ID", id)}"
        Assert.Equal("0 0 0", say(benim))
        Assert.Equal("1 1 1", say(baskasi))
        ' The second delete is refused with a message saying the quote belongs to someone else.
        Assert.Contains(Messages.Log, Function(m) m.Contains("Tarafınıza Ait Değil"))
    End Sub

    <Fact>
    Public Sub LineToolsCopyPasteExportAndImport()
        Ui(Sub()
               Dim f = Yeni()
               Dim v = f.GridView1
               Yaz(v, 0, "TEKHARSTKKOD", "LVL-XS40")
               Yaz(v, 0, "TEKHARMIKTAR", 3D)
               Yaz(v, 1, "TEKHARSTKKOD", "DBR-300S-1")
               v.FocusedRowHandle = 0
               f.btnCopy.PerformClick()
               v.FocusedRowHandle = 2
               f.btnYapistir.PerformClick()
               ' Paste onto row 2 copies both the code and the edited quantity of 3 from row 0.
               Assert.Equal("LVL-XS40 3", v.GetRowCellValue(2, "TEKHARSTKKOD") & " " & CDec(v.GetRowCellValue(2, "TEKHARMIKTAR")).ToString("0.##"))
               Dim dosya = IO.Path.GetTempFileName
               ' The export dialog's reply is queued before the button that opens it. It writes
               ' the grid to the temp file.
               Diyalog(Of ObredexForms.FrmExport)(Sub(d)
                                                      d.Yol = dosya
                                                      d.DisaVer()
                                                  End Sub)
               f.btnDisaVer.PerformClick()
               ' Exporting leaves the three coded lines in place.
               Assert.Equal(3, Satirlar(v).Length)
               Assert.Contains("DBR-300S-1", IO.File.ReadAllText(dosya))
               ' The import file holds one tab-separated line of code and quantity.
               IO.File.WriteAllText(dosya, "OPS-TOZ" & vbTab & "2" & vbCrLf)
               Diyalog(Of ObredexForms.FrmImports)(Sub(d)
                                                       d.Yol = dosya
                                                       d.Al()
                                                   End Sub)
               f.btnDisardanAl.PerformClick()
               ' The imported code appears as a new priced line among the existing ones.
               Assert.Contains(Satirlar(v), Function(s) s.StartsWith("OPS-TOZ "))
               IO.File.Delete(dosya)
           End Sub)
    End Sub
    <Fact>
    Public Sub ListLoadsTheChosenQuoteOnlyWithEditPermission()
        Dim id = TeklifYaz("C002", Now)
        Ui(Sub()
               Dim f = Yeni()
               Diyalog(Of DalneLor.FrmListTeklif)(Sub(d)
                                                      ' Satir finds the list row holding the new quote's
                                                      ' id, and the button then confirms the choice.
                                                      d.GridObmelioListFisTeklif.FocusedRowHandle = Satir(d.GridObmelioListFisTeklif, id)
                                                      d.BarButtonItem2.PerformClick()
                                                  End Sub)
               f.btnListe.PerformClick()
               ' The chosen quote is loaded into the open editor, with its id and customer code.
               Assert.Equal($"{id} C002", f.txtId.Text & " " & f.txtCarKod.Text)
               ' With only read permission, the list must not open for choosing, and the refusal
               ' is logged under the edit permission's name.
               Yetkili("OKUMA", Sub() Assert.False(Cevapla(Of DalneLor.FrmListTeklif)(Sub(d) d.Close(), Sub() Yeni().btnListe.PerformClick())))
           End Sub)
        Assert.Contains(Messages.Log, Function(m) m.Contains("TeklifDuzenleme"))
    End Sub

    <Fact>
    Public Sub PrintNeedsThePrintPermission()
        Dim id = TeklifYaz("C001", Now)
        SatirYaz(id, "LVL-XS40", 1, 100, 0)
        Ui(Sub()
               Eski(id).btnEnglishTeklif.PerformClick()
               ' The English button opens a preview whose first page comes from the English quote
               ' report.
               Assert.Equal("RprInvoice", Application.OpenForms.OfType(Of DevExpress.XtraReports.UI.ReportPreviewForm).Single.Report.Pages(0).Report.GetType.Name)
               Yetkili("OKUMA", Sub() Eski(id).btnTurkishTeklif.PerformClick())
               ' Still exactly one preview, because the print attempt with read-only permission
               ' opened none.
               Assert.Single(Application.OpenForms.OfType(Of DevExpress.XtraReports.UI.ReportPreviewForm))
           End Sub)
        Assert.Contains(Messages.Log, Function(m) m.Contains("Yazdir"))
    End Sub

    <Fact>
    Public Sub LeavingTheCurrencyTakesItsSellingRate()
        Ui(Sub()
               Dim f = Yeni()
               Dim kur = New ObredexCommon.Obredex.Views.DovizKurlari().Detay
               Dim ayril = GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
               f.txtDovKod.Text = "USD"
               ayril.Invoke(f.txtDovKod, {EventArgs.Empty})
               ' Leaving the currency box copies that currency's selling rate from the rate table
               ' into the rate box.
               Assert.Equal(kur.UsdSatis, CDec(f.txtDovKur.EditValue))
               f.txtDovKod.Text = "EURO"
               ayril.Invoke(f.txtDovKod, {EventArgs.Empty})
               Assert.Equal(kur.EuroSatis, CDec(f.txtDovKur.EditValue))
               f.txtDovKod.Text = "EUR"
               ayril.Invoke(f.txtDovKod, {EventArgs.Empty})
               ' "EUR" is not a code the form recognises, so the rate falls to 0, while "EURO"
               ' gets the euro rate.
               Assert.Equal(0D, CDec(f.txtDovKur.EditValue))
           End Sub)
    End Sub

    <Fact>
    Public Sub UnsavedChangesAskBeforeANewQuote()
        Ui(Sub()
               Dim f = Yeni()
               f.txtKonu.Text = "Kaydedilmedi"
               ' The queued Cancel answers the unsaved-changes prompt, so the first click keeps
               ' the edited subject.
               Messages.Answers.Enqueue(DialogResult.Cancel)
               f.btnYeni.PerformClick()
               Assert.Equal("Kaydedilmedi", f.txtKonu.Text)
               ' No answer is queued for the second prompt. The form still clears, which shows
               ' that the default reply discards the edits.
               f.btnYeni.PerformClick()
               Assert.Equal("", f.txtKonu.Text)
           End Sub)
        ' Two log entries, one for each prompt.
        Assert.Equal(2, Messages.Log.Count)
    End Sub
    <Fact>
    Public Sub CustomerCardsOpenForTheSelectedCustomerAndForANewProspect()
        Dim acilan As New List(Of String)
        Ui(Sub()
               Dim f = Yeni()
               f.txtCarKod.Text = "C001"
               Diyalog(Of ObredexCariForms.FrmCariKart)(Sub(k)
                                                           acilan.Add(k.Deger("CARUNVAN"))
                                                           k.Close()
                                                       End Sub)
               ' The customer card opens loaded with the selected customer's name.
               f.btnCariKart.PerformClick()
               Diyalog(Of ObredexCariForms.FrmCariKart)(Sub(k)
                                                           acilan.Add(k.Deger("SATKOD"))
                                                           k.Close()
                                                       End Sub)
               ' The prospect button opens an empty card, so SATKOD reads as empty.
               f.BarButtonItem10.PerformClick()
           End Sub)
        Assert.Equal({"Anadolu Metal Sanayi A.Ş.", ""}, acilan)
    End Sub
End Class
