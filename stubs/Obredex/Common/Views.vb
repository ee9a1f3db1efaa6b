' Stand-in for the ERP library ObredexCommon: grid set-ups and row tools, grid and splitter layouts per user, and exchange rates.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Xml.Linq

Namespace ObredexCommon.Obredex.Views

    ''' <summary>The latest USD and EURO selling rates of DOVIZKUR (by DOVTAR); 0 when a currency has none.</summary>
    Public Class DovizKurlari
        Public Class Kurlar
            Public Property UsdSatis As Decimal
            Public Property EuroSatis As Decimal
        End Class

        Public ReadOnly Property Detay As New Kurlar

        Public Sub New()
            Detay.UsdSatis = SonSatis("USD")
            Detay.EuroSatis = SonSatis("EURO")
        End Sub

        Private Shared Function SonSatis(dovKod As String) As Decimal
            Dim dt = Tablo(Command.Connection.ConnectionString, "SELECT TOP 1 DOVSATIS FROM DOVIZKUR WHERE DOVKOD=@Kod ORDER BY DOVTAR DESC", "@Kod", dovKod)
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), 0D, CDec(dt.Rows(0)(0)))
        End Function
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Views

    ''' <summary>The ERP's set-ups and row tools for a grid view bound to a DataTable.</summary>
    Public Class Grid
        Private ReadOnly View As GridView

        Public Sub New(view As GridView)
            Me.View = view
        End Sub

        ''' <summary>A read-only list; satirSecim shows the focused row as a whole instead of its cell.</summary>
        Public Sub ListeAyar(indicator As Integer, satirSecim As Boolean)
            View.OptionsBehavior.Editable = False
            View.IndicatorWidth = indicator
            If satirSecim Then
                View.OptionsSelection.EnableAppearanceFocusedCell = False
                View.FocusRectStyle = DrawFocusRectStyle.RowFullFocus
            End If
        End Sub

        ''' <summary>A data-entry grid: editable, Enter moves to the next column.</summary>
        Public Sub VeriListeAyar(indicator As Integer)
            View.OptionsBehavior.Editable = True
            View.OptionsNavigation.EnterMoveNextColumn = True
            View.IndicatorWidth = indicator
        End Sub

        Public Sub Indicator(genislik As Integer)
            View.IndicatorWidth = genislik
        End Sub

        ''' <summary>Moves the focused row's values one row up (they trade places with the row above); focus follows.</summary>
        Public Sub UpRow()
            Dim h = View.FocusedRowHandle
            If h < 1 Then Return
            Degistir(View.GetDataRow(h - 1), View.GetDataRow(h))
            View.FocusedRowHandle = h - 1
        End Sub

        Public Sub DownRow()
            Dim h = View.FocusedRowHandle
            If h < 0 OrElse h >= View.DataRowCount - 1 Then Return
            Degistir(View.GetDataRow(h), View.GetDataRow(h + 1))
            View.FocusedRowHandle = h + 1
        End Sub

        ''' <summary>
        ''' Puts an empty row in place of the focused one: a row is added at the end and the values
        ''' from the focused row on move one row down. The moves are written to the rows directly,
        ''' so they raise no CellValueChanged. Without a focused row it only adds one.
        ''' </summary>
        Public Shared Sub ArayaSatir(view As GridView)
            Dim h = view.FocusedRowHandle
            view.AddNewRow()
            If h < 0 Then Return
            For i = view.DataRowCount - 1 To h + 1 Step -1
                view.GetDataRow(i).ItemArray = view.GetDataRow(i - 1).ItemArray
            Next
            Dim bos = view.GetDataRow(h)
            For Each c As DataColumn In bos.Table.Columns
                bos(c) = DBNull.Value
            Next
            view.FocusedRowHandle = h
        End Sub

        Private Shared Sub Degistir(a As DataRow, b As DataRow)
            Dim t = a.ItemArray
            a.ItemArray = b.ItemArray
            b.ItemArray = t
        End Sub
    End Class
End Namespace

Namespace ObredexCommon.Obredex.Editors

    ''' <summary>
    ''' Keeps the layout of grid views (columns' order, width, visibility) and splitters (position)
    ''' per user and form: LayoutPath\KulKod\Form.Object.xml. EventObject restores a saved layout at
    ''' once and saves it again when the form closes. Without a LayoutPath nothing is kept.
    ''' </summary>
    Public Class SaveRestore
        Private ReadOnly Klasor As String

        Public Sub New(layoutPath As String, kulKod As String)
            If Not String.IsNullOrEmpty(layoutPath) Then Klasor = IO.Path.Combine(layoutPath, If(kulKod, ""))
        End Sub

        ''' <summary>nesne is a GridView or a SplitContainerControl.</summary>
        Public Sub EventObject(nesne As Object, formAdi As String)
            If Klasor Is Nothing Then Return
            Dim gorunum = TryCast(nesne, GridView)
            Dim bolucu = TryCast(nesne, DevExpress.XtraEditors.SplitContainerControl)
            Dim kontrol As Control = If(gorunum IsNot Nothing, gorunum.GridControl, bolucu)
            If kontrol Is Nothing Then Return
            Dim dosya = IO.Path.Combine(Klasor, formAdi & "." & If(gorunum IsNot Nothing, gorunum.Name, bolucu.Name) & ".xml")

            If IO.File.Exists(dosya) Then
                If gorunum IsNot Nothing Then
                    gorunum.RestoreLayoutFromXml(dosya)
                Else
                    bolucu.SplitterPosition = CInt(XDocument.Load(dosya).Root.@Position)
                End If
            End If

            Dim kaydet = Sub()
                             IO.Directory.CreateDirectory(Klasor)
                             If gorunum IsNot Nothing Then
                                 gorunum.SaveLayoutToXml(dosya)
                             Else
                                 Call New XDocument(New XElement("Layout", New XAttribute("Position", bolucu.SplitterPosition))).Save(dosya)
                             End If
                         End Sub
            Dim bagla = Sub() AddHandler kontrol.FindForm().FormClosed, Sub() kaydet()
            If kontrol.FindForm() IsNot Nothing Then
                bagla()
            Else
                ' Not on a form yet: wait until it is shown on one.
                Dim ilk As EventHandler = Nothing
                ilk = Sub()
                          RemoveHandler kontrol.HandleCreated, ilk
                          If kontrol.FindForm() IsNot Nothing Then bagla()
                      End Sub
                AddHandler kontrol.HandleCreated, ilk
            End If
        End Sub
    End Class
End Namespace
