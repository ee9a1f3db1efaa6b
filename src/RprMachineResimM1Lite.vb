''' <summary>
''' M1 Lite machine page: callers set the picture paths (picMakineGorsel, picIslenmemisParca, picIstasyon, picIslenmisParca, picParca4) and labelStandart; one detail row per TSTKGENOZELLIK row, in the language of its DIL column.
''' </summary>
Public Class RprMachineResimM1Lite

End Class
