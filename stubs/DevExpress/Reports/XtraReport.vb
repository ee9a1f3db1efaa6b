' Stand-in for DevExpress reporting: XtraReport, its bands and controls; CreateDocument lays the bands out into Pages from the DataSource.
Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Drawing

Namespace DevExpress.XtraReports.ReportGeneration
    Public Class ReportGenerator
        Inherits Component
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bands As New List(Of Band)
        Public ReadOnly Property StyleSheet As New List(Of XRControlStyle)
        Public ReadOnly Property Watermarks As New List(Of Watermark)
        ''' <summary>Filled by CreateDocument; other reports' pages can be added with AddRange.</summary>
        Public ReadOnly Property Pages As New List(Of Page)
        Public Property DataSource As Object
        Public Property Font As Global.DevExpress.Drawing.DXFont
        Public Property Margins As New Global.DevExpress.Drawing.DXMargins(100, 100, 100, 100)
        Public Property PageHeight As Integer = 1100
        Public Property PageWidth As Integer = 850
        Public Property PaperKind As Global.DevExpress.Drawing.Printing.DXPaperKind
        Public Property Version As String

        Private mPage As Page
        Private mUsed As Single
        Private mRow As DataRow

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Makes the pages: the report header once (on the first row), the detail band once per row
        ''' (once when there is no data source), a new page when a band no longer fits, the page
        ''' footer on each page. Each page takes the report's first watermark.
        ''' </summary>
        Public Sub CreateDocument()
            Pages.Clear()
            mPage = Nothing
            mRow = Nothing
            Dim rows As New List(Of DataRow)
            ' Only a DataTable, a DataView or no data source gives rows here, so a list, a DataSet
            ' or any other source prints no detail band at all; DevExpress binds the detail band
            ' to those sources too.
            If TypeOf DataSource Is DataTable Then
                rows.AddRange(CType(DataSource, DataTable).Rows.Cast(Of DataRow)())
            ElseIf TypeOf DataSource Is DataView Then
                rows.AddRange(CType(DataSource, DataView).Cast(Of DataRowView)().Select(Function(v) v.Row))
            ElseIf DataSource Is Nothing Then
                rows.Add(Nothing)
            End If
            Dim first As DataRow = rows.FirstOrDefault()
            For Each band In Bands.OfType(Of ReportHeaderBand)()
                Place(band, first)
            Next
            For Each row In rows
                For Each band In Bands.OfType(Of DetailBand)()
                    Place(band, row)
                Next
            Next
            If mPage Is Nothing Then NewPage()
            ClosePage()
        End Sub

        Private ReadOnly Property Footer As PageFooterBand
            Get
                Return Bands.OfType(Of PageFooterBand)().FirstOrDefault()
            End Get
        End Property

        ''' <summary>
        ''' Each band takes exactly its design HeightF here, whatever its controls print; DevExpress
        ''' grows a band when a control with CanGrow needs more room, which can move later bands
        ''' onto a new page.
        ''' </summary>
        Private Sub Place(band As Band, row As DataRow)
            Dim room As Single = PageHeight - Margins.Top - Margins.Bottom - If(Footer Is Nothing, 0, Footer.HeightF)
            If mPage Is Nothing Then
                NewPage()
            ElseIf mUsed > 0 AndAlso mUsed + band.HeightF > room Then
                ClosePage()
                NewPage()
            End If
            mUsed += band.HeightF
            mRow = row
            For Each c In band.Controls
                mPage.Items.Add(c.Print(row))
            Next
        End Sub

        Private Sub NewPage()
            mPage = New Page(Me)
            If Watermarks.Count > 0 Then mPage.AssignWatermark(Watermarks(0))
            Pages.Add(mPage)
            mUsed = 0
        End Sub

        ''' <summary>Prints the page footer, bound to the page's last row.</summary>
        Private Sub ClosePage()
            If Footer Is Nothing Then Return
            For Each c In Footer.Controls
                mPage.Items.Add(c.Print(mRow))
            Next
        End Sub
    End Class

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseTextAlignment As Boolean = True
        Public Property UseBackColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UseBorderWidth As Boolean = True
        Public Property UseForeColor As Boolean = True
    End Class

    Public Class XRControlStyle
        Public Property Name As String
        Public Property Padding As PaddingInfo
    End Class

    Public Class ExpressionBinding
        Public Sub New(eventName As String, propertyName As String, expression As String)
            Me.EventName = eventName
            Me.PropertyName = propertyName
            Me.Expression = expression
        End Sub
        Public ReadOnly Property EventName As String
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property Expression As String
    End Class

    Public Class XRControl
        Public Property Name As String
        Public Property Text As String
        Public Property LocationFloat As Global.DevExpress.Utils.PointFloat
        Public Property SizeF As SizeF
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Single
        Public Property ForeColor As Color
        Public Property Font As Global.DevExpress.Drawing.DXFont
        Public Property Padding As PaddingInfo
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property ExpressionBindings As New List(Of ExpressionBinding)

        ''' <summary>The property's value for this row: its expression binding evaluated, else the value set.</summary>
        Protected Function Bound(propertyName As String, value As Object, row As DataRow) As Object
            Dim binding = ExpressionBindings.FirstOrDefault(Function(b) String.Equals(b.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase))
            If binding Is Nothing Then Return value
            Return ReportExpression.Evaluate(binding.Expression, row)
        End Function

        Friend Overridable Function Print(row As DataRow) As PageItem
            Return New PageItem With {.ControlName = Name, .Text = Convert.ToString(Bound("Text", Text, row))}
        End Function
    End Class

    Public Class XRLabel
        Inherits XRControl
        Public Property CanGrow As Boolean = True
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean = True
        Public Property TextAlignment As TextAlignment
        Public Property TextFormatString As String

        Friend Overrides Function Print(row As DataRow) As PageItem
            Dim value = Bound("Text", Text, row)
            If Not String.IsNullOrEmpty(TextFormatString) Then value = String.Format(TextFormatString, value)
            Return New PageItem With {.ControlName = Name, .Text = Convert.ToString(value)}
        End Function
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property ImageUrl As String
        Public Property ImageSource As ImageSource
        Public Property Sizing As ImageSizeMode
        Public Property ImageAlignment As ImageAlignment

        ''' <summary>Prints its image, else the picture at ImageUrl when that file exists, else nothing.</summary>
        Friend Overrides Function Print(row As DataRow) As PageItem
            Dim url = Convert.ToString(Bound("ImageUrl", ImageUrl, row))
            Dim image = ImageSource?.Image
            ' Only a local file that exists is loaded in this stub; DevExpress also takes a web
            ' address in ImageUrl.
            If image Is Nothing AndAlso url <> "" AndAlso IO.File.Exists(url) Then image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(url)))
            Return New PageItem With {.ControlName = Name, .ImageUrl = url, .Image = image, .Svg = ImageSource?.Svg}
        End Function
    End Class

    Public Class XRPdfContent
        Inherits XRControl
        Public Property SourceUrl As String

        Friend Overrides Function Print(row As DataRow) As PageItem
            ' Only the PDF's path is recorded, as one item on the current page; DevExpress renders
            ' the PDF's pages into the document as pages of their own.
            Return New PageItem With {.ControlName = Name, .PdfSource = Convert.ToString(Bound("SourceUrl", SourceUrl, row))}
        End Function
    End Class

    Public Class Band
        Inherits XRControl
        Public ReadOnly Property Controls As New List(Of XRControl)
        Public Property HeightF As Single
        Public Property Expanded As Boolean = True
        Public Property SnapLinePadding As PaddingInfo
    End Class

    ''' <summary>
    ''' CreateDocument never places TopMarginBand or BottomMarginBand in this stub, so their
    ''' controls print nothing; DevExpress prints the margin bands on every page.
    ''' </summary>
    Public Class TopMarginBand
        Inherits Band
    End Class
    Public Class BottomMarginBand
        Inherits Band
    End Class
    Public Class ReportHeaderBand
        Inherits Band
    End Class
    Public Class PageFooterBand
        Inherits Band
    End Class
    Public Class DetailBand
        Inherits Band
    End Class

    ''' <summary>
    ''' The expressions the reports bind: 'text' literals, [FIELD] from the row, numbers, parentheses,
    ''' + (adds numbers, else joins texts), a = b (compares as text), FormatString('{0:...}', args)
    ''' and Iif(condition, whenTrue, whenFalse).
    ''' </summary>
    Friend Class ReportExpression
        Private ReadOnly s As String
        Private ReadOnly row As DataRow
        Private p As Integer

        Private Sub New(text As String, row As DataRow)
            s = text
            Me.row = row
        End Sub

        Public Shared Function Evaluate(text As String, row As DataRow) As Object
            Dim e As New ReportExpression(If(text, ""), row)
            Dim value = e.Compare()
            e.SkipSpace()
            If e.p < e.s.Length Then Throw New FormatException("Unexpected '" & e.s.Substring(e.p) & "' in " & text)
            Return value
        End Function

        Private Sub SkipSpace()
            While p < s.Length AndAlso Char.IsWhiteSpace(s(p))
                p += 1
            End While
        End Sub

        Private Function Compare() As Object
            Dim value = Sum()
            If p < s.Length AndAlso s(p) = "="c Then
                p += 1
                Return String.Equals(Convert.ToString(value), Convert.ToString(Sum()))
            End If
            Return value
        End Function

        Private Function Sum() As Object
            Dim value = Term()
            SkipSpace()
            While p < s.Length AndAlso s(p) = "+"c
                p += 1
                Dim other = Term()
                If IsNumber(value) AndAlso IsNumber(other) Then
                    value = Convert.ToDecimal(value) + Convert.ToDecimal(other)
                Else
                    value = Convert.ToString(value) & Convert.ToString(other)
                End If
                SkipSpace()
            End While
            Return value
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte
        End Function

        Private Function Term() As Object
            SkipSpace()
            If p >= s.Length Then Throw New FormatException("Expression ends early: " & s)
            Dim c = s(p)
            If c = "'"c Then
                Dim sb As New Text.StringBuilder
                p += 1
                Do
                    If p >= s.Length Then Throw New FormatException("Unclosed text in " & s)
                    If s(p) = "'"c Then
                        If p + 1 < s.Length AndAlso s(p + 1) = "'"c Then
                            sb.Append("'"c)
                            p += 2
                            Continue Do
                        End If
                        p += 1
                        Return sb.ToString()
                    End If
                    sb.Append(s(p))
                    p += 1
                Loop
            ElseIf c = "["c Then
                Dim close = s.IndexOf("]"c, p)
                If close < 0 Then Throw New FormatException("Unclosed field in " & s)
                Dim field = s.Substring(p + 1, close - p - 1)
                p = close + 1
                If row Is Nothing OrElse Not row.Table.Columns.Contains(field) OrElse row.IsNull(field) Then Return Nothing
                Return row(field)
            ElseIf Char.IsDigit(c) Then
                Dim start = p
                While p < s.Length AndAlso (Char.IsDigit(s(p)) OrElse s(p) = "."c)
                    p += 1
                End While
                Return Decimal.Parse(s.Substring(start, p - start), Globalization.CultureInfo.InvariantCulture)
            ElseIf c = "("c Then
                p += 1
                Dim value = Compare()
                Expect(")"c)
                Return value
            ElseIf Char.IsLetter(c) Then
                Dim start = p
                While p < s.Length AndAlso Char.IsLetterOrDigit(s(p))
                    p += 1
                End While
                Dim name = s.Substring(start, p - start)
                Dim args As New List(Of Object)
                Expect("("c)
                SkipSpace()
                If p < s.Length AndAlso s(p) <> ")"c Then
                    args.Add(Compare())
                    While p < s.Length AndAlso s(p) = ","c
                        p += 1
                        args.Add(Compare())
                    End While
                End If
                Expect(")"c)
                If name.Equals("FormatString", StringComparison.OrdinalIgnoreCase) AndAlso args.Count > 0 Then
                    Return String.Format(Convert.ToString(args(0)), args.Skip(1).ToArray())
                ElseIf name.Equals("Iif", StringComparison.OrdinalIgnoreCase) AndAlso args.Count = 3 Then
                    Return If(Convert.ToBoolean(args(0)), args(1), args(2))
                End If
                Throw New NotSupportedException("Function " & name & " in " & s)
            End If
            Throw New FormatException("Unexpected '" & c & "' in " & s)
        End Function

        Private Sub Expect(c As Char)
            SkipSpace()
            If p >= s.Length OrElse s(p) <> c Then Throw New FormatException("'" & c & "' expected in " & s)
            p += 1
        End Sub
    End Class
End Namespace
