' Stand-in for the ERP library ObredexForms (pickers): stock, customer, prospect, salesperson, currency, special code and order type lists returning the chosen row in Result(0).
Imports ObredexForms

Namespace ObredexStokForms
    ''' <summary>Stock cards (STKKART). FrmEtiket borrows GridControl1 without showing the form.</summary>
    Public Class FrmListStk
        Inherits ListeFormu
        Public Class IResult
            Public Property StkKod As String
        End Class
        Public Result As New List(Of IResult)

        ''' <summary>formDialog False hides the choose buttons.</summary>
        Public Sub New(formDialog As Boolean)
            MyBase.New("Stok Kartları", "STKKOD", "SELECT * FROM STKKART ORDER BY STKKOD")
            Dugmeler.Visible = formDialog
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.StkKod = Metin(satir("STKKOD"))})
        End Sub
    End Class
End Namespace

Namespace ObredexCariForms
    ''' <summary>Registered customers (CARKART).</summary>
    Public Class FrmListCarKart
        Inherits ListeFormu
        Public Class IResult
            Public Property CarKod As String
        End Class
        Public Result As New List(Of IResult)

        Public Sub New(formDialog As Boolean)
            MyBase.New("Müşteri Kartları", "CARKOD", "SELECT * FROM CARKART ORDER BY CARKOD")
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.CarKod = Metin(satir("CARKOD"))})
        End Sub
    End Class

    ''' <summary>Prospects (SATKART); SATKART keeps no kind, so every PotType lists all cards.</summary>
    Public Class FrmListPotKart
        Inherits ListeFormu
        Public Enum PotType
            Seciniz
        End Enum
        Public Class IResult
            Public Property SatKod As String
        End Class
        Public Result As New List(Of IResult)

        Public Sub New(tip As PotType, formDialog As Boolean)
            MyBase.New("Müşteri Adayları", "SATKOD", "SELECT * FROM SATKART ORDER BY SATKOD")
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.SatKod = Metin(satir("SATKOD"))})
        End Sub
    End Class
End Namespace

Namespace ObredexForms
    ''' <summary>Salespersons (SATPLASIYER, as the session's DtPlasiyerler).</summary>
    Public Class FrmListSatici
        Inherits ListeFormu
        Public Class IResult
            Public Property SatKod As String
        End Class
        Public Result As New List(Of IResult)

        Public Sub New()
            MyBase.New("Plasiyerler", "SATPLSKOD", "SELECT SATPLSKOD, SATPLSUNVAN FROM SATPLASIYER ORDER BY SATPLSKOD")
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.SatKod = Metin(satir("SATPLSKOD"))})
        End Sub
    End Class

    ''' <summary>Currency codes: those with rates in DOVIZKUR.</summary>
    Public Class FrmListDovizKod
        Inherits ListeFormu
        Public Class IResult
            Public Property DovKod As String
        End Class
        Public Result As New List(Of IResult)

        Public Sub New()
            MyBase.New("Döviz Kodları", "DOVKOD", "SELECT DISTINCT DOVKOD FROM DOVIZKUR ORDER BY DOVKOD")
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.DovKod = Metin(satir("DOVKOD"))})
        End Sub
    End Class

    ''' <summary>Special codes (TOZELKOD) of a module's field 1 to 3.</summary>
    Public Class FrmListOzkod
        Inherits ListeFormu
        Public Class IResult
            Public Property OzKod As String
        End Class
        Public Result As New List(Of IResult)

        Public Sub New(numara As Integer, modul As Integer)
            MyBase.New("Özel Kodlar", "OZKOD", "SELECT OZKOD, OZKODACIKLAMA FROM TOZELKOD WHERE OZKODMODUL=@Modul AND OZKODNO=@No ORDER BY OZKOD",
                       "@Modul", modul, "@No", numara)
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.OzKod = Metin(satir("OZKOD"))})
        End Sub
    End Class
End Namespace

Namespace TfonOrderForms
    ''' <summary>Order types (TSIPFISTIP) of a module and kind; FrmTekSiparis asks for (2, 1).</summary>
    Public Class FrmSipFisTipList
        Inherits ListeFormu
        Public Class IResult
            Public Property FisTipNo As Integer
        End Class
        Public Result As New List(Of IResult)

        Public Sub New(modul As Integer, tur As Integer)
            MyBase.New("Sipariş Tipleri", "FISTIPNO", "SELECT FISTIPNO, FISTIPACIKLAMA FROM TSIPFISTIP WHERE FISTIPMODUL=@Modul AND FISTIPTUR=@Tur ORDER BY FISTIPNO",
                       "@Modul", modul, "@Tur", tur)
        End Sub

        Protected Overrides Sub SonucEkle(satir As DataRow)
            Result.Add(New IResult With {.FisTipNo = CInt(satir("FISTIPNO"))})
        End Sub
    End Class
End Namespace
