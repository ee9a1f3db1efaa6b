Imports DevExpress.XtraReports.UI

''' <summary>Islemler.TeklifYazdir: the Turkish and the English quote document.</summary>
Public Class YazdirTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temp root, so files created for one test never make another
    ''' test's pages appear.
    ''' </summary>
    Private ReadOnly Kok As String = IO.Path.Combine(IO.Path.GetTempPath(), "dalnelor-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' The server path is set on the UI thread, where the print code reads it.
        Ui(Sub() ObredexCommon.Islemler.ApplicationServerPath = Kok)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Kapat()
        ' The whole temp tree is removed recursively after each test.
        If IO.Directory.Exists(Kok) Then IO.Directory.Delete(Kok, True)
    End Sub

    ''' <summary>Makes a file under ObredexTeklif; a PNG of boy × boy pixels when boy is given.</summary>
    Private Function Dosya(yol As String, Optional boy As Integer = 1) As String
        ' The backslash-separated relative path is split and recombined under Kok\ObredexTeklif,
        ' so it works with any directory separator. Files named .pdf still hold a PNG, which is
        ' enough for checks that only need the file to exist.
        Dim tam = IO.Path.Combine({Kok, "ObredexTeklif"}.Concat(yol.Split("\"c)).ToArray)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(tam))
        Using b As New Bitmap(boy, boy)
            b.Save(tam, Imaging.ImageFormat.Png)
        End Using
        Return tam
    End Function

    Private Function Yazdir(id As Integer, dil As String) As XtraReport
        Return Ui(Function()
                      DalneLor.Islemler.TeklifYazdir(id, dil)
                      Dim f = Application.OpenForms.OfType(Of ReportPreviewForm)().LastOrDefault
                      Return If(f Is Nothing, Nothing, f.Report)
                  End Function)
    End Function

    Private Shared Function Raporlar(r As XtraReport) As String
        ' Joins each page's report type name, giving one string in page order.
        Return String.Join(" ", r.Pages.Select(Function(p) p.Report.GetType.Name))
    End Function

    Private Function Teklif(stkKod As String) As Integer
        Dim id = TeklifYaz("C001", Today)
        ' Two lines with the same code: 2 × 12.4 at a 14.2 % discount, and 1 × 12.5 at 12 %. The
        ' price sheet must round these values.
        SatirYaz(id, stkKod, 2, 12.4D, 14.2D)
        SatirYaz(id, stkKod, 1, 12.5D, 12D)
        Return id
    End Function

    <Fact>
    Public Sub TurkishAndEnglishDocumentsHoldQuotePriceSheetAndMachinePages()
        Dim id = Teklif("LVL-XS40")
        ' The sixth argument files this line under stock type 1, the options, which the price
        ' sheet then lists.
        SatirYaz(id, "OPS-VAKUM", 1, 4200D, 5D, 1)
        Dim tr = Yazdir(id, "btnTurkishTeklif")
        Assert.Equal("RprTeklif RprFiyat RprMachineResimLeveltech", Raporlar(tr))
        Assert.Contains(tr.Pages(0).Texts, Function(t) t.Contains("T-TEST"))
        Assert.Contains("Standart Özellikler", tr.Pages(2).Texts)
        Assert.Contains(tr.Pages(2).Texts, Function(t) t.Contains("Çalışma Genişliği"))
        Dim en = Yazdir(id, "btnEnglishTeklif")
        Assert.Equal("RprInvoice RprPrice RprMachineResimLeveltech", Raporlar(en))
        Assert.Contains(en.Pages(1).Texts, Function(t) t.Trim = "Vacuum Table")
        Assert.Contains("Machine Properties", en.Pages(2).Texts)
        Assert.Contains(en.Pages(2).Texts, Function(t) t.Contains("Working Width"))
    End Sub

    <Fact>
    Public Sub PriceSheetRoundsWhileQuotePageKeepsRawValues()
        Dim tr = Yazdir(Teklif("LVL-XS40"), "btnTurkishTeklif")
        Dim fiyat = tr.Pages(1).Texts
        ' 12.4 → 10 and 12.5 → 15; discount 14.2 → 15 while 12 stays 12; 2 × 12.4 less 14.2 % = 21.28 → 20.
        Assert.Contains(String.Format("{0:n2}", 10D), fiyat)
        Assert.Contains(String.Format("{0:n2}", 15D), fiyat)
        ' Discounts appear as plain rounded numbers, without the n2 formatting used for amounts.
        Assert.Contains("15", fiyat)
        Assert.Contains("12", fiyat)
        Assert.Contains(String.Format("{0:n2}", 20D), fiyat)
        ' The quote page's data table still holds 12.4 and has no RAPORFIYAT column. Rounding is
        ' applied only to the price sheet's copy.
        Dim ham = CType(tr.Pages(0).Report.DataSource, DataTable)
        Assert.Equal(12.4D, CDec(ham.Rows(0)("TEKHARFIYAT")))
        Assert.False(ham.Columns.Contains("RAPORFIYAT"))
    End Sub

    <Fact>
    Public Sub FirstLineChoosesTheMachineReportAndItsPictures()
        Dim seri = Dosya("Bevel Wizard\Makineler\BW-8010-seri.png")
        Dim dSeri = Dosya("Surfacer D Series\İstasyonlar\genel-2510.png")
        ' Each triple gives a first-line stock code, the machine report it must select, and a
        ' fragment expected among that page's image URLs. Two of the fragments are the files
        ' created above, which must be preferred.
        Dim beklenen = {({"LDBR-M1 H2", "RprMachineResimM1Lite", "M1 Lite"}),
                        ({"LVL-XS40", "RprMachineResimLeveltech", "Leveltech"}),
                        ({"BVL-8010-A", "RprMachineResimBevelWizard", seri}),
                        ({"DBR-DS-2510", "RprMachineResimSurfacer", dSeri}),
                        ({"DBR-300S-1", "RprMachineResimSurfacer", "Surfacer 300 S Series"}),
                        ({"DBR-2510-MV", "RprMachineResimSurfacer", IO.Path.Combine("ObredexTeklif", "Surfacer", "İstasyonlar")})}
        For Each b In beklenen
            Dim makine = Yazdir(Teklif(b(0)), "btnTurkishTeklif").Pages(2)
            Assert.Equal(b(1), makine.Report.GetType.Name)
            Assert.True(makine.ImageUrls.Any(Function(u) u.Contains(b(2))), b(0) & ": " & String.Join(" | ", makine.ImageUrls))
        Next
    End Sub

    <Fact>
    Public Sub DimensionAndBrochurePagesOnlyWhenTheirPdfExists()
        Dim id = Teklif("LVL-XS40")
        ' Without the PDF files the document stops after three pages.
        Assert.Equal(3, Yazdir(id, "btnTurkishTeklif").Pages.Count)
        Dim olcu = Dosya("Leveltech\Ölçüler\XS-tr.pdf")
        Dim tanitim = Dosya("Leveltech\Tanitim-tr.pdf")
        Dim tr = Yazdir(id, "btnTurkishTeklif")
        Assert.Equal("RprTeklif RprFiyat RprMachineResimLeveltech RprMachineOlcu RprMachinePromo", Raporlar(tr))
        ' The extra pages point at exactly the created files.
        Assert.Equal(olcu, tr.Pages(3).PdfSource)
        Assert.Equal(tanitim, tr.Pages(4).PdfSource)
    End Sub

    <Fact>
    Public Sub FiligranMarksPageOneAndSloganTheOthers()
        ' The watermark images have distinct widths, 11 and 13, so each page shows which image it
        ' received.
        Dosya("Filigran.png", 11)
        Dosya("Slogan.png", 13)
        Dim tr = Yazdir(Teklif("LVL-XS40"), "btnEnglishTeklif")
        Assert.Equal(11, tr.Pages(0).Watermark.ImageSource.Image.Width)
        Assert.All(tr.Pages.Skip(1), Sub(p) Assert.Equal(13, p.Watermark.ImageSource.Image.Width))
    End Sub

    <Fact>
    Public Sub CustomerLogoOrThePlaceholder()
        Dim id = Teklif("LVL-XS40")
        Dim logo = Function() Yazdir(id, "btnTurkishTeklif").Pages(0).Items.Single(Function(i) i.ControlName = "CarLogo").Image.Width
        ' With no stored picture, the logo is a 1-pixel placeholder.
        Assert.Equal(1, logo())
        Using b As New Bitmap(7, 7), ms As New IO.MemoryStream
            b.Save(ms, Imaging.ImageFormat.Png)
            Sql("INSERT INTO RESIMLER (RESIMKOD,RESIMMODUL,RESIMITEMNO,RESIMDETAY) VALUES ('C001',2,1,@R)", "@R", ms.ToArray)
        End Using
        Try
            Assert.Equal(7, logo())
        Finally
            ' The picture row is removed in Finally so later tests get the placeholder again.
            Sql("DELETE FROM RESIMLER WHERE RESIMKOD='C001'")
        End Try
    End Sub

    <Fact>
    Public Sub QuoteWithoutLinesPreviewsNothingAndSaysWhy()
        ObredexCommon.Obredex.Editors.Messages.Log.Clear()
        ' A quote header without lines opens no preview and logs exactly one message explaining
        ' why.
        Assert.Null(Yazdir(TeklifYaz("C001", Today), "btnTurkishTeklif"))
        Assert.Single(ObredexCommon.Obredex.Editors.Messages.Log)
    End Sub
End Class
