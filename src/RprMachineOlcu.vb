''' <summary>
''' Dimension pages: callers set XrPdfContent1.SourceUrl to the Ölçüler PDF.
''' </summary>
Public Class RprMachineOlcu
    Inherits RprMachinePdf

End Class
