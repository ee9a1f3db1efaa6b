' Stand-in for the ERP library TfonCommon: writing orders (SIPFIS, SIPHAR), their balance (SIPMIZAN) and activities (TEKAKT), with their models.
Imports System.Reflection

Namespace TfonCommon.Tfon.Enums
    Public Enum Moduller
        TeklifSiparis = 1003
    End Enum
End Namespace

Namespace TfonCommon.Tfon.Data.Eta.Models
    ''' <summary>An order: a header (SIPFIS) with its lines (SIPHAREKET). Each property is a column of the same name.</summary>
    Public Class ModelSiparisGrup
        Public Class SIPFIS
            Public Property SIPFISREFNO As Integer
            Public Property SIPFISTAR As Date
            Public Property SIPFISKARSILAFLAG As Integer
            Public Property SIPFISTIPI As Integer
            Public Property SIPFISEVRAKNO2 As String = ""
            Public Property SIPFISSEVNO As Integer
            Public Property SIPFISISYKOD As Integer
            Public Property SIPFISKAYNAK As Integer
            Public Property SIPFISKESINFLAG As Integer
            Public Property SIPFISSATKOD As String = ""
            Public Property SIPFISCARKOD As String = ""
            Public Property SIPFISCARUNVAN As String = ""
            Public Property SIPFISADRES1 As String = ""
            Public Property SIPFISADRES2 As String = ""
            Public Property SIPFISADRES3 As String = ""
            Public Property SIPFISULKE As String = ""
            Public Property SIPFISIL As String = ""
            Public Property SIPFISILCE As String = ""
            Public Property SIPFISACIKLAMA2 As String = ""
            Public Property SIPFISADRSEVKTELEFON As String = ""
            Public Property SIPFISDOVKOD As String = ""
            Public Property SIPFISDOVKUR As Decimal
            Public Property SIPFISADRSEVKYETKILI As String = ""
            Public Property SIPFISOZKOD1 As String = ""
            Public Property SIPFISOZKOD2 As String = ""
            Public Property SIPFISOZKOD3 As String = ""
            Public Property SIPFISACIKLAMA3 As String = ""
            Public Property SIPFISHAZKOD As String = ""
            Public Property SIPFISHAZTAR As Date
            Public Property SIPHAREKET As New List(Of SIPHAR)
        End Class

        Public Class SIPHAR
            Public Property SIPHARREFNO As Integer
            Public Property SIPHARACIKLAMA As String = ""
            Public Property SIPHARSTKKOD As String = ""
            Public Property SIPHARSTKCINS As String = ""
            Public Property SIPHARSTKBRM As String = ""
            Public Property SIPHARDOVFIYAT As Decimal
            Public Property SIPHARDOVKOD As String = ""
            Public Property SIPHARDOVKUR As Decimal
            Public Property SIPHARMIKTAR As Decimal
            Public Property SIPHARDEPOKOD As String = ""
            Public Property SIPHARKDVYUZ As Decimal
            Public Property SIPHARISKYUZ1 As Decimal
            Public Property SIPHARDOVTUTAR As Decimal
            Public Property SIPHARVADETAR As Date
            Public Property SIPHARTERMINTAR As Date
            Public Property SIPHARKODTIP As Integer
        End Class
    End Class
End Namespace

Namespace TfonCommon.Tfon.Data.TTech
    Public Class MdlAktivite
        ''' <summary>An activity row of TEKAKT; each property is the column of the same name.</summary>
        Public Class Aktivite
            Public Property TEKAKTTAR As Date
            Public Property TEKAKTSIRANO As Integer
            Public Property TEKAKTREFNO As Integer
            Public Property TEKAKTOKMESAJ As String = ""
            Public Property TEKAKTTAMAM As Boolean
            Public Property TEKAKTNOT As String = ""
            Public Property TEKAKTMODUL As Integer
            Public Property TEKAKTEKLEYEN As String = ""
            Public Property TEKAKTGUNCELLEYEN As String = ""
            Public Property TEKAKTEKLEMETAR As Date
            Public Property TEKAKTGUNCELLEMETAR As Date
            Public Property TEKAKTDURUMU As String = ""
        End Class
    End Class
End Namespace

Namespace TfonCommon.Tfon.Data

    ''' <summary>Writes rows through the caller's command (and so its transaction); models give their properties as columns of the same name.</summary>
    Friend Module Yazici
        ''' <summary>INSERT of the columns given; yeniNo returns the new identity value.</summary>
        Function Ekle(cmd As SqlCommand, tablo As String, alanlar As Dictionary(Of String, Object), yeniNo As Boolean) As Object
            cmd.Parameters.Clear()
            For Each a In alanlar
                cmd.Parameters.AddWithValue("@" & a.Key, a.Value)
            Next
            cmd.CommandText = "INSERT INTO " & tablo & " (" & String.Join(", ", alanlar.Keys) & ") VALUES (@" & String.Join(", @", alanlar.Keys) & ")" &
                If(yeniNo, "; SELECT CAST(SCOPE_IDENTITY() AS INT)", "")
            Dim sonuc As Object = If(yeniNo, cmd.ExecuteScalar(), cmd.ExecuteNonQuery())
            cmd.Parameters.Clear()
            Return sonuc
        End Function

        ''' <summary>The model's properties but the skipped ones, by name.</summary>
        Function Degerler(kayit As Object, ParamArray atla() As String) As Dictionary(Of String, Object)
            Dim d As New Dictionary(Of String, Object)
            For Each p As PropertyInfo In kayit.GetType.GetProperties()
                If Array.IndexOf(atla, p.Name) >= 0 Then Continue For
                Dim v = p.GetValue(kayit)
                ' A date never set (year 1) is stored as NULL; SQL Server's datetime cannot hold it.
                If v Is Nothing OrElse (TypeOf v Is Date AndAlso CDate(v).Year = 1) Then v = DBNull.Value
                d(p.Name) = v
            Next
            Return d
        End Function
    End Module
End Namespace

Namespace TfonCommon.Tfon.Data.Eta.Manage

    ''' <summary>Creates orders on the command it is given, so inside the caller's transaction.</summary>
    Public Class ManageSiparis
        Public Class Result
            Public Property RefNo As Integer
        End Class

        Private ReadOnly Cmd As SqlCommand

        ''' <summary>Orders live in the company database that the command's connection points to.</summary>
        Public Sub New(cmd As SqlCommand, masterName As String, kulKod As String)
            Me.Cmd = cmd
        End Sub

        ''' <summary>
        ''' Writes each header and its lines (SIPHARSIRANO from 1) and returns the headers'
        ''' reference numbers in order. SIPFISREFNO 0 makes a new order (SIPFIS's identity gives
        ''' the number); any other number rewrites that order's header and lines.
        ''' </summary>
        Public Function CreateSiparis(fisler As List(Of Models.ModelSiparisGrup.SIPFIS)) As List(Of Result)
            Dim sonuc As New List(Of Result)
            For Each fis In fisler
                Dim refNo = fis.SIPFISREFNO
                If refNo = 0 Then
                    refNo = CInt(Ekle(Cmd, "SIPFIS", Degerler(fis, "SIPFISREFNO", "SIPHAREKET"), True))
                Else
                    Dim alanlar = Degerler(fis, "SIPFISREFNO", "SIPHAREKET")
                    Cmd.Parameters.Clear()
                    For Each a In alanlar
                        Cmd.Parameters.AddWithValue("@" & a.Key, a.Value)
                    Next
                    Cmd.Parameters.AddWithValue("@REFNO", refNo)
                    Cmd.CommandText = "UPDATE SIPFIS SET " & String.Join(", ", alanlar.Keys.Select(Function(k) k & "=@" & k)) & " WHERE SIPFISREFNO=@REFNO"
                    If Cmd.ExecuteNonQuery() = 0 Then Throw New InvalidOperationException("Sipariş bulunamadı: " & refNo)
                    Cmd.CommandText = "DELETE FROM SIPHAR WHERE SIPHARREFNO=@REFNO"
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End If
                fis.SIPFISREFNO = refNo
                Dim sira = 0
                For Each har In fis.SIPHAREKET
                    sira += 1
                    har.SIPHARREFNO = refNo
                    Dim alanlar = Degerler(har)
                    alanlar("SIPHARSIRANO") = sira
                    Ekle(Cmd, "SIPHAR", alanlar, False)
                Next
                sonuc.Add(New Result With {.RefNo = refNo})
            Next
            Return sonuc
        End Function
    End Class
End Namespace

Namespace TfonCommon.Tfon.Data.Eta

    ''' <summary>Order balances: one SIPMIZAN row per order, summed from its SIPHAR lines.</summary>
    Public Class Mizan
        Private ReadOnly Cmd As SqlCommand

        Public Sub New(cmd As SqlCommand)
            Me.Cmd = cmd
        End Sub

        ''' <summary>
        ''' Recomputes, through the caller's command, the balance of order refNo: line count,
        ''' quantity, foreign amount, local amount (foreign amount times the line's rate, as it is
        ''' without a rate), VAT and the total with VAT.
        ''' </summary>
        Public Sub Siparis(refNo As Integer)
            Dim satir = 0, miktar = 0D, dovTutar = 0D, tutar = 0D, kdv = 0D
            For Each r As DataRow In Oku("SELECT SIPHARMIKTAR, SIPHARDOVTUTAR, SIPHARDOVKUR, SIPHARKDVYUZ FROM SIPHAR WHERE SIPHARREFNO=@Ref", refNo).Rows
                Dim kur = Sayi(r(2))
                Dim yerel = Sayi(r(1)) * If(kur = 0, 1, kur)
                satir += 1
                miktar += Sayi(r(0))
                dovTutar += Sayi(r(1))
                tutar += yerel
                kdv += yerel * Sayi(r(3)) / 100
            Next
            Cmd.CommandText = "DELETE FROM SIPMIZAN WHERE SIPMIZREFNO=@Ref"
            Cmd.Parameters.AddWithValue("@Ref", refNo)
            Cmd.ExecuteNonQuery()
            Ekle(Cmd, "SIPMIZAN", New Dictionary(Of String, Object) From {
                {"SIPMIZREFNO", refNo}, {"SIPMIZSATIR", satir}, {"SIPMIZMIKTAR", miktar}, {"SIPMIZDOVTUTAR", dovTutar},
                {"SIPMIZTUTAR", tutar}, {"SIPMIZKDVTUTAR", kdv}, {"SIPMIZGENTOPLAM", tutar + kdv}}, False)
        End Sub

        Private Function Oku(sql As String, refNo As Integer) As DataTable
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@Ref", refNo)
            Cmd.CommandText = sql
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(Cmd)
                da.Fill(dt)
            End Using
            Cmd.Parameters.Clear()
            Return dt
        End Function

        Private Shared Function Sayi(v As Object) As Decimal
            Return If(IsDBNull(v), 0D, CDec(v))
        End Function
    End Class
End Namespace

Namespace TfonCommon.Tfon.Data.TTech.Manage

    ''' <summary>Writes activities into the company database's TEKAKT through the caller's command and transaction.</summary>
    Public Class ManageAktivite
        Private ReadOnly Cmd As SqlCommand
        Private ReadOnly Tablo As String

        Public Sub New(cmd As SqlCommand, sirketName As String)
            Me.Cmd = cmd
            Tablo = If(String.IsNullOrEmpty(sirketName), "", sirketName & "..") & "TEKAKT"
        End Sub

        Public Sub InsertAktivite(aktivite As MdlAktivite.Aktivite)
            Ekle(Cmd, Tablo, Degerler(aktivite), False)
        End Sub
    End Class
End Namespace
