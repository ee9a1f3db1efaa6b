''' <summary>
''' A page that shows one PDF: callers set XrPdfContent1.SourceUrl.
''' </summary>
Public Class RprMachinePdf

End Class
