' Stands in for the FarPoint Spread grid: borders, editors and enumerations of the FarPoint.Win namespace.
Namespace FarPoint.Win

    Public Enum ComplexBorderSideStyle
        None = 0
        ThinLine = 1
        MediumLine = 2
        ThickLine = 3
        DoubleLine = 4
        Dotted = 5
        Dashed = 6
        DashDotDot = 9
        RaisedBevel1Inner = 7
        Empty = 8
    End Enum

    <Serializable>
    Public Class ComplexBorderSide
        Public Sub New(ByVal style As ComplexBorderSideStyle)
            Me.New(style, Color.Black)
        End Sub
        Public Sub New(ByVal style As ComplexBorderSideStyle, ByVal color As Color)
            Me.Style = style
            Me.Color = color
        End Sub
        Public Sub New(ByVal color As Color, ByVal width As Integer)
            Me.New(ComplexBorderSideStyle.ThinLine, color)
            Me.Width = width
        End Sub
        ''' <summary>
        ''' The dashPattern and compoundArray arguments are discarded in this stub, so only the
        ''' color, width and dash style are kept, whereas FarPoint's ComplexBorderSide keeps them as
        ''' its DashPattern and CompoundArray properties.
        ''' </summary>
        Public Sub New(ByVal color As Color, ByVal width As Integer, ByVal dashStyle As Drawing2D.DashStyle, ByVal dashPattern As Single(), ByVal compoundArray As Single())
            Me.New(color, width)
            Me.DashStyle = dashStyle
        End Sub
        Public Property Width As Integer = 1
        Public Property DashStyle As Drawing2D.DashStyle
        Public Property Style As ComplexBorderSideStyle
        Public Property Color As Color
    End Class

    <Serializable>
    Public Class ComplexBorder
        Public Sub New(ByVal all As ComplexBorderSide)
            Me.New(all, all, all, all)
        End Sub
        Public Sub New(ByVal left As ComplexBorderSide, ByVal top As ComplexBorderSide, ByVal right As ComplexBorderSide, ByVal bottom As ComplexBorderSide)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
        Public Property Left As ComplexBorderSide
        Public Property Top As ComplexBorderSide
        Public Property Right As ComplexBorderSide
        Public Property Bottom As ComplexBorderSide
    End Class

    <Serializable>
    Public Class LineBorder
        Public Sub New(ByVal color As Color)
            Me.New(color, 1, True, True, True, True)
        End Sub
        Public Sub New(ByVal color As Color, ByVal thickness As Integer)
            Me.New(color, thickness, True, True, True, True)
        End Sub
        Public Sub New(ByVal color As Color, ByVal thickness As Integer, ByVal left As Boolean, ByVal top As Boolean, ByVal right As Boolean, ByVal bottom As Boolean)
            Me.Color = color : Me.Thickness = thickness
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
        Public Property Color As Color
        Public Property Thickness As Integer
        Public Property Left As Boolean
        Public Property Top As Boolean
        Public Property Right As Boolean
        Public Property Bottom As Boolean
    End Class

    <Serializable>
    Public Class EmptyBorder
    End Class

    Public Enum EditModeCursorPosition
        LastCursorPosition
        FirstInputPosition
        All
        AllSelected
        AllText
        AllTextSelected
        BeforeContent
        Begindoc
        CursorMoveBetweenText
        DocumentEnd
        [End]
        FirstCharacter
        KeyboardPosition
        MaxPosition
        MoveToEnd
        MoveToStart
        SelectAll
        SelectAllText
        Smart
    End Enum

    Public Enum AutoSearch
        None = 0
        SingleCharacter = 1
        MultipleCharacter = 2
    End Enum

    Public Enum TextOrientation
        TextHorizontal = 0
        TextTopDown
        TextRotate90
        FacingLeft
        VerticalRightFarEastAsian
    End Enum

    Public Enum RenderStyle
        Normal = 0
        Stretch
        Tile
    End Enum

    ''' The text editor the grid opens in a cell (a DataGridView text box editing control).
    Public Class SuperEditBase
        Inherits DataGridViewTextBoxEditingControl
    End Class

    ''' The list editor the grid opens in a combo cell.
    Public Class FpCombo
        Inherits DataGridViewComboBoxEditingControl
    End Class

End Namespace
