' Stands in for DevExpress (DevExpress.Utils, DevExpress.Data, DevExpress.LookAndFeel,
' DevExpress.Export), which can't be had here: the enums and appearance objects the program's grids use.
Imports System.Drawing.Drawing2D

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [False] = 0
        [True] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        [Custom] = 3
    End Enum

    Public Enum GroupElementLocation
        [Default] = 0
        BeforeText = 1
        AfterText = 2
    End Enum

    ''' <summary>Which properties of an appearance are in force.</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment = HorzAlignment.Default

        ''' <summary>The WinForms alignment that matches HAlignment (Nothing while Default).</summary>
        Friend Function ToContentAlignment() As DataGridViewContentAlignment
            Select Case HAlignment
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Near : Return DataGridViewContentAlignment.MiddleLeft
            End Select
            Return DataGridViewContentAlignment.NotSet
        End Function
    End Class

    ''' <summary>Colours, font and text alignment of one part of a control.</summary>
    Public Class AppearanceObject
        Private m_Font As Font
        Private m_BackColor As Color = Color.Empty
        Private m_ForeColor As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(value As Color)
                m_BackColor = value
                Options.UseBackColor = True
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return m_ForeColor
            End Get
            Set(value As Color)
                m_ForeColor = value
                Options.UseForeColor = True
            End Set
        End Property

        Public Property BackColor2 As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Horizontal
        Public Property FontStyleDelta As FontStyle = FontStyle.Regular

        Public Property Font As Font
            Get
                If m_Font Is Nothing Then Return Control.DefaultFont
                Return m_Font
            End Get
            Set(value As Font)
                m_Font = value
                Options.UseFont = value IsNot Nothing
            End Set
        End Property

        ''' <summary>True when a font was set or a style delta asks for one.</summary>
        Friend ReadOnly Property HasFont As Boolean
            Get
                Return m_Font IsNot Nothing OrElse FontStyleDelta <> FontStyle.Regular
            End Get
        End Property

        ''' <summary>Font to draw with: the set font, or the base font with the style delta added.</summary>
        Friend Function EffectiveFont(baseFont As Font) As Font
            Dim f As Font = If(m_Font, baseFont)
            If FontStyleDelta <> FontStyle.Regular AndAlso f IsNot Nothing Then
                Return New Font(f, f.Style Or FontStyleDelta)
            End If
            Return f
        End Function

        ''' <summary>Copies what this appearance sets onto a DataGridView cell style.</summary>
        Friend Sub ApplyTo(style As DataGridViewCellStyle)
            If m_BackColor <> Color.Empty Then style.BackColor = m_BackColor
            If m_ForeColor <> Color.Empty Then style.ForeColor = m_ForeColor
            If HasFont Then style.Font = EffectiveFont(If(style.Font, Control.DefaultFont))
            Dim a = TextOptions.ToContentAlignment()
            If a <> DataGridViewContentAlignment.NotSet Then style.Alignment = a
        End Sub
    End Class

    ''' <summary>How a column's values are turned into text.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType = FormatType.None
        Public Property FormatString As String = ""

        Friend Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Dim fs = FormatString
                If fs.Contains("{0") Then
                    Try
                        Return String.Format(fs, value)
                    Catch ex As FormatException
                        Return value.ToString()
                    End Try
                End If
                If FormatType = FormatType.Numeric AndAlso Not IsNumericValue(value) Then Return value.ToString()
                Try
                    Return DirectCast(value, IFormattable).ToString(fs, Nothing)
                Catch ex As FormatException
                    Return value.ToString()
                End Try
            End If
            Return value.ToString()
        End Function

        Friend Shared Function IsNumericValue(v As Object) As Boolean
            Return TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse
                TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte
        End Function
    End Class

End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Flat = 0
        UltraFlat = 1
        Style3D = 2
        Office2003 = 3
        Skin = 4
    End Enum

    ''' <summary>Skin settings of a control (the stand-in draws plain WinForms controls).</summary>
    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property SkinName As String = ""
        Public Property SkinMaskColor As Color = Color.Empty
        Public Property SkinMaskColor2 As Color = Color.Empty
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        Sum = 0
        Min = 1
        Max = 2
        Count = 3
        Average = 4
        [Custom] = 5
        None = 6
    End Enum

    Public Enum UnboundColumnType
        Bound = 0
        [Integer] = 1
        [Decimal] = 2
        [DateTime] = 3
        [String] = 4
        [Boolean] = 5
        [Object] = 6
    End Enum
End Namespace

Namespace DevExpress.Data.PivotGrid
    Public Enum PivotSummaryType
        Count = 0
        Sum = 1
        Min = 2
        Max = 3
        Average = 4
    End Enum
End Namespace

Namespace DevExpress.Data.Filtering
    ''' <summary>A filter condition. Parse takes the condition text with ? marks for the values,
    ''' which are put in as quoted literals; the result is a DataView row filter.</summary>
    Public Class CriteriaOperator
        Private ReadOnly m_Filter As String

        Private Sub New(filter As String)
            m_Filter = filter
        End Sub

        ''' <summary>
        ''' Unlike DevExpress, whose Parse builds an operator tree and throws on criteria text it
        ''' cannot parse, this stub checks nothing. It copies the text and splices each parameter in
        ''' as a literal, so malformed criteria get through here and fail only where the resulting
        ''' row filter is used.
        ''' </summary>
        Public Shared Function Parse(criteria As String, ParamArray parameters As Object()) As CriteriaOperator
            Dim sb As New System.Text.StringBuilder()
            Dim p As Integer = 0
            Dim inQuote As Boolean = False
            For Each ch As Char In criteria
                If ch = "'"c Then inQuote = Not inQuote
                If ch = "?"c AndAlso Not inQuote AndAlso parameters IsNot Nothing AndAlso p < parameters.Length Then
                    sb.Append(Literal(parameters(p)))
                    p += 1
                Else
                    sb.Append(ch)
                End If
            Next
            Return New CriteriaOperator(sb.ToString())
        End Function

        Private Shared Function Literal(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return "NULL"
            If TypeOf v Is Date Then Return "#" & CDate(v).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
            If DevExpress.Utils.FormatInfo.IsNumericValue(v) Then Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
            Return "'" & v.ToString().Replace("'", "''") & "'"
        End Function

        Public Overrides Function ToString() As String
            Return m_Filter
        End Function
    End Class
End Namespace

Namespace DevExpress.Export
    Public Enum ExportType
        [Default] = 0
        DataAware = 1
        WYSIWYG = 2
    End Enum
End Namespace
