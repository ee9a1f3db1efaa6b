' Builds a label-printing screen. On load it borrows the grid from a stock list form, fills it
' with every row of STKKART, and turns on checkbox row selection. The print button copies the code
' and name of each checked row into a two-column table and previews an RprEtiket report bound to
' that table. The button handler relies on View having been set during Load.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexStokForms

Public Class FrmEtiket
    Dim grid As GridControl
    Dim View As GridView

    Private Sub FrmEtiket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Frm As New FrmListStk(False)
        ' The grid control is taken from the other form and re-parented into PanelControl1, while
        ' Frm itself is never shown.
        grid = Frm.GridControl1

        PanelControl1.Controls.Add(grid)
        grid.Dock = DockStyle.Fill
        grid.BringToFront()


        View = CType(grid.MainView, GridView)
        ' Closing an already open connection first keeps the Open call below from throwing on a
        ' connection that is already open.
        If Islemler.Baglan.State = ConnectionState.Open Then
            Islemler.Baglan.Close()
        End If

        Islemler.Baglan.Open()
        Dim objComm As New SqlClient.SqlCommand
        objComm.Connection = Islemler.Baglan

        objComm.CommandText = "select * from STKKART"
        Dim objAdp As SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter(objComm)
        Dim dt1 As DataTable = New DataTable
        objAdp.Fill(dt1)
        grid.DataSource = dt1

        View.OptionsSelection.MultiSelect = True
        View.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect


    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim Etiketler As New DataTable
            Etiketler.Columns.Add("STKKOD")
            Etiketler.Columns.Add("STKCINSI")
            For i As Integer = 0 To View.DataRowCount - 1
                ' Any error ends the whole loop, and the Catch shows it.
                Dim Kod = View.GetRowCellValue(i, "STKKOD").ToString
                If View.IsRowSelected(i) Then Etiketler.Rows.Add(Kod, View.GetRowCellValue(i, "STKCINSI"))
            Next
            ' One label per checked stock card.
            Dim Rapor As New RprEtiket
            Rapor.DataSource = Etiketler
            DevExpress.XtraReports.UI.XtraReportPreviewExtensions.ShowPreview(Rapor)

        Catch ex As Exception
            Islemler.Msg.Hata(ex)
        End Try
    End Sub

End Class
