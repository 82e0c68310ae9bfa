Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' bRaiseEvent gates cb사용기한_SelectedIndexChanged: while it is False, changing the term combo
    ''' leaves dt1 alone.
    ''' </summary>
    Dim bRaiseEvent As Boolean
    ''' <summary>
    ''' U finds column indexes in FpS by header text through pos, and U1 does the same for FpS세부;
    ''' every cell read below depends on those headers being present.
    ''' </summary>
    Dim U As fp유틸
    Dim U1 As fp유틸
    ''' <summary>
    ''' arr제품키 is indexed by cb제품명.SelectedIndex, so it needs one entry per combo item, in the same
    ''' order.
    ''' </summary>
    Dim arr제품키 As String()

    ''' <summary>
    ''' Cancels the approval for the active FpS row: it validates the row, asks for confirmation,
    ''' rewrites the first matching kt유저등록 row on the host database, writes a work-log entry, then
    ''' reloads the grid.
    ''' </summary>
    Private Sub bt승인취소_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt승인취소.Click
        Dim cd2 As OleDbDataAdapter
        Dim cb2 As OleDbCommandBuilder
        Dim dt2 As DataTable

        Dim row As Integer
        Dim mode, t유저, t상호, t사용자키, t제품키, t시작일, t종료일, t개별승인 As String
        Dim 사용자수 As Integer
        Dim 제품키 As String

        row = FpS.ActiveRowIndex
        ' An empty grid exits here, before any cell is read.
        If FpS.RowCount = 0 Then Exit Sub

        사용자수 = CInt(FpS.Cells(row, U.pos("사용자수", True, True)).Text)
        t상호 = FpS.Cells(row, U.pos("상호", True, True)).Text
        t사용자키 = FpS.Cells(row, U.pos("사용자키", True, True)).Text
        t시작일 = FpS.Cells(row, U.pos("시작일", True, True)).Text
        t유저 = FpS.Cells(row, U.pos("등록담당자", True, True)).Text
        t제품키 = FpS.Cells(row, U.pos("제품키", True, True)).Text
        t개별승인 = FpS.Cells(row, U.pos("개별승인", True, True)).Text
        t종료일 = FpS.Cells(row, U.pos("종료일", True, True)).Text
        제품키 = util.drVAL(FpS.Cells(row, U.pos("grid번호", True, True)).Text, True)
        ' A blank 사용가능 value means the request is not in approval, and the check below stops
        ' there.
        mode = FpS.Cells(row, U.pos("사용가능", True, True)).Text

        ' Once the server date as formatted by util.DTOC4 exceeds config.KEYLIMIT, the action
        ' stops before any database work.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox("서비스 기간이 경과된 제품입니다." & vbCrLf & vbCrLf & "관리자에게 문의바랍니다.")
            Exit Sub
        End If

        If mode.Trim.Length = 0 Then
            MsgBox("승인 진행중이 아닌 신청 건입니다.", MsgBoxStyle.Critical, t상호)
            Exit Sub
        End If

        ' Answering No exits before any connection is created.
        If MsgBox("승인을 취소 하시겠습니까? " & vbCrLf & vbCrLf & _
                  "종료일: " & t종료일 & vbCrLf & _
                  "제품키: " & 제품키 & vbCrLf & _
                  "제품: " & t제품키 & vbCrLf & _
                  "시작일:  " & t시작일 & vbCrLf & _
                  "등록자: " & t유저 & vbCrLf & _
                  "사용자키: " & t사용자키, _
                  MsgBoxStyle.YesNo, "상호명: " & t상호 & " / " & 사용자수 & " / " & t개별승인) = MsgBoxResult.No Then Exit Sub

        ' cn2 is never opened explicitly, because OleDbDataAdapter.Fill and Update open a closed
        ' connection and close it again themselves.
        Dim cn2 As New OleDbConnection(config.HostConnStr)

        ' The filter compares the 제품키 column with the row's grid번호 value held in 제품키, and only the
        ' first returned row is changed.
        Dim sql2 As String = "select * from kt유저등록 where 제품키= " & 제품키

        cd2 = New OleDbDataAdapter(sql2, cn2)
        ' The command builder derives the UPDATE from this SELECT, so Update fails unless the
        ' result includes a key column.
        cb2 = New OleDbCommandBuilder(cd2)
        dt2 = New DataTable
        cd2.Fill(dt2)

        ' With no match nothing is updated, but the work log is still written and the grid is
        ' still refreshed.
        If dt2.Rows.Count > 0 Then
            Dim dr As DataRow = dt2.Rows(0)

            ' Four columns get fixed values plus the current operator, and Update sends only this
            ' modified row.
            dr("접속시각") = "21000101000000"
            dr("최종사용자키") = "승인"
            dr("최종컴퓨터명") = config.xCPU
            dr("최종사용담당자") = config.xJIGWON명 & "->" & Format(config.x가상시계, "yyyy-MM-dd")

            cd2.Update(dt2)
            dr = Nothing
        End If


        ' 작업로그
        Dim sCN As OleDbConnection
        ' The work log goes to config.ConnStr, not the host, on a connection opened and closed by
        ' hand.
        sCN = New OleDbConnection(config.ConnStr)
        sCN.Open()

        ' The log text joins eight row values with "-" and files them under "사용승인".
        MainUt.F작업로그기록(sCN, t상호 & "-" & _
                                  사용자수 & "-" & _
                                  t제품키 & "-" & _
                                  t종료일 & "-" & _
                                  제품키 & "-" & _
                                  t시작일 & "-" & _
                                  t유저 & "-" & t사용자키, _
                                  "사용승인", _
                                  False, _
                                  "", _
                                  0, _
                                  "사용권관리")
        sCN.Close()

        fs조회(사용자수)

    End Sub

    Private Sub cb제품명_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb제품명.SelectedIndexChanged
        ' Items 0 and 1 fix the count at 1 and lock it, item 2 requires at least 2, and item 3
        ' allows editing from 1.
        Select Case cb제품명.SelectedIndex
            Case 0, 1
                up사용자수.Enabled = False
                ' Minimum is lowered before Value is set to 1, because assigning a Value below
                ' Minimum throws ArgumentOutOfRangeException.
                up사용자수.Minimum = 1
                up사용자수.Value = 1

            Case 2
                up사용자수.Enabled = True
                ' Value is set to 2 before Minimum is raised to 2, so the Value assignment is
                ' always in range.
                up사용자수.Value = 2
                up사용자수.Minimum = 2

            Case 3
                up사용자수.Enabled = True
                up사용자수.Minimum = 1
                up사용자수.Value = 1
        End Select
    End Sub

    Private Sub cb사용기한_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb사용기한.SelectedIndexChanged
        If bRaiseEvent = False Then Exit Sub

        ' The combo text must convert to a whole number of months; for example, "12" puts dt1
        ' twelve months after config.x서버시계, and non-numeric text makes CInt throw.
        dt1.Value = config.x서버시계.AddMonths(CInt(Me.cb사용기한.Text))
    End Sub

    ''' <summary>
    ''' A temporary approval sets the expiry to nine days ahead for fs신청(True), then moves dt1 back
    ''' to thirty years ahead for the next normal approval.
    ''' </summary>
    Private Sub bt임시승인_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt임시승인.Click
        dt1.Value = config.x서버시계.AddDays(9)
        fs신청(True)
        dt1.Value = config.x서버시계.AddYears(30)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        fs조회(0)
    End Sub

    ''' <summary>
    ''' Copies 상호, 사업자번호 and 사업자명 of the active row into config.xMAC복사 slots 0 to 2 and sets the
    ''' shared search text from MainUt.F순상호.
    ''' </summary>
    Private Sub ctm서비스등록으로검색_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm서비스등록으로검색.Click
        Cursor = Cursors.WaitCursor

        Dim index As Integer
        Dim row As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        index = FpS.Cells(row, U.pos("순번", True, True)).Value()
        config.xMAC복사(0) = FpS.Cells(row, U.pos("상호", True, True)).Text
        config.xMAC복사(1) = FpS.Cells(row, U.pos("사업자번호", True, True)).Text
        config.xMAC복사(2) = FpS.Cells(row, U.pos("사업자명", True, True)).Text

        config.x상담창_상호검색 = MainUt.F순상호(config.xMAC복사(0))

        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt새로고침.Click
        Dim index As Integer

        Dim row As Integer = FpS.ActiveRowIndex

        If FpS.RowCount = 0 Then
            fs조회(0)
            Exit Sub
        End If

        ' Under Option Strict Off the 순번 text converts implicitly to Integer, so non-numeric text
        ' throws here.
        index = FpS.Cells(row, U.pos("순번", True, True)).Text

        fs조회(index)
    End Sub

    ''' <summary>
    ''' All five radio buttons share this handler, and CheckedChanged fires for both the button
    ''' being cleared and the one being set, so one switch calls fs구분조회 twice.
    ''' </summary>
    Private Sub rd전체_CheckedChanged(sender As Object, e As EventArgs) Handles rd무접.CheckedChanged, rd신청.CheckedChanged, rd유효.CheckedChanged, rd전체.CheckedChanged, rd불용.CheckedChanged
        fs구분조회()
    End Sub

    Private Sub bt신청일괄삭제_Click(sender As Object, e As EventArgs) Handles bt신청일괄삭제.Click
        If MsgBox("ㅁ 신청건만 일괄 삭제 합니다." & vbCrLf & "  삭제하시겠습니까?", _
                  MsgBoxStyle.YesNo, "일괄삭제") = MsgBoxResult.No Then Exit Sub

        ' The statement runs on the remote side through UtilWebService.NoneQryHome, so now() and
        ' format() are evaluated there rather than on this machine.
        Dim sq As String = "delete from kt유저등록 where 회차 = 2 and 접속시각 <= format(now(),'yyyyMMdd') "
        Dim 일괄 As Boolean

        Try
            일괄 = UtilWebService.NoneQryHome(sq, "")
        Catch ex As Exception
            ' On failure the message is shown and the grid is not reloaded.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        If Not 일괄 Then
            MsgBox("삭제하지 못했습니다.", MsgBoxStyle.Critical, "일괄삭제")
            Exit Sub
        End If

        fs조회(0)


    End Sub



    ''' <summary>
    ''' Context-menu variant of the cancel for the FpS세부 row, which writes no work-log entry.
    ''' </summary>
    Private Sub ctm승인취소_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm승인취소.Click
        Dim cd2 As OleDbDataAdapter
        Dim cb2 As OleDbCommandBuilder
        Dim dt2 As DataTable

        Dim row As Integer = FpS세부.ActiveRowIndex

        Dim t상호, t사용자키, t수정, 제품키 As String
        Dim 사용자수 As Integer

        t상호 = FpS세부.Cells(row, U1.pos("상호", True, True)).Text
        t사용자키 = FpS세부.Cells(row, U1.pos("사용자키", True, True)).Text
        ' 제품키 and the first 사용자수 value are read, but 사용자수 is then overwritten with the row's
        ' grid번호.
        t수정 = FpS세부.Cells(row, U1.pos("등록담당자", True, True)).Text
        제품키 = arr제품키(cb제품명.SelectedIndex)
        사용자수 = up사용자수.Value

        사용자수 = CInt(FpS세부.Cells(row, U1.pos("grid번호", True, True)).Text)

        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox("서비스 기간이 경과된 제품입니다." & vbCrLf & vbCrLf & "관리자에게 문의바랍니다.")
            Exit Sub
        End If

        ' Here the row counts as being in approval only when 등록담당자 is non-blank.
        If t수정.Trim.Length = 0 Then
            MsgBox("승인 진행중이 아닌 신청 건입니다.", MsgBoxStyle.Critical, t상호)
            Exit Sub
        End If

        If MsgBox("승인을 취소 하시겠습니까? ", _
                  MsgBoxStyle.YesNo, "상호명: " & t상호) = MsgBoxResult.No Then Exit Sub

        Dim cn2 As OleDbConnection = New OleDbConnection(config.HostConnStr)
        ' Matches 사용자키 against the grid번호 value held in 사용자수.
        Dim sql2 As String = "select * from kt유저등록 where 사용자키= " & 사용자수

        cd2 = New OleDbDataAdapter(sql2, cn2)
        cb2 = New OleDbCommandBuilder(cd2)
        dt2 = New DataTable
        cd2.Fill(dt2)

        If dt2.Rows.Count > 0 Then
            Dim dr As DataRow = dt2.Rows(0)

            dr("접속시각") = "21000101000000"
            dr("최종사용자키") = "승인"
            dr("최종컴퓨터명") = config.xCPU
            dr("최종사용담당자") = config.xJIGWON명 & "->" & Format(config.x가상시계, "yyyy-MM-dd")

            cd2.Update(dt2)
            dr = Nothing
        End If

        fs조회(사용자수)

    End Sub



    ''' <summary>
    ''' A right click makes the clicked row active, so the context-menu handlers act on that row and
    ''' not on the previously selected one.
    ''' </summary>
    Private Sub Fp세부_CellClick(sender As Object, e As CellClickEventArgs) Handles Fp세부.CellClick
        Dim nrow As Integer = e.Row

        If e.Button = MouseButtons.Right Then
            FpS세부.SetActiveCell(nrow, 0)
            FpS세부.AddSelection(nrow, 0, 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Inserts one new approved kt유저등록 row built from the combo, the up-down and dt1, numbered one
    ''' past the current maximum 순번.
    ''' </summary>
    Private Sub bt승인_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt승인.Click
        Dim cd2 As OleDbDataAdapter
        Dim cb2 As OleDbCommandBuilder
        Dim dt2 As DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim row As Integer = FpS.ActiveRowIndex
        Dim t상호, t사용자키, t수정, 제품키, t만기일, t문의, t비고 As String
        Dim 사용자수, grid번호 As Integer

        t상호 = FpS.Cells(row, U.pos("상호", True, True)).Text
        t사용자키 = FpS.Cells(row, U.pos("사용자키", True, True)).Text
        t수정 = FpS.Cells(row, U.pos("수정", True, True)).Text
        t만기일 = ""
        t문의 = FpS.Cells(row, U.pos("문의및건의", True, True)).Text
        t비고 = FpS.Cells(row, U.pos("비고", True, True)).Text
        제품키 = arr제품키(cb제품명.SelectedIndex)
        사용자수 = up사용자수.Value
        grid번호 = CInt(FpS.Cells(row, U.pos("grid번호", True, True)).Text)

        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox("서비스 기간이 경과된 제품입니다." & vbCrLf & vbCrLf & "관리자에게 문의바랍니다.")
            Exit Sub
        End If

        ' The expiry is taken from dt1 after the KEYLIMIT check, so a temporary approval gets the
        ' nine-day value set by bt임시승인_Click.
        t만기일 = util.DTOC4(dt1.Value, False)

        If MsgBox("개별승인을 하시겠습니까? " & vbCrLf & vbCrLf & _
                  "제품명: " & cb제품명.Text & vbCrLf & _
                  "사용자수: " & 사용자수 & vbCrLf & _
                  "사용기한: " & t만기일, _
                  MsgBoxStyle.YesNo, "개별승인") = MsgBoxResult.No Then Exit Sub

        Dim cn2 As OleDbConnection = New OleDbConnection(config.HostConnStr)
        ' For example, a maximum 순번 of 41 gives the new row 순번 42.
        Dim sql2 As String = "select  top 1 max(순번) from kt유저등록"

        cd2 = New OleDbDataAdapter(sql2, cn2)
        dt2 = New DataTable
        cd2.Fill(dt2)

        i = CInt(util.NullToNum(dt2.Rows(0)(0)))

        ' "where 1 = 0" returns no rows but does return the schema, which NewRow and the command
        ' builder's INSERT need.
        sql2 = "select * from kt유저등록 where 1 = 0"

        cd2 = New OleDbDataAdapter(sql2, cn2)
        cb2 = New OleDbCommandBuilder(cd2)
        dt2 = New DataTable
        cd2.Fill(dt2)

        For j As Integer = 1 To 1 ' 항상 1건 입력한다.
            dr = dt2.NewRow
            dr("승인") = "예"
            dr("사용가능") = "승인"
            ' Several columns are assigned twice, and the later value wins: 종료일 ends as t만기일, 제품키
            ' as the combo's key, and 최종컴퓨터명 as config.xCPU.
            dr("제품키") = ""
            dr("시작일") = util.DTOC4(config.x가상시계, False)
            dr("종료일") = util.CTOD("20500101")
            dr("접속시각") = ""
            dr("최종사용자키") = "승인"
            dr("최종컴퓨터명") = ""
            dr("종료일") = t만기일
            dr("제품키") = 제품키
            dr("사용자수") = 사용자수
            dr("최종컴퓨터명") = config.xCPU
            dr("최종사용담당자") = config.xJIGWON명 & "->" & Format(config.x가상시계, "yyyy-MM-dd")
            ' The last two characters of config.xCPU are appended after the formatted date, so they
            ' are stored as they are.
            dr("최종접속일") = Format(Now, "yyyy-MM-dd") & util.drRIGHT(config.xCPU, 2)
            dr("순번") = i + j

            dt2.Rows.Add(dr)
        Next

        ' Update sends the INSERT for the added row, and fs조회(0) then reloads the list.
        cd2.Update(dt2)

        fs조회(0)
    End Sub


End Class
