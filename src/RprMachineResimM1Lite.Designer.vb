<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RprMachineResimM1Lite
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
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.picMakineGorsel = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.picIslenmemisParca = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.picIstasyon = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.picIslenmisParca = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.picParca4 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.labelStandart = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblOzellik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDeger = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 30.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 30.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.picMakineGorsel, Me.picIslenmemisParca, Me.picIstasyon, Me.picIslenmisParca, Me.picParca4, Me.labelStandart})
        Me.ReportHeader.HeightF = 570.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'picMakineGorsel
        '
        Me.picMakineGorsel.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.picMakineGorsel.Name = "picMakineGorsel"
        Me.picMakineGorsel.SizeF = New System.Drawing.SizeF(767.0!, 330.0!)
        Me.picMakineGorsel.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        Me.picMakineGorsel.ImageAlignment = DevExpress.XtraPrinting.ImageAlignment.MiddleCenter
        '
        'picIslenmemisParca
        '
        Me.picIslenmemisParca.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 340.0!)
        Me.picIslenmemisParca.Name = "picIslenmemisParca"
        Me.picIslenmemisParca.SizeF = New System.Drawing.SizeF(185.0!, 180.0!)
        Me.picIslenmemisParca.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        Me.picIslenmemisParca.ImageAlignment = DevExpress.XtraPrinting.ImageAlignment.MiddleCenter
        '
        'picIstasyon
        '
        Me.picIstasyon.LocationFloat = New DevExpress.Utils.PointFloat(194.0!, 340.0!)
        Me.picIstasyon.Name = "picIstasyon"
        Me.picIstasyon.SizeF = New System.Drawing.SizeF(185.0!, 180.0!)
        Me.picIstasyon.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        Me.picIstasyon.ImageAlignment = DevExpress.XtraPrinting.ImageAlignment.MiddleCenter
        '
        'picIslenmisParca
        '
        Me.picIslenmisParca.LocationFloat = New DevExpress.Utils.PointFloat(388.0!, 340.0!)
        Me.picIslenmisParca.Name = "picIslenmisParca"
        Me.picIslenmisParca.SizeF = New System.Drawing.SizeF(185.0!, 180.0!)
        Me.picIslenmisParca.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        Me.picIslenmisParca.ImageAlignment = DevExpress.XtraPrinting.ImageAlignment.MiddleCenter
        '
        'picParca4
        '
        Me.picParca4.LocationFloat = New DevExpress.Utils.PointFloat(582.0!, 340.0!)
        Me.picParca4.Name = "picParca4"
        Me.picParca4.SizeF = New System.Drawing.SizeF(185.0!, 180.0!)
        Me.picParca4.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        Me.picParca4.ImageAlignment = DevExpress.XtraPrinting.ImageAlignment.MiddleCenter
        '
        'labelStandart
        '
        Me.labelStandart.Font = New DevExpress.Drawing.DXFont("Calibri", 12.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.labelStandart.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 530.0!)
        Me.labelStandart.Name = "labelStandart"
        Me.labelStandart.SizeF = New System.Drawing.SizeF(767.0!, 30.0!)
        Me.labelStandart.StylePriority.UseFont = False
        Me.labelStandart.Text = "Standart Özellikler"
        Me.labelStandart.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblOzellik, Me.lblDeger})
        Me.Detail.HeightF = 22.0!
        Me.Detail.Name = "Detail"
        '
        'lblOzellik
        '
        Me.lblOzellik.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "Iif([DIL] = 'EN', [STKGENOZELLIKEN], [STKGENOZELLIK])")})
        Me.lblOzellik.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblOzellik.Name = "lblOzellik"
        Me.lblOzellik.SizeF = New System.Drawing.SizeF(300.0!, 22.0!)
        Me.lblOzellik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblDeger
        '
        Me.lblDeger.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "Iif([DIL] = 'EN', [STKGENDEGEREN], [STKGENDEGER])")})
        Me.lblDeger.LocationFloat = New DevExpress.Utils.PointFloat(300.0!, 0.0!)
        Me.lblDeger.Name = "lblDeger"
        Me.lblDeger.SizeF = New System.Drawing.SizeF(467.0!, 22.0!)
        Me.lblDeger.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'RprMachineResimM1Lite
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.Detail})
        Me.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(30.0!, 30.0!, 30.0!, 30.0!)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.Version = "23.2"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Public WithEvents picMakineGorsel As DevExpress.XtraReports.UI.XRPictureBox
    Public WithEvents picIslenmemisParca As DevExpress.XtraReports.UI.XRPictureBox
    Public WithEvents picIstasyon As DevExpress.XtraReports.UI.XRPictureBox
    Public WithEvents picIslenmisParca As DevExpress.XtraReports.UI.XRPictureBox
    Public WithEvents picParca4 As DevExpress.XtraReports.UI.XRPictureBox
    Public WithEvents labelStandart As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblOzellik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDeger As DevExpress.XtraReports.UI.XRLabel
End Class
