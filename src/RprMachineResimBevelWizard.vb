''' <summary>
''' Bevel Wizard machine page, laid out by RprMachineResim.
''' </summary>
Public Class RprMachineResimBevelWizard
    Inherits RprMachineResim

End Class
