Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI

''' <summary>FrmEtiket prints a label for each checked stock card.</summary>
Public Class EtiketTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Kapat()
    End Sub

    ''' <summary>
    ''' Runs wholly on the UI thread. It selects the grid rows whose STKKOD is one of kodlar and
    ''' presses print. It returns the last open preview form, or Nothing if printing opened none.
    ''' </summary>
    Private Function Yazdir(ParamArray kodlar() As String) As ReportPreviewForm
        Return Ui(Function()
                      Dim f = CType(DalneLor.Example.Host.FormAc("FrmEtiket"), DalneLor.FrmEtiket)
                      f.Show()
                      Dim view = CType(f.PanelControl1.Controls.OfType(Of DevExpress.XtraGrid.GridControl).First.MainView, GridView)
                      For i = 0 To view.DataRowCount - 1
                          If kodlar.Contains(view.GetRowCellValue(i, "STKKOD").ToString) Then view.SelectRow(i)
                      Next
                      f.BarButtonItem1.PerformClick()
                      Return Application.OpenForms.OfType(Of ReportPreviewForm).LastOrDefault
                  End Function)
    End Function

    <Fact>
    Public Sub TwoCheckedCardsGiveTwoLabels()
        ' Texts of every page are flattened in page order, so the expected list means exactly two
        ' labels, each giving the card code and then its description, with the labels in grid
        ' order.
        Dim metin = Yazdir("LVL-XS40", "OPS-TOZ").Report.Pages.SelectMany(Function(p) p.Texts).ToList
        Assert.Equal({"LVL-XS40", "Leveltech XS40 Kalibrasyon Makinesi", "OPS-TOZ", "Toz Emme Ünitesi"}, metin)
    End Sub
End Class
