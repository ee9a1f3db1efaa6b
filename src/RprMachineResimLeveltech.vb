''' <summary>
''' Leveltech machine page, laid out by RprMachineResim.
''' </summary>
Public Class RprMachineResimLeveltech
    Inherits RprMachineResim

End Class
