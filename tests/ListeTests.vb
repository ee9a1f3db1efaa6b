Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports ObredexCommon.Obredex.Editors

''' <summary>The quote list (FrmListTeklif) and the quote line list (FrmTeklifKalList).</summary>
Public Class ListeTests
    Implements IDisposable

    ''' <summary>
    ''' Each test closes every form it left open, so the next test's Application.OpenForms lookups
    ''' cannot find them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Kapat()
    End Sub

    Private Shared Function Liste() As DalneLor.FrmListTeklif
        ' The cast only succeeds if the host opens the quote list for an empty form name.
        Dim f = CType(DalneLor.Example.Host.FormAc(""), DalneLor.FrmListTeklif)
        f.Show()
        Return f
    End Function

    ''' <summary>The colour the form's RowStyle gives a row as the grid draws it.</summary>
    Private Shared Function Renk(f As DalneLor.FrmListTeklif, satir As Integer) As Color
        ' RowStyle is raised only while the grid works out a row's look. The handler records the
        ' back colour of the one asked-for handle. Color.Empty comes back when no RowStyle call
        ' for that handle sets a colour.
        Dim sonuc As Color = Color.Empty
        Dim yakala As RowStyleEventHandler = Sub(s, e)
                                                 If e.RowHandle = satir Then sonuc = e.Appearance.BackColor
                                             End Sub
        AddHandler f.GridObmelioListFisTeklif.RowStyle, yakala
        ' Reading the formatted value of the row's first cell is what makes the grid style that
        ' row. The value itself is not used.
        Dim x = f.GridControl1.InnerGrid.Rows(satir).Cells(0).FormattedValue
        ' The handler is removed so a later call for another row does not also write into this
        ' closure's result.
        RemoveHandler f.GridObmelioListFisTeklif.RowStyle, yakala
        Return sonuc
    End Function

    ''' <summary>
    ''' Writes one activity row, always with sequence 1 and module 1003, stamped now. The list takes
    ''' the quote's DURUM from it.
    ''' </summary>
    Private Shared Sub Aktivite(id As Integer, durum As String)
        Sql("INSERT INTO TEKAKT (TEKAKTREFNO,TEKAKTSIRANO,TEKAKTMODUL,TEKAKTTAR,TEKAKTDURUMU) VALUES (@ID,1,1003,@TAR,@D)", "@ID", id, "@TAR", Now, "@D", durum)
    End Sub

    <Fact>
    Public Sub ListShowsStatusesAndRowColoursAndRefreshesWithoutDoubling()
        Dim kazanilan = TeklifYaz("C001", Now)
        Dim kaybedilen = TeklifYaz("C001", Now)
        ' The two old quotes fall either side of an age rule: eski is 8 days old and yedi is 7
        ' days and 5 minutes old. Only eski is expected to be coloured as pending too long.
        Dim eski = TeklifYaz("C001", Now.AddDays(-8))
        Dim yedi = TeklifYaz("C001", Now.AddDays(-7).AddMinutes(-5))
        Aktivite(kazanilan, "Kazanıldı")
        Aktivite(kaybedilen, "Kaybedildi")
        Ui(Sub()
               Dim f = Liste()
               Dim v = f.GridObmelioListFisTeklif
               Assert.Equal("Kazanıldı", v.GetRowCellValue(Satir(v, kazanilan), "DURUM"))
               ' A quote with no activity shows Bekliyor. TEKFISTIPI 0, as TeklifYaz writes it,
               ' shows as Yurt İçi.
               Assert.Equal("Bekliyor", v.GetRowCellValue(Satir(v, eski), "DURUM"))
               Assert.Equal("Yurt İçi", v.GetRowCellValue(Satir(v, eski), "TEKFISTIPI2"))
               ' Rows are expected newest first: kazanilan was written now, yedi 7 days ago and
               ' eski 8 days ago.
               Assert.True(Satir(v, kazanilan) < Satir(v, yedi) AndAlso Satir(v, yedi) < Satir(v, eski))
               Assert.Equal(DXSkinColors.FillColors.Success, Renk(f, Satir(v, kazanilan)))
               Assert.Equal(DXSkinColors.FillColors.Danger, Renk(f, Satir(v, kaybedilen)))
               Assert.Equal(DXSkinColors.IconColors.Yellow, Renk(f, Satir(v, eski)))
               Assert.Equal(Color.Empty, Renk(f, Satir(v, yedi)))
               ' After the refresh button, the row count must still equal the table's count, so a
               ' refresh that appended rows to the old ones would fail here.
               f.BarButtonItem3.PerformClick()
               Assert.Equal(CInt(Deger("SELECT COUNT(*) FROM TMACTEKFIS")), v.DataRowCount)
           End Sub)
    End Sub

    <Fact>
    Public Sub FocusedQuoteShowsItsLinesAndEditOpensIt()
        Dim id = TeklifYaz("C001", Now)
        SatirYaz(id, "LVL-XS40", 1, 100, 0)
        ' The second line is type 1 (option), so the two lines should show Mamül and Opsiyon.
        ' Sorting the strings makes the check independent of grid order.
        SatirYaz(id, "OPS-TOZ", 1, 10, 0, 1)
        Dim acilan As String = Nothing
        Ui(Sub()
               Dim f = Liste()
               f.GridObmelioListFisTeklif.FocusedRowHandle = Satir(f.GridObmelioListFisTeklif, id)
               ' Focusing a quote row is expected to load that quote's lines into the second grid.
               Dim satirlar = CType(f.GridControl2.DataSource, DataTable)
               Assert.Equal({"LVL-XS40 Leveltech Mamül", "OPS-TOZ Toz Emme Ünitesi Opsiyon"},
                            satirlar.Rows.Cast(Of DataRow).Select(Function(r) r("TEKHARSTKKOD") & " " & r("STKACIK1") & " " & r("URUNTIP")).OrderBy(Function(s) s))
               ' The answer must be registered before the click because FrmTeklif opens modally.
               ' acilan is checked only after Ui returns, once the dialog has closed.
               Diyalog(Of DalneLor.FrmTeklif)(Sub(t)
                                                  acilan = t.txtId.Text
                                                  t.Close()
                                              End Sub)
               f.BarButtonItem2.PerformClick()
           End Sub)
        ' The edit form must have been opened on the focused quote's id.
        Assert.Equal(id.ToString, acilan)
    End Sub

    <Fact>
    Public Sub NewActivityBecomesTheQuoteStatus()
        Dim id = TeklifYaz("C001", Now)
        Ui(Sub()
               Dim f = Liste()
               Dim v = f.GridObmelioListFisTeklif
               v.FocusedRowHandle = Satir(v, id)
               ' The activity dialog is answered by setting Kaybedildi and saving. The refresh at
               ' the next click is what brings the new status into the list.
               Diyalog(Of ObredexCrmForms.FrmAktivite)(Sub(a)
                                                          a.Durum = "Kaybedildi"
                                                          a.Kaydet()
                                                      End Sub)
               f.btnaktivite.PerformClick()
               f.BarButtonItem3.PerformClick()
               Assert.Equal("Kaybedildi", v.GetRowCellValue(Satir(v, id), "DURUM"))
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintAndDesignListFollowThePrintPermission()
        Dim id = TeklifYaz("C001", Now)
        SatirYaz(id, "LVL-XS40", 1, 100, 0)
        Ui(Sub()
               Dim f = Liste()
               f.GridObmelioListFisTeklif.FocusedRowHandle = Satir(f.GridObmelioListFisTeklif, id)
               ' For the focused quote, the Turkish print button must open a preview whose report
               ' is RprTeklif.
               f.btnTurkishTeklif.PerformClick()
               Assert.Equal("RprTeklif", Application.OpenForms.OfType(Of ReportPreviewForm).Last.Report.Pages(0).Report.GetType.Name)
               ' Under the ADMIN session that Ortam logs in, the print button opens the list
               ' design chooser, so Cevapla returns True.
               Assert.True(Cevapla(Of ObredexForms.FrmListDizaynTip)(Sub(d) d.Close(), Sub() f.butonYazdir.PerformClick()))
               ' With permission code SATIS, a fresh list is opened and the same button must open
               ' no chooser. It must instead log a message mentioning BasimYetki. The log is
               ' cleared first so only this click's messages count.
               Yetkili("SATIS", Sub()
                                    Dim g = Liste()
                                    g.GridObmelioListFisTeklif.FocusedRowHandle = Satir(g.GridObmelioListFisTeklif, id)
                                    Messages.Log.Clear()
                                    Assert.False(Cevapla(Of ObredexForms.FrmListDizaynTip)(Sub(d) d.Close(), Sub() g.butonYazdir.PerformClick()))
                                    Assert.Contains(Messages.Log, Function(m) m.Contains("BasimYetki"))
                                End Sub)
           End Sub)
    End Sub

    <Fact>
    Public Sub DialogModeHidesTheToolbarAndReturnsTheChosenId()
        Dim id = TeklifYaz("C001", Now)
        Ui(Sub()
               ' The True argument builds the list in dialog mode. The dialog answer is registered
               ' before ShowDialog below blocks.
               Dim f As New DalneLor.FrmListTeklif(True)
               Diyalog(Of DalneLor.FrmListTeklif)(Sub(d)
                                                      Assert.False(d.Bar1.Visible)
                                                      d.GridObmelioListFisTeklif.FocusedRowHandle = Satir(d.GridObmelioListFisTeklif, id)
                                                      ' OnDoubleClick is protected on Control, so
                                                      ' reflection is used to raise a double-click on the
                                                      ' grid. The list is then expected to close with OK
                                                      ' and keep the focused quote.
                                                      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.GridControl1, {EventArgs.Empty})
                                                  End Sub)
               Assert.Equal(DialogResult.OK, f.ShowDialog())
               ' Result holds the chosen quotes. The first one must be the quote focused inside
               ' the dialog.
               Assert.Equal(id, f.Result(0).Id)
           End Sub)
    End Sub

    <Fact>
    Public Sub LineListShowsLinesWithTheirQuoteOnlyWithListPermission()
        Dim id = TeklifYaz("C002", Now)
        ' 3 units at 100 with no discount gives a line amount of 300.
        SatirYaz(id, "DBR-300S-1", 3, 100, 0)
        Ui(Sub()
               Dim f = CType(DalneLor.Example.Host.FormAc("FrmTeklifKalList"), DalneLor.FrmTeklifKalList)
               ' Single throws unless exactly one line of the list belongs to this quote.
               Dim satir = CType(f.GridControl2.DataSource, DataTable).Select("TEKHARTEKFISID=" & id).Single
               ' Each line row carries its quote's customer code and status (Bekliyor, since no
               ' activity exists) next to the product data.
               Assert.Equal("DBR-300S-1 C002 Bekliyor Mamül Surfacer 300 S", satir("TEKHARSTKKOD") & " " & satir("TEKFISCARKOD") & " " & satir("DURUM") & " " & satir("URUNTIP") & " " & satir("STKACIK1"))
               Dim v = f.GridObmelioListHarTeklif
               ' First throws if the quote's line is not in the grid, so the test stops there
               ' rather than focusing a wrong row.
               v.FocusedRowHandle = Enumerable.Range(0, v.DataRowCount).First(Function(i) CInt(v.GetRowCellValue(i, "TEKHARTEKFISID")) = id)
               ' The CE value is read through the field name of colSTKACIK5, so the check follows
               ' whichever field that column is bound to.
               Assert.Equal("CE", v.GetFocusedRowCellValue(f.colSTKACIK5.FieldName))
               Dim odak = v.FocusedRowHandle
               ' Enter as the message loop hands a key to the focused grid: pre-processing, then its window procedure.
               Dim tus = Message.Create(f.GridControl2.InnerGrid.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
               ' &H100 is the Windows key-down message. If pre-processing does not consume it, the
               ' protected WndProc is called through reflection, the way the message loop would
               ' deliver it.
               If Not f.GridControl2.InnerGrid.PreProcessMessage(tus) Then GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.GridControl2.InnerGrid, {tus})
               ' Enter must open the focused line's quote without moving the focus to the next
               ' row.
               Assert.Equal(odak, v.FocusedRowHandle)
               Assert.Contains(Application.OpenForms.OfType(Of DalneLor.FrmTeklif), Function(t) t.txtId.Text = id.ToString)
               ' With permission code YOK, the line list opens but gets no data source.
               Yetkili("YOK", Sub() Assert.Null(CType(DalneLor.Example.Host.FormAc("FrmTeklifKalList"), DalneLor.FrmTeklifKalList).GridControl2.DataSource))
           End Sub)
    End Sub
    <Fact>
    Public Sub ExportWritesTheQuoteList()
        Dim id = TeklifYaz("C001", Now)
        ' GetTempFileName creates an empty file that the export then overwrites.
        Dim dosya = IO.Path.GetTempFileName
        Ui(Sub()
               ' The export dialog is answered by setting its path and exporting. Control returns
               ' to the test only after the button's work is done.
               Diyalog(Of ObredexForms.FrmExport)(Sub(d)
                                                      d.Yol = dosya
                                                      d.DisaVer()
                                                  End Sub)
               Liste().BarButtonItem5.PerformClick()
           End Sub)
        ' The file must have one line per quote plus one header line. The count holds only while
        ' no exported value spans lines.
        Assert.Equal(CInt(Deger("SELECT COUNT(*) FROM TMACTEKFIS")) + 1, IO.File.ReadAllLines(dosya).Length)
        IO.File.Delete(dosya)
    End Sub
End Class
