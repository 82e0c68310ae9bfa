''' <summary>
''' Collects a customer's online-ordering ID and password and a main account, and closes with OK
''' only after the entries pass validation. Load shows the account already held in mCust대표거래처. The
''' lookup button, or Enter in the account box, replaces that account and mCustName대표거래처 with
''' G_EDIT's result. OK rejects empty entries, then searches the 주문 table for rows matching the ID
''' and p거래처코드, so p거래처코드 must be set before the dialog is shown.
''' </summary>
Public Class AskOrderID
    Public p거래처코드 As Integer
    ''' <summary>
    ''' Stays True except during an Enter-triggered lookup, where it is passed to G_EDIT as False
    ''' and restored right after.
    ''' </summary>
    Dim repeatOK As Boolean = True
    Public mCust대표거래처 As Integer
    Public mCustName대표거래처 As String

    Private Sub AskOrderID_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Checked only when either slip-number box has text: start 500 with end 100 gives the
        ' message, as does either box reading zero.
        If (tb전표번호범위시작.Text.Trim + tb전표번호범위끝.Text.Trim).Length > 0 Then
            If drVAL(tb전표번호범위시작.Text, True) > drVAL(tb전표번호범위끝.Text, True) Or drVAL(tb전표번호범위시작.Text, True) = 0 Or drVAL(tb전표번호범위끝.Text, True) = 0 Then
                MsgBox("전표번호범위시작/끝을 다시 검토해주세요.") : If Me.DialogResult = Windows.Forms.DialogResult.OK Then e.Cancel = True : tb전표번호범위끝.Focus() : Exit Sub
            End If
        End If
    End Sub
    Private Sub ConnForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the stock combo to its first item so a selection always exists.
        If cb재고ON.SelectedIndex = -1 Then cb재고ON.SelectedIndex = 0
        If mCust대표거래처 > 0 Then
            ' The label shows the name followed by the number, e.g. a code of 12 appends " (12번)".
            tb대표거래처.Text = GuraeRead("GURAE0", mCust대표거래처, False, False) : lb거래처.Text = tb대표거래처.Text & " (" & mCust대표거래처 & "번)"
        End If
    End Sub
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' The fields are checked in order, and focus moves to the first one that fails.
        If tb주문아이디.Text.Trim = "" OrElse drAT("", tb주문아이디.Text, False) > 0 Then SIGN("주문아이디는 2글자 이상입니다.", 2, "WARNING", True, False, True) : tb주문아이디.Focus() : Exit Sub
        If tb주문암호.Text.Trim = "" OrElse drAT("", tb주문암호.Text, False) > 0 Then SIGN("주문암호는 2글자 이상입니다.", 2, "WARNING", True, False, True) : tb주문암호.Focus() : Exit Sub

        Dim Conn As New OleDb.OleDbConnection(ConnStr)
        Dim da As New OleDb.OleDbDataAdapter("SELECT * from 주문 WHERE 영업사원 = '" & tb주문아이디.Text.Trim.Replace("'", "''") & "" & tb주문아이디.Text.Trim.Replace("'", "''") & "' and 거래처 = " & p거래처코드, Conn)
        Dim dt As New DataTable : da.Fill(dt)
        ' Any matching row counts as a duplicate; DialogResult stays unset, so the dialog remains
        ' open.
        If dt.Rows.Count > 0 Then MsgBox("중복된 아이디 입니다. 다른것으로 지정하세요.", MsgBoxStyle.Critical, dt.Rows(0)("영업사원")) : Exit Sub

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub AskOrderID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : btCancel_Click(sender, e)
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves focus from the ID box to the password box, then to the OK button.
    ''' </summary>
    Private Sub tb주문아이디_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb주문아이디.KeyUp, tb주문암호.KeyUp
        If e.KeyCode = Keys.Enter Then
            Select Case sender.Name.ToString
                Case "tb주문아이디" : tb주문암호.Focus()
                Case "tb주문암호" : bt확인.Focus()
            End Select

        End If
    End Sub

    Private Sub tb대표거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb대표거래처.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled() = True
            repeatOK = False
            bt대표거래처_Click(sender, e)
        End If

    End Sub

    Private Sub bt대표거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt대표거래처.Click
        ' Resetting to 0 first means a failed lookup leaves no main account code.
        Me.Cursor = Cursors.WaitCursor : mCust대표거래처 = 0

        Dim ret() As String
        ret = G_EDIT(0, tb대표거래처.Text, False, repeatOK, False, False) : repeatOK = True
        ' Only a positive code in G_EDIT's first element is accepted; otherwise mCust대표거래처 stays
        ' 0.
        If ret(0) > 0 Then
            mCust대표거래처 = ret(0)
            mCustName대표거래처 = ret(1)
            lb거래처.Text = ret(1) & " (" & mCust대표거래처 & "번)"
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub AskOrderID_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The bank details group box is disabled whenever cfgFWORK_새틀뱅크 is 0.
        If cfgFWORK_새틀뱅크 = 0 Then gb전용계좌정보.Enabled = False
    End Sub
End Class
