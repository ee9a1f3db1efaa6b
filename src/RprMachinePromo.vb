''' <summary>
''' Brochure pages: callers set XrPdfContent1.SourceUrl to the Tanitim PDF.
''' </summary>
Public Class RprMachinePromo
    Inherits RprMachinePdf

End Class
