Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.VisualBasic
Imports SHDocVw

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

#Region  "편집관련"
    Private is추가모드 As Boolean  '추가모드중
    Private is수정모드 As Boolean  '수정모드중
    Private inv As Boolean  'vip 체크

    Private 시리얼번호 As Integer    '시리얼
    Private 태그값 As Integer    'tag
    Private 질문입력시간 As String    '질문입력시간
    Private 답변입력시간 As String    '답변입력시간
    Private 질문qid As String    '질문 qid
    Private 질문jid As String    '질문 jid
    Private 질문업체 As String    '질문업체
    Private 질문자 As String    '질문자
    Private 답변am As String    '답변 am
    Private 답변at As String    '답변 at
    Private 답변자 As String    '답변자
    Private 답변업체 As String    '답변업체
    Private 답변업체정보 As String    '답변업체정보
    Private 요청정보 As String    '요청정보
    Private 결과정보 As String    '결과정보
    Private 납품일시 As String    '납품일시
    Private 고객휴대전화 As String    '고객휴대전화
    Private 고객이메일정보 As String    '고객이메일정보

    Private 답변처리DB As String    '답변처리DB

    Private fpS유틸 As fp유틸
#End Region
#Region  "메일관련"
#End Region

    Private Sub F선택행읽기()

#Region " 실 행 "
        '-----------------------------------------

        '신규모드 취소
        Call F화면초기화()

        gb입력.Enabled = True


        '-----------------------------------------

        '포커스 유지
        Dim IntSelection As Integer = fpS.ActiveRowIndex
        ' Exits while the grid is empty, before any cell is read and before the wait cursor is
        ' set, so the arrow cursor stays in place.
        If fpS.RowCount = 0 Then Exit Sub

        Cursor = Cursors.WaitCursor

        '답변DB에 저장할 값
        현재주문순번 = CInt(fpS.Cells(IntSelection, fpS유틸.pos("qidx", True, True)).Value)
        질문자 = fpS.Cells(IntSelection, fpS유틸.pos("qm", True, True)).Text


        '답변DB에서 읽기
        Dim conn As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        conn.Open()

        Dim comm As System.Data.OleDb.OleDbCommand = conn.CreateCommand()
        ' 답변처리DB supplies the table name for every query on this screen, and 현재주문순번 is joined into the
        ' text as the key.
        Dim iCmd As String = "select * from " + 답변처리DB + " where qidx=" + CStr(현재주문순번)
        Dim dAdapter As New System.Data.OleDb.OleDbDataAdapter(iCmd, conn)
        Dim dTable As New System.Data.DataTable
        Try
            dAdapter.Fill(dTable)
        Catch exc As Exception
            conn.Close()

            ' The cursor is reset before the error report so the screen is not left showing the
            ' wait cursor after a failed read.
            Cursor = Cursors.Arrow
            util.F에러리포트("조회 대상 SQL: " + iCmd + vbCrLf + exc.Message, , False)
            Exit Sub

        End Try
#End Region

#Region " 결 과 화 면 표 시 "

        '답변DB에서 읽기
        If dTable.Rows.Count > 0 Then
            ' Only the first returned row is used, since qidx selects a single record.
            With dTable.Rows(0)
                질문qid = .Item("qid")
                ' Nullable columns go through util.NullToStr or util.NullToNum. Columns read
                ' directly here assume a non-null value.
                질문jid = util.NullToStr(.Item("jid"))
                질문업체 = .Item("qm")
                답변at = .Item("at")
                질문자 = .Item("qm")
                답변업체정보 = util.NullToStr(.Item("ai"))  '답변업체정보

                'To,From,횟수,고객이메일들(엮어서)
                ipd = util.NullToStr(.Item("ms"))
                ' 현재주문.Decoding fills 현재주문 from the combined ms text. F충전결과답변 later reads 현재주문.충전수 from
                ' this decoded state, so the reply template depends on this call running first.
                현재주문.Decoding(ipd)

                요청정보 = util.NullToStr(.Item("mq"))
                ' A null cflw2 or cflw3 becomes a number through util.NullToNum before
                ' Convert.ToInt32 turns it into an Integer.
                시리얼번호 = Convert.ToInt32(util.NullToNum(.Item("cflw2")))
                태그값 = Convert.ToInt32(util.NullToNum(.Item("cflw3")))

                납품일시 = util.NullToStr(.Item("as"))

                ' The phone number is passed through util.F전화번호체크 before it is shown and stored in
                ' 고객휴대전화.
                고객휴대전화 = util.F전화번호체크(util.NullToStr(.Item("cfll")))
                tb휴대폰.Text = 고객휴대전화
                고객이메일정보 = util.NullToStr(.Item("pm"))
                tb메일.Text = 고객이메일정보
                ' All three buttons are reset to the default colour before the checks below.
                ' Without this, red highlighting from a previously selected row would carry over.
                bt휴대폰.ForeColor = SystemColors.ControlText
                bt메일.ForeColor = SystemColors.ControlText
                imgDN.ForeColor = SystemColors.ControlText

                질문입력시간 = .Item("qt")
                답변입력시간 = .Item("at")
                답변자 = .Item("qm")
                iow = .Item("am")
                답변업체 = util.NullToStr(.Item("ai"))
                답변am = .Item("at")
                결과정보 = util.NullToStr(.Item("cflw4"))

                ' The button turns red only when the record has a non-empty phone number. The mail
                ' check below follows the same rule.
                If 고객휴대전화.Length > 0 Then
                    bt휴대폰.ForeColor = Color.Red
                End If

                If 고객이메일정보.Length > 0 Then
                    bt메일.ForeColor = Color.Red
                End If

                'iow에 dn이 있는 지
                If util.drAT("dn", iow, False) <> 0 Then imgDN.ForeColor = Color.Red


                tb질문.Text = .Item("qm")
                tb답변자.Text = .Item("qm")

                tb질문업체.Text = .Item("qm")
                tb질문업체정보.Text = .Item("qm") & "(" & .Item("qm")
                tb답변.Text = .Item("qm")

                ' Runs F행채우기 for the same row with False, after every field above has been filled.
                Call F행채우기(IntSelection, False)

            End With
        End If
#End Region



        '-----------------------------------------

        'JID 입력돼있으면 800혜택 되는지 알아본다

        '-----------------------------------------

        If 질문jid.Trim.Length = 12 Then
            ' The free-line lookup uses config.ConnStr, not the host connection, and binds jid as
            ' a parameter. It runs only when the trimmed jid is exactly 12 characters long.
            ' Otherwise the jid cell keeps its current colours.
            Dim conn800 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
            Dim iCmd800 As String = "select TFT_LINETYPE from T_KTIS_TB_FREE_TEL where TFT_TEL=?"
            Dim dAdapter800 As New System.Data.OleDb.OleDbDataAdapter(iCmd800, conn800)
            dAdapter800.SelectCommand.Parameters.AddWithValue("?", 질문jid)
            Dim dTable800 As New System.Data.DataTable
            dAdapter800.Fill(dTable800)

            If dTable800.Rows.Count > 0 Then
                ' If the first character of TFT_LINETYPE is "2", the cell turns orange. Any other
                ' line type found turns it red. When no row matches, the cell goes back to white
                ' on black.
                If util.drLEFT(dTable800.Rows(0).Item("TFT_LINETYPE"), 1) = "2" Then  '800형광
                    fpS.Cells(IntSelection, fpS유틸.pos("jid", True, True)).BackColor = Color.Orange
                Else
                    fpS.Cells(IntSelection, fpS유틸.pos("jid", True, True)).BackColor = Color.Red
                End If
                fpS.Cells(IntSelection, fpS유틸.pos("jid", True, True)).ForeColor = Color.White
            Else
                fpS.Cells(IntSelection, fpS유틸.pos("jid", True, True)).BackColor = Color.White
                fpS.Cells(IntSelection, fpS유틸.pos("jid", True, True)).ForeColor = Color.Black
            End If

        End If
        '-----------------------------------------

        If fpS.RowCount = 0 Then Exit Sub

        ' The host connection opened above is closed here, after both lookups.
        conn.Close()

        ' F입금충전요약 receives the grid's current active cell, not the saved IntSelection.
        Call F입금충전요약(fpS.ActiveRowIndex, fpS.ActiveColumnIndex)

        Cursor = Cursors.Arrow

    End Sub
    Private Sub bt추가답하기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt추가답하기.Click

#Region " 실 행 "
        tb질문.Text = ""

        ' 요청정보 is set to a fixed marker instead of request data, so a new answer has no request
        ' information loaded from the database.
        요청정보 = "신규답변"
        Dim IntSelection As Integer = fpS.ActiveRowIndex
        ' Column 0 of the active row must be selected. Otherwise the user is warned and nothing
        ' changes.
        If fpS.IsSelected(IntSelection, 0) = False Then
            util.SIGN("추가할 행을 선택해 주세요.", 2, "", True, False, True)
            Exit Sub
        End If

        ' The date comes from util.DTOC4 and the time from the first five characters of the
        ' "HH:mm:ss" format. "HH" is the 24-hour clock, so a server time of 14:05:33 gives
        ' "14:05".
        질문입력시간 = util.DTOC4(config.x서버시계, False) + " " + util.drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5)
        답변입력시간 = util.DTOC4(config.x서버시계, False) + " " + util.drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5)
        질문qid = fpS.Cells(IntSelection, fpS유틸.pos("qid", True, True)).Text
        질문자 = fpS.Cells(IntSelection, fpS유틸.pos("qm", True, True)).Text

        ' A new answer starts with both counters at zero instead of the cflw2 and cflw3 values.
        시리얼번호 = 0
        태그값 = 0

        tb질문.Text = "Virtual Input"
        답변자 = "Virtual"
        iow = "VirualAM"
        답변업체 = config.xJIGWON명
        tb답변자.Text = 답변업체


        tb질문.ReadOnly = True

        tb답변자.ReadOnly = False
        tb답변.ReadOnly = False

        tb답변.Focus()

        ' bt추가답하기_Click enables add mode and disables edit mode before calling F답변버튼표시(False). bt수정답하기_Click clears both
        ' flags instead.
        is추가모드 = True
        is수정모드 = False

        Call F답변버튼표시(False)
#End Region
    End Sub
    Private Sub bt수정답하기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt수정답하기.Click

#Region " 실 행 "
        Dim IntSelection As Integer = fpS.ActiveRowIndex
        If fpS.IsSelected(IntSelection, 0) = False Then
            util.SIGN(bt수정답하기.Text + " 수정할 항목을 선택해 주세요.", 2, "", True, False, True)
            Exit Sub
        End If

        ' F선택행읽기 loads the row's record and fills the form first. The same qidx record is then read
        ' again below to check its state before claiming it.
        Call F선택행읽기()


        '-------------------------------------------

        '답변DB에 저장할 값
        현재주문순번 = CInt(fpS.Cells(IntSelection, fpS유틸.pos("qidx", True, True)).Value)


        '답변DB에서 읽기
        Dim iCmd As String = "select * from " + 답변처리DB + " where qidx=" + CStr(현재주문순번)

        Dim conn As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        conn.Open()

        Dim dAdapter As New System.Data.OleDb.OleDbDataAdapter(iCmd, conn)
        Dim dTable As New System.Data.DataTable

        Try
            dAdapter.Fill(dTable)
        Catch exc As System.Data.OleDb.OleDbException
            conn.Close()
            util.F에러리포트("조회 대상 SQL: " + iCmd + vbCrLf + exc.Message, , False)
            Exit Sub
        Catch exc As Exception
            conn.Close()
            util.F에러리포트("조회 대상 SQL: " + iCmd + vbCrLf + exc.Message, , False)
            Exit Sub
        End Try

        If dTable.Rows.Count > 0 Then

            답변업체 = config.xJIGWON명

            With dTable.Rows(0)

                ' Confirmation depends on the at value: "미답변" always asks. "답변자" asks only when
                ' another staff member is named in am. "답변완료" asks with a warning title. Any other
                ' value continues without a prompt.
                If .Item("at") = "미답변" Then
                    If MsgBox("답변을 수정하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then conn.Close() : Exit Sub

                ElseIf .Item("at") = "답변자" Then
                    If 답변업체 <> .Item("am") Then
                        If MsgBox(.Item("qm") + "씨에서 진행 중입니다. 수정하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            conn.Close()
                            Exit Sub
                        End If
                    End If

                ElseIf .Item("at") = "답변완료" Then
                    If MsgBox("답변완료/리뷰 한건입니다. 수정하시겠습니까?", MsgBoxStyle.YesNo, "반복해서 수정하지 마세요.") = MsgBoxResult.No Then
                        conn.Close()
                        Exit Sub
                    End If

                End If
                tb답변자.Text = 답변업체

                Dim eComm As System.Data.OleDb.OleDbCommand = conn.CreateCommand()
                ' The claim writes the in-progress marker into at. The grid row is then marked
                ' "답변자" in blue, so others see the request is being handled.
                eComm.CommandText = "update " + 답변처리DB + " set at=? where qidx=" + CStr(현재주문순번)
                eComm.Parameters.AddWithValue("?", "답변자")
                eComm.ExecuteNonQuery()

                fpS.Cells(IntSelection, fpS유틸.pos("condition", True, True)).Text = "답변자"
                fpS.Cells(IntSelection, fpS유틸.pos("condition", True, True)).BackColor = Color.Blue
                fpS.Cells(IntSelection, fpS유틸.pos("condition", True, True)).ForeColor = Color.White
                fpS.Cells(IntSelection, fpS유틸.pos("at", True, True)).Text = 답변업체

            End With

        End If

        conn.Close()

        '-------------------------------------------

        tb질문.ReadOnly = True
        ' The question stays read-only while the answerer and answer fields become editable.
        tb답변자.ReadOnly = False
        tb답변.ReadOnly = False
        is추가모드 = False
        is수정모드 = False

        Call F답변버튼표시(False)

        tb답변.Focus()


        '----------------------------------------------
        Call F충전결과답변(False)


#End Region
    End Sub

    Private Sub F충전결과답변(ByVal a As Boolean)

#Region " 실 행 "
        '발주갯수: 발주갯수 있으면 알려주자

        If fpAIS.RowCount = 0 Or tb답변.ReadOnly = True Then Exit Sub
        ' The whole answer text is replaced. With 충전수 = 3 it becomes " [3건입력했습니다]". With 0 it
        ' becomes the failure note.
        If 현재주문.충전수 > 0 Then
            tb답변.Text = " [" + CStr(현재주문.충전수) + "건입력했습니다]"
        Else
            tb답변.Text = "[입력실패] "
        End If

        '입력창에 내용 전송(폼)
        If a Then bt저장보내기_Click(New System.Object, New System.EventArgs)
#End Region
    End Sub

    Private Sub bt저장보내기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt저장보내기.Click

#Region " 실 행 "
        ' Blank and whitespace-only entries are both rejected, and focus moves to the field that
        ' is missing.
        If tb답변자.Text.Trim = "" Then
            MsgBox("답변자를 입력하십시오.")
            tb답변자.Focus()
            Exit Sub
        End If

        If tb답변.Text.Trim = "" Then
            MsgBox("답변을 입력하십시오.")
            tb답변.Focus()
            Exit Sub
        End If

        답변업체 = tb답변자.Text
        답변am = tb답변.Text

        ' inv affects only one send. It is cleared as soon as "vip긴급" is chosen, so the next send
        ' is "일반답변" unless inv is set again.
        If inv Then
            답변at = "vip긴급"
            inv = False
        Else
            답변at = "일반답변"
        End If

        ' F답변저장전송 runs only after both fields are validated and 답변업체, 답변am and 답변at have been updated
        ' from the form.
        Call F답변저장전송()
#End Region
    End Sub

End Class
