' Stand-in for the ERP library ObredexForms (cards): the stock card, the stock detail with its prices, and customer / prospect cards.
Imports ObredexForms

Namespace ObredexStokForms
    ''' <summary>The stock card (STKKART), read only; Eski_stok loads it.</summary>
    Public Class FrmStkKart
        Inherits KartFormu

        Public Sub New()
            MyBase.New("Stok Kartı", True)
            Ayarla("STKKART", "STKKOD")
        End Sub

        Public Sub Eski_stok(kod As String)
            Yukle(kod)
        End Sub
    End Class

    ''' <summary>The stock card of a code, read only, with its price lists (STKFIYAT) below.</summary>
    Public Class FrmDetayStk
        Inherits KartFormu
        Public ReadOnly GridControl1 As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Bottom, .Height = 160}

        Public Sub New(kod As String)
            MyBase.New("Stok Detayı", True)
            Ayarla("STKKART", "STKKOD")
            GridControl1.MainView = New DevExpress.XtraGrid.Views.Grid.GridView
            Controls.Add(GridControl1)
            Dugmeler.SendToBack()
            Yukle(kod)
            Try
                GridControl1.DataSource = Tablo("SELECT STKFIYNO, STKFIYTUTAR, STKFIYISKYUZ1 FROM STKFIYAT WHERE STKFIYSTKKOD=@Kod ORDER BY STKFIYNO", "@Kod", If(kod, ""))
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub
    End Class
End Namespace

Namespace ObredexCariForms
    ''' <summary>
    ''' A customer card: module Satici (43) keeps it in SATKART (prospects), any other module
    ''' (ZallatixPotansiyel 2, PotansiyelMusteri 42) in CARKART. Yeni_carkart starts an empty card,
    ''' Eski_carkart loads one; Kaydet saves it.
    ''' </summary>
    Public Class FrmCariKart
        Inherits KartFormu
        Public Enum PotType
            Normal
            Potansiyel
        End Enum

        Public Sub New(modul As ObredexCommon.Obredex.Enums.Moduller, tip As PotType)
            MyBase.New(If(modul = ObredexCommon.Obredex.Enums.Moduller.Satici, "Müşteri Adayı Kartı", "Müşteri Kartı"), False)
            If modul = ObredexCommon.Obredex.Enums.Moduller.Satici Then
                Ayarla("SATKART", "SATKOD")
            Else
                Ayarla("CARKART", "CARKOD")
            End If
        End Sub

        Public Sub Yeni_carkart()
            Yukle(Nothing)
        End Sub

        Public Sub Eski_carkart(kod As String)
            Yukle(kod)
        End Sub
    End Class
End Namespace
