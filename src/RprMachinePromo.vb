''' <summary>
''' Brochure pages: callers set XrPdfContent1.SourceUrl to the Tanitim PDF.
''' </summary>
Public Class RprMachinePromo
    Inherits DevExpress.XtraReports.UI.XtraReport

End Class
