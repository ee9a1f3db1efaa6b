' Stand-in for the ERP library ObredexForms (dialogs): export and import of grid rows, the design list with its preview, and a quote's new activity.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports ObredexForms

Namespace ObredexForms
    ''' <summary>A small dialog around a file path: the box, a browse button and one action button.</summary>
    Public MustInherit Class DosyaFormu
        Inherits Form
        Private ReadOnly Kutu As New TextBox With {.Width = 380, .Location = New Point(12, 20)}
        Private ReadOnly Secici As FileDialog

        Protected Sub New(baslik As String, secici As FileDialog, eylem As String)
            Text = baslik
            Me.Secici = secici
            Size = New Size(540, 130)
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            Dim gozat = Dugme("...", Sub()
                                         If Secici.ShowDialog(Me) = DialogResult.OK Then Kutu.Text = Secici.FileName
                                     End Sub)
            gozat.Width = 40
            gozat.Location = New Point(400, 18)
            Dim tamam = Dugme(eylem, Sub() Calistir())
            tamam.Location = New Point(310, 54)
            Dim iptal = Dugme("İptal", Sub() DialogResult = DialogResult.Cancel)
            iptal.Location = New Point(416, 54)
            Controls.AddRange({Kutu, gozat, tamam, iptal})
            AcceptButton = tamam
            CancelButton = iptal
        End Sub

        ''' <summary>The file's path; tests set it instead of browsing.</summary>
        Public Property Yol As String
            Get
                Return Kutu.Text.Trim
            End Get
            Set(value As String)
                Kutu.Text = value
            End Set
        End Property

        ''' <summary>Does the dialog's work on Yol and closes with OK; an error is shown and the dialog stays.</summary>
        Protected Sub Calistir()
            If Yol = "" Then
                Msg.Mesaj("Lütfen dosya seçiniz ...", True)
                Return
            End If
            Try
                Isle()
                DialogResult = DialogResult.OK
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Protected MustOverride Sub Isle()
    End Class

    ''' <summary>
    ''' Writes the view's rows (visible columns, captions as the first line) to Yol: ';' between
    ''' values in a .csv file, a tab in any other. DisaVer does it and closes with OK.
    ''' </summary>
    Public Class FrmExport
        Inherits DosyaFormu
        Private ReadOnly View As GridView

        Public Sub New(view As GridView, baslik As String)
            MyBase.New("Dışa Ver - " & baslik, New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv|Metin (*.txt)|*.txt", .FileName = baslik}, "Dışa Ver")
            Me.View = view
        End Sub

        Public Sub DisaVer()
            Calistir()
        End Sub

        Protected Overrides Sub Isle()
            Dim ayrac = If(Path.GetExtension(Yol).Equals(".csv", StringComparison.OrdinalIgnoreCase), ";", vbTab)
            Dim kolonlar = View.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            Dim hucre = Function(v As Object) As String
                            Dim s = Metin(v).Replace(vbCr, " ").Replace(vbLf, " ")
                            Return If(s.Contains(ayrac) OrElse s.Contains(""""), """" & s.Replace("""", """""") & """", s)
                        End Function
            Using w As New StreamWriter(Yol, False, System.Text.Encoding.UTF8)
                w.WriteLine(String.Join(ayrac, kolonlar.Select(Function(c) hucre(If(c.Caption <> "", c.Caption, c.FieldName)))))
                For i = 0 To View.DataRowCount - 1
                    Dim satir = i
                    w.WriteLine(String.Join(ayrac, kolonlar.Select(Function(c) hucre(View.GetRowCellValue(satir, c.FieldName)))))
                Next
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Reads lines of code, TAB, quantity (quantity 1 when missing) from Yol into the module's
    ''' line grid: each fills the next row without a code, or a new row, code first so the grid's
    ''' own CellValueChanged loads the product. Al does it and closes with OK.
    ''' </summary>
    Public Class FrmImports
        Inherits DosyaFormu
        Private ReadOnly View As GridView
        Private ReadOnly KodAlan As String
        Private ReadOnly MiktarAlan As String

        Public Sub New(view As GridView, modul As Integer)
            MyBase.New("Dışardan Al", New OpenFileDialog With {.Filter = "Metin (*.txt;*.csv)|*.txt;*.csv|Tümü (*.*)|*.*"}, "Al")
            Me.View = view
            KodAlan = "TEKHARSTKKOD"
            MiktarAlan = "TEKHARMIKTAR"
        End Sub

        Public Sub Al()
            Calistir()
        End Sub

        Protected Overrides Sub Isle()
            Dim satirlar As New List(Of String())
            For Each s In File.ReadAllLines(Yol)
                If s.Trim = "" Then Continue For
                satirlar.Add(s.Split(ControlChars.Tab))
            Next
            Dim bos = 0
            For Each p In satirlar
                Dim miktar As Decimal = 1
                If p.Length > 1 AndAlso p(1).Trim <> "" Then miktar = Decimal.Parse(p(1).Trim)
                While bos < View.DataRowCount AndAlso Metin(View.GetRowCellValue(bos, KodAlan)) <> ""
                    bos += 1
                End While
                If bos < View.DataRowCount Then View.FocusedRowHandle = bos Else View.AddNewRow()
                View.SetFocusedRowCellValue(KodAlan, p(0).Trim)
                View.SetFocusedRowCellValue(MiktarAlan, miktar)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' The module's designs (TDIZAYN). Choosing one runs its query (DIZSORGU, @KOD = the record's
    ''' code) and previews a report whose detail band prints one label per report expression of
    ''' DIZSATIRLAR (separated by '|', e.g. [FIELD] + ' ' + [OTHER]).
    ''' </summary>
    Public Class FrmListDizaynTip
        Inherits ListeFormu
        Private ReadOnly Kod As String

        Public Sub New(modul As Integer, kod As String, filtre As String, tip As Integer)
            MyBase.New("Dizaynlar", "DIZADI", "SELECT DIZID, DIZADI FROM TDIZAYN WHERE DIZMODUL=@Modul ORDER BY DIZID", "@Modul", modul)
            Me.Kod = kod
        End Sub

        Protected Overrides Sub SonucEkle(secilen As DataRow)
            Dim satir = Tablo("SELECT DIZADI, DIZSORGU, DIZSATIRLAR FROM TDIZAYN WHERE DIZID=@Id", "@Id", secilen("DIZID")).Rows(0)
            Dim rapor As New XtraReport
            Dim baslik As New ReportHeaderBand With {.HeightF = 40}
            baslik.Controls.Add(New XRLabel With {.Name = "lblDizayn", .Text = Metin(satir("DIZADI"))})
            Dim detay As New DetailBand
            Dim i = 0
            For Each ifade In Metin(satir("DIZSATIRLAR")).Replace(vbCr, "").Split({"|"c, ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                Dim etiket As New XRLabel With {.Name = "lblSatir" & i}
                etiket.ExpressionBindings.Add(New ExpressionBinding("BeforePrint", "Text", ifade))
                detay.Controls.Add(etiket)
                i += 1
            Next
            detay.HeightF = 20 * Math.Max(i, 1)
            rapor.Bands.Add(baslik)
            rapor.Bands.Add(detay)
            rapor.DataSource = Tablo(Metin(satir("DIZSORGU")), "@KOD", Kod)
            rapor.ShowPreview()
        End Sub
    End Class
End Namespace

Namespace ObredexCrmForms
    ''' <summary>
    ''' A new activity of a record (a quote for module 1003): one TEKAKT row with the next
    ''' TEKAKTSIRANO of the record and one TEKAKTILG row naming the user as its salesperson and
    ''' the given code (for a quote without one, its customer).
    ''' Tests set Durum and Aciklama and call Kaydet, which saves and closes with OK.
    ''' </summary>
    Public Class FrmAktivite
        Inherits Form
        Private ReadOnly RefNo As Integer
        Private ReadOnly Kod As String
        Private ReadOnly Modul As Integer
        Private ReadOnly txtTarih As New DateTimePicker
        Private ReadOnly cmbDurum As New ComboBox With {.Width = 200}
        Private ReadOnly chkTamam As New CheckBox With {.Text = "Tamamlandı", .AutoSize = True}
        Private ReadOnly txtNot As New TextBox With {.Multiline = True, .Width = 340, .Height = 90, .ScrollBars = ScrollBars.Vertical}
        Private ReadOnly chkHatirlat As New CheckBox With {.Text = "Hatırlat", .AutoSize = True}
        Private ReadOnly txtHatTar As New DateTimePicker
        Private ReadOnly txtHatNot As New TextBox With {.Width = 340}

        Public Sub New(refNo As Integer, kod As String, modul As Integer)
            Me.RefNo = refNo
            Me.Kod = If(kod, "")
            Me.Modul = modul
            Text = "Aktivite - " & refNo
            Size = New Size(420, 420)
            StartPosition = FormStartPosition.CenterParent
            cmbDurum.Items.AddRange({"Bekliyor", "Teklif Verildi", "Görüşüldü", "Kazanıldı", "Kaybedildi"})
            Dim yer As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
            yer.Controls.AddRange({New Label With {.Text = "Tarih", .AutoSize = True}, txtTarih, New Label With {.Text = "Durum", .AutoSize = True}, cmbDurum, chkTamam,
                                   New Label With {.Text = "Not", .AutoSize = True}, txtNot, chkHatirlat, txtHatTar, txtHatNot})
            Dim dugmeler As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 38, .FlowDirection = FlowDirection.RightToLeft}
            dugmeler.Controls.Add(Dugme("Kapat", Sub() Close()))
            dugmeler.Controls.Add(Dugme("Kaydet", Sub() Kaydet()))
            Controls.Add(yer)
            Controls.Add(dugmeler)
            Yeni_teklifduz_activite()
        End Sub

        ''' <summary>Empties the form for a new activity of the quote: now, 'Bekliyor', no note.</summary>
        Public Sub Yeni_teklifduz_activite()
            txtTarih.Value = Now
            cmbDurum.Text = "Bekliyor"
            chkTamam.Checked = False
            txtNot.Text = ""
            chkHatirlat.Checked = False
            txtHatTar.Value = Now
            txtHatNot.Text = ""
        End Sub

        Public Property Durum As String
            Get
                Return cmbDurum.Text.Trim
            End Get
            Set(value As String)
                cmbDurum.Text = value
            End Set
        End Property

        Public Property Aciklama As String
            Get
                Return txtNot.Text.Trim
            End Get
            Set(value As String)
                txtNot.Text = value
            End Set
        End Property

        Public Sub Kaydet()
            Try
                Using cn As New SqlConnection(Baglanti())
                    cn.Open()
                    Using tr = cn.BeginTransaction(), cmd As New SqlCommand("", cn, tr)
                        cmd.Parameters.AddWithValue("@RefNo", RefNo)
                        cmd.Parameters.AddWithValue("@Modul", Modul)
                        cmd.CommandText = "SELECT ISNULL(MAX(TEKAKTSIRANO),0)+1 FROM TEKAKT WHERE TEKAKTREFNO=@RefNo AND TEKAKTMODUL=@Modul"
                        Dim siraNo = CInt(cmd.ExecuteScalar())
                        Dim ilgili = Kod
                        If ilgili = "" AndAlso Modul = ObredexCommon.Modul.Teklif Then
                            cmd.CommandText = "SELECT TEKFISCARKOD FROM TMACTEKFIS WHERE TEKFISID=@RefNo"
                            ilgili = Metin(cmd.ExecuteScalar())
                        End If
                        cmd.Parameters.AddWithValue("@SiraNo", siraNo)
                        cmd.Parameters.AddWithValue("@Tar", txtTarih.Value)
                        cmd.Parameters.AddWithValue("@Durum", Durum)
                        cmd.Parameters.AddWithValue("@Tamam", chkTamam.Checked)
                        cmd.Parameters.AddWithValue("@Not", Aciklama)
                        cmd.Parameters.AddWithValue("@Hatirlat", chkHatirlat.Checked)
                        cmd.Parameters.AddWithValue("@HatTar", txtHatTar.Value)
                        cmd.Parameters.AddWithValue("@HatNot", txtHatNot.Text.Trim)
                        cmd.Parameters.AddWithValue("@Kul", ObredexCommon.Islemler.KulKod)
                        cmd.Parameters.AddWithValue("@Simdi", Now)
                        cmd.Parameters.AddWithValue("@Kod", ilgili)
                        cmd.CommandText = "INSERT INTO TEKAKT (TEKAKTREFNO,TEKAKTSIRANO,TEKAKTMODUL,TEKAKTTAR,TEKAKTDURUMU,TEKAKTTAMAM,TEKAKTNOT,TEKAKTOKMESAJ,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,TEKAKTEKLEYEN,TEKAKTGUNCELLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEMETAR) " &
                            "VALUES (@RefNo,@SiraNo,@Modul,@Tar,@Durum,@Tamam,@Not,@Not,@Hatirlat,@HatTar,@HatNot,@Kul,@Kul,@Simdi,@Simdi)"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "INSERT INTO TEKAKTILG (TEKAKTILGREFNO,TEKAKTILGSIRANO,TEKAKTILGMODUL,TEKAKTILGKOD,TEKAKTILGSATKOD) VALUES (@RefNo,@SiraNo,@Modul,@Kod,@Kul)"
                        cmd.ExecuteNonQuery()
                        tr.Commit()
                    End Using
                End Using
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub
    End Class
End Namespace
