' Stands in for the FarPoint Spread grid: cell types (how a cell's value turns into text and back) and the editors.
Imports System.Globalization

Namespace FarPoint.Win.Spread.CellType

    ' The cell type as the project names it (Dim x As CellType.ICellType).
    Public Interface ICellType
    End Interface

    ' What every cell type does for the sheet and the view.
    Friend Interface ICellFormat
        Inherits ICellType
        ''' <summary>
        ''' Format, Parse and ViewCell sit on this internal interface because the public ICellType
        ''' is empty in this stub, unlike Spread's ICellType, which declares the formatting,
        ''' parsing, editing and painting members itself.
        ''' </summary>
        Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String
        Function Parse(ByVal text As String) As Object
        Function ViewCell() As DataGridViewCell
    End Interface

    Public Enum CharacterSet
        AllIME = 0
        Ascii
        Alpha
        AlphaNumeric
        Numeric
    End Enum

    Public Enum LeadingZero
        UseRegional = 0
        No
        Yes
    End Enum

    Public Enum PercentNegativeFormat
        UseRegional = 0
    End Enum

    Public Enum PercentPositiveFormat
        UseRegional = 0
        NumberSpacePercent
    End Enum

    Public Interface ISubEditor
        Event CloseUp As EventHandler
        Event ValueChanged As EventHandler
        Function GetLocation(ByVal rect As Rectangle) As Point
        Function GetPreferredSize() As Size
        Function GetSubEditorControl() As Control
        Function GetValue() As Object
        Sub SetValue(ByVal value As Object)
    End Interface

    ''' Shows a value as it is, numbers through the number format when one is set.
    <Serializable>
    Public Class GeneralCellType
        Implements ICellFormat
        Public Property NumberFormat As NumberFormatInfo
        Public Property FormatString As String
        Public Property WordWrap As Boolean
        Public Property IsDateFormat As Boolean
        Public Property DateTimeFormat As DateTimeFormatInfo

        Friend Shared Function FormatValue(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is IFormattable AndAlso Not TypeOf value Is String AndAlso Not TypeOf value Is [Enum] Then
                Dim f = DirectCast(value, IFormattable)
                If Not String.IsNullOrEmpty(formatString) OrElse info IsNot Nothing Then Return f.ToString(formatString, info)
            End If
            Return Convert.ToString(value)
        End Function

        ''' Draws a cell: its background, then its value as text. The grid view calls it for cell types that override it.
        Public Overridable Sub PaintCell(ByVal g As Graphics, ByVal r As Rectangle, ByVal appearance As Appearance, ByVal value As Object, ByVal isSelected As Boolean, ByVal isLocked As Boolean, ByVal zoomFactor As Single)
            Using b As New SolidBrush(If(isSelected, SystemColors.Highlight, appearance.BackColor))
                g.FillRectangle(b, r)
            End Using
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                        If(appearance.HorizontalAlignment = CellHorizontalAlignment.Center, TextFormatFlags.HorizontalCenter, If(appearance.HorizontalAlignment = CellHorizontalAlignment.Right, TextFormatFlags.Right, TextFormatFlags.Left))
            TextRenderer.DrawText(g, FormatValue(value, FormatString, NumberFormat), If(appearance.Font, SystemFonts.DefaultFont), r, If(isSelected, SystemColors.HighlightText, appearance.ForeColor), flags)
        End Sub

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            If IsDateFormat AndAlso TypeOf value Is Date Then Return DirectCast(value, Date).ToString(If(formatString, Me.FormatString), If(DirectCast(DateTimeFormat, IFormatProvider), info))
            Return FormatValue(value, If(formatString, Me.FormatString), If(info, NumberFormat))
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Return text
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New GridTextCell
        End Function
    End Class

    ''' Keeps what is typed as text.
    <Serializable>
    Public Class TextCellType
        Implements ICellFormat
        Public Property WordWrap As Boolean
        Public Property Multiline As Boolean
        Public Property TextOrientation As FarPoint.Win.TextOrientation
        Public Property MaxLength As Integer = 255
        Public Property CharacterSet As CharacterSet
        Public Property [ReadOnly] As Boolean
        ''' <summary>
        ''' No code in this stub reads PasswordChar, so the text shows as typed, unlike Spread,
        ''' which masks it with this character.
        ''' </summary>
        Public Property PasswordChar As Char
        Public Property CharacterCasing As CharacterCasing
        Public Property ScrollBars As ScrollBars

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Return GeneralCellType.FormatValue(value, formatString, info)
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            If MaxLength > 0 AndAlso text.Length > MaxLength Then text = text.Substring(0, MaxLength)
            If CharacterCasing = CharacterCasing.Upper Then text = text.ToUpper()
            If CharacterCasing = CharacterCasing.Lower Then text = text.ToLower()
            Return text
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New GridTextCell
        End Function
    End Class

    ''' Keeps a number; shows it with its decimal places and separators.
    <Serializable>
    Public Class NumberCellType
        Implements ICellFormat
        Public Property DecimalPlaces As Integer = 2
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property SpinDecimalIncrement As Single = 1
        Public Property SpinButton As Boolean
        Public Property ShowSeparator As Boolean
        Public Property Separator As String = ","
        Public Property DecimalSeparator As String = "."
        Public Property FixedPoint As Boolean = True
        Public Property LeadingZero As LeadingZero
        ''' <summary>
        ''' Format never reads NegativeRed, so negative numbers keep the cell's fore color, unlike
        ''' Spread, which draws them in red when this is set.
        ''' </summary>
        Public Property NegativeRed As Boolean
        Public Property [ReadOnly] As Boolean

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Dim d As Double
            If Not Double.TryParse(Convert.ToString(value), d) Then Return Convert.ToString(value)
            Dim nfi = DirectCast(NumberFormatInfo.CurrentInfo.Clone(), NumberFormatInfo)
            nfi.NumberGroupSeparator = If(Separator, ",")
            nfi.NumberDecimalSeparator = If(DecimalSeparator, ".")
            Return d.ToString(If(ShowSeparator, "N", "F") & If(FixedPoint, DecimalPlaces, 0).ToString(), nfi)
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Dim d As Double
            Dim nfi = DirectCast(NumberFormatInfo.CurrentInfo.Clone(), NumberFormatInfo)
            nfi.NumberDecimalSeparator = If(DecimalSeparator, ".")
            If Not Double.TryParse(text.Replace(If(Separator, ","), ""), NumberStyles.Float, nfi, d) Then Return Nothing
            Return Math.Round(Math.Max(MinimumValue, Math.Min(MaximumValue, d)), DecimalPlaces)
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New GridTextCell
        End Function
    End Class

    ''' Keeps a fraction; shows it as a percent.
    <Serializable>
    Public Class PercentCellType
        Implements ICellFormat
        Public Property DecimalPlaces As Integer = 0
        Public Property NegativeFormat As PercentNegativeFormat
        Public Property LeadingZero As LeadingZero
        Public Property DecimalSeparator As String = "."
        Public Property Separator As String = ","
        Public Property ShowSeparator As Boolean
        Public Property FixedPoint As Boolean = True
        Public Property MinimumValue As Double = Double.MinValue
        Public Property MaximumValue As Double = Double.MaxValue
        Public Property NegativeRed As Boolean
        Public Property PercentSign As String = "%"
        Public Property SpinButton As Boolean
        Public Property SpinDecimalIncrement As Single = 1
        Public Property SpinIntegerIncrement As Integer = 1
        Public Property SpinWrap As Boolean
        Public Property PositiveFormat As PercentPositiveFormat

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Dim d As Double
            If Not Double.TryParse(Convert.ToString(value), d) Then Return Convert.ToString(value)
            Dim nfi = DirectCast(NumberFormatInfo.CurrentInfo.Clone(), NumberFormatInfo)
            nfi.NumberDecimalSeparator = If(DecimalSeparator, ".") : nfi.NumberGroupSeparator = If(Separator, ",")
            Dim sign = If(PercentSign, "%")
            Return (d * 100).ToString(If(ShowSeparator, "N", "F") & If(FixedPoint, DecimalPlaces, 0), nfi) & If(PositiveFormat = PercentPositiveFormat.NumberSpacePercent, " " & sign, sign)
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Dim d As Double
            If Not Double.TryParse(text.Replace(If(PercentSign, "%"), "").Replace(If(Separator, ","), "").Trim(), d) Then Return Nothing
            Return Math.Max(MinimumValue, Math.Min(MaximumValue, d)) / 100
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New GridTextCell
        End Function
    End Class

    ''' Keeps True or False; the view shows a check box.
    <Serializable>
    Public Class CheckBoxCellType
        Implements ICellFormat
        ''' <summary>
        ''' Format returns only "True" or "False", and ViewCell never reads TextTrue or TextFalse,
        ''' unlike Spread, which shows them as the check box caption for the checked and unchecked
        ''' states.
        ''' </summary>
        Public Property TextTrue As String
        Public Property TextFalse As String
        Public Property ThreeState As Boolean

        Friend Shared Function ToBool(ByVal value As Object) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            If TypeOf value Is Boolean Then Return DirectCast(value, Boolean)
            Dim s = Convert.ToString(value).Trim()
            Dim d As Double
            If Double.TryParse(s, d) Then Return d <> 0
            Return String.Equals(s, "True", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Return CStr(ToBool(value))
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Return ToBool(text)
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New DataGridViewCheckBoxCell With {.ThreeState = ThreeState}
        End Function
    End Class

    ''' Offers a list of items to pick from; keeps the picked text.
    <Serializable>
    Public Class ComboBoxCellType
        Implements ICellFormat
        Public Property Items As String() = New String() {}
        ''' <summary>
        ''' No code in this stub reads Editable, so the combo cell is built the same either way,
        ''' unlike Spread, where it decides whether the user may type text that is not among the
        ''' Items.
        ''' </summary>
        Public Property Editable As Boolean
        Public Property MaxDrop As Integer = 8
        Public Property AutoSearch As FarPoint.Win.AutoSearch

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Return Convert.ToString(value)
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Return text
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Dim c As New GridComboCell With {.MaxDropDownItems = Math.Max(1, MaxDrop), .FlatStyle = FlatStyle.Flat, .DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
            c.Items.AddRange(If(Items, New String() {}))
            Return c
        End Function
    End Class

    ''' A push button; a click raises the grid's ButtonClicked.
    <Serializable>
    Public Class ButtonCellType
        Implements ICellFormat
        ''' <summary>
        ''' ViewCell never reads Text, unlike Spread, which draws it as the button's caption.
        ''' </summary>
        Public Property Text As String
        Public Property WordWrap As Boolean
        Public Property TextColor As Color
        Public Property Picture As Image

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Return Convert.ToString(value)
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Return text
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Dim c As New DataGridViewButtonCell With {.UseColumnTextForButtonValue = False}
            If Not TextColor.IsEmpty Then c.Style.ForeColor = TextColor
            Return c
        End Function
    End Class

    ''' Keeps an image.
    <Serializable>
    Public Class ImageCellType
        Implements ICellFormat
        Public Property Style As FarPoint.Win.RenderStyle
        Public Property TransparencyColor As Color
        Public Property TransparencyTolerance As Integer

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Return If(TypeOf value Is Image, "", Convert.ToString(value))
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Return text
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New DataGridViewImageCell With {.ImageLayout = If(Style = FarPoint.Win.RenderStyle.Stretch, DataGridViewImageCellLayout.Stretch, DataGridViewImageCellLayout.Normal)}
        End Function
    End Class

    ''' Keeps rich text; shows its plain text.
    <Serializable>
    Public Class RichTextCellType
        Implements ICellFormat
        Public Property [ReadOnly] As Boolean
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean

        Private Function Format(ByVal value As Object, ByVal formatString As String, ByVal info As IFormatProvider) As String Implements ICellFormat.Format
            Dim s = Convert.ToString(value)
            If s.StartsWith("{\rtf") Then
                Using rtb As New RichTextBox
                    rtb.Rtf = s : Return rtb.Text
                End Using
            End If
            Return s
        End Function

        Private Function Parse(ByVal text As String) As Object Implements ICellFormat.Parse
            Return text
        End Function

        Private Function ViewCell() As DataGridViewCell Implements ICellFormat.ViewCell
            Return New GridTextCell
        End Function
    End Class

    ''' The text box the grid opens over a text or general cell.
    Public Class GeneralEditor
        Inherits FarPoint.Win.SuperEditBase

        Private _cursorPosition As FarPoint.Win.EditModeCursorPosition

        ''' Where the caret goes in the text: the start, the end, or the whole text selected.
        Public Property EditModeCursorPosition As FarPoint.Win.EditModeCursorPosition
            Get
                Return _cursorPosition
            End Get
            Set(ByVal v As FarPoint.Win.EditModeCursorPosition)
                _cursorPosition = v
                Select Case v
                    Case FarPoint.Win.EditModeCursorPosition.All, FarPoint.Win.EditModeCursorPosition.AllSelected, FarPoint.Win.EditModeCursorPosition.AllText,
                         FarPoint.Win.EditModeCursorPosition.AllTextSelected, FarPoint.Win.EditModeCursorPosition.SelectAll, FarPoint.Win.EditModeCursorPosition.SelectAllText
                        SelectAll()
                    Case FarPoint.Win.EditModeCursorPosition.FirstCharacter, FarPoint.Win.EditModeCursorPosition.FirstInputPosition, FarPoint.Win.EditModeCursorPosition.MoveToStart,
                         FarPoint.Win.EditModeCursorPosition.Begindoc, FarPoint.Win.EditModeCursorPosition.BeforeContent
                        SelectionStart = 0 : SelectionLength = 0
                    Case FarPoint.Win.EditModeCursorPosition.End, FarPoint.Win.EditModeCursorPosition.MoveToEnd, FarPoint.Win.EditModeCursorPosition.DocumentEnd,
                         FarPoint.Win.EditModeCursorPosition.MaxPosition
                        SelectionStart = TextLength : SelectionLength = 0
                End Select
            End Set
        End Property
    End Class

    ' View cells whose editors are the grid's own editor classes.
    ' (Clone is overridden because Mono's cells clone to their base type.)
    Friend Class GridTextCell
        Inherits DataGridViewTextBoxCell
        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(GeneralEditor)
            End Get
        End Property
        Public Overrides Function Clone() As Object
            Return New GridTextCell With {.Style = Style.Clone(), .MaxInputLength = MaxInputLength}
        End Function
        ' Mono's text cell edits through an editor it keeps in a field of its own; it is handed the grid's GeneralEditor.
        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            Dim own = GetType(DataGridViewTextBoxCell).GetField("editingControl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Dim editor = TryCast(DataGridView.EditingControl, GeneralEditor)
            If own IsNot Nothing AndAlso editor IsNot Nothing AndAlso own.FieldType.IsInstanceOfType(editor) Then
                editor.Multiline = False : editor.BorderStyle = BorderStyle.None
                own.SetValue(Me, editor)
            End If
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        End Sub
    End Class

    Friend Class GridComboCell
        Inherits DataGridViewComboBoxCell
        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(FarPoint.Win.FpCombo)
            End Get
        End Property
        Public Overrides Function Clone() As Object
            Dim c As New GridComboCell With {.Style = Style.Clone(), .MaxDropDownItems = MaxDropDownItems, .FlatStyle = FlatStyle, .DisplayStyle = DisplayStyle}
            For Each item In Items
                c.Items.Add(item)
            Next
            Return c
        End Function
    End Class

End Namespace

Namespace FarPoint.Win.Spread
    ''' How a cell looks when a cell type paints it.
    <Serializable>
    Public Class Appearance
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
    End Class
End Namespace
