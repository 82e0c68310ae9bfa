Imports System.Data.OleDb

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while an existing message is being edited. bt종료_Click uses it to choose between the
    ''' edit-cancel confirmation and the delete/save/keep prompt.
    ''' </summary>
    Private gbe수정 As Boolean '수정중 표시

    ''' <summary>
    ''' Layout string compared against the one fs설정저장 rebuilds. cfg writes to gn경로1 only when the
    ''' two differ, and gs완료답변제외 with gn경로2 work the same way for the menu setting.
    ''' </summary>
    Private gnb폼크기 As String
    Private gn경로1 As String
    Private gs완료답변제외 As String
    Private gn경로2 As String
    ''' <summary>
    ''' True only while bt종료_Click's "No" branch is running bt저장_Click, and reset to False right
    ''' after that call returns.
    ''' </summary>
    Private gb종료저장 As Boolean

    Private fp유 As fp유틸
    ''' <summary>
    ''' Read from the grid's 사번 column and used as the Dr_메신저 id for both the 등급 update and the
    ''' draft delete.
    ''' </summary>
    Private gy사번 As Integer
    Private gs받는놈 As String
    Private gs업체명 As String
    Private gn행번호 As String
    Private QM As COrderMsn

    ''' <summary>
    ''' Reads the company name and id from grid row a0행 and looks the company up in DR_USER. It then
    ''' builds a slash-separated setup summary, with a consumables list after it, and writes that
    ''' into Dr_메신저.등급 for that id. The two grid reads sit before the Try, so a non-numeric 사번 text
    ''' raises from CInt to the caller.
    ''' </summary>
    Private Sub fs등급갱신(ByVal a0행 As Integer)

        gs업체명 = fpS.Cells(a0행, fp유.pos("업체명", True, True)).Text
        gy사번 = CInt(fpS.Cells(a0행, fp유.pos("사번", True, True)).Text)

        Dim ADPT As OleDbDataAdapter
        Dim DT As DataTable
        Dim CON As New OleDbConnection(HostShopConnStr)
        Dim SQL As String = " select * FROM DR_USER where 업체명=?"

        Try
            Dim ls메신저계정 As String()
            Dim ls모드2 As String()
            Dim ls등급 As String
            Dim lb업체명 As String
            Dim BOOL As Boolean

            CON.Open()
            ADPT = New OleDbDataAdapter(SQL, CON)
            ' A Nothing company name is sent as an empty string.
            ADPT.SelectCommand.Parameters.AddWithValue("?", If(gs업체명, ""))
            DT = New DataTable
            ADPT.Fill(DT)

            ' If no row matches, nothing is written. If several match, DefaultView(0) supplies the
            ' values.
            If DT.Rows.Count > 0 Then

                Dim DRV As DataRowView

                DRV = DT.DefaultView(0)


                ' 메신저ID fills the 담당 part of the summary. An empty value falls back to the literal
                ' "영업사원".
                lb업체명 = NullToStr(DRV("메신저ID"))


                ' Indexed by the numeric 메신저계정 column, so 2 gives "제조". Any value outside 0 to 3
                ' throws, and the Catch then ends the method without an update.
                ls메신저계정 = New String(3) {"완료", "지점", "제조", "회계"}

                ' Indexed by 서비스양식, where 3 gives "KTPC" and both 0 and 1 give the same text. An
                ' index above 7 throws, just as in the array above.
                ls모드2 = New String(7) {"롱텀+서비스입력창", "롱텀+서비스입력창", "롱텀+서비스재민", "KTPC", "GMS", "CRM", "자리 만석", "에이스전산"}

                ' The summary is label:value pairs joined by "/", followed by a line break,
                ' "소모품:", another break and the consumables text. 영업사원 and 설치일 are concatenated
                ' without NullToStr.
                ls등급 = "" & ls모드2(NullToNum(DRV("서비스양식"))) & "/" & "영업:" & _
                DRV("영업사원") & "/" & "담당:" & StrIF(lb업체명 = "", "영업사원", lb업체명) & "/" & "제품:" & _
                NullToStr(DRV("제품")) & "/" & "OS:" & _
                NullToStr(DRV("서버OS")) & "/" & "전송:" & _
                NullToStr(DRV("전송프로그램")) & "/" & "프로토콜:" & _
                NullToStr(DRV("프로토콜")) & "/" & "통신:" & _
                NullToStr(DRV("통신속도")) & "/" & "계정:" & _
                ls메신저계정(NullToNum(DRV("메신저계정"))) & "/" & "설치일:" & _
                DRV("설치일") & "/" & "방전기:" & _
                TRG(NullToNum(DRV("방전기")), xxPICGUM, 1) & "/" & "공유기:" & _
                TRG(NullToNum(DRV("공유기")), xxPICGUM, 1) & "/" & "키보드마우스:" & _
                TRG(NullToNum(DRV("키보드마우스")), xxPICGUM, 1) & "/" & vbCrLf & "소모품:" & vbCrLf & _
                fs소모품내역(CON, CStr(DRV("소모품")))

                ' Single quotes are doubled so that the summary can sit inside the SQL string
                ' literal.
                SQL = "update Dr_메신저 set 등급='" & Replace(ls등급, "'", "''") & "' where id=" & gy사번

                ' The update goes through UtilWebService.NoneQryHome rather than CON, and its
                ' result is not checked.
                BOOL = UtilWebService.NoneQryHome(SQL, "")

                DRV = Nothing

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "등급 갱신")
        Finally
            ' Runs on every path, including when no row matched or an exception was reported.
            CON.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the DR_PICTURE_MASTER rows whose 사번 equals the given value and whose 부서번호 is 8. For
    ''' each row it adds a header line, then reads the 소모품내역 text as lines of comma fields and
    ''' resolves the second field of each line in Dr_재고파일. It returns "" when no master row matches.
    ''' </summary>
    Private Function fs소모품내역(ByVal a1연결 As OleDbConnection, ByVal a1사번 As String) As String

        Dim SQL As String = "select *,space(100) as ss from DR_PICTURE_MASTER where 사번=? and 부서번호=8"

        Dim ADPT As New OleDbDataAdapter(SQL, a1연결)
        ADPT.SelectCommand.Parameters.AddWithValue("?", a1사번)
        Dim DT As New DataTable
        ADPT.Fill(DT)

        fs소모품내역 = ""

        Dim s1 As String = ""

        Dim I1 As Integer
        Dim n2 As Integer
        Dim sSS() As String
        Dim sBB() As String

        For I1 = 0 To DT.Rows.Count - 1
            With DT.Rows(I1)

                s1 = NullToStr(.Item("소모품내역"))
                ' 소모품내역 holds one part per CRLF-separated line.
                sSS = drSPLIT(s1, vbCrLf, 100, 1000)

                ' Header per master row: product name, "사번" plus the number, "---" and the
                ' department name.
                fs소모품내역 &= .Item("제품명") & "사번" & .Item("사번") & "---" & .Item("부서명") & vbCrLf

                For n2 = 0 To 100
                    sBB = drSPLIT(sSS(n2), ",", 2, 1000)

                    ' For a line such as "3,AB12", sBB(1) is "AB12". The first line whose second
                    ' field is empty ends the list for that row, even if later lines follow.
                    If sBB(1).Length = 0 Then Exit For

                    SQL = " select * from Dr_재고파일 where 부품코드=?"
                    ADPT = New OleDbDataAdapter(SQL, a1연결)
                    ADPT.SelectCommand.Parameters.AddWithValue("?", sBB(1))
                    Dim DT1 As New DataTable
                    ADPT.Fill(DT1)

                    ' Codes with no stock record are skipped silently. When a code has several
                    ' records, only the first is shown, as an indented code/name/maker line.
                    If DT1.Rows.Count > 0 Then

                        With DT1.Rows(0)

                            fs소모품내역 &= "     " & .Item("부품코드") & "     " & .Item("부품명") & "     " & .Item("제조사") & vbCrLf

                        End With

                    End If

                Next

            End With
        Next

    End Function

    ''' <summary>
    ''' The button's text decides the action: "창닫기" closes the form, while "취소" cancels the current
    ''' edit or add. Both cancel paths return to browse mode through fs화면모드(True).
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click

        If bt종료.Text = "취소" Then

            If gbe수정 Then
                If MsgBox("수정을 취소하시겠습니까?", MsgBoxStyle.YesNo, "수정 취소") <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
                ' After a confirmed edit cancel, the grid is reloaded and auto refresh is switched
                ' back on.
                fs화면모드(True)
                새로고침()
                ck자동갱신.Checked = True
                Exit Sub
            End If

            Select Case MsgBox("작성중인 글을 삭제하시겠습니까?" & vbCrLf & "(예: 삭제, 아니오: 저장, 취소: 그대로 두기)", MsgBoxStyle.YesNoCancel, "추가 취소")
                Case MsgBoxResult.Yes
                    Dim BOOL As Boolean
                    ' "Yes" removes the draft row whose id is gy사번.
                    Dim SQL As String = "delete from Dr_메신저 where id=" & gy사번
                    BOOL = UtilWebService.NoneQryHome(SQL, "")
                    fs화면모드(True)
                    새로고침()
                    ck자동갱신.Checked = True
                    ' Only the auxiliary window reports the change through is보조메신저_저장OK.
                    If is보조창모드 = False Then Exit Sub
                    is보조메신저_저장OK = True
                    Exit Sub

                Case MsgBoxResult.No
                    gb종료저장 = True
                    bt저장_Click(sender, e)
                    gb종료저장 = False
                    Exit Sub

                Case Else
                    ' "Cancel" restores browse mode only, leaving the draft in place and the list
                    ' unreloaded.
                    fs화면모드(True)
                    Exit Sub
            End Select

        End If

        ' Reached only when the button text is not "취소".
        Me.Close()

    End Sub

    ''' <summary>
    ''' True gives browse mode: add, edit, notice and delete are shown, save is hidden, the grid is
    ''' enabled and the button reads "창닫기". False reverses all of these and sets "취소", which is the
    ''' text bt종료_Click checks for.
    ''' </summary>
    Private Sub fs화면모드(ByVal a1일반 As Boolean)

        bt추가.Visible = a1일반
        bt수정.Visible = a1일반
        bt공지쓰기.Visible = a1일반
        ctm삭제.Visible = a1일반
        fs수정적용Btn토글(Not a1일반)
        bt저장.Visible = Not a1일반
        If a1일반 Then
            bt종료.Text = "창닫기"
        Else
            bt종료.Text = "취소"
        End If

        fp.Enabled = a1일반

    End Sub

    ''' <summary>
    ''' Packs height and width (width 4), top and left (width 5), then each grid column width (width
    ''' 3) into one string, and saves the menu check state as a second string. Each string goes to
    ''' cfg only if it differs from its stored counterpart.
    ''' </summary>
    Private Sub fs설정저장()

        Dim n0행 As Integer
        Dim s1 As String = "" '화면크기
        Dim s2 As String = ""

        s1 += drSTR(Me.Height, 4)
        s1 += drSTR(Me.Width, 4)

        s1 += drSTR(Me.Top, 5)
        s1 += drSTR(Me.Left, 5)

        For n0행 = 0 To fpS.Columns.Count - 1
            s1 += drSTR(fpS.Columns(n0행).Width, 3)
        Next

        '그리드
        If gnb폼크기 <> s1 Then
            cfg(gn경로1, s1)
        End If


        s2 = ""
        ' "1" when the exclude-completed-answers menu is checked, otherwise "0".
        s2 += StrIF(ctm완료답변제외.Checked = True, "1", "0")

        If gs완료답변제외 <> s2 Then

            cfg(gn경로2, s2)
        End If

    End Sub

    Private Sub fp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked


    End Sub

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell

    End Sub

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape in the grid closes the form, and Handled keeps the key from being
                ' processed further.
                e.Handled = True
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Resets the shared message bank, replaces QM and clears the row and recipient state. It hides
    ''' the flag labels by making their text transparent, restores the default button colors and
    ''' empties the input fields. 답변 and 휴대폰 are set to "-" instead of "".
    ''' </summary>
    Private Sub F입력창초기화()

        OCommMsgBank.set초기화("초기화")

        QM = New COrderMsn

        gn행번호 = ""
        gs받는놈 = ""

        lb지점.ForeColor = Color.Transparent
        lb제조.ForeColor = Color.Transparent
        lb회계.ForeColor = Color.Transparent
        lb영업.ForeColor = Color.Transparent
        lb간이.ForeColor = Color.Transparent
        lbVIP.ForeColor = Color.Transparent

        bt휴대폰.ForeColor = SystemColors.ControlText
        bt메일.ForeColor = SystemColors.ControlText
        imgDN.ForeColor = SystemColors.ControlText
        lb사용제품.ForeColor = SystemColors.ControlText
        bt등급.ForeColor = SystemColors.ControlText

        lbVIP.Text = ""
        tb질문.Text = ""
        tb답변자.Text = ""
        tb질문업체.Text = ""
        tb질문업체정보.Text = ""
        tb맥.Text = ""
        tb사업번호.Text = ""
        tb답변.Text = "-"
        tb휴대폰.Text = "-"

        ' Only the main window gets the search hint, so the auxiliary window keeps its current
        ' search text.
        If is보조창모드 = False Then
            tb검색.Text = "검색(업체,키워드:,로 구분, 행클릭 또는 ctm+enter)"
        End If

        lb첨부파일.Text = ""

        lb사용제품.Text = ""
        gb입력.Text = ""
        bt등급.Text = ""


    End Sub

End Class
