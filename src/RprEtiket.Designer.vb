<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RprEtiket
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
        Me.lblStkKod = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblStkCinsi = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 10.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 10.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblStkKod, Me.lblStkCinsi})
        Me.Detail.HeightF = 60.0!
        Me.Detail.Name = "Detail"
        '
        'lblStkKod
        '
        Me.lblStkKod.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[STKKOD]")})
        Me.lblStkKod.Font = New DevExpress.Drawing.DXFont("Calibri", 12.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblStkKod.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 5.0!)
        Me.lblStkKod.Name = "lblStkKod"
        Me.lblStkKod.SizeF = New System.Drawing.SizeF(380.0!, 23.0!)
        '
        'lblStkCinsi
        '
        Me.lblStkCinsi.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[STKCINSI]")})
        Me.lblStkCinsi.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 30.0!)
        Me.lblStkCinsi.Name = "lblStkCinsi"
        Me.lblStkCinsi.SizeF = New System.Drawing.SizeF(380.0!, 23.0!)
        '
        'RprEtiket
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(10.0!, 10.0!, 10.0!, 10.0!)
        Me.PageHeight = 1169
        Me.PageWidth = 400
        Me.Version = "23.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents lblStkKod As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblStkCinsi As DevExpress.XtraReports.UI.XRLabel
End Class
