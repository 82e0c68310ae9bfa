''' <summary>
''' Watches edits in the Fp grid and, when util.drAT gives a positive result for the active cell's
''' text, sends a fixed burst of navigation keys that moves the cursor away from that cell. mySubEd
''' is a small form that Spread can host as a cell sub-editor. It copies the cell value into a text
''' box, opens centred on the primary screen, and hands the text back when the value is committed.
''' </summary>
Public Class Form15
    ''' <summary>
    ''' Becomes True in EditChange each time the match occurs, and nothing in this class sets it
    ''' back to False.
    ''' </summary>
    Private SubEditorClose_Flag As Boolean
    Private Sub Form15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    'EditorNotifyEventHandler

    Private Sub EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        Dim row As Integer
        Dim col As Integer

        row = FpS.ActiveRowIndex
        col = FpS.ActiveColumnIndex

        Dim str As String
        ' If reading the active cell's text throws, the handler returns quietly and sends no keys.
        Try
            str = FpS.Cells(row, col).Text
        Catch ex As Exception
            Exit Sub
        End Try

        ' EditChange fires on every change to the text, so each keystroke that keeps the result
        ' positive sends the whole burst again. The keys use SendKeys notation and go in this
        ' order: five rows up, two columns right, Tab, then End twice. From row 10, column 0 the
        ' arrows alone reach row 5, column 2 before Tab and End act.
        If util.drAT("3225회사", str, False) > 0 Then
            SubEditorClose_Flag = True
            modCommon.SendKey("{up 5}")
            modCommon.SendKey("{right 2}")
            modCommon.SendKey("{tab}")
            modCommon.SendKey("{end}")
            modCommon.SendKey("{end}")
        End If

    End Sub

    ''' <summary>
    ''' These handlers and Button1_Click are empty, so key-up, sub-editor opening and button clicks
    ''' have no effect here.
    ''' </summary>
    Private Sub Fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
    End Sub

    Private Sub Fp_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles Fp.SubEditorOpening
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
End Class

''' <summary>
''' Spread calls SetValue to load the cell value into oTextBox1 and GetPreferredSize and GetLocation
''' to size and place the pop-up. It calls GetSubEditorControl to get the form itself and GetValue
''' to read the text back, and CloseUp tells it the editor is done.
''' </summary>
Public Class mySubEd
    Inherits System.Windows.Forms.Form
    Implements FarPoint.Win.Spread.CellType.ISubEditor

    ' Declare the CloseUp event.
    Public Event CloseUp As EventHandler Implements FarPoint.Win.Spread.CellType.ISubEditor.CloseUp
    ' Declare the ValueChanged event.
    Public Shadows Event ValueChanged As EventHandler Implements FarPoint.Win.Spread.CellType.ISubEditor.ValueChanged

    Private oButton1 As Button
    Private oButton2 As Button
    Private oTextBox1 As TextBox

    ''' <summary>
    ''' ValueChanged is raised before CloseUp, so listeners learn of the change while the editor is
    ''' still open.
    ''' </summary>
    Private Sub mySubEd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me, EventArgs.Empty)
        ' Now fire the CloseUp event.
        RaiseEvent CloseUp(Me, EventArgs.Empty)
    End Sub
    ' In this example, the Click event forwards
    ' the event.
    Private Sub Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Fire the CloseUp event.
        RaiseEvent CloseUp(Me, EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Mirrors the text box contents into the form's caption.
    ''' </summary>
    Private Sub mySubEd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Text = oTextBox1.Text
    End Sub

    ' This is called to determine the top, left corner (in screen coordinate) for 
    ' SubEditor when SubEditor is opened.
    ' If GetLocation is implemented, it is called once when SubEditor is
    ' opened.
    Public Function GetLocation(ByVal rect As Rectangle) As Point Implements FarPoint.Win.Spread.CellType.ISubEditor.GetLocation

        ' The rect argument is never read, so the position depends only on the primary screen and
        ' the preferred size, never on which cell is edited.
        Dim myLoc As New Point(0)
        Dim mySize As Size = GetPreferredSize()

        ' With a 1920×1040 working area and the 115×130 size: Y = 520 − 65 = 455 and X = 960 −
        ' 57.5 = 902.5, which becomes 902 when the Double is stored in the Integer field.
        myLoc.Y = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2 - _
        (mySize.Height / 2)

        myLoc.X = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2 - _
        (mySize.Width / 2)

        Return (myLoc)

    End Function

    ' This is called to get the ideal size (Length and Width) of the SubEditor.
    ' If GetPreferredSize is implemented (along with GetLocation), it is called 
    'once when SubEditor is opened.
    Public Function GetPreferredSize() As Size Implements FarPoint.Win.Spread.CellType.ISubEditor.GetPreferredSize

        ' Fixed size. Changing it also shifts the centred position, because GetLocation calls this
        ' method.
        Dim Sz As New Size(115, 130)
        Return Sz

    End Function

    ' This is called to get the control that is used as SubEditor when the sub-cell
    ' is opened for editing and return this control to the FarPoint SubEditorOpeningEventHandler.
    ' If GetSubEditorControl is implemented (along with SetValue and GetValue),
    ' It is called once when SubEditor is opened.
    Public Function GetSubEditorControl() As Control Implements FarPoint.Win.Spread.CellType.ISubEditor.GetSubEditorControl

        ' The form itself is the editor, so its own controls are what the user sees.
        Return Me

    End Function

    ' This is called to obtain the current value of the sub-cell editor control and
    ' and effect commitment of the value to the cell type. It is up to the implementor
    ' to get the current value of the control, This method is invoked in the process
    ' of committing the value.
    ' If GetValue is implemented (along with GetLocation and SetValue), 
    ' it is called multiple times whenever SubEditor is opened.
    Public Function GetValue() As Object Implements FarPoint.Win.Spread.CellType.ISubEditor.GetValue

        ' The committed value is always a String, whatever type SetValue was given.
        Return oTextBox1.Text   ' return the value selected by the user

    End Function

    ' This is called to initialize the sub-cell editor control prior to initiating editing. 
    ' The implementor should set the current value of the control using the parameter, value. 
    ' It is up to the implementor to obtain the proper initialization information from value.
    ' If SetValue is implemented, it is called multiple times whenever SubEditor
    ' is opened.
    Public Sub SetValue(ByVal value As Object) Implements FarPoint.Win.Spread.CellType.ISubEditor.SetValue

        ' CStr turns the incoming cell value into text for the box.
        oTextBox1.Text = CStr(value) 'initialize SubEditor to be user entered/selected value

    End Sub

End Class
