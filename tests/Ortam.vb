Imports System.Threading
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Obredex.Editors

''' <summary>
''' What every test shares: the session as the example host fills it, one UI thread for all forms
''' (modal dialogs are answered from a timer on it), and direct SQL on the test database.
''' </summary>
Public Module Ortam
    Public ReadOnly Baglanti As String = "Data Source=127.0.0.1," & If(Environment.GetEnvironmentVariable("DALNELOR_PORT"), "14333") & ";Initial Catalog=DALNE;User ID=sa;Password=sa;Encrypt=False"
    Private Govde As Form

    Private Sub Baslat()
        If Govde IsNot Nothing Then Return
        Dim hazir As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Govde = New Form
                                Dim h = Govde.Handle
                                hazir.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        hazir.WaitOne()
        Messages.Silent = True
        Ui(Sub() DalneLor.Example.Host.Oturum(Baglanti, "ADMIN"))
    End Sub

    ''' <summary>Runs a on the UI thread and rethrows what it threw.</summary>
    Public Sub Ui(a As Action)
        Baslat()
        Dim hata As Exception = Nothing
        Govde.Invoke(New MethodInvoker(Sub()
                                           Try
                                               a()
                                           Catch ex As Exception
                                               hata = ex
                                           End Try
                                       End Sub))
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
    End Sub

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Dim sonuc As T
        Ui(Sub() sonuc = f())
        Return sonuc
    End Function

    ''' <summary>
    ''' Answers the next form of type TForm that opens (a modal dialog of the code under test) with
    ''' cevap, from a timer on the UI thread; call it on the UI thread before the code opens it.
    ''' </summary>
    Public Sub Diyalog(Of TForm As Form)(cevap As Action(Of TForm))
        Dim zaman As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler zaman.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of TForm)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing Then Return
                                   zaman.Stop()
                                   zaman.Dispose()
                                   cevap(f)
                               End Sub
        zaman.Start()
    End Sub

    ''' <summary>
    ''' On the UI thread: runs a while a form of type TForm that a opens modally gets cevap and is
    ''' then closed; True when one opened. Unlike Diyalog nothing stays waiting once a is done, so a
    ''' check that wrongly stops (or goes on) fails the test instead of hanging or leaking.
    ''' </summary>
    Public Function Cevapla(Of TForm As Form)(cevap As Action(Of TForm), a As Action) As Boolean
        Dim acildi = False, hata As Exception = Nothing
        Dim zaman As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler zaman.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of TForm)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing Then Return
                                   zaman.Stop()
                                   acildi = True
                                   Try
                                       cevap(f)
                                   Catch ex As Exception
                                       hata = ex
                                   Finally
                                       Messages.Answers.Clear()
                                       If f.Visible Then f.Close()
                                   End Try
                               End Sub
        zaman.Start()
        a()
        zaman.Dispose()
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
        Return acildi
    End Function

    ''' <summary>Closes every open form but the UI thread's own.</summary>
    Public Sub Kapat()
        Ui(Sub()
               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot Govde).ToList
                   f.Dispose()
               Next
           End Sub)
    End Sub

    ''' <summary>The row handle of quote id in a list of quotes.</summary>
    Public Function Satir(v As GridView, id As Integer) As Integer
        For i = 0 To v.DataRowCount - 1
            If CInt(v.GetRowCellValue(i, "TEKFISID")) = id Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Runs a with the user's permission code set to kod, as if another user had logged in.</summary>
    Public Sub Yetkili(kod As String, a As Action)
        Dim eski = ObredexCommon.Islemler.KulInfo.KULYETKIKOD
        ObredexCommon.Islemler.KulInfo.KULYETKIKOD = kod
        Try
            a()
        Finally
            ObredexCommon.Islemler.KulInfo.KULYETKIKOD = eski
        End Try
    End Sub

    ''' <summary>Runs sql with name/value parameter pairs on the test database.</summary>
    Public Function Sql(metin As String, ParamArray p() As Object) As DataTable
        Using cn As New SqlConnection(Baglanti), cmd As New SqlCommand(metin, cn)
            For i = 0 To p.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(p(i)), p(i + 1))
            Next
            Dim dt As New DataTable
            cn.Open()
            dt.Load(cmd.ExecuteReader)
            Return dt
        End Using
    End Function

    Public Function Deger(metin As String, ParamArray p() As Object) As Object
        Dim dt = Sql(metin, p)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Writes a quote header (of user ADMIN unless kulKod says) and returns its id.</summary>
    Public Function TeklifYaz(carKod As String, tarih As Date, Optional kulKod As String = "ADMIN") As Integer
        Return CInt(Deger("INSERT INTO TMACTEKFIS (TEKFISTAR,TEKFISEVRNO,TEKFISTIPI,TEKFISODEMESEKLI,TEKFISTESLIMATSEKLI,TEKFISCARTIP,TEKFISCARKOD,TEKFISCARUNVAN,TEKFISSATKOD,TEKFISDOVKOD,TEKFISDOVKUR,TEKFISSIPREFNO,TEKFISREVFLAG,TEKFISREVTAR,TEKFISILKKULKOD)
VALUES (@TAR,'T-TEST',0,'Peşin',1,'Kayıtlı',@CAR,'Test Müşterisi',@KUL,'USD',30,0,0,'1900-01-01',@KUL); SELECT CAST(SCOPE_IDENTITY() AS INT)",
                          "@TAR", tarih, "@CAR", carKod, "@KUL", kulKod))
    End Function

    ''' <summary>Writes a quote line (type 0 product, 1 option, 2 consumable).</summary>
    Public Sub SatirYaz(id As Integer, stkKod As String, miktar As Decimal, fiyat As Decimal, iskonto As Decimal, Optional tip As Integer = 0)
        Sql("INSERT INTO TMACTEKHAR (TEKHARTEKFISID,TEKHARSTKTIP,TEKHARSIRANO,TEKHARSTKKOD,TEKHARSTKCINS,TEKHARMIKTAR,TEKHARFIYAT,TEKHARISKYUZ1,TEKHARTUTAR) VALUES (@ID,@TIP,1,@KOD,@KOD,@MIK,@FIY,@ISK,@TUT)",
            "@ID", id, "@TIP", tip, "@KOD", stkKod, "@MIK", miktar, "@FIY", fiyat, "@ISK", iskonto, "@TUT", miktar * fiyat * (1 - iskonto / 100))
    End Sub
End Module
