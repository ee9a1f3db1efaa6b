' Stand-in for the ERP library ObredexCommon: module numbers and the user's permissions (TKULYETKI rows).
Namespace ObredexCommon.Obredex.Enums

    ''' <summary>Module numbers. Activities, titles and designs of quotes use 1003; customer cards 2, prospect cards 43.</summary>
    Public Enum Moduller
        Stok = 1
        ZallatixPotansiyel = 2
        PotansiyelMusteri = 42
        Satici = 43
        PrileZo = 80
        ObreDex = 90
        Teklif = 1003
        TeklifDuzeltme = 1003
        TTeklif = 1003
        MakineTeklif = 1003
    End Enum
End Namespace

Namespace ObredexCommon.Obredex.Enums.Design
    ''' <summary>Design (print layout) groups: module number and a two-digit kind.</summary>
    Public Enum Moduller
        TTeklif = 100301
    End Enum
End Namespace

Namespace ObredexCommon.Obredex.Yetki

    Public Enum ObredexTeklif
        Eski = 1
        Yazdir = 2
        BasimYetki = 3
        Listele = 4
        TeklifDuzenleme = 5
    End Enum

    ''' <summary>
    ''' Answers from the rows of TKULYETKI for the user's permission code (YETKIKOD), the group
    ''' (YETKIGRUP 'ObredexTeklif') and the permission's name (YETKIADI): YETKIIZIN 1 allows. No
    ''' row or 0 refuses.
    ''' </summary>
    Public Class Controls
        Private ReadOnly YetkiKod As String
        Private ReadOnly Komut As SqlCommand

        Public Sub New(yetkiKod As String, komut As SqlCommand)
            Me.YetkiKod = If(yetkiKod, "")
            Me.Komut = komut
        End Sub

        ''' <summary>goster True tells the user why a refusal happened.</summary>
        Public Function ObredexTeklif(yetki As ObredexTeklif, goster As Boolean) As Boolean
            Dim dt = Tablo(Komut.Connection.ConnectionString, "SELECT TOP 1 YETKIIZIN FROM TKULYETKI WHERE YETKIKOD=@Kod AND YETKIGRUP=@Grup AND YETKIADI=@Adi",
                           "@Kod", YetkiKod, "@Grup", "ObredexTeklif", "@Adi", yetki.ToString)
            Dim tanimli = dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0))
            If tanimli AndAlso CBool(dt.Rows(0)(0)) Then Return True
            If goster Then
                Dim neden = If(tanimli, "yetki kodunuzda (" & YetkiKod & ") kapalı", "yetki kodunuza (" & YetkiKod & ") tanımlı değil")
                Call New Editors.Messages(ApplicationName).Mesaj("Bu işlem için yetkiniz yok: Teklif / " & yetki.ToString & " izni " & neden & ".", True)
            End If
            Return False
        End Function
    End Class
End Namespace
