''' <summary>
''' Returns the user's single choice to the caller: every action button stores a fixed keyword in
''' WORK, sets DialogResult to OK and closes the form, so the caller should check for OK before
''' reading WORK, mSa or mCust. The staff and partner lookup buttons fill mSa and mCust, and the
''' matching change buttons refuse to close while that number is still 0. mDate must be set before
''' the form loads, because Load converts it into the date picker.
''' </summary>
Public Class TioChangeDate
    ''' <summary>
    ''' Only read here, in Load, where CTOD turns it into dt1's value; the date-change buttons never
    ''' write it back.
    ''' </summary>
    Public mDate As String = ""
    Public WORK As String = ""
    ''' <summary>
    ''' Zero means no staff member has been picked; each lookup overwrites it, even with 0.
    ''' </summary>
    Public mSa As Integer = 0
    Public mCust As Integer = 0
    ''' <summary>
    ''' Passed to G_EDIT; it is False only for a lookup started by Enter in tb거래처, and is reset to
    ''' True after every lookup.
    ''' </summary>
    Dim KeyChulCust As Boolean = True


    'mDate = 바뀔 날자 = 이함수에서 읽어간다.
    Private Sub bt날짜변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt날짜변경.Click
        WORK = "날짜변경"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt날짜복사_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt날짜복사.Click
        WORK = "날짜복사"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt사원변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원변경.Click
        ' Keeps the dialog open until a staff lookup has produced a nonzero number.
        If mSa = 0 Then
            MsgBox("변경할 [사원]을 지정해주세요", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        WORK = "사원변경"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'mSa = 사원번호
    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        ' Element 0 of the result is the number and element 1 the name; if a lookup returns "0"
        ' after an earlier 12, mSa drops to 0 while the old text stays.
        Dim mData() As String = CType(MAINUT3.S_EDIT(0, tb사원.Text, False, False), String())
        mSa = CType(mData(0), Integer)
        If mSa > 0 Then
            tb사원.Text = mData(1)
        End If
    End Sub

    Private Sub bt사원삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원삭제.Click
        WORK = "사원삭제"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt거래처변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처변경.Click
        If mCust = 0 Then
            MsgBox("변경할 [거래처]를 지정해주세요", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        WORK = "거래처변경"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'mCust = 거래처번호
    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Dim mData() As String = CType(MAINUT3.G_EDIT(0, tb거래처.Text, False, KeyChulCust, False, False), String())
        ' Restored before anything else, so only the Enter-triggered lookup sees False.
        KeyChulCust = True
        mCust = CType(mData(0), Integer)
        If mCust > 0 Then
            tb거래처.Text = mData(1)
        End If
    End Sub

    Private Sub tb거래처_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처.GotFocus
        Select Case config.cfgFHAN_ON1
            Case 1 : tb거래처.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2 : tb거래처.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Cleared just before the lookup call so this one search passes False to G_EDIT.
            KeyChulCust = False
            dt1.Focus()
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dt1.Focus()
            bt사원_Click(sender, e)
        End If
    End Sub

    Private Sub TioChangeDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "날짜(" & SaName("날짜변경") & ")는 반드시 변경할 수 있습니다.- 비고로 변경사항을 다시보시기 바랍니다."
        bt사원.Text = SaName("사원") & "찾기"
        bt사원변경.Text = SaName("사원") & "변경"
        bt사원삭제.Text = SaName("사원") & "삭제"
        gb사원.Text = SaName("사원") & "관리"
        ' The picker can be edited only when ChkPass returns True; otherwise the date stays as
        ' loaded from mDate.
        dt1.Enabled = ChkPass("어느날짜로도변경", 81, "")
        dt1.Value = CTOD(mDate)
    End Sub
End Class
