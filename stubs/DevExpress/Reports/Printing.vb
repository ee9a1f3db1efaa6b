' Stand-in for DevExpress reporting: drawing and printing types (fonts, margins, paddings, images, watermarks, pages).

Namespace DevExpress.Utils
    Public Structure PointFloat
        Public Sub New(x As Single, y As Single)
            Me.X = x
            Me.Y = y
        End Sub
        Public Property X As Single
        Public Property Y As Single
    End Structure
End Namespace

Namespace DevExpress.Drawing
    <Flags>
    Public Enum DXFontStyle
        Regular = 0
        Bold = 1
    End Enum

    Public Class DXFont
        Public Sub New(name As String, size As Single, Optional style As DXFontStyle = DXFontStyle.Regular)
            Me.Name = name
            Me.Size = size
            Me.Style = style
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property Size As Single
        Public ReadOnly Property Style As DXFontStyle
    End Class

    Public Class DXMargins
        Public Sub New(left As Single, right As Single, top As Single, bottom As Single)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
        Public Property Left As Single
        Public Property Right As Single
        Public Property Top As Single
        Public Property Bottom As Single
    End Class
End Namespace

Namespace DevExpress.Drawing.Printing
    Public Enum DXPaperKind
        A4 = 9
    End Enum
End Namespace

Namespace DevExpress.XtraPrinting
    Public Enum TextAlignment
        TopLeft
        MiddleLeft
        MiddleCenter
        MiddleRight
    End Enum

    Public Enum ImageSizeMode
        Squeeze
        Cover
    End Enum

    Public Enum ImageAlignment
        MiddleCenter
    End Enum

    ''' <summary>
    ''' This is a class here, so every control given one PaddingInfo shares that object and a change
    ''' to it shows in all of them; DevExpress's PaddingInfo is a structure, copied on each
    ''' assignment.
    ''' </summary>
    Public Class PaddingInfo
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
            Me.Dpi = dpi
        End Sub
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Dpi As Single
    End Class

    ''' <summary>What one control printed on a page: a text, a picture (path and/or image) or a PDF.</summary>
    Public Class PageItem
        Public Property ControlName As String
        Public Property Text As String
        Public Property ImageUrl As String
        Public Property Image As Image
        Public Property Svg As String
        Public Property PdfSource As String
    End Class

    ''' <summary>A generated page: the report it came from, what its controls printed and its watermark.</summary>
    Public Class Page
        Public Sub New(report As Global.DevExpress.XtraReports.UI.XtraReport)
            Me.Report = report
        End Sub
        Public ReadOnly Property Report As Global.DevExpress.XtraReports.UI.XtraReport
        Public ReadOnly Property Items As New List(Of PageItem)
        Public ReadOnly Property Watermark As Global.DevExpress.XtraPrinting.Drawing.Watermark
            Get
                Return mWatermark
            End Get
        End Property
        Private mWatermark As Global.DevExpress.XtraPrinting.Drawing.Watermark

        Public Sub AssignWatermark(watermark As Global.DevExpress.XtraPrinting.Drawing.Watermark)
            mWatermark = watermark
        End Sub

        Public ReadOnly Property Texts As List(Of String)
            Get
                Return Items.Where(Function(i) i.Text IsNot Nothing).Select(Function(i) i.Text).ToList()
            End Get
        End Property

        Public ReadOnly Property ImageUrls As List(Of String)
            Get
                Return Items.Where(Function(i) Not String.IsNullOrEmpty(i.ImageUrl)).Select(Function(i) i.ImageUrl).ToList()
            End Get
        End Property

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return Items.Where(Function(i) i.Image IsNot Nothing).Select(Function(i) i.Image).ToList()
            End Get
        End Property

        Public ReadOnly Property PdfSource As String
            Get
                Return Items.Select(Function(i) i.PdfSource).FirstOrDefault(Function(s) Not String.IsNullOrEmpty(s))
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraPrinting.Drawing
    Public Enum ImageViewMode
        Zoom
    End Enum

    ''' <summary>An image, or SVG text when made from ("svg", text).</summary>
    Public Class ImageSource
        ''' <summary>
        ''' useImageResolution is ignored in this stub; in DevExpress it decides whether the image's
        ''' own resolution sets its printed size.
        ''' </summary>
        Public Sub New(image As Image, Optional useImageResolution As Boolean = False)
            Me.Image = image
        End Sub
        Public Sub New(format As String, data As String)
            If String.Equals(format, "svg", StringComparison.OrdinalIgnoreCase) Then Svg = data
        End Sub
        Public ReadOnly Property Image As Image
        Public ReadOnly Property Svg As String
    End Class

    Public Class Watermark
        Public Property ImageSource As ImageSource
        Public Property ImageViewMode As ImageViewMode
        Public Property ImageTransparency As Integer
        Public Property ShowBehind As Boolean

        Public Overrides Function ToString() As String
            Dim img = If(ImageSource Is Nothing, Nothing, ImageSource.Image)
            Return If(img Is Nothing, "no image", "image " & img.Width & "x" & img.Height) & ", " & ImageViewMode.ToString() &
                ", transparency " & ImageTransparency & If(ShowBehind, ", behind", ", in front")
        End Function
    End Class
End Namespace
