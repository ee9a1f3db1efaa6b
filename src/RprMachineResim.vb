''' <summary>
''' The machine page shared by Leveltech, Bevel Wizard and Surfacer: callers set the picture paths
''' (picMakineGorsel, picIslenmemisParca, picIstasyon, picIslenmisParca) and labelStandart; one
''' detail row per TSTKGENOZELLIK row, in the language of its DIL column.
''' </summary>
Public Class RprMachineResim

End Class
