Public Class frmBIGO

    Public Sub New()
        MyBase.New()

        'Windows Form Designer를 지원하기 위해 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 다음에 초기화 코드를 추가하십시오.
    End Sub

    ''' <summary>
    ''' Holds the text of the active row when the dialog is confirmed, and stays empty if the dialog
    ''' is closed without confirming, so callers should read it only after an OK result.
    ''' </summary>
    Public cReturn As String = ""
    ''' <summary>
    ''' Set by any edit in the grid and never cleared here, so once a cell has been edited, every
    ''' later confirm re-saves the active row and reloads settings.
    ''' </summary>
    Private bSave As Boolean

    Private comp As FarPoint.Win.Spread.CellType.GeneralEditor
    Private Sub frmBIGO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's own KeyUp see Escape even while the grid or its editor has
        ' focus.
        Me.KeyPreview = True
        'INI 조정     
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
        End If
        Label1.Visible = False
        Dim i As Integer
        ' One text cell type is shared by all 99 cells; AllIME accepts any IME input, so remarks
        ' may be typed in Korean.
        Dim clsType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        clsType4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        clsType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fpS.Rows.Default.Resizable = False
        fpS.Columns.Default.Resizable = False
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        ' i runs from 1 to 99, so row i - 1 loads the setting keyed by util.PSTR(i); for example,
        ' row 0 reads key PSTR(1). The saves below use row + 1 to hit the same key.
        For i = 1 To 99
            fpS.Cells(i - 1, 0).CellType = clsType4
            fpS.Cells(i - 1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            fpS.Cells(i - 1, 0).Text = util.cfgRead("" & util.PSTR(i), "", "")

        Next
    End Sub
    ''' <summary>
    ''' Writes the active row's text back under the key the load loop read it from, so edits persist
    ''' row by row without waiting for a confirm.
    ''' </summary>
    Private Sub fp_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        Dim row As Integer = fpS.ActiveRowIndex
        Call Initial.svWrite("" & util.PSTR(row + 1), fpS.Cells(row, 0).Text, False, "")
    End Sub
    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, so this both picks the active row's text and
    ''' ends the dialog.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click

        Dim row As Integer

        row = fpS.ActiveRowIndex
        cReturn = fpS.Cells(row, 0).Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Only after an edit, the chosen row is written again, and then config.ini.F공통처리초기화읽기 is
        ' called with True.
        If bSave Then
            Call Initial.svWrite("" & util.PSTR(row + 1), fpS.Cells(row, 0).Text, False, "")
            Call config.ini.F공통처리초기화읽기("", True)
        End If

    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' When focus leaves the grid, for example to a button, the active row is written once more.
    ''' </summary>
    Private Sub fp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp.Leave
        Dim row As Integer = fpS.ActiveRowIndex
        Call Initial.svWrite("" & util.PSTR(row + 1), fpS.Cells(row, 0).Text, False, "")
    End Sub
    Private Sub fp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyDown
        Me.Label1.Text += "d"
        ' Enter confirms with the active row through the same path as the confirm button.
        If e.KeyValue = Keys.Enter Then
            bt확인_Click(sender, e)
        End If
    End Sub
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Me.Label1.Text += "u"
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
    Private Sub fp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.DoubleClick
        Me.Label1.Text += "w"
    End Sub
    ''' <summary>
    ''' A double-click on a cell confirms with the active row, just as Enter does.
    ''' </summary>
    Private Sub fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        Me.Label1.Text += "double"
        Call bt확인_Click(sender, e)
    End Sub
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Label1.Text = ""
    End Sub
    ''' <summary>
    ''' Calling Close on a modal dialog leaves its result as Cancel, so cReturn is not updated.
    ''' </summary>
    Private Sub frmBIGO_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        bSave = True
    End Sub
    ''' <summary>
    ''' Entering any cell switches straight into edit mode, which raises EditModeOn below.
    ''' </summary>
    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        fp.EditMode = True
    End Sub
    ''' <summary>
    ''' Treats the editing control as a GeneralEditor, colours it and puts the caret at the first
    ''' character.
    ''' </summary>
    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        Dim txtControl As FarPoint.Win.Spread.CellType.GeneralEditor
        txtControl = fp.EditingControl
        txtControl.BackColor = Color.GreenYellow
        txtControl.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.FirstCharacter
    End Sub
End Class
