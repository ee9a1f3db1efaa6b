' Stand-in for DevExpress WinForms controls: shared enums, appearance and format objects, skin colours.

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Center
        Far
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Enum GroupStyle
        Light
    End Enum

    Public Enum GroupElementLocation
        AfterText
    End Enum

    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' <summary>Colours and font of a part of a control; a set colour counts as used.</summary>
    Public Class AppearanceObject
        Private _back As Color = Color.Empty
        Private _fore As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        ''' <summary>
        ''' Setting Font here leaves Options.UseFont unchanged, unlike the two colours, and unlike
        ''' DevExpress, where assigning a font also turns UseFont on.
        ''' </summary>
        Public Property Font As Font
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value
                Options.UseBackColor = True
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value
                Options.UseForeColor = True
            End Set
        End Property
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>How a value is shown: numbers and dates through a .NET format string.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            ' FormatType is not read, so FormatString applies even when FormatType is None,
            ' whereas DevExpress leaves a value unformatted under FormatType.None.
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                If FormatString.Contains("{0") Then Return String.Format(FormatString, value)
                Return CType(value, IFormattable).ToString(FormatString, Nothing)
            End If
            If TypeOf value Is Date Then Return CDate(value).ToShortDateString()
            Return value.ToString()
        End Function
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        Sum
        Count
    End Enum

    Public Enum ColumnSortOrder
        Ascending
        Descending
    End Enum

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)
End Namespace

Namespace DevExpress.Data.Mask
    ''' <summary>Names the numeric mask in MaskSettings.</summary>
    Public Class NumericMaskManager
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    ''' <summary>Fixed colours standing for the skin's named colours.</summary>
    Public NotInheritable Class DXSkinColors
        Public NotInheritable Class FillColors
            Public Shared ReadOnly Property Success As Color = Color.FromArgb(198, 239, 206)
            Public Shared ReadOnly Property Danger As Color = Color.FromArgb(255, 199, 206)
        End Class
        Public NotInheritable Class IconColors
            Public Shared ReadOnly Property Yellow As Color = Color.FromArgb(255, 235, 156)
        End Class
        Public NotInheritable Class ForeColors
            Public Shared ReadOnly Property Question As Color = Color.FromArgb(64, 112, 192)
        End Class
    End Class
End Namespace
