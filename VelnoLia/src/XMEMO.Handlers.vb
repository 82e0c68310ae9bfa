Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Imports System.Data.OleDb

Partial Public Class XMEMO
    Inherits System.Windows.Forms.Form

#Region " FIELDs"

#End Region

    ''' <summary>
    ''' Every checked row of both sheets is validated before any database write, so one row owned by
    ''' someone else cancels the whole delete and nothing is marked.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt삭제.Click
        Dim 삭제번호들 As New ArrayList
        ' The handler ends here only when both the shared and the personal sheet are empty.
        If fps대화.RowCount = 0 AndAlso Fps개인메모.RowCount = 0 Then Exit Sub

        Dim X As System.Data.OleDb.OleDbCommand
        Dim CONN As OleDbConnection
        Dim i As Integer
        Dim A_Target_XmemoID As Integer

        For i = 0 To fps대화.RowCount - 1
            If fps대화.Cells(i, 0).Value = True Then
                A_Target_XmemoID = CInt(util.drVAL(fps대화.Cells(i, atws.pos("메모번호", True, True)).Text, True))
                ' The current user must match the author column unless config.xID equals the fixed
                ' literal, which skips the ownership check.
                If config.xID <> "lormeLia" AndAlso config.xID <> fps대화.Cells(i, atws.pos("작성자", True, True)).Text Then
                    MsgBox("자신이 작성한 메모만 삭제 가능합니다.")
                    Exit Sub
                End If
                삭제번호들.Add(A_Target_XmemoID)
            End If
        Next i

        For i = 0 To Me.Fps개인메모.RowCount - 1
            If Fps개인메모.Cells(i, 0).Value = True Then
                A_Target_XmemoID = CInt(util.drVAL(Fps개인메모.Cells(i, atws.pos("내부번호", True, True)).Text, True))
                If config.xID <> "lormeLia" AndAlso config.xID <> Fps개인메모.Cells(i, atws.pos("소유자", True, True)).Text Then
                    MsgBox("자신이 소유한 메모만 삭제 가능합니다.")
                    Exit Sub
                End If
                삭제번호들.Add(A_Target_XmemoID)
            End If
        Next i

        ' Reached with an empty list when no checkbox in either sheet is ticked.
        If 삭제번호들.Count = 0 Then
            MsgBox("선택된 자료가 없습니다.", MsgBoxStyle.Critical, "삭제 요청 취소됨")
            Exit Sub
        End If
        ' Chr(13) breaks the message into lines; answering No leaves every memo untouched.
        If MsgBox(Chr(13) & "총 " & 삭제번호들.Count & "건을 삭제합니다." & Chr(13) & Chr(13) & "계속 하시겠습니까?", MsgBoxStyle.YesNo, "삭제 확인") = MsgBoxResult.No Then Exit Sub

        CONN = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        CONN.Open()
        X = CONN.CreateCommand

        For i = 0 To 삭제번호들.Count - 1
            A_Target_XmemoID = CInt(삭제번호들(i))
            ' Rows are flagged with ATTR_DEL=1 rather than removed, one statement per memo number;
            ' for example, checked memos 5 and 9 run two UPDATEs.
            X.CommandText = "UPDATE XMEMO" & _
                        ", XMEMO_read DIRECTION" & _
                        " SET XMEMO.ATTR_DEL=1" & _
                        ", XMEMO_read.ATTR_DEL=1" & _
                        " WHERE XMEMO.AUTOKEY = " & A_Target_XmemoID & _
                        " AND DIRECTION.XMEMO_본문번호 = " & A_Target_XmemoID
            X.ExecuteNonQuery()
        Next i

        ' The list reload runs on the still-open connection, which is closed only after it
        ' returns.
        XMEMO개인조회(CONN, "")
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Escape on the grid closes the form; Handled is set first so the key goes no further.
    ''' </summary>
    Private Sub fp대화_KeyUp(ByVal a As Object, ByVal b As KeyEventArgs) Handles fp대화.KeyUp
        Select Case b.KeyCode
            Case Keys.Escape
                b.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Same Escape-to-close logic as fp대화_KeyUp, taking a sender and key arguments.
    ''' </summary>
    Private Sub XMEMO_KeyDown(ByVal a As Object, ByVal b As KeyEventArgs) Handles MyBase.KeyDown
        Select Case b.KeyCode
            Case Keys.Escape
                b.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt읽기_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt읽기.Click
        XMEMO개인조회(Nothing, "")
    End Sub

    ''' <summary>
    ''' Polls a shared flag that other code raises; clearing it before the reload makes one request
    ''' cause exactly one reload.
    ''' </summary>
    Private Sub tm_1sec갱신요청_Tick(ByVal a As Object, ByVal b As EventArgs) Handles tm_1sec갱신요청.Tick
        If Not config.xXMEMOS갱신요청 Then Exit Sub
        config.xXMEMOS갱신요청 = False
        XMEMO개인조회(Nothing, "")
    End Sub


    Private Sub bt대화창_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt대화창.Click
        If is개인메모선택 Then
            MsgBox("집중 모드 입력 및 팝업창이 활성화 된 상태입니다." & Chr(13) & Chr(13) & _
                    "작성된 사항이 있으면 우선 등록후에," & Chr(13) & Chr(13) & _
                    "대화중인 내용에 덧글(대화)을 다시 요청하시기 바랍니다.")
            Exit Sub
        End If

        With fps대화
            If .RowCount = 0 Then Exit Sub
            Dim cu행기억 As Integer = .ActiveRowIndex
            ' The memo number comes from the "번호" column of whichever row is active, not from the
            ' checkboxes.
            Dim c답변 As Integer = CInt(.Cells(cu행기억, atws.pos("번호", True, True)).Value)

            ' When chkAutokey rejects the number, the list is reloaded so the user sees current
            ' data instead of opening an editor.
            If Not chkAutokey(c답변, False) Then
                MsgBox("본문 번호가 지정되지 않아, 등록할 수 없습니다." & Chr(13) & Chr(13) & "서버 재기동 후 다시 시도하기 바랍니다.")
                XMEMO개인조회(Nothing, "")
                Exit Sub
            End If

            ' "talk조작" makes XMEMO등록 open or revive an XMEMO_editNew window for this memo.
            XMEMO등록(c답변, "talk조작")
        End With
    End Sub

    ''' <summary>
    ''' Open popups live in three parallel config lists sharing one index: memo numbers, forms and
    ''' state arrays {Nothing, number, size, type, state}. Returns False for memo 0 or a memo that
    ''' is not open, else updates that memo's state array.
    ''' </summary>
    Public Shared Function XMEMO제거(ByVal autokey본문 As Integer, ByVal autokey신규 As Integer) As Boolean
        '1. 확인 : 기열린 메모인지..
        Dim Xi As Integer = config.XMEMO_오픈된autokey.IndexOf(autokey본문)
        If autokey본문 = 0 Or Xi = -1 Then Return False

        '2. New Autokey(autokey신규)가 본문과 같을 경우, 기열린 메모화면, 열린사이즈..?? => 이것들은 전혀 변화 없음.
        '4. 본문-ArrayList의 사이즈정상여부, 창상태를 '새번호'로 바뀜....

        '팝업화면의 본문타입 내용은 바뀌지 않음(이는 본문이므로 변화 없음)

        Try
            Dim 열린창내용 = config.XMEMO_오픈된상태(Xi)
            Dim 창번호 As Integer = 열린창내용(1)        '옵션

            ' The stored number only grows: with 10 stored, a new key of 12 replaces it, while 8
            ' leaves 10.
            If autokey신규 > 창번호 Then
                config.XMEMO_오픈된상태(Xi)(1) = autokey신규
            End If
            ' The window-state slot (4) is left as it was; only the size and type slots change.
            config.XMEMO_오픈된상태(Xi)(2) = "본문"
            config.XMEMO_오픈된상태(Xi)(3) = "제거됨"  'By_other_TalkRequest
        Catch ex As Exception
            util.F에러리포트("On XMEMO제거... " & ex.Message, "", False)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Shared, so other forms call it without this form's instance data. An open memo with size
    ''' "본문" gets a fresh window that replaces its stored form; otherwise the stored window is
    ''' restored and flashed; an unknown memo gets a new window appended to all three lists. Any
    ''' exception is reported and returns False.
    ''' </summary>
    Public Shared Function XMEMO등록(ByVal autokey본문 As Integer, ByVal p객체요청 As String) As Boolean
        '0. 주의)  ★★★ By_other_TalkRequest 임을 조심하라.....다른 화면에서 실행된다.
        '          => public FUNCTION으로 전환을 했으며,
        '          => 2007-04-26 기준, Locale변수인 me.~~ 를 참조하는 변수가 없음을 확인.... OK


        Dim 형태, 창상태, 창사이즈 As String
        Dim xf As XMEMO_editNew '창설정이 되어야 함
        Dim f2 As xMEMO_talk
        Dim Xi As Integer

        Dim p처리시간 As Long = util.ToMiliSECOND(Now)


        Xi = config.XMEMO_오픈된autokey.IndexOf(autokey본문)
        Try

            If Xi > -1 Then  '기존에 메모화면이 존재하는 경우

                창사이즈 = config.XMEMO_오픈된상태(Xi)(2)
                형태 = config.XMEMO_오픈된상태(Xi)(3)
                창상태 = config.XMEMO_오픈된상태(Xi)(4)

                ' New entries are always stored with "본문" here, as is any entry passed through
                ' XMEMO제거, so those take this branch and get a new window.
                If 창사이즈 = "본문" Then
                    If p객체요청 = "talk조작" Then
                        xf = New XMEMO_editNew
                        xf.autokey = autokey본문
                        xf.is사이즈정상모드로열기 = True
                        xf.is최초팝업_알림금지 = True
                        xf.Show()                                      '창열기
                        config.XMEMO_오픈된Form(Xi) = xf        '창열림 DIC_KEY설정
                        config.XMEMO_오픈된상태(Xi)(2) = "본문"
                        config.XMEMO_오픈된상태(Xi)(3) = "원저작자(talk)"
                        config.XMEMO_오픈된상태(Xi)(4) = "창오픈"
                    Else
                        f2 = New xMEMO_talk
                        f2.autokey = autokey본문
                        f2.is최초팝업_알림금지 = True
                        f2.is사이즈정상모드로열기 = True
                        f2.Show()                                      '창열기
                        config.XMEMO_오픈된Form(Xi) = f2        '창열림 DIC_KEY설정
                        config.XMEMO_오픈된상태(Xi)(2) = "본문"
                        config.XMEMO_오픈된상태(Xi)(3) = "원저작자(talk)"
                        config.XMEMO_오픈된상태(Xi)(4) = "창오픈"
                    End If
                Else
                    '화면이 Minimized인 상태
                    If 창상태 = "InTaskBar(Minimized)" Then
                        ' The stored form is cast to XMEMO_editNew, so this branch expects that
                        ' window type at this index.
                        xf = CType(config.XMEMO_오픈된Form(Xi), XMEMO_editNew)  '창화면 호출
                        xf.WindowState = FormWindowState.Normal
                        xf.Focus()
                        util.FlashWindow(xf.Handle.ToInt32, 2)
                        config.XMEMO_오픈된상태(Xi)(4) = "창오픈"
                    Else
                        '화면이 열린 상태의 작성팝업....
                        If p객체요청 = "talk조작" Then
                            Call MsgBox("지정된 용도" & Chr(13) & Chr(13) & _
                                        "( 개인메모 -> talk 내용으로 전환 )" & Chr(13) & _
                                        "원저자 조작권한이 없습니다.")
                        End If
                        ' The stored form is cast to xMEMO_talk; a "talk조작" request only adds the
                        ' warning before the window is restored.
                        f2 = CType(config.XMEMO_오픈된Form(Xi), xMEMO_talk)  '창화면 호출
                        f2.WindowState = FormWindowState.Normal
                        f2.Focus()
                        util.FlashWindow(f2.Handle.ToInt32, 2)
                        config.XMEMO_오픈된상태(Xi)(4) = "창오픈"
                    End If
                End If
            Else
                If p객체요청 = "talk조작" Then
                    xf = New XMEMO_editNew
                    xf.autokey = autokey본문
                    xf.is사이즈정상모드로열기 = True
                    xf.is최초팝업_알림금지 = True
                    xf.Show()
                    ' All three lists are appended together so the same index keeps pointing at
                    ' one memo's number, form and state.
                    config.XMEMO_오픈된autokey.Add(autokey본문)
                    config.XMEMO_오픈된Form.Add(xf)
                    config.XMEMO_오픈된상태.Add _
                        (New Object() {Nothing, autokey본문, "본문", "원저작자(talk)", "창오픈"})
                Else
                    f2 = New xMEMO_talk
                    f2.autokey = autokey본문
                    f2.is사이즈정상모드로열기 = True
                    f2.is최초팝업_알림금지 = True
                    f2.Show()
                    config.XMEMO_오픈된autokey.Add(autokey본문)
                    config.XMEMO_오픈된Form.Add(f2)
                    config.XMEMO_오픈된상태.Add _
                        (New Object() {Nothing, autokey본문, "본문", "원저작자(talk)", "창오픈"})
                End If
            End If
        Catch EX As Exception
            util.F에러리포트("On XMEMO등록... " & EX.Message, "", False)
            Return False
        End Try

        Dim p처리시간_post As Long = util.ToMiliSECOND(Now) - p처리시간
        Return True
    End Function

    Public Shared Sub F창최소화(Optional ByVal is비상상황 As Boolean = False)
        Try
            ' The flag stays raised while windows are minimized and is cleared after the Try, so
            ' it is reset even when the loop fails part way.
            config.XMEMO_editNew_Resize이벤트금지 = True
            Dim i As Integer
            For i = 0 To config.XMEMO_오픈된상태.Count - 1
                ' Entries whose stored form is an XMEMO_editNew are treated as editor windows, all
                ' others as xMEMO_talk windows.
                If TypeOf config.XMEMO_오픈된Form(i) Is XMEMO_editNew Then
                    Dim xf As XMEMO_editNew = CType(config.XMEMO_오픈된Form(i), XMEMO_editNew)  '창화면 호출
                    ' In the emergency mode the editor is also released from staying on top and
                    ' from its fixed frame before it is minimized.
                    If is비상상황 Then
                        xf.TopMost = False
                        xf.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                        xf.ctm화면고정.Checked = False
                    End If
                    xf.WindowState = FormWindowState.Minimized
                Else
                    Dim xf As xMEMO_talk = CType(config.XMEMO_오픈된Form(i), xMEMO_talk)  '창화면 호출
                    xf.WindowState = FormWindowState.Minimized
                End If
            Next
        Catch EX As Exception
            ' An exception stops the loop, so windows later in the list stay as they were.
            Call util.F에러리포트("On 전체창최소화... " & EX.Message, "", False)
        End Try
        config.XMEMO_editNew_Resize이벤트금지 = False
    End Sub

    ''' <summary>
    ''' Splits on " + " and counts the pieces whose trimmed text starts with "+"; "+a + +b" splits
    ''' into "+a" and "+b" and yields 2.
    ''' </summary>
    Public Function F사용자수co(ByVal c처리문자열 As Object) As Integer
        Dim i5 As Integer

        'read1 처리
        Dim i_Seperate As Integer
        Dim aList() As String = Split(c처리문자열, " + ")
        For i5 = 0 To aList.Length - 1
            If Not aList(i5) Is Nothing AndAlso util.drLEFT(aList(i5).Trim, 1) = "+" Then
                i_Seperate += 1
            End If
        Next
        Return i_Seperate
    End Function

    ''' <summary>
    ''' Only the author gets a count: READ1 is rewritten through util.STRT with the "+id " token and
    ''' an empty string, and the caller also receives the rewritten READ1 through ByRef. c읽은사람 stays
    ''' empty for other users or a count of 0, else becomes "|읽은N".
    ''' </summary>
    Public Shared Sub F읽은사람(ByVal c작성자 As String, ByRef READ1 As String, ByRef c읽은사람 As String)
        c읽은사람 = ""
        If c작성자 = config.xID Then
            READ1 = util.STRT(READ1, "+" & config.xID & " ", "")
            ' F사용자수co is an instance method, so the Shared code reaches it through the default
            ' form instance.
            Dim cnt읽은사람 As Integer = My.Forms.XMEMO.F사용자수co(READ1)
            If cnt읽은사람 > 0 Then
                c읽은사람 = "|읽은" & cnt읽은사람
            End If
        End If
    End Sub

    ''' <summary>
    ''' The caller owns the connection; it is neither opened nor closed here, and errors are
    ''' reported, not rethrown.
    ''' </summary>
    Public Shared Sub F읽음기록(ByVal is포커스 As Boolean, ByVal conn As OleDbConnection, ByVal autokey본문 As Integer)
        If is포커스 = False Then Exit Sub

        Dim 아이디 As String = "|" & config.xID & " "
        Dim X As OleDbCommand = conn.CreateCommand

        Try
            ' READDATE is set to an empty string only while it is null, so only the first recorded
            ' read changes it.
            X.CommandText = "UPDATE XMEMO SET READDATE='' WHERE AUTOKEY = " & autokey본문 & _
                            " AND READDATE is null"
            X.ExecuteNonQuery()

            ' Access lacks CASE, so the same null-or-append rule is written with IIF and ISNULL.
            If config.XDB = "ACCESS" Then
                X.CommandText = "UPDATE XMEMO_누적 SET READ1 = IIF(ISNULL(READ1), ?, READ1 + ?) WHERE AUTOKEY = " & autokey본문
            Else
                X.CommandText = "UPDATE XMEMO_누적 SET READ1 = CASE WHEN READ1 IS NULL THEN ? ELSE READ1 + ? END WHERE AUTOKEY = " & autokey본문
            End If
            ' OleDb binds ? markers by position, so the token is supplied twice, once per marker;
            ' with id kim a null READ1 becomes "|kim ", and each later call appends another "|kim
            ' ".
            X.Parameters.AddWithValue("@id1", 아이디)
            X.Parameters.AddWithValue("@id2", 아이디)
            X.ExecuteNonQuery()
        Catch EX As Exception
            util.F에러리포트("On 메모_읽음기록: " & EX.Message, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help window on the address that UtilWebService.url_Help returns for the given help
    ''' number.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt도움말.Click
        Dim qna As New QNAhelp
        qna.url = UtilWebService.url_Help(2474)
        qna.Show()
    End Sub
End Class
