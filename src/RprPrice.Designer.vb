<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RprPrice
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
        Me.lblBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTeklifNo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblStokKodBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblStokAdBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblMiktarBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFiyatBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblIskontoBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTutarBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDovizBaslik = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblStokKod = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblStokAd = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblMiktar = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFiyat = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblIskonto = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTutar = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDoviz = New DevExpress.XtraReports.UI.XRLabel()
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
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblBaslik, Me.lblTeklifNo, Me.lblStokKodBaslik, Me.lblStokAdBaslik, Me.lblMiktarBaslik, Me.lblFiyatBaslik, Me.lblIskontoBaslik, Me.lblTutarBaslik, Me.lblDovizBaslik})
        Me.ReportHeader.HeightF = 104.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblBaslik
        '
        Me.lblBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 16.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblBaslik.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblBaslik.Name = "lblBaslik"
        Me.lblBaslik.SizeF = New System.Drawing.SizeF(767.0!, 40.0!)
        Me.lblBaslik.StylePriority.UseFont = False
        Me.lblBaslik.Text = "PRICE LIST"
        Me.lblBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblTeklifNo
        '
        Me.lblTeklifNo.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "'Reference No: ' + [TEKFISEVRNO]")})
        Me.lblTeklifNo.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 40.0!)
        Me.lblTeklifNo.Name = "lblTeklifNo"
        Me.lblTeklifNo.SizeF = New System.Drawing.SizeF(767.0!, 24.0!)
        Me.lblTeklifNo.Text = "lblTeklifNo"
        Me.lblTeklifNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblStokKodBaslik
        '
        Me.lblStokKodBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblStokKodBaslik.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 74.0!)
        Me.lblStokKodBaslik.Name = "lblStokKodBaslik"
        Me.lblStokKodBaslik.SizeF = New System.Drawing.SizeF(110.0!, 24.0!)
        Me.lblStokKodBaslik.StylePriority.UseFont = False
        Me.lblStokKodBaslik.Text = "CODE"
        Me.lblStokKodBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblStokAdBaslik
        '
        Me.lblStokAdBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblStokAdBaslik.LocationFloat = New DevExpress.Utils.PointFloat(110.0!, 74.0!)
        Me.lblStokAdBaslik.Name = "lblStokAdBaslik"
        Me.lblStokAdBaslik.SizeF = New System.Drawing.SizeF(260.0!, 24.0!)
        Me.lblStokAdBaslik.StylePriority.UseFont = False
        Me.lblStokAdBaslik.Text = "DESCRIPTION"
        Me.lblStokAdBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblMiktarBaslik
        '
        Me.lblMiktarBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblMiktarBaslik.LocationFloat = New DevExpress.Utils.PointFloat(370.0!, 74.0!)
        Me.lblMiktarBaslik.Name = "lblMiktarBaslik"
        Me.lblMiktarBaslik.SizeF = New System.Drawing.SizeF(60.0!, 24.0!)
        Me.lblMiktarBaslik.StylePriority.UseFont = False
        Me.lblMiktarBaslik.Text = "QTY"
        Me.lblMiktarBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblFiyatBaslik
        '
        Me.lblFiyatBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblFiyatBaslik.LocationFloat = New DevExpress.Utils.PointFloat(430.0!, 74.0!)
        Me.lblFiyatBaslik.Name = "lblFiyatBaslik"
        Me.lblFiyatBaslik.SizeF = New System.Drawing.SizeF(100.0!, 24.0!)
        Me.lblFiyatBaslik.StylePriority.UseFont = False
        Me.lblFiyatBaslik.Text = "UNIT PRICE"
        Me.lblFiyatBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblIskontoBaslik
        '
        Me.lblIskontoBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblIskontoBaslik.LocationFloat = New DevExpress.Utils.PointFloat(530.0!, 74.0!)
        Me.lblIskontoBaslik.Name = "lblIskontoBaslik"
        Me.lblIskontoBaslik.SizeF = New System.Drawing.SizeF(70.0!, 24.0!)
        Me.lblIskontoBaslik.StylePriority.UseFont = False
        Me.lblIskontoBaslik.Text = "DISCOUNT %"
        Me.lblIskontoBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblTutarBaslik
        '
        Me.lblTutarBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblTutarBaslik.LocationFloat = New DevExpress.Utils.PointFloat(600.0!, 74.0!)
        Me.lblTutarBaslik.Name = "lblTutarBaslik"
        Me.lblTutarBaslik.SizeF = New System.Drawing.SizeF(110.0!, 24.0!)
        Me.lblTutarBaslik.StylePriority.UseFont = False
        Me.lblTutarBaslik.Text = "TOTAL"
        Me.lblTutarBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'lblDovizBaslik
        '
        Me.lblDovizBaslik.Font = New DevExpress.Drawing.DXFont("Calibri", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblDovizBaslik.LocationFloat = New DevExpress.Utils.PointFloat(710.0!, 74.0!)
        Me.lblDovizBaslik.Name = "lblDovizBaslik"
        Me.lblDovizBaslik.SizeF = New System.Drawing.SizeF(57.0!, 24.0!)
        Me.lblDovizBaslik.StylePriority.UseFont = False
        Me.lblDovizBaslik.Text = "CURRENCY"
        Me.lblDovizBaslik.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblStokKod, Me.lblStokAd, Me.lblMiktar, Me.lblFiyat, Me.lblIskonto, Me.lblTutar, Me.lblDoviz})
        Me.Detail.HeightF = 22.0!
        Me.Detail.Name = "Detail"
        '
        'lblStokKod
        '
        Me.lblStokKod.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[TEKHARSTKKOD]")})
        Me.lblStokKod.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblStokKod.Name = "lblStokKod"
        Me.lblStokKod.SizeF = New System.Drawing.SizeF(110.0!, 22.0!)
        Me.lblStokKod.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblStokAd
        '
        Me.lblStokAd.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[STOKCINS2]")})
        Me.lblStokAd.LocationFloat = New DevExpress.Utils.PointFloat(110.0!, 0.0!)
        Me.lblStokAd.Name = "lblStokAd"
        Me.lblStokAd.SizeF = New System.Drawing.SizeF(260.0!, 22.0!)
        Me.lblStokAd.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lblMiktar
        '
        Me.lblMiktar.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[TEKHARMIKTAR]")})
        Me.lblMiktar.LocationFloat = New DevExpress.Utils.PointFloat(370.0!, 0.0!)
        Me.lblMiktar.Name = "lblMiktar"
        Me.lblMiktar.SizeF = New System.Drawing.SizeF(60.0!, 22.0!)
        Me.lblMiktar.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.lblMiktar.TextFormatString = "{0:#,0.##}"
        '
        'lblFiyat
        '
        Me.lblFiyat.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[RAPORFIYAT]")})
        Me.lblFiyat.LocationFloat = New DevExpress.Utils.PointFloat(430.0!, 0.0!)
        Me.lblFiyat.Name = "lblFiyat"
        Me.lblFiyat.SizeF = New System.Drawing.SizeF(100.0!, 22.0!)
        Me.lblFiyat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.lblFiyat.TextFormatString = "{0:n2}"
        '
        'lblIskonto
        '
        Me.lblIskonto.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[RAPORISKONTO]")})
        Me.lblIskonto.LocationFloat = New DevExpress.Utils.PointFloat(530.0!, 0.0!)
        Me.lblIskonto.Name = "lblIskonto"
        Me.lblIskonto.SizeF = New System.Drawing.SizeF(70.0!, 22.0!)
        Me.lblIskonto.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.lblIskonto.TextFormatString = "{0:#,0.##}"
        '
        'lblTutar
        '
        Me.lblTutar.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[RAPORTUTAR]")})
        Me.lblTutar.LocationFloat = New DevExpress.Utils.PointFloat(600.0!, 0.0!)
        Me.lblTutar.Name = "lblTutar"
        Me.lblTutar.SizeF = New System.Drawing.SizeF(110.0!, 22.0!)
        Me.lblTutar.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.lblTutar.TextFormatString = "{0:n2}"
        '
        'lblDoviz
        '
        Me.lblDoviz.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[TEKFISDOVKOD]")})
        Me.lblDoviz.LocationFloat = New DevExpress.Utils.PointFloat(710.0!, 0.0!)
        Me.lblDoviz.Name = "lblDoviz"
        Me.lblDoviz.SizeF = New System.Drawing.SizeF(57.0!, 22.0!)
        Me.lblDoviz.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'RprPrice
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
    Friend WithEvents lblBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTeklifNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblStokKodBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblStokAdBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblMiktarBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblFiyatBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIskontoBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTutarBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDovizBaslik As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblStokKod As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblStokAd As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblMiktar As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblFiyat As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblIskonto As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTutar As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDoviz As DevExpress.XtraReports.UI.XRLabel
End Class
