''' <summary>
''' Edits one order row of a Spread sheet and saves it through OLE DB. The caller sets fpS, f, FILE,
''' WorkName, WorkName2 and is추가 before showing the form. Load relabels the controls from WorkName
''' and, when editing, copies the active row into them through 발주수정입력. The partner, employee and
''' item lookups keep their codes in 거래처Old, SaOld and 품목OLD, apart from the visible text boxes.
''' bt저장_Click writes the controls back into a sheet row and then calls 발주저장, which sends one UPDATE
''' or INSERT; is로딩 and is변경됨 drive the unsaved-changes prompt on close.
''' </summary>
Public Class XORDERedit

    Public WORK As Integer = 1
    ''' <summary>
    ''' True means the save appends a new sheet row and the title reads WorkName + "추가". False means
    ''' the form loads and overwrites the active row.
    ''' </summary>
    Public is추가 As Boolean = False
    ''' <summary>
    ''' Table name that is concatenated directly into the UPDATE and INSERT text in 발주저장.
    ''' </summary>
    Public FILE As String
    Public WorkName As String
    Public WorkName2 As String
    ''' <summary>
    ''' Set to the active row when editing and to -1 after an INSERT, so the caller can tell which
    ''' case happened.
    ''' </summary>
    Public n커서위치 As Integer
    ''' <summary>
    ''' Receives the identity value that the INSERT produced.
    ''' </summary>
    Public NewCode As Integer
    Public fpS As FarPoint.Win.Spread.SheetView
    Public f As fp유틸

    ''' <summary>
    ''' Partner code chosen through the lookup. Zero means no partner is chosen, and bt저장_Click
    ''' refuses to save in that state.
    ''' </summary>
    Dim 거래처Old As Integer = 0
    Dim 거래처Name As String
    Dim SaOld As Integer = 0
    Dim 사원Name As String
    ''' <summary>
    ''' Item code from the item lookup. Zero blocks saving, just as with 거래처Old.
    ''' </summary>
    Dim 품목OLD As Integer

    ''' <summary>
    ''' Enter in a text box sets these flags to False just before it calls the lookup, and each
    ''' lookup resets its flag to True afterwards. A click on the lookup button therefore always
    ''' passes True.
    ''' </summary>
    Dim 거래처AUTO As Boolean = True
    Dim 사원AUTO As Boolean = True
    Dim 품목AUTO As Boolean = True

    ''' <summary>
    ''' Dirty flag. It is cleared only by a successful run of bt저장_Click.
    ''' </summary>
    Dim is변경됨 As Boolean = False

    ''' <summary>
    ''' Stays False until the end of Load, so the change handlers ignore the values that Load itself
    ''' assigns.
    ''' </summary>
    Dim is로딩 As Boolean = False
    Private Sub XORDERedit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If is변경됨 = True Then
            ' No runs the full save, including its validation, and keeps the form open when the
            ' save does not complete. Yes closes without saving. Cancel keeps the form open.
            Select Case MsgBox("자료가 변경되었는데, 저장하지않고 종료할까요?", MsgBoxStyle.YesNoCancel, "주의")
                Case MsgBoxResult.No
                    bt저장_Click(sender, e)
                    If is변경됨 = True Then e.Cancel = True
                Case MsgBoxResult.Yes
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub
#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
        MainUt.DB업데이트(Me.Name, 1)
    End Sub

#End Region

    Private Sub XORDERedit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All three pickers start at x가상시계 and are overwritten from the row in edit mode.
        dt납품예정.Value = x가상시계
        dt발주일자.Value = x가상시계
        dt입고일자.Value = x가상시계

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt저장, bt취소)
        End If


        ' Labels are built from WorkName and WorkName2. For example, WorkName "발주" gives the
        ' labels "발주번호", "발주일자" and "발주량".
        bt발주번호.Text = WorkName + "번호"
        bt발주일자.Text = WorkName + "일자"
        bt입고일자.Text = WorkName2 + "일자"
        bt발주수량.Text = WorkName + "량"
        bt입고수량.Text = WorkName2 + "량"
        bt미입고량.Text = "미" + WorkName2 + "량"
        If F특수업종(38) = True Then
            ' Unchecking ck입고일자 raises CheckedChanged, which disables dt입고일자, so the save then
            ' writes an empty receipt date. This happens before is로딩 is set, so it does not mark
            ' the form as changed.
            ck입고일자.Checked = False
        End If

        bt사원.Text = SaName("사원")
        ' The spec box is editable only when cfgFITEMCODE is one of the listed values, because
        ' ASCAN returns -1 when no value matches. When it is disabled, Enter in tb품명 starts the
        ' item lookup directly.
        If ASCAN(New Integer() {4, 11, 17, 19, 21}, config.cfgFITEMCODE) > -1 Then
            tb규격.Enabled = True
        Else
            tb규격.Enabled = False
        End If


        If is추가 = False Then
            Me.Text = WorkName + "수정"
            발주수정입력()
        Else
            Me.Text = WorkName + "추가"
        End If

        ' Setting is로딩 last ensures that the control values filled in above never set is변경됨.
        Me.tb발주번호.Focus()

        is로딩 = True
    End Sub

    ''' <summary>
    ''' Copies the active sheet row into the controls, looking up each column by its key through
    ''' f.pos. It also takes the partner, employee and item codes from the hidden code columns, so a
    ''' save without a new lookup keeps the existing codes.
    ''' </summary>
    Private Sub 발주수정입력()

        Dim Row As Integer
        Dim 입고갯수 As Integer
        Row = Me.fpS.ActiveRowIndex
        n커서위치 = Row
        Me.tb발주번호.Text = Me.fpS.Cells(Row, f.pos("D2003_0P", True, True)).Text
        Me.tb거래처.Text = Me.fpS.Cells(Row, f.pos("D2003_0D", True, True)).Text
        Me.tb사원.Text = Me.fpS.Cells(Row, f.pos(SaName("사원"), True, True)).Text
        Me.tb품명.Text = Me.fpS.Cells(Row, f.pos("D2003_5N", True, True)).Text
        Me.tb규격.Text = Me.fpS.Cells(Row, f.pos("D2003_5X", True, True)).Text
        ' CTOD turns the sheet's date text back into a DateTime for the picker.
        Me.dt발주일자.Value = CTOD(Me.fpS.Cells(Row, f.pos("D2003_0J", True, True)).Text)
        Me.dt납품예정.Value = CTOD(Me.fpS.Cells(Row, f.pos("D2003_0N", True, True)).Text)
        Me.dt입고일자.Value = CTOD(Me.fpS.Cells(Row, f.pos("D2003_2J", True, True)).Text)
        Me.tb발주수량.Text = Me.fpS.Cells(Row, f.pos("D2003_0Q", True, True)).Text
        Me.tb입고수량.Text = Me.fpS.Cells(Row, f.pos("D2003_2Q", True, True)).Text
        Me.tb미입고량.Text = Me.fpS.Cells(Row, f.pos("D2003_7Q", True, True)).Text
        Me.tb단가.Text = Me.fpS.Cells(Row, f.pos("D2003_8W", True, True)).Text
        Me.tb비고.Text = Me.fpS.Cells(Row, f.pos("D2003_0T", True, True)).Text

        입고갯수 = Me.fpS.Cells(Row, f.pos("D2003_2Q", True, True)).Text

        거래처Old = Me.fpS.Cells(Row, f.pos("D2003_0C", True, True)).Value
        SaOld = Me.fpS.Cells(Row, f.pos("D2003_SC", True, True)).Value
        품목OLD = Me.fpS.Cells(Row, f.pos("D2003_5C", True, True)).Value

        If Me.fpS.Cells(Row, f.pos("D2003_0N", True, True)).Text.Trim = "" Then
            Me.ck납품예정.Checked = False
        Else
            Me.ck납품예정.Checked = True
        End If

        ' A blank receipt-date cell unchecks the box, which disables the picker through
        ' CheckedChanged, so the save keeps the date blank.
        If Me.fpS.Cells(Row, f.pos("D2003_2J", True, True)).Text.Trim = "" Then
            Me.ck입고일자.Checked = False
        Else
            Me.ck입고일자.Checked = True
        End If
        F특수업종(38)
        ' Any received quantity above zero locks the whole input group and the save button, so an
        ' order with receipts can only be viewed here.
        If 입고갯수 > 0 Then
            gb입력.Enabled = False
            Me.bt저장.Enabled = False
            MsgBox("입고가 발생하였으니 수정이 불가능합니다.", MsgBoxStyle.OkOnly)
        End If


    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' The three checks run in order, and each one focuses the offending box and stops. The
        ' employee code is not checked.
        If Me.tb발주번호.Text.Trim = "" Then
            MsgBox(Me.WorkName + "번호가 입력되지않았습니다.", MsgBoxStyle.OkOnly)
            Me.tb발주번호.Focus()
            Exit Sub
        End If

        If 거래처Old = 0 Then
            MsgBox("거래처가 입력되지않았습니다.", MsgBoxStyle.OkOnly)
            Me.tb거래처.Focus()
            Exit Sub
        End If
        If 품목OLD = 0 Then
            MsgBox("품명이 입력되지않았습니다.", MsgBoxStyle.OkOnly)
            Me.tb품명.Focus()
            Exit Sub
        End If

        Dim Row As Integer
        If is추가 Then
            ' A new order gets a fresh last row. An edit reuses the active row that 발주수정입력 read
            ' from.
            Me.fpS.RowCount += 1
            Row = Me.fpS.RowCount - 1

        Else
            Row = Me.fpS.ActiveRowIndex
        End If


        ' A disabled picker is written as an empty string rather than a date, and an enabled one
        ' is written as DTOC text.
        If Me.dt발주일자.Enabled = False Then
            Me.fpS.Cells(Row, f.pos("D2003_0J", True, True)).Text = ""
        ElseIf Me.dt발주일자.Enabled = True Then
            Me.fpS.Cells(Row, f.pos("D2003_0J", True, True)).Text = DTOC(Me.dt발주일자.Value, False, 0)
        End If
        If Me.dt납품예정.Enabled = False Then
            Me.fpS.Cells(Row, f.pos("D2003_0N", True, True)).Text = ""
        ElseIf Me.dt납품예정.Enabled = True Then
            Me.fpS.Cells(Row, f.pos("D2003_0N", True, True)).Text = DTOC(Me.dt납품예정.Value, False, 0)
        End If
        If Me.dt입고일자.Enabled = False Then
            Me.fpS.Cells(Row, f.pos("D2003_2J", True, True)).Text = ""
        ElseIf Me.dt입고일자.Enabled = True Then
            Me.fpS.Cells(Row, f.pos("D2003_2J", True, True)).Text = DTOC(Me.dt입고일자.Value, False, 0)
        End If




        Me.fpS.Cells(Row, f.pos("D2003_0P", True, True)).Text = Me.tb발주번호.Text

        ' Quantities and the price are parsed with drVAL and then passed through TRG with the
        ' configured settings before they are stored as text. Quantities use xxPICEA and "1", and
        ' the price uses xxPICPR and "0".
        Me.fpS.Cells(Row, f.pos("D2003_0Q", True, True)).Text = TRG(drVAL(Me.tb발주수량.Text, True), config.xxPICEA, "1")
        Me.fpS.Cells(Row, f.pos("D2003_2Q", True, True)).Text = TRG(drVAL(Me.tb입고수량.Text, True), config.xxPICEA, "1")
        Me.fpS.Cells(Row, f.pos("D2003_7Q", True, True)).Text = TRG(drVAL(Me.tb미입고량.Text, True), config.xxPICEA, "1")
        Me.fpS.Cells(Row, f.pos("D2003_8W", True, True)).Text = TRG(drVAL(Me.tb단가.Text, True), config.xxPICPR, "0")
        Me.fpS.Cells(Row, f.pos("D2003_0T", True, True)).Text = Me.tb비고.Text

        Me.fpS.Cells(Row, f.pos("D2003_0G", True, True)).Text = "F"
        ' The codes come from the lookup fields, not from the displayed names, so editing the name
        ' text alone never changes the saved code.
        Me.fpS.Cells(Row, f.pos("D2003_0C", True, True)).Text = 거래처Old
        Me.fpS.Cells(Row, f.pos("D2003_SC", True, True)).Text = SaOld
        Me.fpS.Cells(Row, f.pos("D2003_5C", True, True)).Text = 품목OLD

        발주저장()

        ' The flag is cleared before Close so that the FormClosing handler does not ask again.
        is변경됨 = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Persists the sheet to FILE over a new OLE DB connection from config.ConnStr. The 12
    ''' parameters are added once, in the same order in which they appear in both the UPDATE and the
    ''' INSERT, and then filled from the row.
    ''' </summary>
    Private Sub 발주저장()

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim 자료번호 As Integer
        Dim clnt As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Try
        clnt.Open()
        Dim cmClnt As System.Data.OleDb.OleDbCommand = clnt.CreateCommand
        cmClnt.Parameters.Add("@p1", System.Data.OleDb.OleDbType.VarChar, 8)
        cmClnt.Parameters.Add("@p2", System.Data.OleDb.OleDbType.VarChar, 8)
        cmClnt.Parameters.Add("@p3", System.Data.OleDb.OleDbType.Integer)
        cmClnt.Parameters.Add("@p4", System.Data.OleDb.OleDbType.Integer)
        cmClnt.Parameters.Add("@p5", System.Data.OleDb.OleDbType.Integer)
        cmClnt.Parameters.Add("@p6", System.Data.OleDb.OleDbType.VarChar, 8)
        cmClnt.Parameters.Add("@p7", System.Data.OleDb.OleDbType.Decimal)
        cmClnt.Parameters.Add("@p8", System.Data.OleDb.OleDbType.Decimal)
        cmClnt.Parameters.Add("@p9", System.Data.OleDb.OleDbType.Decimal)
        cmClnt.Parameters.Add("@p10", System.Data.OleDb.OleDbType.Decimal)
        cmClnt.Parameters.Add("@p11", System.Data.OleDb.OleDbType.VarChar, 255)
        cmClnt.Parameters.Add("@p12", System.Data.OleDb.OleDbType.VarChar, 30)
        ' Only the row that bt저장_Click wrote is saved: the new last row when adding, otherwise
        ' the active row.
        Dim I As Integer = fpS.ActiveRowIndex
        If is추가 Then I = fpS.RowCount - 1
            If Me.fpS.Cells(I, f.pos("D2003_0P", True, True)).Text <> "" Then
                자료번호 = Me.fpS.Cells(I, f.pos("D2003_01", True, True)).Value
                cmClnt.Parameters("@p1").Value = Me.fpS.Cells(I, f.pos("D2003_0P", True, True)).Text '발주번호
                cmClnt.Parameters("@p2").Value = Me.fpS.Cells(I, f.pos("D2003_0J", True, True)).Text
                cmClnt.Parameters("@p3").Value = Me.fpS.Cells(I, f.pos("D2003_0C", True, True)).Text
                cmClnt.Parameters("@p4").Value = Me.fpS.Cells(I, f.pos("D2003_5C", True, True)).Text
                cmClnt.Parameters("@p5").Value = Me.fpS.Cells(I, f.pos("D2003_SC", True, True)).Text
                cmClnt.Parameters("@p6").Value = Me.fpS.Cells(I, f.pos("D2003_0N", True, True)).Text
                cmClnt.Parameters("@p7").Value = drVAL(Me.fpS.Cells(I, f.pos("D2003_0Q", True, True)).Text, True)
                cmClnt.Parameters("@p8").Value = drVAL(Me.fpS.Cells(I, f.pos("D2003_2Q", True, True)).Text, True)
                cmClnt.Parameters("@p9").Value = drVAL(Me.fpS.Cells(I, f.pos("D2003_7Q", True, True)).Text, True)
                cmClnt.Parameters("@p10").Value = drVAL(Me.fpS.Cells(I, f.pos("D2003_8W", True, True)).Text, True)
                cmClnt.Parameters("@p11").Value = Me.fpS.Cells(I, f.pos("D2003_0T", True, True)).Text
                cmClnt.Parameters("@p12").Value = Me.fpS.Cells(I, f.pos("D2003_2J", True, True)).Text
                ' A positive D2003_01 means the row already has a database key, so it is updated.
                ' Otherwise the row is inserted.
                If Me.fpS.Cells(I, f.pos("D2003_01", True, True)).Value > 0 Then
                    cmClnt.CommandText = "UPDATE " + FILE + " Set " + _
                            "D2003_0P = @p1" + _
                            ", D2003_0J = @p2" + _
                            ", D2003_0C = @p3" + _
                            ", D2003_5C = @p4" + _
                            ", D2003_SC = @p5" + _
                            ", D2003_0N = @p6" + _
                            ", D2003_0Q = @p7" + _
                            ", D2003_2Q = @p8" + _
                            ", D2003_7Q = @p9" + _
                            ", D2003_8W = @p10" + _
                            ", D2003_0T = @p11" + _
                            ", D2003_2J = @p12" + _
        " WHERE D2003_01 = " + CStr(자료번호)
                    cmClnt.ExecuteNonQuery()
                Else
                    cmClnt.CommandText = "INSERT INTO " + FILE + _
                            "(D2003_0P ,D2003_0J ,D2003_0C ,D2003_5C ,D2003_SC ,D2003_0N ,D2003_0Q, D2003_2Q, D2003_7Q, D2003_8W, D2003_0T, D2003_2J)" + _
                            " VALUES( @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)"
                    cmClnt.ExecuteNonQuery()
                    ' SELECT @@IDENTITY runs on the same open connection right after the INSERT,
                    ' so it returns the key that the INSERT just generated.
                    cmClnt.CommandText = "SELECT @@IDENTITY"
                    n커서위치 = -1
                    NewCode = cmClnt.ExecuteScalar
                End If
            End If

        Finally
            clnt.Close()

            Cursor = System.Windows.Forms.Cursors.Arrow
        End Try

    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        ' The code is reset first, so a lookup that finds nothing leaves the partner unset and the
        ' save is refused.
        Cursor = Cursors.WaitCursor
        거래처Old = 0
        Dim 내용 As String() = G_EDIT(0, Me.tb거래처.Text, False, 거래처AUTO, False, False)
        거래처AUTO = True
        Me.tb사원.Focus()
        ' Element 0 of the returned array is the code and element 1 is the name. The text box
        ' shows the name only when the code is positive.
        If 내용(0) > 0 Then
            거래처Old = 내용(0)
            거래처Name = 내용(1)
            Me.tb거래처.Text = 내용(1)
        Else
            거래처Name = ""
            Me.tb거래처.Text = ""
        End If

        Cursor = Cursors.Arrow
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        ' KeyValue 13 is Enter. It triggers the same lookup as the button, with 거래처AUTO set to
        ' False.
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            거래처AUTO = False
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            사원AUTO = False
            bt사원_Click(sender, e)
        End If
    End Sub

    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        Cursor = Cursors.WaitCursor
        ' Works like bt거래처_Click but uses S_EDIT. The save does not check SaOld, so an empty
        ' result saves a zero employee code.
        SaOld = 0
        Dim 내용 As String() = S_EDIT(0, Me.tb사원.Text, False, False)
        사원AUTO = True
        Me.tb사원.Focus()
        If 내용(0) > 0 Then
            SaOld = 내용(0)
            사원Name = 내용(1)
            Me.tb사원.Text = 내용(1)
        Else
            사원Name = ""
            Me.tb사원.Text = ""
        End If

        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt품목선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        Dim 품명 As String
        Dim 규격 As String
        ' With 품목AUTO True (a button click), empty name and spec are passed. With False (Enter),
        ' the typed name and spec are passed.
        If 품목AUTO = True Then
            품명 = "" : 규격 = ""
        Else
            품명 = Me.tb품명.Text : 규격 = Me.tb규격.Text
        End If
        Dim 내용 As String() = ITEMEDIT(0, 품명, 규격, False, 품목AUTO, False, False, 0, "")

        품목OLD = 내용(0)
        품목AUTO = True

        Me.tb단가.Focus()

        ' 품목OLD is stored before this check, so whatever code the lookup returns replaces the
        ' earlier one even when the text fill-in is skipped.
        If 품목OLD < 1 Then Exit Sub
        Me.tb품명.Text = 내용(1) : 품명 = 내용(1)
        Me.tb규격.Text = 내용(2) : 규격 = 내용(2)
    End Sub

    Private Sub tb품명_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            ' When the spec box is enabled, Enter moves to it first, and Enter in the spec box
            ' then runs the lookup.
            If Me.tb규격.Enabled = True Then
                Me.tb규격.Focus()
            Else
                품목AUTO = False
                bt품목선택_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub tb규격_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            품목AUTO = False
            bt품목선택_Click(sender, e)
        End If
    End Sub

    Private Sub tb발주수량_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb발주수량.KeyUp, tb입고수량.KeyUp
        ' Recomputes the outstanding quantity on every key release in either quantity box. For
        ' example, an order of 10 with 3 received gives 7.
        Me.tb미입고량.Text = drVAL(Me.tb발주수량.Text, True) - drVAL(Me.tb입고수량.Text, True)
    End Sub

    Private Sub ck입고일자_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck입고일자.CheckedChanged
        ' The picker's Enabled state is what bt저장_Click checks to decide between a date and a
        ' blank.
        dt입고일자.Enabled = ck입고일자.Checked
        If is로딩 = False Then
            Exit Sub
        End If
        is변경됨 = True
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Closing goes through FormClosing, so unsaved changes still trigger the prompt.
        Me.Close()
    End Sub

    Private Sub tb사원_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사원.TextChanged, tb거래처.TextChanged, tb품명.TextChanged, tb규격.TextChanged, tb발주수량.TextChanged, tb입고수량.TextChanged, tb미입고량.TextChanged, tb단가.TextChanged, tb비고.TextChanged, bt발주번호.TextChanged, tb발주번호.TextChanged
        If is로딩 = False Then Exit Sub
        is변경됨 = True
    End Sub

    Private Sub dt발주일자_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt입고일자.ValueChanged, dt발주일자.ValueChanged, dt납품예정.ValueChanged
        If is로딩 = False Then Exit Sub
        is변경됨 = True
    End Sub

    Private Sub ck납품예정_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck납품예정.CheckedChanged
        dt납품예정.Enabled = ck납품예정.Checked
        If is로딩 = False Then Exit Sub
        is변경됨 = True
    End Sub
End Class
