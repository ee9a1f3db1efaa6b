' Stand-in for the ERP library ObredexForms (shared parts): the list dialog the pickers build on, the card form and the data helper.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexForms

    ''' <summary>Queries on the session's database, each on a connection of its own.</summary>
    Friend Module Veri
        Function Baglanti() As String
            Return ObredexCommon.Islemler.Command.Connection.ConnectionString
        End Function

        ''' <summary>Runs sql with name/value parameter pairs.</summary>
        Function Tablo(sql As String, ParamArray p() As Object) As DataTable
            Return ObredexCommon.Sorgu.Tablo(Baglanti(), sql, p)
        End Function

        Function Msg() As ObredexCommon.Obredex.Editors.Messages
            Return New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
        End Function

        Function Metin(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString.Trim)
        End Function

        Function Dugme(yazi As String, tik As EventHandler) As Button
            Dim b As New Button With {.Text = yazi, .Width = 100, .Height = 28}
            AddHandler b.Click, tik
            Return b
        End Function
    End Module

    ''' <summary>
    ''' A modal list of a query's rows in a grid. Double-click, Enter or Seç calls Sec: the derived
    ''' form adds the focused row to its Result and the dialog closes with OK. Tests focus a row
    ''' (GridView1.FocusedRowHandle) and call Sec(), or call Sec(kod) to pick by the key column.
    ''' </summary>
    Public MustInherit Class ListeFormu
        Inherits Form
        Public ReadOnly GridControl1 As New GridControl With {.Dock = DockStyle.Fill}
        Public ReadOnly GridView1 As New GridView
        Protected ReadOnly Dugmeler As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 38, .FlowDirection = FlowDirection.RightToLeft}
        Private ReadOnly Sorgu As String
        Private ReadOnly Parametreler() As Object
        Private ReadOnly Anahtar As String

        Protected Sub New(baslik As String, anahtar As String, sorgu As String, ParamArray parametreler() As Object)
            Text = baslik
            Me.Anahtar = anahtar
            Me.Sorgu = sorgu
            Me.Parametreler = parametreler
            Size = New Size(800, 500)
            StartPosition = FormStartPosition.CenterParent
            GridControl1.MainView = GridView1
            GridView1.OptionsBehavior.Editable = False
            Dim btnIptal = Dugme("İptal", Sub() DialogResult = DialogResult.Cancel)
            Dim btnSec = Dugme("Seç", Sub() Sec())
            Dugmeler.Controls.AddRange({btnIptal, btnSec})
            Controls.Add(GridControl1)
            Controls.Add(Dugmeler)
            AcceptButton = btnSec
            CancelButton = btnIptal
            AddHandler GridControl1.DoubleClick, Sub() Sec()
            AddHandler GridView1.KeyDown, Sub(s, e)
                                              If e.KeyCode = Keys.Enter Then
                                                  e.Handled = True
                                                  Sec()
                                              End If
                                          End Sub
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Try
                GridControl1.DataSource = Tablo(Sorgu, Parametreler)
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        ''' <summary>Takes the focused row; without one nothing happens.</summary>
        Public Sub Sec()
            Dim r = GridView1.GetFocusedDataRow()
            If r Is Nothing Then Return
            Try
                SonucEkle(r)
                DialogResult = DialogResult.OK
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        ''' <summary>Focuses the row whose key column is kod and takes it; False when there is none.</summary>
        Public Function Sec(kod As String) As Boolean
            For i = 0 To GridView1.DataRowCount - 1
                If String.Equals(Metin(GridView1.GetRowCellValue(i, Anahtar)), If(kod, "").Trim, StringComparison.OrdinalIgnoreCase) Then
                    GridView1.FocusedRowHandle = i
                    Sec()
                    Return True
                End If
            Next
            Return False
        End Function

        Protected MustOverride Sub SonucEkle(satir As DataRow)
    End Class

    ''' <summary>
    ''' A card: one labelled box per column of a table's row. Yukle(Nothing) starts an empty card,
    ''' Yukle(kod) loads one. Kaydet inserts a new card (its filled boxes) or updates the changed
    ''' boxes of a loaded one, then closes with OK. Tests read and fill boxes through Deger.
    ''' </summary>
    Public MustInherit Class KartFormu
        Inherits Form
        Private TabloAdi As String
        Private Anahtar As String
        Private Satir As DataRow
        Private ReadOnly SadeceOku As Boolean
        Private ReadOnly Kutular As New Dictionary(Of String, TextBox)(StringComparer.OrdinalIgnoreCase)
        Private Kolonlar As DataColumnCollection
        Private Yuklendi As Boolean
        Private ReadOnly Alanlar As New TableLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .ColumnCount = 2}
        Protected ReadOnly Dugmeler As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 38, .FlowDirection = FlowDirection.RightToLeft}

        Protected Sub New(baslik As String, sadeceOku As Boolean)
            Text = baslik
            Me.SadeceOku = sadeceOku
            Size = New Size(520, 560)
            StartPosition = FormStartPosition.CenterParent
            Dugmeler.Controls.Add(Dugme("Kapat", Sub() Close()))
            If Not sadeceOku Then Dugmeler.Controls.Add(Dugme("Kaydet", Sub() Kaydet()))
            Controls.Add(Alanlar)
            Controls.Add(Dugmeler)
        End Sub

        Protected Sub Ayarla(tablo As String, anahtar As String)
            TabloAdi = tablo
            Me.Anahtar = anahtar
        End Sub

        Protected Sub Yukle(kod As String)
            Try
                Dim dt = Tablo("SELECT * FROM " & TabloAdi & " WHERE " & Anahtar & "=@Kod", "@Kod", If(kod, ""))
                Yuklendi = True
                Kolonlar = dt.Columns
                Satir = If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
                If kod <> "" AndAlso Satir Is Nothing Then Msg.Mesaj(kod & " kodlu kart bulunamadı.", True)
                Alanlar.Controls.Clear()
                Kutular.Clear()
                For Each dc As DataColumn In dt.Columns
                    If dc.DataType Is GetType(Byte()) Then Continue For
                    Dim kutu As New TextBox With {.Width = 300, .ReadOnly = SadeceOku OrElse (Satir IsNot Nothing AndAlso dc.ColumnName = Anahtar)}
                    kutu.Text = If(Satir Is Nothing, If(dc.ColumnName = Anahtar, If(kod, ""), ""), Metin(Satir(dc)))
                    Alanlar.Controls.Add(New Label With {.Text = dc.ColumnName, .AutoSize = True, .Anchor = AnchorStyles.Left})
                    Alanlar.Controls.Add(kutu)
                    Kutular(dc.ColumnName) = kutu
                Next
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If Not Yuklendi Then Yukle(Nothing)
        End Sub

        ''' <summary>The text of a column's box.</summary>
        Public Property Deger(kolon As String) As String
            Get
                Return Kutular(kolon).Text
            End Get
            Set(value As String)
                Kutular(kolon).Text = value
            End Set
        End Property

        Public Sub Kaydet()
            Try
                Dim kod = Deger(Anahtar).Trim
                If kod = "" Then
                    Msg.Mesaj(Anahtar & " boş olamaz.", True)
                    Return
                End If
                Dim adlar As New List(Of String), degerler As New List(Of Object)
                For Each k In Kutular
                    Dim eski = If(Satir Is Nothing, "", Metin(Satir(k.Key)))
                    If k.Value.Text.Trim = eski Then Continue For
                    adlar.Add(k.Key)
                    degerler.Add(Cevir(k.Value.Text.Trim, Kolonlar(k.Key).DataType))
                Next
                Dim p As New List(Of Object)
                For i = 0 To adlar.Count - 1
                    p.Add("@P" & i) : p.Add(degerler(i))
                Next
                If Satir Is Nothing Then
                    If Tablo("SELECT " & Anahtar & " FROM " & TabloAdi & " WHERE " & Anahtar & "=@Kod", "@Kod", kod).Rows.Count > 0 Then
                        Msg.Mesaj(kod & " kodlu kart zaten var.", True)
                        Return
                    End If
                    Tablo("INSERT INTO " & TabloAdi & " (" & String.Join(",", adlar) & ") VALUES (" &
                          String.Join(",", adlar.Select(Function(a, i) "@P" & i)) & ")", p.ToArray)
                ElseIf adlar.Count > 0 Then
                    p.Add("@Kod") : p.Add(kod)
                    Tablo("UPDATE " & TabloAdi & " SET " & String.Join(",", adlar.Select(Function(a, i) a & "=@P" & i)) &
                          " WHERE " & Anahtar & "=@Kod", p.ToArray)
                End If
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Shared Function Cevir(yazi As String, tip As Type) As Object
            If tip Is GetType(String) Then Return yazi
            If yazi = "" Then Return DBNull.Value
            If tip Is GetType(Boolean) Then Return yazi = "1" OrElse yazi.Equals("True", StringComparison.OrdinalIgnoreCase)
            Return System.Convert.ChangeType(yazi, tip, Globalization.CultureInfo.CurrentCulture)
        End Function
    End Class
End Namespace
