' Holds the customer-side logic of FrmTeklif: finding a customer by typed text or from a list
' dialog, filling the address boxes and picture, opening customer, seller, stock and currency
' pickers, and deleting a TMACTEKFIS record together with its lines and activities. The
' txtMusteriTip value "Kayıtlı" selects the CARKART tables and the ZallatixPotansiyel module, and
' any other value selects SATKART and Satici. Each customer lookup ends by passing the chosen code
' and the current type to CariGetir. ResimGetir opens its own connection from
' Baglan.ConnectionString, while the other database methods share Baglan and close it if it is
' open before reopening it. Toolbar buttons are enabled from the contents of txtId and txtCarKod.
Imports System.Drawing.Printing
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Wizard
Imports ObredexCommon
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCrmForms
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports ObredexCommon.Obredex
Imports ObredexCrmForms.Ctrl
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.IO
Imports ObredexCrmForms.Enums
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class FrmTeklif
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Fonksiyonlar"

    ''' <summary>
    ''' Loads the first picture (RESIMITEMNO=1) of the given code into the picture box. "Kayıtlı"
    ''' reads the ZallatixPotansiyel module and any other type, Nothing included, reads Satici. Any
    ''' failure, including a missing row, shows the ResimYok placeholder instead.
    ''' </summary>
    Public Sub ResimGetir(ByVal CarKod As String, ByVal tip As String, picture As DevExpress.XtraEditors.PictureEdit)

        ' A separate connection keeps the picture query apart from the shared Baglan connection,
        ' and the Finally block disposes it whether the read succeeds or fails.
        Dim connection As SqlConnection = New SqlConnection(Baglan.ConnectionString)
        Try

            If connection.State = ConnectionState.Open Then connection.Close()
            connection.Open()

            Dim command As SqlCommand = New SqlCommand()
            command.Connection = connection

            If tip = "Kayıtlı" Then
                command.CommandText = "select TOP 1 RESIMDETAY from RESIMLER WITH(NOLOCK) WHERE RESIMKOD=@CARKOD AND RESIMMODUL='" & ObredexCommon.Obredex.Enums.Moduller.ZallatixPotansiyel & "' AND RESIMITEMNO=1"
            Else
                command.CommandText = "select TOP 1 RESIMDETAY from RESIMLER WITH(NOLOCK) WHERE RESIMKOD=@CARKOD AND RESIMMODUL='" & ObredexCommon.Obredex.Enums.Moduller.Satici & "' AND RESIMITEMNO=1"
            End If
            ' If(CarKod, "") turns Nothing into an empty string, so AddWithValue always gets a
            ' String instead of Nothing.
            command.Parameters.AddWithValue("@CARKOD", If(CarKod, ""))

            ' With no matching row, ExecuteScalar returns Nothing, DirectCast gives Nothing, and
            ' New MemoryStream(Nothing) throws ArgumentNullException. A DBNull value makes
            ' DirectCast throw InvalidCastException instead. Both end in the Catch block that
            ' shows the placeholder.
            Dim blob As Byte() = DirectCast(command.ExecuteScalar(), Byte())
            Dim Ms As New MemoryStream(blob)
            ' The MemoryStream is not disposed because GDI+ needs the stream to stay open for the
            ' whole life of an Image created by Image.FromStream.
            picture.Image = Image.FromStream(Ms)

        Catch ex As Exception
            picture.Image = My.Resources.Resources.ResimYok
        Finally
            connection.Dispose()
        End Try

    End Sub

    Public Sub AdresGetir(ByVal CarKod As String, ByVal _adrNo As Integer, Tip As String)
        Try

            ' Open throws on a connection that is already open, so the shared connection is closed
            ' first whatever state an earlier method left it in.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim sorgu As SqlClient.SqlCommand
            Dim reader As SqlDataReader
            sorgu = New SqlClient.SqlCommand

            sorgu.Connection = Baglan

            If Tip = "Kayıtlı" Then
                ' Example: a CARKART row with CARYAZADRNO=2, called with _adrNo=1, selects the
                ' ADRESLER row where ADRKOD1 is the code, ADRTIP='1' and ADRITEMNO=2. _adrNo goes
                ' into the SQL as a quoted literal.
                sorgu.CommandText = "DECLARE @ADRNO INT SET @ADRNO=(SELECT TOP 1 CARYAZADRNO FROM CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD)
SELECT TOP 1 * FROM ADRESLER WHERE ADRMODUL='" & ObredexCommon.Obredex.Enums.Moduller.ZallatixPotansiyel & "' AND ADRKONU=1 AND ADRTIP='" & _adrNo & "' AND ADRKOD1=@CARKOD AND ADRITEMNO=@ADRNO"
            Else
                sorgu.CommandText = "DECLARE @ADRNO INT SET @ADRNO=(SELECT TOP 1 SATYAZADRNO FROM SATKART WITH(NOLOCK) WHERE SATKOD=@CARKOD)
SELECT TOP 1 * FROM ADRESLER WHERE ADRMODUL='" & ObredexCommon.Obredex.Enums.Moduller.Satici & "' AND ADRKONU=1 AND ADRTIP='" & _adrNo & "' AND ADRKOD1=@CARKOD AND ADRITEMNO=@ADRNO"
            End If
            sorgu.Parameters.AddWithValue("@CARKOD", If(CarKod, ""))

            reader = sorgu.ExecuteReader

            If reader.Read = True Then

                txtAdr1.Text = reader("ADRADRES1").ToString()
                txtAdr2.Text = reader("ADRADRES2").ToString()
                txtAdr3.Text = reader("ADRADRES3").ToString()
                ' The order country, province, district matters here. Setting txtUlke clears txtIl
                ' through txtUlke_EditValueChanged, and setting txtIl clears txtIlce. Each box is
                ' written after the box it depends on, so none of the loaded values is wiped.
                txtUlke.Text = reader("ADRULKE").ToString()
                txtIl.Text = reader("ADRIL").ToString()
                txtIlce.Text = reader("ADRILCE").ToString()
                txtTel.Text = reader("ADRTEL1").ToString()
                txtTel2.Text = reader("ADRTEL2").ToString()
                txtTel3.Text = reader("ADRTEL3").ToString()
                txtEposta.Text = reader("ADREMAIL1").ToString()

                ' On success, Baglan is left open. The next method that uses it closes it before
                ' reopening.
                reader.Close()

            Else
                txtAdr1.Text = ""
                txtAdr2.Text = ""
                txtAdr3.Text = ""
                txtUlke.Text = ""
                txtIl.Text = ""
                txtIlce.Text = ""
                txtTel.Text = ""
                txtTel2.Text = ""
                txtTel3.Text = ""
                txtEposta.Text = ""
                reader.Close()
            End If

        Catch ex As Exception
            ' On failure, the text boxes keep whatever they held before the call.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the list dialog that matches the customer type and loads Result(0), the first selected
    ''' entry. Cancelling the dialog leaves the form unchanged.
    ''' </summary>
    Private Sub txtCarKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCarKod.ButtonClick
        Try
            If txtMusteriTip.SelectedItem = "Kayıtlı" Then
                'Kayıtlı Cari Kartı Listesini Çağır
                Dim FrmListCarKart As New ObredexCariForms.FrmListCarKart(True)
                If FrmListCarKart.ShowDialog = Windows.Forms.DialogResult.OK Then
                    CariGetir(FrmListCarKart.Result(0).CarKod, txtMusteriTip.SelectedItem)
                End If
            Else
                Dim FrmListPotKart As New ObredexCariForms.FrmListPotKart(ObredexCariForms.FrmListPotKart.PotType.Seciniz, True)
                If FrmListPotKart.ShowDialog = DialogResult.OK Then
                    CariGetir(FrmListPotKart.Result(0).SatKod, txtMusteriTip.SelectedItem)
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs)
        Try
            ' The sender's Name picks the grid: "SimpleButton3" fits GridView2 and any other
            ' button fits GridView3. A sender that is not a SimpleButton makes TryCast return
            ' Nothing, and the resulting exception is ignored.
            If TryCast(sender, DevExpress.XtraEditors.SimpleButton).Name = "SimpleButton3" Then
                GridView2.BestFitColumns()
            Else
                GridView3.BestFitColumns()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty code clears the title, contact and e-mail boxes on any key. Otherwise only Enter
    ''' starts a search over code, title and contact joined by spaces. If exactly one row matches,
    ''' it is loaded directly. If no row or several rows match, a list dialog opens.
    ''' </summary>
    Private Sub txtCarKod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCarKod.KeyDown
        Try

            If txtCarKod.Text.Trim = "" Then
                txtCarUnvan.Text = ""
                txtCarYetkili.Text = ""
                txtEposta.Text = ""
            Else

                If e.KeyCode = Keys.Return Then

                    Dim RecordCount As Integer = 0
                    Dim CarKod As String = ""

                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim sorgu As SqlClient.SqlCommand
                    Dim reader As SqlDataReader
                    sorgu = New SqlClient.SqlCommand

                    sorgu.Connection = Baglan
                    ' Asterisks become SQL wildcards, and the query also wraps the text in %, so
                    ' typing "ab*12" searches LIKE '%ab%12%' and matches the text anywhere in the
                    ' joined columns.
                    sorgu.Parameters.AddWithValue("@ARAMA", Replace(txtCarKod.Text.Trim, "*", "%"))

                    If txtMusteriTip.SelectedItem = "Kayıtlı" Then
                        sorgu.CommandText = "select COUNT(*) AS SAY from CARKART WITH(NOLOCK) where (CARKOD +' ' + CARUNVAN + ' ' + CARYETKILI) LIKE '%' + @ARAMA + '%'"
                    Else
                        sorgu.CommandText = "select COUNT(*) AS SAY from SATKART WITH(NOLOCK) where (SATKOD + ' ' + SATUNVAN + ' ' + SATYETKILI) LIKE '%' + @ARAMA + '%'"
                    End If


                    reader = sorgu.ExecuteReader

                    If reader.Read = True Then
                        ' The count is converted to a string and then assigned to an Integer
                        ' through VB's implicit conversion.
                        RecordCount = reader("SAY").ToString().Trim()
                        reader.Close()
                    Else
                        RecordCount = 0
                        reader.Close()
                    End If

                    ' A count of one reuses the same command and @ARAMA parameter to fetch the
                    ' single code, so the second query sees exactly the search the count used.
                    If RecordCount = 1 Then
                        If txtMusteriTip.SelectedItem = "Kayıtlı" Then
                            sorgu.CommandText = "select top 1 CARKOD from CARKART WITH(NOLOCK) where (CARKOD +' ' + CARUNVAN + ' ' + CARYETKILI) LIKE '%' + @ARAMA + '%'"
                        Else
                            sorgu.CommandText = "select top 1 SATKOD AS CARKOD from SATKART WITH(NOLOCK) where (SATKOD + ' ' + SATUNVAN + ' ' + SATYETKILI) LIKE '%' + @ARAMA + '%'"
                        End If
                        Dim reader2 As SqlDataReader
                        reader2 = sorgu.ExecuteReader

                        If reader2.Read = True Then
                            CarKod = reader2("CARKOD").ToString().Trim()
                            reader2.Close()
                            ' Baglan is closed before CariGetir runs. In the paths that open a
                            ' list dialog, it stays open.
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            CariGetir(CarKod, txtMusteriTip.SelectedItem)
                        Else
                            reader2.Close()
                        End If

                    Else

                        ' With zero or many matches, the same dialogs as the search button open,
                        ' and the typed text is not passed to them.
                        If txtMusteriTip.SelectedItem = "Kayıtlı" Then
                            'Kayıtlı Cari Kartı Listesini Çağır
                            Dim FrmListCarKart As New ObredexCariForms.FrmListCarKart(True)
                            If FrmListCarKart.ShowDialog = Windows.Forms.DialogResult.OK Then
                                CariGetir(FrmListCarKart.Result(0).CarKod, txtMusteriTip.SelectedItem)
                            End If
                        Else
                            Dim FrmListPotKart As New ObredexCariForms.FrmListPotKart(ObredexCariForms.FrmListPotKart.PotType.Seciniz, True)
                            If FrmListPotKart.ShowDialog = DialogResult.OK Then
                                CariGetir(FrmListPotKart.Result(0).SatKod, txtMusteriTip.SelectedItem)
                            End If
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try

            ' Without the TeklifDuzenleme permission the handler stops before the list opens.
            ' Yetki.ObredexTeklif is called with True as its second argument.
            If Yetki.ObredexTeklif(Obredex.Yetki.ObredexTeklif.TeklifDuzenleme, True) = False Then
                Exit Sub
            End If

            Dim TeklifListe As New FrmListTeklif(True)
            If TeklifListe.ShowDialog() = DialogResult.OK Then

                ' While Bekle is True, the user must confirm Msg.AskAdd with OK before Eski is
                ' called with the selected Id. Any other answer aborts the load.
                If Bekle = True Then
                    If Msg.Sor(Msg.AskAdd, True) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If
                Eski(TeklifListe.Result(0).Id)
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion runs only after the user confirms. The TMACTEKFIS row is read to find the user who
    ''' created it, and only that user can delete the record. The lines go first, then the header,
    ''' then the TEKAKT activities and their TEKAKTILG related rows for the TeklifDuzeltme module.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            If txtId.Text = "" Then
                Msg.Hata("Silinecek Kayıt Bulunamadı...")
            Else
                If Msg.Sor(Msg.AskDelete, True) = Windows.Forms.DialogResult.OK Then
                    Dim sorgu As SqlClient.SqlCommand
                    Dim reader As SqlDataReader
                    sorgu = New SqlClient.SqlCommand

                    Dim SilmeIzni As String = ""

                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    sorgu.Connection = Baglan
                    ' @ID holds the trimmed Id and @IDHAM the Id exactly as typed. The lookup and
                    ' activity deletes use @ID, and the line and header deletes use @IDHAM.
                    sorgu.Parameters.AddWithValue("@ID", txtId.Text.Trim)
                    sorgu.Parameters.AddWithValue("@IDHAM", txtId.Text)

                    sorgu.CommandText = "SELECT * FROM TMACTEKFIS WHERE TEKFISID=@ID"
                    reader = sorgu.ExecuteReader

                    If reader.Read() Then
                        SilmeIzni = reader("TEKFISILKKULKOD").ToString().Trim()
                        reader.Close()

                        ' The empty Then branch lets the creator continue. Any other user gets a
                        ' message, and the handler closes Baglan and exits before anything is
                        ' deleted.
                        If SilmeIzni = Islemler.KulKod Then
                        Else
                            Msg.Mesaj("Teklif Tarafınıza Ait Değil, Silme İşlemi İptal Edildi ...", True)
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Exit Sub
                        End If

                        ''Teklif Hareketlerini Sil
                        sorgu.CommandText = "delete from TMACTEKHAR WHERE TEKHARTEKFISID=@IDHAM"
                        sorgu.ExecuteNonQuery()

                        'Teklif Fişinden Sil
                        sorgu.CommandText = "delete from TMACTEKFIS WHERE TEKFISID = @IDHAM"
                        sorgu.ExecuteNonQuery()

                        'Teklif Akitveteleri Silen Sorgu
                        sorgu.CommandText = "DELETE FROM TEKAKT WHERE TEKAKTREFNO=@ID AND TEKAKTMODUL='" & ObredexCommon.Obredex.Enums.Moduller.TeklifDuzeltme & "'"
                        sorgu.ExecuteNonQuery()

                        'Aktivite İlgilileri Silen Sorgu
                        sorgu.CommandText = "DELETE FROM TEKAKTILG WHERE TEKAKTILGREFNO=@ID
AND TEKAKTILGMODUL='" & ObredexCommon.Obredex.Enums.Moduller.TeklifDuzeltme & "'"
                        sorgu.ExecuteNonQuery()

                        If Baglan.State = ConnectionState.Open Then Baglan.Close()

                    Else
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    End If
                    Msg.Mesaj(Msg.Deleted, False)
                    ' Yeni is called once the delete path finishes, after the Deleted message.
                    Yeni()
                Else
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnAktivite_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAktivite.ItemClick
        Try
            ' The button works only when an Id is present. CInt throws for a non-numeric Id, and
            ' Msg.Hata reports the error.
            If txtId.Text <> "" Then
                Dim FrmAkt As New ObredexCrmForms.FrmAktivite(CInt(txtId.Text), "", 1003)
                FrmAkt.Yeni_teklifduz_activite()
                FrmAkt.Show()
            Else

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secStkOps_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secStkOps.ButtonClick
        Try
            Dim FrmSec As New ObredexStokForms.FrmListStk(True)
            If FrmSec.ShowDialog() = DialogResult.OK Then
                ' The chosen stock code is written into TEKHARSTKKOD of the focused GridView2 row.
                ' secStkSarf does the same for GridView3.
                GridView2.SetFocusedRowCellValue("TEKHARSTKKOD", FrmSec.Result(0).StkKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub secStkSarf_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secStkSarf.ButtonClick
        Try
            Dim FrmSec As New ObredexStokForms.FrmListStk(True)
            If FrmSec.ShowDialog() = DialogResult.OK Then
                GridView3.SetFocusedRowCellValue("TEKHARSTKKOD", FrmSec.Result(0).StkKod)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The handler also runs when txtSipNo changes, but it decides only from txtId. An Id of blanks
    ''' counts as empty and disables all four buttons.
    ''' </summary>
    Private Sub txtId_TextChanged(sender As Object, e As EventArgs) Handles txtId.TextChanged, txtSipNo.TextChanged
        Try
            If txtId.Text.Trim = "" Then
                btnAktivite.Enabled = False
                btnYazdir.Enabled = False
                btnKazanildi.Enabled = False
                btnSil.Enabled = False
            Else
                btnAktivite.Enabled = True
                btnYazdir.Enabled = True
                btnKazanildi.Enabled = True
                btnSil.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnHareket2_Click(sender As Object, e As EventArgs)
        Try
            ' DevExpress uses negative handles for group rows and the new-item row. Checking for
            ' zero or more limits the detail dialog to real data rows.
            If GridView2.FocusedRowHandle >= 0 Then

                Dim SecKod As String = "" & GridView2.GetFocusedRowCellValue("TEKHARSTKKOD").ToString()

                If SecKod <> "" Then
                    Dim deskart As New ObredexStokForms.FrmDetayStk(SecKod)
                    deskart.ShowDialog()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtUlke_EditValueChanged(sender As Object, e As EventArgs) Handles txtUlke.EditValueChanged
        Try
            ' Changing the country clears the province and reloads the province list through
            ' bolge.IlCombo. txtIl_EditValueChanged then cascades the same way to the district.
            txtIl.Text = ""
            bolge.IlCombo(txtUlke.Text, txtIl)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtIl_EditValueChanged(sender As Object, e As EventArgs) Handles txtIl.EditValueChanged
        Try

            txtIlce.Text = ""
            bolge.IlceCombo(txtIl.Text, txtIlce)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtSatKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSatKod.ButtonClick
        Try
            Dim FrmListSat As New ObredexForms.FrmListSatici
            If FrmListSat.ShowDialog() = DialogResult.OK Then
                ' Only the first selected seller is used, and cancelling the dialog keeps the
                ' current code.
                txtSatKod.Text = FrmListSat.Result(0).SatKod

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtDovKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDovKod.ButtonClick
        Try
            Dim FrmDov As New ObredexForms.FrmListDovizKod
            If FrmDov.ShowDialog() = DialogResult.OK Then
                txtDovKod.Text = FrmDov.Result(0).DovKod
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the currency box sets the rate. USD and EURO take the sale rates from
    ''' DovizKurlari.Detay, and any other non-empty code sets 0. An empty code leaves the rate as it
    ''' is, and a failed rate lookup sets 0 and shows the error.
    ''' </summary>
    Private Sub txtDovKod_Leave(sender As Object, e As EventArgs) Handles txtDovKod.Leave
        Try
            Dim Dovkod As String = txtDovKod.Text.Trim()
            If Dovkod = "" Then
            Else
                Dim CevirDoviz As New ObredexCommon.Obredex.Views.DovizKurlari
                Select Case Dovkod
                    Case "USD"
                        txtDovKur.EditValue = CevirDoviz.Detay.UsdSatis
                    Case "EURO"
                        txtDovKur.EditValue = CevirDoviz.Detay.EuroSatis

                    Case Else
                        txtDovKur.EditValue = 0D
                End Select
            End If
        Catch ex As Exception
            txtDovKur.EditValue = 0D
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub BarButtonItem9_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniMusteri.ItemClick
        Try
            ' Opens an empty card for a new PotansiyelMusteri customer of type Potansiyel.
            ' BarButtonItem10 does the same for a Satici card of type Normal.
            Dim YeniPot As New ObredexCariForms.FrmCariKart(ObredexCommon.Obredex.Enums.Moduller.PotansiyelMusteri, ObredexCariForms.FrmCariKart.PotType.Potansiyel)
            YeniPot.Yeni_carkart()
            YeniPot.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem10_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Try
            Dim YeniPot As New ObredexCariForms.FrmCariKart(ObredexCommon.Obredex.Enums.Moduller.Satici, ObredexCariForms.FrmCariKart.PotType.Normal)
            YeniPot.Yeni_carkart()
            YeniPot.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCarKod_TextChanged(sender As Object, e As EventArgs) Handles txtCarKod.TextChanged
        Try
            Dim Kod As String = txtCarKod.Text.Trim()
            ' The card button can open only an existing card, so it stays disabled until a
            ' non-blank code is entered.
            If Kod = "" Then
                btnCariKart.Enabled = False
            Else
                btnCariKart.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The module follows the same customer-type mapping as ResimGetir and AdresGetir: "Kayıtlı"
    ''' uses ZallatixPotansiyel and any other type uses Satici.
    ''' </summary>
    Private Sub btnCariKart_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCariKart.ItemClick
        Try
            ' The trimmed code is passed to Eski_carkart before the dialog is shown modally.
            Dim CarKart As String = txtCarKod.Text.Trim()
            If txtMusteriTip.SelectedItem = "Kayıtlı" Then
                Dim FrmCarKart As New ObredexCariForms.FrmCariKart(ObredexCommon.Obredex.Enums.Moduller.ZallatixPotansiyel, ObredexCariForms.FrmCariKart.PotType.Normal)
                FrmCarKart.Eski_carkart(CarKart)
                FrmCarKart.ShowDialog()
            Else
                Dim FrmSatKart As New ObredexCariForms.FrmCariKart(ObredexCommon.Obredex.Enums.Moduller.Satici, ObredexCariForms.FrmCariKart.PotType.Normal)
                FrmSatKart.Eski_carkart(CarKart)
                FrmSatKart.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem12_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try

            ' The focused GridView1 row's TEKHARSTKKOD is compared with TEKHARSTKMAMKOD in every
            ' data row of GridView2 and GridView3. Each match is counted, and a count above zero
            ' triggers the question before the delete.
            Dim sRowID As String = "" & GridView1.GetFocusedRowCellValue("TEKHARSTKKOD").ToString().Trim()

            'Ürüne Bağlı Opsiyon ve Sarf Malzeme Var mı Kontrolu
            Dim SiliOps As Integer = 0
            Dim iRowOps As Integer

            'Ops Kontrol
            For iRowOps = 0 To GridView2.DataRowCount - 1
                If "" & GridView2.GetRowCellValue(iRowOps, "TEKHARSTKMAMKOD").ToString() = sRowID Then
                    SiliOps = SiliOps + 1
                Else

                End If
            Next
            'Sarf Kontrol
            Dim SiliSarf As Integer = 0
            Dim iRowSarf As Integer
            For iRowSarf = 0 To GridView3.DataRowCount - 1
                If "" & GridView3.GetRowCellValue(iRowSarf, "TEKHARSTKMAMKOD").ToString() = sRowID Then
                    SiliSarf = SiliSarf + 1
                Else

                End If
            Next

            If SiliOps <> 0 Or SiliSarf <> 0 Then
                If Msg.Sor("Ürüne Ait Opsiyon veya Sarf Malzemeler Mevcut." & vbNewLine & "Opsiyon ve Sarflarında Kaldırılmasını İster misiniz?", True) = System.Windows.Forms.DialogResult.OK Then

                End If
            End If

            ' Only the focused GridView1 row is deleted here. This method does not change
            ' GridView2 or GridView3.
            GridView1.DeleteRow(GridView1.FocusedRowHandle)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            ' Works like btnHareket2_Click, but for GridView1: a stock detail dialog opens for the
            ' focused data row, and any error is ignored.
            If GridView1.FocusedRowHandle >= 0 Then

                Dim SecKod As String = "" & GridView1.GetFocusedRowCellValue("TEKHARSTKKOD").ToString()

                If SecKod <> "" Then
                    Dim deskart As New ObredexStokForms.FrmDetayStk(SecKod)
                    deskart.ShowDialog()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
