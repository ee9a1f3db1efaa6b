' Stand-in for the ERP library ObredexCommon: the session that the host fills after its login, and the module numbers.
Namespace ObredexCommon

    ''' <summary>
    ''' The session. The host sets the names, paths and period, and Giris reads the user's row,
    ''' the salespersons and the connection. Every form of the module reads these members.
    ''' </summary>
    Public Module Islemler
        ''' <summary>Its Connection is not opened here: callers copy its ConnectionString.</summary>
        Public Command As New SqlCommand With {.Connection = New SqlConnection}
        Public ApplicationName As String = ""
        Public MasterName As String = ""
        Public SirketName As String = ""
        Public KulKod As String = ""
        Public KulInfo As New KullaniciBilgi
        Public KulSevNo As Integer
        Public LayoutPath As String = ""
        Public ApplicationServerPath As String = ""
        ''' <summary>The working year, e.g. "2025"; SQL appends "1231" to it.</summary>
        Public Donem As String = ""
        ''' <summary>Salespersons: SATPLSKOD, SATPLSUNVAN.</summary>
        Public DtPlasiyerler As New DataTable
        Public Config As New List(Of Ayar) From {New Ayar}
        Public Ozellikler As New SirketOzellik

        ''' <summary>
        ''' Logs the user in on the given database: the command gets a connection, the user's row
        ''' in TKULDETAY gives KulInfo and KulSevNo, SATPLASIYER gives DtPlasiyerler. An unknown
        ''' user code throws.
        ''' </summary>
        Public Sub Giris(connectionString As String, kullanici As String)
            Dim kul = Tablo(connectionString, "SELECT KULKOD, KULADI, KULYETKIKOD, KULSEVNO FROM TKULDETAY WHERE KULKOD=@Kod", "@Kod", kullanici)
            If kul.Rows.Count = 0 Then Throw New InvalidOperationException("Kullanıcı bulunamadı: " & kullanici)
            Command = New SqlCommand With {.Connection = New SqlConnection(connectionString)}
            KulKod = kul.Rows(0)("KULKOD").ToString.Trim
            KulInfo = New KullaniciBilgi With {.KULYETKIKOD = kul.Rows(0)("KULYETKIKOD").ToString.Trim}
            KulSevNo = If(IsDBNull(kul.Rows(0)("KULSEVNO")), 0, CInt(kul.Rows(0)("KULSEVNO")))
            DtPlasiyerler = Tablo(connectionString, "SELECT SATPLSKOD, SATPLSUNVAN FROM SATPLASIYER ORDER BY SATPLSUNVAN")
        End Sub
    End Module

    Public Class KullaniciBilgi
        ''' <summary>The permission group whose rows in TKULYETKI decide what the user may do.</summary>
        Public Property KULYETKIKOD As String = ""
    End Class

    Public Class Ayar
        ''' <summary>True when the stock card module is installed (line tools open the card).</summary>
        Public Property MdlUrun As Boolean
    End Class

    Public Class SirketOzellik
        Public Property IsyeriKodu As Integer
    End Class

    Public Enum Modul
        Teklif = 1003
    End Enum

    ''' <summary>Queries of the stand-ins that must not disturb a caller's connection (it may hold an open reader).</summary>
    Public Module Sorgu
        ''' <summary>Runs sql with name/value parameter pairs on a connection of its own.</summary>
        Public Function Tablo(connectionString As String, sql As String, ParamArray p() As Object) As DataTable
            Using cn As New SqlConnection(connectionString), cmd As New SqlCommand(sql, cn)
                For i = 0 To p.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
                Next
                Dim dt As New DataTable
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
                Return dt
            End Using
        End Function
    End Module
End Namespace
