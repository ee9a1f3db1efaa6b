' Lists quote line items, each joined with its stock card and its quote header, in a grid, and
' opens the parent quote for the chosen row. The constructor sets up the grid, loads the rows,
' then sets column captions from title lookups and binds the salesperson editor. Each of these
' steps catches and reports its own errors, so one failure does not stop the rest. Refresh re-runs
' the load. Double-click, Enter or the edit button all go through one handler that opens the quote
' form.
Imports ObredexCommon

Public Class FrmTeklifKalList
    ''' <summary>
    ''' A separate connection object built from the shared command's connection string. Liste opens
    ''' it and closes it on each call.
    ''' </summary>
    Public Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Public Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim Modul As ObredexCommon.Obredex.Enums.Moduller
    ''' <summary>
    ''' Permission checker built from the current user's permission code. Liste checks it before
    ''' every load.
    ''' </summary>
    Dim Yetki As New ObredexCommon.Obredex.Yetki.Controls(Islemler.KulInfo.KULYETKIKOD, Islemler.Command)
#Region "Design"
    Sub New(_Modul As ObredexCommon.Obredex.Enums.Moduller)
        InitializeComponent()
        Dim gridLayout As New ObredexCommon.Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
        gridLayout.EventObject(Me.GridObmelioListHarTeklif, Name) 'Grid yerleşimini kayıtlandır.

        Dim Grid As New ObredexCommon.Obredex.Views.Grid(Me.GridObmelioListHarTeklif)
        Grid.ListeAyar(50, True)
        Modul = _Modul
        Liste()
        KalemBaslikGetir() 'Kalem başlıklarını getir
        FisBaslikGetir()
        PlasiyerGetir()
    End Sub


    Sub KalemBaslikGetir()
        Try
            'Kalem özel kod başlıklarını getiriyoruz.
            Dim data As New ObredexCommon.Obredex.Data.Eta.Titles(Islemler.Command, ObredexCommon.Obredex.Enums.Moduller.Stok)
            'Özel Kod Başlıklarını Getir
            Dim ekran = data.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Code)
            ' Captions are taken in order, so Saha1 to Saha5 label STKOZKOD1 to STKOZKOD5, and the
            ' same holds for the description columns below.
            colSTKOZKOD1.Caption = ekran.Saha1
            colSTKOZKOD2.Caption = ekran.Saha2
            colSTKOZKOD3.Caption = ekran.Saha3
            colSTKOZKOD4.Caption = ekran.Saha4
            colSTKOZKOD5.Caption = ekran.Saha5

            'Açıklama Başlıklarını Getir

            ekran = data.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Description)
            colSTKACIK1.Caption = ekran.Saha1
            colSTKACIK2.Caption = ekran.Saha2
            colSTKACIK3.Caption = ekran.Saha3
            colSTKACIK4.Caption = ekran.Saha4
            colSTKACIK5.Caption = ekran.Saha5


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Sub PlasiyerGetir()
        Try

            ' Binds the shared salesperson table, storing SATPLSKOD and showing SATPLSUNVAN.
            secPlasiyer.DataSource = Islemler.DtPlasiyerler
            secPlasiyer.ValueMember = "SATPLSKOD"
            secPlasiyer.DisplayMember = "SATPLSUNVAN"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Sub Liste()
        Try
            ' Without list permission the method returns before the query runs, so the grid keeps
            ' whatever rows it already had.
            If Yetki.ObredexTeklif(ObredexCommon.Obredex.Yetki.ObredexTeklif.Listele, True) = False Then Exit Sub
            ' Closing first means Open always starts from a closed connection, since Open on an
            ' already open connection throws.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New System.Data.SqlClient.SqlCommand
            komut.Connection = Baglan


            ' DURUM is the newest TEKAKT status for the header by TEKAKTTAR under module 1003, or
            ' 'Bekliyor' when there is none. TEKFISTIPI 1 gives 'Yurt Dışı', and any other value,
            ' NULL included, gives 'Yurt İçi'. TEKHARSTKTIP 0 gives 'Mamül', 1 gives 'Opsiyon',
            ' and anything else gives 'Sarf'. The LEFT JOINs keep lines that have no stock card or
            ' header, with nulls in those columns. Rows are sorted by header date, newest first.
            komut.CommandText = "SELECT CASE WHEN TMACTEKFIS.TEKFISTIPI=1 THEN 'Yurt Dışı' else 'Yurt İçi' end TEKFISTIPI2,
ISNULL((SELECT TOP 1 TEKAKTDURUMU FROM TEKAKT WHERE TEKAKTREFNO=TEKFISID AND TEKAKTMODUL='" & 1003 & "' ORDER BY TEKAKTTAR DESC),'Bekliyor') AS DURUM,
      TMACTEKHAR.*,TMACTEKFIS.*,STKKART.STKACIK1,STKACIK2,STKACIK3,STKACIK4,STKACIK5,STKOZKOD1,STKOZKOD2,STKOZKOD3,STKOZKOD4,STKOZKOD5,
    CASE 
        WHEN TEKHARSTKTIP = 0 THEN 'Mamül'
        WHEN TEKHARSTKTIP = 1 THEN 'Opsiyon'
        ELSE 'Sarf'
    END AS URUNTIP
FROM TMACTEKHAR WITH (NOLOCK)
LEFT JOIN STKKART WITH (NOLOCK) 
    ON STKKART.STKKOD = TMACTEKHAR.TEKHARSTKKOD
lEFT JOIN TMACTEKFIS WITH(NOLOCK)    ON TMACTEKFIS.TEKFISID = TMACTEKHAR.TEKHARTEKFISID ORDER BY TMACTEKFIS.TEKFISTAR DESC"
            Dim da As New System.Data.SqlClient.SqlDataAdapter(komut)
            Dim dt As DataTable = New DataTable
            ' The connection is already open here, so Fill leaves it open and the close below is
            ' still needed.
            da.Fill(dt)
            GridControl2.DataSource = dt

            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception
            ' Closes on failure too, so a failed query does not leave the connection open for the
            ' next call.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Sub FisBaslikGetir()
        Try
            'Fiş özel kod başlıklarını getiriyoruz.
            Dim data As New ObredexCommon.Obredex.Data.Eta.Titles(Islemler.Command, ObredexCommon.Obredex.Enums.Moduller.MakineTeklif)
            'Özel Kod Başlıklarını Getir
            Dim ekran = data.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.Other)
            colTEKFISOZKOD1.Caption = ekran.Saha1
            colTEKFISOZKOD2.Caption = ekran.Saha2
            colTEKFISOZKOD3.Caption = ekran.Saha3
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region
#Region "Controls"
    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuzenle.ItemClick
        Try
            ' Reuses the double-click logic, passing the bar event args on as plain EventArgs.
            GridControl2_DoubleClick(sender, e)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl2_DoubleClick(sender As Object, e As EventArgs) Handles GridControl2.DoubleClick
        Try
            ' A negative handle means no data row is focused, so nothing opens.
            If GridObmelioListHarTeklif.FocusedRowHandle >= 0 Then
                ' The line's header foreign key identifies the quote to open. A DBNull cell
                ' becomes an empty string, which CInt rejects, and the catch then reports it.
                Dim _Id As Integer = CInt(GridObmelioListHarTeklif.GetFocusedRowCellValue("TEKHARTEKFISID").ToString.Trim)
                Dim _teffrm As New FrmTeklif
                _teffrm.Eski(_Id)
                ' Opened modelessly, so several quote forms can be open at the same time as this
                ' list.
                _teffrm.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Try
            Liste()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            ' Exports the grid view under the title shown.
            Dim _DisaVer As New ObredexForms.FrmExport(GridObmelioListHarTeklif, "Teklif Kalem Listesi")
            _DisaVer.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub GridControl2_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                GridControl2_DoubleClick(sender, e)
            End If

            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If

            ' With ten data rows, Up on handle 0 sets focus to -1. Down on handle 9 wraps focus to
            ' 0.
            If e.KeyCode = Keys.Up And GridObmelioListHarTeklif.FocusedRowHandle = 0 Then
                GridObmelioListHarTeklif.FocusedRowHandle = -1
            End If

            If e.KeyCode = Keys.Down And GridObmelioListHarTeklif.FocusedRowHandle = GridObmelioListHarTeklif.DataRowCount - 1 Then
                GridObmelioListHarTeklif.FocusedRowHandle = 0
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
