''' <summary>
''' Public class declaring no members of its own, so instances hold no state.
''' </summary>
Public Class RprInvoice

End Class
