''' <summary>
''' Surfacer machine page, laid out by RprMachineResim.
''' </summary>
Public Class RprMachineResimSurfacer
    Inherits RprMachineResim

End Class
