Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class SMS_kt
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Its pos lookups give the column indexes that F최근거래처표시 writes into on Fp최근거래S.
    ''' </summary>
    Dim alyo As fp유틸

    '메시지 번호
    Dim alyp As Integer
    ''' <summary>
    ''' Set by F탭표시 from the 번호/최종 configuration value, and reset to 0 together with alyp when it
    ''' points past the rows of Fp메시지S or no saved message file exists.
    ''' </summary>
    Dim alyq As Integer
    ''' <summary>
    ''' Holds the customer number shown last, so that choosing the same customer again skips every
    ''' query.
    ''' </summary>
    Dim alze As Integer

    ''' <summary>
    ''' Does nothing for SID 0. Otherwise it reads the customer record into the label and info box,
    ''' gathers up to 100 recent transaction rows by scanning from the server clock's year back to
    ''' svSTARTYEAR, and fills Fp최근거래S.
    ''' </summary>
    Private Sub F최근거래처표시(ByVal SID As Integer)
        If SID <> 0 Then
            Dim cnt As Integer
            ' alze is updated before any query runs.
            If alze = SID Then Exit Sub
            alze = SID
            Dim q$, ss$
            Dim DRS As DataTable
            Dim j$, jx%
            ' The row cap applies to the total across all scanned years, not to each year.
            Dim MaxRegNum% = 100
            Dim fila As OleDbDataAdapter
            Dim th_conx As OleDbConnection
            th_conx = New OleDbConnection(ConnStr)
            th_conx.Open()
            ' The fields of 거래처 are read by position below, so this code depends on that table's
            ' column order.
            fila = New OleDbDataAdapter("SELECT * FROM 거래처 WHERE 번호=" & SID, th_conx)

            DRS = New DataTable
            Try
                fila.Fill(DRS)
            Catch
                th_conx.Close() : alze = 0 : Throw
            End Try

            Dim crow As DataRow
            Dim j2$, j3%
            If DRS.Rows.Count > 0 Then
                crow = DRS.Rows(0)
                lb선택거래처.Text = NullToStr(crow.Item(0))      : ss = NullToStr(crow.Item(1))
                tb거래처정보.Text = ("고객코드 ") & SID & vbTab & ("사업자번호 ") & ss & vbTab & ("거래처명 ") & NullToStr(crow.Item(2)) & ControlChars.CrLf & NullToStr(crow.Item(3))

                ' Each number is joined from two fields with a space. When both fields are blank
                ' the result is " ", which trims to empty, so no 전화 label is added.
                j2 = NullToStr(crow.Item(4)) + " " + NullToStr(crow.Item(5))
                If Not j2.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("전화 ") + j2

                j2 = NullToStr(crow.Item(6)) + " " + NullToStr(crow.Item(7))
                If Not j2.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("팩스 ") + j2

                j2 = NullToStr(crow.Item(8)) + " " + NullToStr(crow.Item(9))
                If Not j2.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("핸드폰 ") + j2

                j2 = NullToStr(crow.Item(10)) + " " + NullToStr(crow.Item(11))
                If Not j2.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("기타전화 ") + j2

                j = NullToStr(crow.Item(12))
                If Not j.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("담당자 ") + j

                j = NullToStr(crow.Item(13))
                If Not j.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("및 ") + j

                j = NullToStr(crow.Item(14))
                If Not j.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("e-Mail ") + j

                j = NullToStr(crow.Item(15))
                If Not j.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("외상거래 ") + j

                j = NullToStr(crow.Item(16))
                If Not j.Trim = "" Then tb거래처정보.Text = tb거래처정보.Text + ("사원 ") + j

                ' Trimming removes whitespace left at the ends, such as the trailing CrLf when
                ' item 3 is empty and nothing follows it.
                tb거래처정보.Text = tb거래처정보.Text.Trim

                crow = Nothing
            End If

            Dim DRS2 As New DataTable
            ' The view wraps DRS2 before it is filled; rows that Fill adds later show up in it,
            ' and the grid loop reads rows through this view.
            Dim drv As New DataView(DRS2)
            drv.RowStateFilter = DataViewRowState.CurrentRows

            ' Years go newest first, so the rows gathered are the most recent ones.
            For j3 = x서버시계.Year To svSTARTYEAR Step -1
                q = ("SELECT top") & " 100" & vbTab & util.cYY(j3) & "자료1"
                ' The TOP count shrinks by the rows already gathered. For example, if the first
                ' year returns 70 rows, the next query asks for top 30. Each year's source name
                ' comes from util.cYY(j3) followed by 자료1.
                q = ("select distinct top ") & MaxRegNum - DRS2.Rows.Count & vbTab & "s.순번,s.날짜,s.문서번호,s.출력구분,s.출고구분,s.수량,s.금액,s.금전기,s.적요,자료2" & vbTab & "AS b " & q
                q = q & " WHERE E.번호=" & SID & " AND E.물품아이디=B_물품1.번호 AND E.물품아이디=D.번호 AND E.수량<>0)"
                Try
                    fila = New OleDbDataAdapter(q, th_conx) : fila.Fill(DRS2)
                Catch ex As Exception
                    ' A failed query shows its message and leaves the method, so the grid keeps
                    ' its earlier rows.
                    th_conx.Close() : alze = 0 : Me.Cursor = Cursors.Arrow : MsgBox(ex.Message) : Return
                End Try
                ' Stops scanning older years once the cap is reached.
                If DRS2.Rows.Count >= MaxRegNum Then Exit For
            Next
            th_conx.Close()

            ' Setting the count to 0 first clears the old rows before the grid is sized to the
            ' view.
            Fp최근거래S.RowCount = 0
            Fp최근거래S.RowCount = drv.Count

            Dim crowv As DataRowView
            Dim r%, jsel%, jsubcustomer%, ptp%
            For r = 0 To drv.Count - 1
                crowv = drv.Item(r)
                jx = r
                ' Values are read by position. Item 0 fills the quantity column, item 2 decides
                ' the first case below, and items 6 and 5 decide the second.
                ptp = CInt(crowv.Item(0)) : jsubcustomer = CInt(crowv.Item(2)) : cnt = CInt(crowv.Item(6)) : jsel = CInt(crowv.Item(5)) : j = CStr(crowv.Item(11))
                Fp최근거래S.Cells(jx, alyo.pos("출고일", True, True)).Text = crowv.Item(1)
                Fp최근거래S.Cells(jx, alyo.pos(("번호"), True, True)).Text = crowv.Item(2)
                Fp최근거래S.Cells(jx, alyo.pos("출력", True, True)).Text = crowv.Item(3)
                Fp최근거래S.Cells(jx, alyo.pos("출고", True, True)).Text = crowv.Item(4)
                Fp최근거래S.Cells(jx, alyo.pos("수량", True, True)).Text = KSTR2(CDec(ptp), 0)
                ' A positive item 2 fills the selection, fax link and converted price columns.
                ' Otherwise, when items 6 and 5 are both positive, 연결 is filled through GuraeRead,
                ' using item 5 instead when item 6 equals the current customer.
                If jsubcustomer > 0 Then
                    Fp최근거래S.Cells(jx, alyo.pos(("선택"), True, True)).Text = NullToStr(crowv.Item(7))
                    Fp최근거래S.Cells(jx, alyo.pos("팩스연결", True, True)).Text = NullToStr(crowv.Item(8))
                    Fp최근거래S.Cells(jx, alyo.pos(("변환매입가"), True, True)).Text = TRA(CDec(crowv.Item(9)), xxPICEA, "0", -1, -1)
                    Fp최근거래S.Cells(jx, alyo.pos(("변환가격"), True, True)).Text = TRA(CDec(crowv.Item(10)), xxPICPR, "0", -1, -1)
                ElseIf cnt > 0 And jsel > 0 Then
                    If cnt <> SID Then
                        Fp최근거래S.Cells(jx, alyo.pos("연결", True, True)).Text = CStr(GuraeRead(("아동"), cnt, False, False))
                    Else
                        Fp최근거래S.Cells(jx, alyo.pos("연결", True, True)).Text = CStr(GuraeRead(("아동"), jsel, False, False))
                    End If
                End If
                ' The amount column passes items 6 and 7 through PANVAT and adds the 원 suffix; the
                ' added amount shows item 7 alone.
                Fp최근거래S.Cells(jx, alyo.pos(("금액(원)"), True, True)).Text = TRG(PANVAT(CDec(crowv.Item(6)), CDec(crowv.Item(7))), "", "원")
                Fp최근거래S.Cells(jx, alyo.pos(("첨가금액(원)"), True, True)).Text = TRG(CDec(crowv.Item(7)), "", "원")
                Fp최근거래S.Cells(jx, alyo.pos(("전표번호"), True, True)).Text = crowv.Item(8)
                Fp최근거래S.Cells(jx, alyo.pos(("품명"), True, True)).Text = NullToStr(crowv.Item(9))
                Fp최근거래S.Cells(jx, alyo.pos(("규격"), True, True)).Text = CStr(crowv.Item(10))
                crowv = Nothing
            Next
            ' Selects and activates the first cell only when rows exist.
            If Fp최근거래S.RowCount > 0 Then
                Fp최근거래S.AddSelection(0, 0, 1, 1)
                Fp최근거래S.SetActiveCell(0, 0)
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved message position and loads the message sheet, then lays out the message
    ''' columns and sets up the recipient grid.
    ''' </summary>
    Public Sub F탭표시()
        Dim ArL As New ArrayList
        Dim lyi%

        alyq = CInt(cfg숫자(("번호"), "최종", ""))
        ' An index at or past the sheet's row count resets both positions to 0, and no file is
        ' loaded.
        If alyq >= Fp메시지S.RowCount Then
            alyq = 0 : alyp = 0
        Else
            If System.IO.File.Exists(XDIR & "보배변환품목.TXT") Then
                ' The saved sheet is loaded from XML, then forced to 99 rows before the stored
                ' message is processed and its position saved.
                FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(Fp메시지, XDIR & "보배변환품목.TXT")
                Fp메시지S.RowCount = 99
                alyp = alyq
                F메시지처리(alyq, False)
                F저장메시지위치(alyq)
            Else
                ' With no saved file, the text boxes get template text and message 0 is processed
                ' with True.
                alyq = 0 : alyp = 0
                tb휴대폰번호.Text = ("")
                tb수신처메모.Text = ("1. ")
                tb비고사항메모.Text = ("")
                tb전달내용.Text = (vbCrLf & "-----------------------------------" & vbCrLf & "보내는이-상호 : ")
                F메시지처리(0, True)
                F저장메시지위치(0)
            End If
        End If
        ' The header text and column layout below apply in every branch: columns 0 to 3 are
        ' hidden, leaving column 4 as the visible message column.
        Fp메시지S.ColumnHeader.Cells(0, 4).Text = "메세지형식: 2:영문,한글,숫자  4:영문,숫자&한글 자동설정"
        Fp메시지S.RowHeader.Columns(0).Width = 22
        Fp메시지S.Columns(4).Width = 280
        Fp메시지S.Columns(0, 3).Visible = False

        ' spFIELD sets the recipient columns in order and spEXTEND adds one more. fp정의 must run
        ' before the pos lookups below can resolve.
        alyn = New fp유틸(fp)
        With alyn
            .spFIELD = New String(,) {{"선택", "", ""}, {"전화번호", "", ""}, {"팩스번호", "", ""}, {"거래처", "", ""}, {"위치", "", ""}, {"전화", "", ""}, {"팩스", "", ""}, {"반송횟수", "", ""}, {"예약전송", "", ""}, {"예약시간", "", ""}}
            .spEXTEND = New String(,) {{("품목번호"), ""}}
            .fp정의(False, True)
        End With

        fpS.RowCount = 0
        Dim mySelect As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        ' Two-state check box that shows √ when checked and nothing when unchecked.
        mySelect.ThreeState = False : mySelect.TextTrue = "√" : mySelect.TextFalse = ""
        fpS.Columns(alyn.pos("선택", True, True)).CellType = mySelect
        fpS.Columns(alyn.pos("전화번호", True, True)).Locked = False
        fpS.Columns(alyn.pos("선택", True, True)).Width = 48
        fpS.Columns(alyn.pos("전화번호", True, True)).Width = 85
        fpS.Columns(alyn.pos("거래처", True, True), fpS.ColumnCount - 1).Width = 80
        ' Columns from index 1 on are made sortable and editable; the loop never touches column 0.
        For lyi = 1 To fpS.Columns.Count - 1
            fpS.Columns(lyi).AllowAutoSort = True : fpS.Columns(lyi).Locked = False
        Next

        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        ' The sheet is protected and locked by default, so only the columns unlocked above accept
        ' edits.
        fpS.Rows.Default.Resizable = False : fpS.Protect = True : fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fpS.DefaultStyle.Locked = True : fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        ' One whole row is selected at a time.
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
    End Sub

    ''' <summary>
    ''' Handles both buttons. The item number is read from column 4 of lstitem's active row, and an
    ''' empty grid or a zero item does nothing.
    ''' </summary>
    Private Sub bt주문서입력_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt주문서입력.Click, bt견적입력.Click
        Dim ptp As Form, a As Integer
        Dim MyDblTag As Integer
        Dim lrow As Integer
        If lstitem.RowCount = 0 Then Exit Sub
        lrow = lstitem.ActiveRowIndex
        MyDblTag = CInt(drVAL(lstitem.Cells(lrow, 4).Text, True))
        If MyDblTag = 0 Then Exit Sub
        ' The sender chooses the sheet kind: 8 or 6.
        If sender Is bt주문서입력 Then a = 8 Else If sender Is bt견적입력 Then a = 6
        ' An open entry form found by this title is reused; otherwise a new TIOSHEET is built for
        ' the kind and item.
        ptp = F폼존재("전표입력", "[" & aComKind원본(a - 1) & "]")
        If ptp Is Nothing Then ptp = New TIOSHEET(a, MyDblTag)
        ' The form is attached to the main MDI window only when the 번호/최종 configuration value is
        ' 0.
        If cfg숫자(("번호"), "최종", "") = 0 Then ptp.MdiParent = n메인폼
        ptp.WindowState = FormWindowState.Normal
        ptp.Show()
        ptp.Focus()
    End Sub

    Private Sub cmd_ClearUserMsg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_ClearUserMsg.Click
        AddUserMsg("새최근거래처추가")
    End Sub

    ''' <summary>
    ''' Maps alarm types to labels: 1 and 11 have fixed labels, and any other type gets the number
    ''' appended, so 5 gives 메시지종류5.
    ''' </summary>
    Public Function F일반수신(ByVal nAlarmType As Integer, ByVal nCallAct As Integer) As String
        Select Case nAlarmType
            Case 1 : Return "반송된메시지"
            Case 11 : Return "전송된메시지"
            Case Else : Return "메시지종류" & nAlarmType
        End Select
    End Function
End Class
