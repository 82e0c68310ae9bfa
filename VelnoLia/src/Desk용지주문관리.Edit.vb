Imports VelnoLia.util
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb

Partial Public Class Desk용지주문관리

    Inherits System.Windows.Forms.Form

    Dim hzf As String
    Dim hzh As String
    Dim hzk As String
    Dim hzu As Integer

    ''' <summary>
    ''' Takes the order number from the given fpS row and loads that order from the shop database.
    ''' It builds a one-text memo of the order's details and adds the lines from yReMake, which uses
    ''' the same open connection. The memo is written to xa_jupsu.memoA. Any exception is caught and
    ''' dropped, so a failure leaves the memo unchanged.
    ''' </summary>
    Sub MemoAUpdate(ByVal ARow As Integer)
        iam = fpS.Cells(ARow, m_목록열위치.pos("", True, True)).Text
        ' When the cell text is not numeric, the method stops before any connection is opened.
        If Not IsNumeric(iam) Then Exit Sub
        m_작업번호 = CInt(fpS.Cells(ARow, m_목록열위치.pos("", True, True)).Text)

        Dim adp As OleDbDataAdapter
        Dim Dt As DataTable
        Dim SCnn As New OleDbConnection(HostShopConnStr) '--> 쇼핑몰에서 찾아온다.
        Dim Sql As String = "select * from jupsu where chulgosu=?"
        Try
            SCnn.Open()
            adp = New OleDbDataAdapter(Sql, SCnn) '-->쿼리실행후에 개체에
            adp.SelectCommand.Parameters.AddWithValue("?", iam)
            Dt = New DataTable() '-->담는다.
            adp.Fill(Dt)
            ' Only the first returned row is used, even when several jupsu rows share the
            ' chulgosu.
            If Dt.Rows.Count > 0 Then
                With Dt.DefaultView(0)
                    Dim SizeS As String = NullToStr(.Item(""))

                    ' This array is indexed by chulbaltype, so 1 gives "단면" and 2 gives "양면". An
                    ' index outside 0 to 3 raises an exception, which the Catch absorbs, so no
                    ' memo is written.
                    Dim aiFInfo() As String = {"없음", "단면", "양면", ""}
                    ' This array is indexed by the numeric column read below. For example, 3 gives
                    ' "D" and 7 gives "H".
                    Dim aiPrint() As String = {"", "B", "C", "D", "E", "F", "G", "H"}

                    Dim cSON As String

                    ' When the size text is blank, "표준" is written in its place. The remake
                    ' summary from yReMake always comes last in the memo.
                    cSON = "입근:" & aiPrint(CInt(NullToNum(.Item("")))) & " 매:" & "" & .Item("maesu") & "z 수:" & vbCrLf _
                        & StrIF(SizeS = "", "표준", SizeS) & " " & "" _
                        & NullToStr(.Item("sajong")) & " " & "" _
                        & NullToStr(.Item("printstate")) & "/" & "" _
                        & NullToStr(.Item("cuttomsong")) & " " & "" _
                        & NullToStr(.Item("designdapjung")) & " " & "" _
                        & NullToStr(.Item("chulbalmaesu")) & "" & "입" & aiFInfo(CInt(NullToNum(.Item("chulbaltype")))) & " " & "" _
                        & .Item("chegol") & " " & "" _
                        & TRG(NullToNum(.Item("chebil")), xxPICGUM, "") & " " & "" _
                        & TRG(NullToNum(.Item("mtnamebil")), xxPICGUM, "") & " " & "" _
                        & TRG(NullToNum(.Item("ddnamebil")), xxPICGUM, "") & " " & "" & "" & "" _
                        & yReMake(SCnn, CStr(.Item("chegol")))

                    ' Single quotes in the memo are doubled so they cannot end the SQL string
                    ' literal. The update is sent through UtilWebService.NoneQryHome rather than
                    ' through SCnn.
                    Sql = "Update xa_jupsu set memoA='" & Replace(cSON, "'", "''") & "' Where chulgosu=" & CStr(m_작업번호)
                    Dim bOK As Boolean = UtilWebService.NoneQryHome(Sql, "")
                End With

            End If


        Catch ex As Exception
        Finally
            ' The connection is closed here even when the query or a conversion above throws.
            SCnn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Lists the remake records that are not "소멸" and whose beNo contains str anywhere, because the
    ''' LIKE has wildcards on both sides. Each record adds a header line. Then each line of its
    ''' woninput is split, and the second part is used as a beNo to look up a contact in xa_remakeD.
    ''' The caller's connection must already be open, because this function never opens or closes
    ''' it.
    ''' </summary>
    Function yReMake(ByVal SCnn As OleDbConnection, ByVal str As String) As String
        Dim hnSql As String = "Select * from Xa_reMake where ninkwon<>'소멸' and beNo like '%" & Replace(str, "'", "''") & "%'"
        Dim adp As New OleDbDataAdapter(hnSql, SCnn)
        Dim Dt As New DataTable
        adp.Fill(Dt)
        Dim ai읽기 As String = ""
        Dim hnINPT As String = ""
        For i As Integer = 0 To Dt.Rows.Count - 1
            With Dt.Rows(i)
                hnINPT = NullToStr(.Item("woninput"))
                Dim hpINPT() As String = drSPLIT(hnINPT, vbCrLf, 100, 1000)
                ' !inputday is shorthand for .Item("inputday") on the current row.
                ai읽기 &= !inputday & Space(3) & !hangmok & "" & .Item("") & vbCrLf

                For j As Integer = 0 To 100
                    Dim hpPART() As String = drSPLIT(hpINPT(j), "", 2, 1000)
                    ' The loop reads at most indexes 0 to 100 of hpINPT. It stops at the first
                    ' line whose second part is empty.
                    If hpPART(1).Length = 0 Then Exit For

                    hnSql = "Select * from xa_remakeD where beNo=?"
                    adp = New OleDbDataAdapter(hnSql, SCnn)
                    adp.SelectCommand.Parameters.AddWithValue("?", hpPART(1))
                    Dim Dt1 As New DataTable
                    adp.Fill(Dt1)
                    If Dt1.Rows.Count > 0 Then
                        With Dt1.Rows(0)
                            ' Only the first matching detail row is used. Its name, phone and
                            ' address are added without a line break.
                            ai읽기 &= "  " & .Item("name") & Space(3) & .Item("hptel") & Space(3) & .Item("address") & Space(3)
                        End With
                    End If
                Next

            End With
        Next
        Return ai읽기
    End Function

#Region "Default Button이 Submit아닌 특정버튼으로 동작되게하는 코드 시작"
    ''' <summary>
    ''' When the caption is "종료", this only closes the form. When the caption is "수정취소", set by
    ''' CompayBtt(False), the user is asked how to leave editing. A Yes on the hza path restores
    ''' browse mode and reloads through tuS. In the return path, Yes marks the order as '&lt;반품&gt;'
    ''' and then restores, No sets m_답변자동접수 only for the length of the qtau call, and Cancel just
    ''' restores the buttons.
    ''' </summary>
    Private Sub waitForDefaultBtn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text = "수정취소" Then
            ' The connection is opened before any dialog so that tuS and qtau get an open
            ' connection. Each path closes it.
            Dim cnn As New OleDbConnection(HostConnStr)
            cnn.Open()
            If hza Then
                Dim Result As DialogResult = CType(MsgBox("<자동조회>를 직전상태로 원상복구 하시겠습니까?", MsgBoxStyle.YesNo, "수정시 자동으로 사진이 주문에 링크되어 나타나게 됨"), DialogResult)

                If Result = DialogResult.Yes Then
                    CompayBtt(True)
                    tuS(cnn)
                    ck자동갱신.Checked = True
                End If
                cnn.Close()
                Exit Sub
            End If

            Select Case CType(MsgBox("<반품입력중>입니다." & vbCrLf & "계속하려면 일단 저장을 하십시오!!!", MsgBoxStyle.YesNoCancel, "이전상태로 돌아가시면 지금 입력한 내용은 사라지게 입니다."), DialogResult)

                Case DialogResult.Yes

                    ' m_작업번호 holds the order number from the most recent MemoAUpdate call.
                    Dim SQL As String = "Update jupsu set valid_start='<반품>' Where chulgosu=" & CStr(m_작업번호)
                    Dim Cmd As OleDbCommand = cnn.CreateCommand
                    Cmd.CommandText = SQL
                    Cmd.ExecuteNonQuery()

                    CompayBtt(True)
                    tuS(cnn)
                    ck자동갱신.Checked = True

                Case DialogResult.No
                    m_답변자동접수 = True
                    qtau(cnn)
                    m_답변자동접수 = False
                Case Else
                    CompayBtt(True)

            End Select
            cnn.Close()
        Else
            Close()
        End If
    End Sub
    ''' <summary>
    ''' True switches to browse mode and False switches to edit mode. The add and edit buttons and
    ''' the delete menu show only in browse mode, and the save button shows only in edit mode. bcy
    ''' gets the opposite value, and fp is disabled while editing. The bt종료 caption set here decides
    ''' which branch waitForDefaultBtn takes.
    ''' </summary>
    Private Sub CompayBtt(ByVal bYes As Boolean)
        bt추가답하기.Visible = bYes
        bt수정답하기.Visible = bYes
        ctm삭제.Visible = bYes

        bcy(Not bYes)

        bt저장보내기.Visible = Not bYes
        If bYes Then
            bt종료.Text = "종료"
        Else
            bt종료.Text = "수정취소"
        End If
        fp.Enabled = bYes
    End Sub

    ''' <summary>
    ''' Joins height and width (length 4), top and left (length 5), then every column width (length
    ''' 3) into one string through drSTR. Reading the string back depends on this order. The string
    ''' is saved under hzh only when it differs from hzf, but the menu states are saved under hzk
    ''' every time.
    ''' </summary>
    Private Sub cnWidthS()
        Dim BESD As String = ""
        BESD += drSTR(Me.Height, 4)
        BESD += drSTR(Me.Width, 4)
        BESD += drSTR(Me.Top, 5)
        BESD += drSTR(Me.Left, 5)

        Dim i As Integer
        For i = 0 To fpS.Columns.Count - 1
            BESD += drSTR(fpS.Columns(i).Width, 3)
        Next


        If hzf <> BESD Then cfg(hzh, BESD)

        BESD = ""
        BESD += StrIF(ctm제외보기.Checked, "", "")
        BESD += StrIF(ctm맞춤제작보기.Checked, "", "")

        cfg(hzk, BESD)

    End Sub
#End Region


#Region "위치이동 관련코드"

    Private Sub fp_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOff
        ' Leaving edit mode in fp turns on the wait cursor.
        waitCursor(True)
    End Sub

    ''' <summary>
    ''' For columns 1 and 2, the editor is colored GreenYellow and the caret goes to the first input
    ''' position. The cast expects those cells to use a GeneralEditor. Setting hzu back to 0 means
    ''' this styling applies only once for each cell entry.
    ''' </summary>
    Private Sub fpAI_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fpAI.EditModeOn
        Select Case hzu
            Case 1, 2
                Dim hi As FarPoint.Win.Spread.CellType.GeneralEditor
                hi = fpAI.EditingControl
                hi.BackColor = Color.GreenYellow
                hi.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.FirstInputPosition
        End Select
        hzu = 0
    End Sub

    Private Sub fpAI_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fpAI.EnterCell
        ' The column is stored in hzu before edit mode is forced on, so fpAI_EditModeOn can read
        ' it.
        hzu = e.Column
        fpAI.EditMode = True
    End Sub

#End Region

End Class
