''' <summary>
''' Stock labels: one label (code and name) per row of the STKKOD, STKCINSI table that FrmEtiket fills.
''' </summary>
Public Class RprEtiket

End Class
