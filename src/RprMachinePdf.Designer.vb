<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RprMachinePdf
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ReportDesigner
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the ReportDesigner
    'It can be modified using the ReportDesigner.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrPdfContent1 = New DevExpress.XtraReports.UI.XRPdfContent()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 0.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 0.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPdfContent1})
        Me.Detail.HeightF = 1169.0!
        Me.Detail.Name = "Detail"
        '
        'XrPdfContent1
        '
        Me.XrPdfContent1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrPdfContent1.Name = "XrPdfContent1"
        Me.XrPdfContent1.SizeF = New System.Drawing.SizeF(827.0!, 1169.0!)
        '
        'RprMachinePdf
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(0.0!, 0.0!, 0.0!, 0.0!)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.Version = "23.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Public WithEvents XrPdfContent1 As DevExpress.XtraReports.UI.XRPdfContent
End Class
