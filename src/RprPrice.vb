''' <summary>
''' English price sheet: one row per quote line, on the rounded RAPORFIYAT, RAPORISKONTO and RAPORTUTAR columns.
''' </summary>
Public Class RprPrice

End Class
