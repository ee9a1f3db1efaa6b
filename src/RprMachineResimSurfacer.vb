''' <summary>
''' Surfacer machine page: callers set the picture paths (picMakineGorsel, picIslenmemisParca, picIstasyon, picIslenmisParca) and labelStandart; one detail row per TSTKGENOZELLIK row, in the language of its DIL column.
''' </summary>
Public Class RprMachineResimSurfacer
    Inherits DevExpress.XtraReports.UI.XtraReport

End Class
