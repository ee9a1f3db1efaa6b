Imports ObredexCommon.Obredex.Editors
Imports TfonOrderForms

''' <summary>The order form FrmTekSiparis as FrmTeklif's Kazanıldı opens it for a saved quote.</summary>
Public Class SiparisTests
    Implements IDisposable

    ''' <summary>
    ''' Closes every form a test left open, including a FrmTeklif whose order form was already
    ''' closed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Kapat()
    End Sub

    ''' <summary>Loads the quote into FrmTeklif and presses Kazanıldı; True when the order form opened (and got a).</summary>
    Private Shared Function Siparis(id As Integer, Optional a As Action(Of DalneLor.FrmTekSiparis) = Nothing) As Boolean
        ' A new FrmTeklif is loaded with the quote through Eski and Kazanıldı is pressed. Cevapla
        ' hands the order form to a, if given, and then closes it. A Nothing a just lets the form
        ' open and close.
        Return Ui(Function()
                      Dim t As New DalneLor.FrmTeklif
                      t.Show()
                      t.Eski(id)
                      Return Cevapla(Of DalneLor.FrmTekSiparis)(Sub(s) a?.Invoke(s), Sub() t.btnKazanildi.PerformClick())
                  End Function)
    End Function

    ''' <summary>Presses Kaydet, choosing order type tip if asked; True when the type was asked.</summary>
    Private Shared Function Kaydet(s As DalneLor.FrmTekSiparis, tip As String) As Boolean
        ' Runs inside the order-form callback. The nested timer still fires because the order
        ' form's modal loop keeps pumping messages.
        Return Cevapla(Of FrmSipFisTipList)(Sub(d) d.Sec(tip), Sub() s.btnKaydet.PerformClick())
    End Function

    ''' <summary>
    ''' Writes two lines. The option line is 1 × 50 with no discount, so 50. The product line is 2 ×
    ''' 100 with 10 %, so SatirYaz stores 180. The header is USD at rate 30.
    ''' </summary>
    Private Shared Function Teklif() As Integer
        Dim id = TeklifYaz("C001", Today)
        SatirYaz(id, "OPS-TOZ", 1, 50, 0, 1)
        SatirYaz(id, "LVL-XS40", 2, 100, 10)
        Return id
    End Function

    Private Shared Function Hucreler(s As DalneLor.FrmTekSiparis, alan As String) As String()
        ' Reads one column of every order-form row as text. A database null reads as an empty
        ' string, which the delivery-date test relies on.
        Return Enumerable.Range(0, s.GridView2.DataRowCount).Select(Function(i) s.GridView2.GetRowCellValue(i, alan).ToString).ToArray
    End Function

    Private Shared Function Sayi(metin As String, ParamArray p() As Object) As Integer
        Return CInt(Deger(metin, p))
    End Function

    <Fact>
    Public Sub OrderFormLoadsTheQuoteLinesWithTheirHeader()
        Dim id = Teklif()
        Assert.True(Siparis(id, Sub(s)
                                    ' The product line is expected first even though it was
                                    ' written second; SatirYaz gives both lines sequence 1.
                                    Assert.Equal({"Mamül LVL-XS40 2", "Opsiyon OPS-TOZ 1"}, Enumerable.Range(0, 2).Select(Function(i) Hucreler(s, "URUNTIP")(i) & " " & Hucreler(s, "TEKHARSTKKOD")(i) & " " & CInt(Hucreler(s, "TEKHARMIKTAR")(i))))
                                    Assert.Equal(id & " T-TEST C001 Test Müşterisi USD 30 " & Today.ToShortDateString, String.Join(" ", s.txtId.Text, s.txtevrno.Text, s.txtCarKod.Text, s.txtCarUnvan.Text, s.txtDovKod.Text, CInt(s.txtDovKur.EditValue), CDate(s.txttar.EditValue).ToShortDateString))
                                End Sub))
    End Sub

    <Fact>
    Public Sub TotalsFollowTheSelectedLinesAndAPriceEditRecomputesTheAmount()
        Dim id = Teklif()
        ' Order of the six totals: currency goods, currency discount, local grand, local discount,
        ' local goods, currency grand.
        Dim toplamlar = Function(s As DalneLor.FrmTekSiparis) {s.txtDovMalTop, s.txtDovIndTop, s.txtGenTop, s.txtIndTop, s.txtMalTop, s.txtGenDovTop}.Select(Function(x) CDec(x.EditValue)).ToArray
        Siparis(id, Sub(s)
                        s.GridView2.SelectRow(0)
                        ' Only the product line is selected. Currency goods are 2 × 100 = 200,
                        ' discount 20 and grand 180. At rate 30 these become 6000, 600 and 5400.
                        Assert.Equal({200D, 20D, 5400D, 600D, 6000D, 180D}, toplamlar(s))
                        s.GridView2.SetRowCellValue(0, "TEKHARFIYAT", 150D)
                        ' Editing the price recomputes the amount: 2 × 150 × 0.9 = 270. The totals
                        ' then become 300, 30 and 270, and 9000, 900 and 8100 at rate 30.
                        Assert.Equal(270D, CDec(s.GridView2.GetRowCellValue(0, "TEKHARTUTAR")))
                        Assert.Equal({300D, 30D, 8100D, 900D, 9000D, 270D}, toplamlar(s))
                        s.GridView2.ClearSelection()
                        ' With no line selected, every total is zero.
                        Assert.Equal({0D, 0D, 0D, 0D, 0D, 0D}, toplamlar(s))
                    End Sub)
    End Sub

    <Fact>
    Public Sub DeliveryDateGoesToEveryLineWithAStockCode()
        Dim id = Teklif()
        ' A consumable line with no stock code and zero price.
        SatirYaz(id, "", 1, 0, 0, 2)
        Siparis(id, Sub(s)
                        s.txtTerminTar.EditValue = New Date(2031, 5, 6)
                        ' The date edit's second button copies the date to the lines. The
                        ' consumable line without a stock code stays empty.
                        s.txtTerminTar.PerformClick(s.txtTerminTar.Properties.Buttons(1))
                        Assert.Equal({New Date(2031, 5, 6).ToString, New Date(2031, 5, 6).ToString, ""}, Hucreler(s, "TEKHARTERMINTAR"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveMakesTheOrderLinksTheQuoteAndMarksItWon()
        Dim id = Teklif()
        Dim ref = 0
        Messages.Log.Clear()
        ' The full save: note, every line selected, a delivery date on both lines, and order type
        ' 2 chosen when asked.
        Assert.True(Siparis(id, Sub(s)
                                    s.txtAktivite.Text = "Sipariş onaylandı"
                                    s.GridView2.SelectAll()
                                    s.GridView2.SetRowCellValue(0, "TEKHARTERMINTAR", New Date(2031, 5, 6))
                                    s.GridView2.SetRowCellValue(1, "TEKHARTERMINTAR", New Date(2031, 5, 6))
                                    Assert.True(Kaydet(s, "2"))
                                    ref = CInt(s.txtSipRefno.Text)
                                End Sub))
        Assert.Contains("Teklif Başarıyla Siparişe Dönüştürülmüştür ...", Messages.Log)
        ' The order header takes the quote's customer and currency. Its second document number is
        ' the quote's T-TEST. Decimals are formatted with 0.## so 30.0000 compares as 30.
        Assert.Equal("C001 2 T-TEST USD 30", String.Join(" ", Sql("SELECT SIPFISCARKOD, SIPFISTIPI, SIPFISEVRAKNO2, SIPFISDOVKOD, SIPFISDOVKUR FROM SIPFIS WHERE SIPFISREFNO=@R", "@R", ref).Rows(0).ItemArray.Select(Function(x) If(TypeOf x Is Decimal, CDec(x).ToString("0.##"), x.ToString))))
        Dim vade = Today.AddDays(30)
        ' The lines are renumbered 1 and 2. They carry their currency amounts of 180 and 50, a due
        ' date 30 days from today, and the chosen delivery date.
        Assert.Equal({"1 LVL-XS40 180 True", "2 OPS-TOZ 50 True"},
                     Sql("SELECT SIPHARSIRANO, SIPHARSTKKOD, SIPHARDOVTUTAR, SIPHARVADETAR, SIPHARTERMINTAR FROM SIPHAR WHERE SIPHARREFNO=@R ORDER BY SIPHARSIRANO", "@R", ref).Rows.Cast(Of DataRow).
                     Select(Function(r) r(0) & " " & r(1) & " " & CDec(r(2)).ToString("0.##") & " " & (CDate(r(3)).Date = vade AndAlso CDate(r(4)) = New Date(2031, 5, 6))))
        ' 6900 is (180 + 50) × 30, the lines' currency total at the quote's rate.
        Assert.Equal(6900D, CDec(Deger("SELECT SIPMIZTUTAR FROM SIPMIZAN WHERE SIPMIZREFNO=@R", "@R", ref)))
        ' The quote now points to the new order.
        Assert.Equal(ref, Sayi("SELECT TEKFISSIPREFNO FROM TMACTEKFIS WHERE TEKFISID=@ID", "@ID", id))
        Assert.Equal(1, Sayi("SELECT COUNT(*) FROM ACIKLAMALAR WHERE ACIKREFNO=@R AND ACIKMODUL=17", "@R", ref))
        ' Exactly one activity is written for the quote: module 1003, Kazanıldı, with the note
        ' typed into the order form.
        Assert.Equal("1003 Kazanıldı Sipariş onaylandı", String.Join(" ", Sql("SELECT TEKAKTMODUL, TEKAKTDURUMU, TEKAKTNOT FROM TEKAKT WHERE TEKAKTREFNO=@ID", "@ID", id).Rows.Cast(Of DataRow).Single.ItemArray))
        Messages.Log.Clear()
        ' A quote that is already linked is refused, and the order form does not open.
        Assert.False(Siparis(id))
        Assert.Contains("Teklif Zaten Kazanılmış ...", Messages.Log)
    End Sub

    <Fact>
    Public Sub QuoteWithoutDeliveryTypeRateOrExemptionDaysTurnsIntoAnOrder()
        ' A customer card whose CARMUAFGUN is NULL.
        Sql("INSERT INTO CARKART (CARKOD,CARUNVAN,CARYETKILI,CARCALFLAG,CARKARALISTEFLAG,CARYAZADRNO,CARMUAFGUN) VALUES ('MUAFSIZ','Muafiyetsiz Firma','Kimse',1,0,1,NULL)")
        Dim id = TeklifYaz("MUAFSIZ", Today)
        SatirYaz(id, "LVL-XS40", 1, 100, 0)
        ' Clearing the quote's delivery type and rate must not stop the order form loading or
        ' saving.
        Sql("UPDATE TMACTEKFIS SET TEKFISTESLIMATSEKLI=NULL, TEKFISDOVKUR=NULL WHERE TEKFISID=@ID", "@ID", id)
        Dim ref = 0
        Messages.Log.Clear()
        Assert.True(Siparis(id, Sub(s)
                                    Assert.Empty(Messages.Log)
                                    ' The customer name comes from the quote (Test Müşterisi), not
                                    ' from the card (Muafiyetsiz Firma).
                                    Assert.Equal("MUAFSIZ Test Müşterisi Kayıtlı", String.Join(" ", s.txtCarKod.Text, s.txtCarUnvan.Text, s.CarTip))
                                    s.txtAktivite.Text = "Not"
                                    s.GridView2.SelectAll()
                                    s.GridView2.SetRowCellValue(0, "TEKHARTERMINTAR", New Date(2031, 5, 6))
                                    ' The user clears the delivery type too.
                                    s.txtteslimatsekli.EditValue = Nothing
                                    Messages.Log.Clear()
                                    Assert.True(Kaydet(s, "1"))
                                    Assert.Contains("Teklif Başarıyla Siparişe Dönüştürülmüştür ...", Messages.Log)
                                    ref = CInt(s.txtSipRefno.Text)
                                End Sub))
        ' With no exemption days on the card, the due date is today.
        Assert.Equal(Today, CDate(Deger("SELECT SIPHARVADETAR FROM SIPHAR WHERE SIPHARREFNO=@R", "@R", ref)).Date)
    End Sub

    <Fact>
    Public Sub SaveStopsWithoutNoteSelectionOrDeliveryDate()
        Dim id = Teklif()
        Dim siparisler = Sayi("SELECT COUNT(*) FROM SIPFIS")
        Siparis(id, Sub(s)
                        Messages.Log.Clear()
                        ' Without a note, the save stops before asking the order type, so Kaydet
                        ' returns False.
                        Assert.False(Kaydet(s, "1"))
                        s.txtAktivite.Text = "Not"
                        Assert.False(Kaydet(s, "1"))
                        s.GridView2.SelectRow(0)
                        ' Now the type is asked, but the save still stops because the selected
                        ' line has no delivery date.
                        Assert.True(Kaydet(s, "1"))
                        ' The three refusals are logged in the order they were hit, and nothing
                        ' else is logged.
                        Assert.Equal({"Lütfen Aktivite Notu Giriniz ...", "Lütfen Teklif Kalemi Seçiniz ...", "Lütfen Termin Tarihi Giriniz ..."}, Messages.Log)
                    End Sub)
        ' None of the stopped saves wrote an order header.
        Assert.Equal(siparisler, Sayi("SELECT COUNT(*) FROM SIPFIS"))
    End Sub

    <Fact>
    Public Sub ProspectWithoutARegisteredCardIsRefused()
        Dim id = Teklif()
        ' Turns the quote into one for a prospect whose code P001 has no customer card.
        Sql("UPDATE TMACTEKFIS SET TEKFISCARTIP='Potansiyel', TEKFISCARKOD='P001' WHERE TEKFISID=@ID", "@ID", id)
        Dim siparisler = Sayi("SELECT COUNT(*) FROM SIPFIS")
        Siparis(id, Sub(s)
                        s.txtAktivite.Text = "Not"
                        s.GridView2.SelectRow(0)
                        s.GridView2.SetRowCellValue(0, "TEKHARTERMINTAR", New Date(2031, 5, 6))
                        Messages.Log.Clear()
                        ' The order type is asked first. Only afterwards is the prospect refused,
                        ' and no order is written.
                        Assert.True(Kaydet(s, "1"))
                        Assert.Contains("Lütfen Potansiyel Kartı Cari Karta Dönüştürünüz ...", Messages.Log)
                    End Sub)
        Assert.Equal(siparisler, Sayi("SELECT COUNT(*) FROM SIPFIS"))
    End Sub

    <Fact>
    Public Sub AnErrorInsideTheSaveRollsEverythingBack()
        Dim id = Teklif()
        ' Counts in every table the save writes to, compared before and after.
        Dim sayilar = Function() {"SIPFIS", "SIPHAR", "SIPMIZAN", "ACIKLAMALAR", "TEKAKT"}.Select(Function(t) Sayi("SELECT COUNT(*) FROM " & t)).ToArray
        Dim once = sayilar()
        Siparis(id, Sub(s)
                        s.txtAktivite.Text = "Not"
                        s.GridView2.SelectAll()
                        s.GridView2.SetRowCellValue(0, "TEKHARTERMINTAR", New Date(2031, 5, 6))
                        ' A mistyped year: the second line's date is out of the database's datetime range,
                        ' so the save fails after the header and the first line were written.
                        s.GridView2.SetRowCellValue(1, "TEKHARTERMINTAR", New Date(203, 5, 6))
                        Messages.Log.Clear()
                        ' The type is asked and the save starts, but the out-of-range date makes
                        ' it fail, so no success message is logged.
                        Assert.True(Kaydet(s, "1"))
                        Assert.DoesNotContain("Teklif Başarıyla Siparişe Dönüştürülmüştür ...", Messages.Log)
                    End Sub)
        ' Row counts unchanged in all five tables means the header and first line written before
        ' the failure were rolled back too.
        Assert.Equal(once, sayilar())
        ' The quote stays unlinked, so it can still be won later.
        Assert.Equal(0, Sayi("SELECT TEKFISSIPREFNO FROM TMACTEKFIS WHERE TEKFISID=@ID", "@ID", id))
    End Sub
End Class
