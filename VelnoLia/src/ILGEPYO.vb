Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports LormeLia


''' <summary>
''' For the date range picked in dt1 and dt2, the print button builds a new frmPRINT report window
''' from table 계정001. It reads the matching rows once per year from StartYear to EndYear into one
''' DataTable, copies each row into the eg list (adding a mirrored entry for accounts 11 and 12),
''' then walks eg adding amounts into the Decimal array A, indexed by report row and by columns 2 to
''' 5. Rows 10 and up that have any nonzero total become report lines, with columns 1 and 6 derived
''' as sums. Three footer rows follow: the grand totals, the carried-forward balance, and totals
''' that include it.
''' </summary>
Public Class ILGEPYO
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The dates are kept as text from util.DTOC and placed between # delimiters in the SQL.
    ''' StartYear and EndYear are passed to config.DemoCheck before they bound the per-year query
    ''' loop, and no other line here assigns them.
    ''' </summary>
    Dim StartDate, EndDate As String
    Dim StartYear, EndYear As Integer
    ''' <summary>
    ''' Each eg entry is an 11-slot Object array: STR1, account, mACC or year, code, summary
    ''' account, 차변, 대변, 입금, 출금, STR2, 채좌. The second pass reads the slots back by these positions.
    ''' </summary>
    Dim eg As ArrayList
    ''' <summary>
    ''' Holds 직원번호 while an entry is built, then is reread from slot 2. A zero sends the entry to
    ''' row 1 when no other rule picks its row.
    ''' </summary>
    Dim mACC As Integer
    ''' <summary>
    ''' Goes into slot 2 of mirrored entries only. Those carry account 20 or 21, whose row always
    ''' comes from 대변 or 차변, so this value never picks a row.
    ''' </summary>
    Dim DTY As Integer
    Dim CCODE As Decimal
    ''' <summary>
    ''' A new report window is created on every print click. This field keeps only the latest one.
    ''' </summary>
    Dim p As frmPRINT

    Public Sub New()
        MyBase.New()
        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Colours the form, sets date limits and formats, and hides the template grid.
    ''' </summary>
    Private Sub Form_Load_Renamed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets Form_KeyUP see Escape before the focused control does.
        KeyPreview = True

        ' A zero setting keeps the system colour. Otherwise the menu background colour is applied
        ' and util restyles the two buttons to match it.
        If cfgFCOLOR = 0 Then

            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, bt인쇄, bt취소)
        End If


        ' MinDate is set before Value. If config.x가상시계 is earlier than that minimum, the
        ' DateTimePicker throws ArgumentOutOfRangeException.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "0101")
        dt1.Value = config.x가상시계
        ' dt2 gets the same floor. Nothing here stops dt2 from being earlier than dt1.
        dt2.MinDate = dt1.MinDate
        dt2.Value = config.x가상시계


        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy.MM.dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy.MM.dd"

        ' myfp is never shown. It only serves as the source whose properties are copied onto the
        ' report sheet.
        myfp.Visible = False

    End Sub


    Private Sub bt취소_Click_Renamed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the whole report in one pass: report setup, date check, database reads, accumulation
    ''' into A, row output, footers, then Show.
    ''' </summary>
    Private Sub bt인쇄_Click_Renamed(ByVal sender As System.Object, ByVal eventSender As System.EventArgs) Handles bt인쇄.Click


        p = New frmPRINT
        ' The new window is registered in config.al독립폼 together with an empty string.
        Dim 등록폼 As Object() = New Object() {p, ""}
        config.al독립폼.Add(등록폼)

        ' Each triple gives a report column its heading, number picture and layout spec. p.pos
        ' later finds columns by these headings, so renaming a heading breaks every cell write
        ' that uses it.
        p.spFIELD = New String(,) {{"회사명", xxPICGUM, "B,150,^,N|#|1"}, {"적수", xxPICGUM, "B,100,>,N|#|1"}, {"차변", xxPICGUM, "B,70,>,N|#|1"}, {"계정과목", "", ""}, {"대변", xxPICGUM, "B,70,>,N|#|1"}, {"대수", xxPICGUM, "B,100,>,N|#|1"}, {"회사명", xxPICGUM, "B,150,^,N|#|1"}}
        p.spEXTEND = New String(,) {}
        p.Text = Me.Text
        p.Title = Me.Text
        ' Caret-separated default widths and fonts. The font list has one entry for each of the
        ' seven columns.
        p.c환경폭디폴트 = "5^14^20^20^20^20^20^20^20^20^20^20"
        p.c환경폰트디폴트 = "HY신명조,9,B,N,N,Y,N,N^HY신명조,9,N,N,N,Y,N,N^HY신명조,9,B,N,N,Y,N,N^HY신명조,9,B,N,N,Y,N,N^HY신명조,9,B,N,N,Y,N,N^HY신명조,9,B,N,N,Y,N,N^HY신명조,9,B,N,N,Y,N,N"

        p.fpS.Columns(0, p.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        p.fpS.Columns(p.pos("금액", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        ' Text cells keep the strings that TRG formats instead of reparsing them as numbers.
        p.fpS.Columns(0, p.fpS.ColumnCount - 1).CellType = New TextCellType


        fpUTIL.fp속성복사(p.fpS, myfps, False)


        ' If config.DemoCheck returns False, the handler ends before any database work or cursor
        ' change.
        StartDate = util.DTOC(dt1.Value, False, 0) : EndDate = util.DTOC(dt2.Value, False, 0)
        If config.DemoCheck(StartDate, EndDate, StartYear, EndYear, True) = False Then Exit Sub


        Cursor = Cursors.WaitCursor

        ' Equal start and end dates give a single YEAR4 subtitle. Otherwise the subtitle is a
        ' range.
        If StartDate = EndDate Then
            p.SubTitle = New String() {util.YEAR4(StartDate)}
        Else
            p.SubTitle = New String() {util.YEAR4(StartDate) & " ~ " & util.YEAR4(EndDate)}
        End If


        Dim M최대인덱스 As Decimal
        Dim CONN As OleDb.OleDbConnection
        Dim CMD As OleDb.OleDbCommand
        Dim E월잔액 As Decimal
        Dim D월잔액 As Decimal
        Dim STRSQL As String, Dset As OleDb.OleDbDataAdapter
        Dim 코드, 전표번호, ROWS, inx As Integer

        ' A has rows 0 to GURARR's upper bound and columns 0 to 6. Fixed rows such as 253 and 330
        ' must fall within that bound, or an IndexOutOfRangeException is thrown.
        M최대인덱스 = GURARR.GetUpperBound(0)
        Dim A(CInt(M최대인덱스), 6) As Decimal

        Dim 적요, 상대계정, 계정, 채좌 As Integer, 입금 As Decimal, 출금 As Decimal, 차변 As Decimal, 대변 As Decimal, STR1, STR2 As String
        Dim i, xROW, i계정 As Integer
        Dim 부세율, v순수매출, v순수액, v부세액 As Decimal
        '전기이월한다....

        CONN = New OleDb.OleDbConnection(ConnStr)
        ' One connection serves both SUM queries and every yearly fill. It is closed after the
        ' loop, or in the Catch on failure.
        CONN.Open()

        CMD = CONN.CreateCommand

        '전기이월 합을 구한다.
        CMD.CommandText = "SELECT SUM(차변)  FROM 계정001 WHERE 발행일자< #" & util.YEAR4(StartDate) & "/01/01#"
        ' SUM returns NULL when no row matches, which is why both totals pass through
        ' util.NullToNum.
        E월잔액 = util.NullToNum(CMD.ExecuteScalar)

        ' This query uses EndDate's year, and its result is overwritten at the carried-forward
        ' step before it is ever shown.
        CMD.CommandText = "SELECT SUM(대변)  FROM 계정001 WHERE 발행일자< #" & util.YEAR4(EndDate) & "/01/01#"

        D월잔액 = util.NullToNum(CMD.ExecuteScalar) '적수 전기이월..

        eg = New ArrayList
        Dim dt As New DataTable

        ' dt is cleared before each Fill, so it holds the rows of the date range once. Each
        ' pass tags its rows with cYY(i) as 년도.
        For i = StartYear To EndYear
            STRSQL = ",'" & cYY(i) & "' as 년도,채좌 FROM 계정001 WHERE "

            ' Uses Jet-style #date# literals, with both ends inclusive, and orders rows by 발행일자.
            STRSQL = "SELECT 차변,대변,코드,적요,계정,코드1,직원번호,입금,출금" & STRSQL & "#" & StartDate & "#<=발행일자 AND 발행일자<=#" & EndDate & "# ORDER BY 발행일자"

            Try
                Dset = New OleDb.OleDbDataAdapter(STRSQL, CONN)
                dt.Clear()
                Dset.Fill(dt)

            Catch exp As Exception
                ' On any failure the handler closes the connection, restores the cursor, shows the
                ' message and returns. No report is shown.
                CONN.Close() : Cursor = Cursors.Arrow
                config.al독립폼.Remove(등록폼) : p.Dispose()
                MsgBox(exp.Message)
                Exit Sub
            End Try
        Next

        CONN.Close()


        ' Turns each fetched row into one or two eg entries.
        For inx = 0 To dt.Rows.Count - 1

            With dt.Rows(inx)
                ' Item(0) is the first selected column, 차변, so 상대계정 is the 차변 value as an Integer.
                ' Fields read without NullToNum must not be DBNull, or the assignment throws.
                STR1 = .Item("코드1") : 상대계정 = .Item(0)

                코드 = .Item("코드") : 적요 = .Item("계정")

                mACC = util.NullToNum(.Item("직원번호"))
                DTY = util.NullToNum(.Item("년도"))

                차변 = .Item("차변") : 대변 = .Item("대변")
                입금 = .Item("입금") : 출금 = .Item("출금")
                STR2 = .Item("적요")
                채좌 = util.NullToNum(.Item("채좌"))

                ' Slot 1 stores util.F옛날계정 of the account, while the Select below tests the raw
                ' value.
                eg.Add(New Object() {STR1, util.F옛날계정(상대계정), mACC, 코드, 적요, 차변, 대변, 입금, 출금, STR2, 채좌})

                ' Raw 11 and 12 gain a second entry with account 20 or 21. In it the code and
                ' summary slots are swapped, 차변 and 대변 are swapped, and DTY takes slot 2.
                Select Case 상대계정

                    Case 11

                        eg.Add(New Object() {STR1, 20, DTY, 적요, 코드, 대변, 차변, 입금, 출금, STR2, 채좌})


                    Case 12

                        eg.Add(New Object() {STR1, 21, DTY, 적요, 코드, 대변, 차변, 입금, 출금, STR2, 채좌})


                End Select

            End With
        Next

        ' Second pass: each entry adds into A according to its account.
        For i = 0 To eg.Count - 1

            STR1 = eg(i)(0)
            상대계정 = eg(i)(1)
            mACC = eg(i)(2)
            코드 = eg(i)(3)
            적요 = eg(i)(4)
            차변 = eg(i)(5)
            대변 = eg(i)(6)
            입금 = eg(i)(7)
            출금 = eg(i)(8)
            STR2 = eg(i)(9)
            채좌 = eg(i)(10)


            ' Picks the A row: accounts 5, 11, 20 and 35 use 대변; accounts 6, 12, 21 and 34 use 차변;
            ' all others use mACC, or 1 when mACC is 0. Example: account 20 with 대변 150 gives row
            ' 150.
            If 상대계정 = 5 Or 상대계정 = 11 Or 상대계정 = 20 Or 상대계정 = 35 Then : ROWS = CInt(대변)
            ElseIf 상대계정 = 6 Or 상대계정 = 12 Or 상대계정 = 21 Or 상대계정 = 34 Then : ROWS = CInt(차변)
            Else : ROWS = IIf(mACC = 0, 1, mACC)
            End If

            ' After this line ROWS is either 1 or in 10..x계정최대인덱스, so the later "1 to 9" tests are
            ' in effect tests for 1. Example: mACC 7 becomes row 1.
            If ROWS < 10 Or ROWS > x계정최대인덱스 Then : ROWS = 1 ' 계정이 틀릴경우 현금으로 한다.
            End If

            ' 부세율 is ROUND(출금/입금, 2), or 0 when 입금 is 0, which avoids dividing by zero. Example
            ' with 대변 1100, rate 0 and 차변 3: 1100/1.1 gives 1000, Int keeps 1000, times 3 gives
            ' 3000, and tax is 300. So A(172,5) gets 3000, A(138,5) gets 300 and A(16,2) gets
            ' 3300.
            If svFSONMAE = 1 And 상대계정 = 17 Then

                If 입금 = 0 Then : 부세율 = 0
                Else : 부세율 = ROUND(출금 / 입금, 2)
                End If

                v순수매출 = ROUND(대변 / 1.1 * (1 - 부세율), 4)
                v순수매출 = Int(v순수매출)
                v순수액 = v순수매출 * 차변
                v부세액 = v순수액 * 0.1

                A(172, 5) = A(172, 5) + v순수액
                A(138, 5) = A(138, 5) + v부세액
                A(16, 2) = A(16, 2) + (v순수액 + v부세액)


            ElseIf svFSONMAE = 1 And 상대계정 = 18 Then

                If 입금 = 0 Then : 부세율 = 0
                Else : 부세율 = ROUND(출금 / 입금, 2)
                End If

                v순수매출 = ROUND(대변 / 1.1 * (1 - 부세율), 4)
                v순수매출 = Int(v순수매출)
                v순수액 = v순수매출 * 차변
                v부세액 = v순수액 * 0.1

                A(172, 2) = A(172, 2) + v순수액
                A(138, 2) = A(138, 2) + v부세액
                A(16, 5) = A(16, 5) + (v순수액 + v부세액)

            ElseIf svFSONMAE <> 1 And 상대계정 = 19 Then

                v순수액 = 입금 - 출금
                A(172, 5) = A(172, 5) + v순수액
                A(16, 2) = A(16, 2) + v순수액

            ElseIf 상대계정 = 22 Then

                v순수액 = 입금 - 출금
                A(172, 2) = A(172, 2) + v순수액
                A(16, 5) = A(16, 5) + v순수액

            ElseIf 상대계정 = 11 Then

                If ROWS = 10 Then
                ElseIf ROWS >= 1 And ROWS <= 9 Then

                    If 입금 > 0 Then
                        A(16, 5) = A(16, 5) + (입금 + 출금)
                    Else
                        A(16, 2) = A(16, 2) + ((입금 + 출금) * -1)
                    End If
                Else
                    A(ROWS, 5) = A(ROWS, 5) + (입금 + 출금)
                End If

                A(253, 2) = A(253, 2) + 출금

            ElseIf 상대계정 = 21 Then

                If ROWS = 10 Then
                ElseIf ROWS >= 1 And ROWS <= 9 Then

                    If 입금 > 0 Then
                        A(16, 5) = A(16, 5) + (입금 + 출금)
                    Else
                        A(16, 2) = A(16, 2) + ((입금 + 출금) * -1)
                    End If
                Else
                    A(ROWS, 5) = A(ROWS, 5) + (입금 + 출금)
                End If

            ElseIf 상대계정 = 5 Then

                If ROWS >= 1 And ROWS <= 9 Then

                    If 입금 > 0 Then
                        A(16, 4) = A(16, 4) + 입금
                    Else
                        A(16, 3) = A(16, 3) + (입금 * -1)
                    End If
                Else
                    A(ROWS, 4) = A(ROWS, 4) + 입금
                End If
                If ROWS = 10 Then
                    Cursor = Cursors.Arrow
                    MsgBox("대체발행계정입니다. " & STR1 & "-" & STRZERO(코드, 3) & " " & 적요 & " " & Str(입금))
                    config.al독립폼.Remove(등록폼) : p.Dispose()
                    Exit Sub
                End If

            ElseIf 상대계정 = 34 Then

                If ROWS = 10 Then
                Else
                    A(ROWS, 2) = A(ROWS, 2) + 입금
                End If

            ElseIf 상대계정 = 35 Then

                If ROWS = 10 Then
                Else
                    A(ROWS, 5) = A(ROWS, 5) + 입금
                End If

            ElseIf 상대계정 = 6 Then


                If ROWS >= 1 And ROWS <= 9 Then

                    If 입금 > 0 Then
                        A(126, 3) = A(126, 3) + 입금
                    Else
                        A(126, 4) = A(126, 4) + (입금 * -1)
                    End If
                Else
                    A(ROWS, 3) = A(ROWS, 3) + 입금
                End If
                If ROWS = 10 Then
                    Cursor = Cursors.Arrow
                    MsgBox("대체발행계정입니다. " & STR1 & "-" & STRZERO(코드, 3) & " " & 적요 & " " & Str(입금))
                    config.al독립폼.Remove(등록폼) : p.Dispose()
                    Exit Sub
                End If

            ElseIf 상대계정 = 12 Then

                If ROWS = 10 Then
                Else
                    If ROWS >= 1 And ROWS <= 9 Then
                        If 입금 > 0 Then

                            A(126, 2) = A(126, 2) + 입금
                        Else
                            A(126, 5) = A(126, 5) + (입금 * -1)
                        End If
                    Else
                        A(ROWS, 2) = A(ROWS, 2) + 입금
                    End If
                End If
                A(253, 2) = A(253, 2) + 출금

            ElseIf 상대계정 = 20 Then

                If ROWS = 10 Then
                Else
                    If ROWS >= 1 And ROWS <= 9 Then
                        If 입금 > 0 Then
                            A(126, 2) = A(126, 2) + 입금
                        Else
                            A(126, 5) = A(126, 5) + (입금 * -1)
                        End If
                    Else
                        A(ROWS, 2) = A(ROWS, 2) + 입금
                    End If
                End If

            ElseIf 상대계정 = 1 Then

                If 입금 > 0 Or 출금 > 0 Then
                    If svFJEJO = 1 Then
                        If 채좌 = 1 Then
                            A(175, 4) = A(175, 4) + 입금
                        Else
                            A(172, 4) = A(172, 4) + 입금
                        End If
                    Else
                        A(172, 4) = A(172, 4) + 입금
                    End If
                    A(138, 4) = A(138, 4) + 출금
                Else
                    If svFJEJO = 1 Then
                        If 채좌 = 1 Then
                            A(175, 3) = A(175, 3) + 입금 * -1
                        Else
                            A(172, 3) = A(172, 3) + 입금 * -1
                        End If
                    Else
                        A(172, 3) = A(172, 3) + 입금 * -1
                    End If
                    A(138, 3) = A(138, 3) + 출금 * -1
                End If

            ElseIf 상대계정 = 3 Or 상대계정 = 24 Then
                If 입금 > 0 Or 출금 > 0 Then

                    If svFJEJO = 1 Then
                        If 채좌 = 1 Then
                            A(175, 5) = A(175, 5) + 입금
                        Else
                            A(172, 5) = A(172, 5) + 입금
                        End If
                    Else
                        A(172, 5) = A(172, 5) + 입금
                    End If
                    A(138, 5) = A(138, 5) + 출금

                    A(16, 2) = A(16, 2) + (입금 + 출금)
                Else

                    If svFJEJO = 1 Then
                        If 채좌 = 1 Then
                            A(175, 2) = A(175, 2) + 입금 * -1
                        Else
                            A(172, 2) = A(172, 2) + 입금 * -1
                        End If
                    Else
                        A(172, 2) = A(172, 2) + 입금 * -1
                    End If

                    A(138, 2) = A(138, 2) + 출금 * -1

                    A(16, 5) = A(16, 5) + (입금 * -1 + 출금 * -1)
                End If

            ElseIf 상대계정 = 2 Then

                If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                    If 채좌 >= 2 And 채좌 <= 5 Then
                        A(채좌 + 40, 3) = A(채좌 + 40, 3) + 입금
                    Else
                        A(193, 3) = A(193, 3) + 입금
                    End If
                Else
                    A(193, 3) = A(193, 3) + 입금
                End If

                A(56, 3) = A(56, 3) + 출금

            ElseIf 상대계정 = 4 Or 상대계정 = 16 Or 상대계정 = 22 Or 상대계정 = 26 Then

                If 입금 > 0 Or 출금 > 0 Then
                    If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                        If 채좌 >= 2 And 채좌 <= 5 Then
                            A(채좌 + 40, 2) = A(채좌 + 40, 2) + 입금
                        Else
                            A(193, 2) = A(193, 2) + 입금
                        End If
                    Else
                        A(193, 2) = A(193, 2) + 입금
                    End If

                    A(56, 2) = A(56, 2) + 출금
                    A(126, 5) = A(126, 5) + (입금 + 출금)
                Else

                    If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                        If 채좌 >= 2 And 채좌 <= 5 Then
                            A(채좌 + 40, 5) = A(채좌 + 40, 5) + 입금 * -1
                        Else
                            A(193, 5) = A(193, 5) + 입금 * -1
                        End If
                    Else
                        A(193, 5) = A(193, 5) + 입금 * -1
                    End If
                    A(56, 5) = A(56, 5) + 출금 * -1

                    A(126, 2) = A(126, 2) + (입금 * -1 + 출금 * -1)

                End If

            ElseIf 상대계정 = 7 Or 상대계정 = 8 Then

                i계정 = 차변
                If i계정 < 1 Or i계정 > 190 Then
                    i계정 = 98
                End If

                If 상대계정 = 7 Then

                    A(BI계정변환(i계정, False), 3) += 입금
                    A(56, 3) = A(56, 3) + 출금
                Else
                    If ROWS >= 1 And ROWS <= 9 Then
                        A(132, 5) = A(132, 5) + (입금 + 출금)
                    Else
                        A(ROWS, 5) = A(ROWS, 5) + (입금 + 출금)
                    End If

                    A(BI계정변환(i계정, False), 2) += 입금

                    A(56, 2) = A(56, 2) + 출금

                End If


            ElseIf 상대계정 = 9 Then

                If 입금 > 0 Then

                    A(186, 5) = A(186, 5) + 입금
                    A(126, 2) = A(126, 2) + 입금
                Else
                    A(330, 2) = A(330, 2) + 입금 * -1
                    A(16, 5) = A(16, 5) + 입금 * -1
                End If

            ElseIf 상대계정 = 10 Then

                If svFACC_JEGO <> 3 Then
                    If 입금 > 0 Then

                        A(209, 5) = A(209, 5) + 입금
                        A(51, 2) = A(51, 2) + 입금
                    Else
                        A(209, 2) = A(209, 2) + 입금 * -1
                        A(51, 5) = A(51, 5) + 입금 * -1
                    End If
                End If
            End If

        Next


        ' Clears any rows before the output is rebuilt.
        p.fpS.RowCount = 0

        ' These Decimals start at zero and total columns 3, 2, 4 and 5 over the printed rows.
        Dim 매출금액, 매입금액, 면세금액, 영세금액 As Decimal


        ' Column 1 is the sum of columns 2 and 3, and column 6 the sum of columns 4 and 5. A row
        ' whose amounts cancel is skipped, for example A(i,2)=100 with A(i,3)=-100.
        For i = 10 To M최대인덱스

            A(i, 1) = A(i, 2) + A(i, 3)
            A(i, 6) = A(i, 4) + A(i, 5)

            If (A(i, 1) + A(i, 6)) <> 0 Then

                p.fpS.RowCount = p.fpS.RowCount + 1
                xROW = p.fpS.RowCount - 1

                p.fpS.Cells(xROW, p.pos("회사명", True)).Text = TRG(A(i, 1), xxPICGUM)
                p.fpS.Cells(xROW, p.pos("적수", True)).Text = TRG(A(i, 2), xxPICGUM)
                p.fpS.Cells(xROW, p.pos("차변", True)).Text = TRG(A(i, 3), xxPICGUM)
                ' GURSTR_Int2 supplies the account label for row i.
                p.fpS.Cells(xROW, p.pos("계정과목", True)).Text = GURSTR_Int2(i, 6, 16).Trim()
                p.fpS.Cells(xROW, p.pos("대변", True)).Text = TRG(A(i, 4), xxPICGUM)
                p.fpS.Cells(xROW, p.pos("대수", True)).Text = TRG(A(i, 5), xxPICGUM)
                p.fpS.Cells(xROW, p.fpS.ColumnCount - 1).Text = TRG(A(i, 6), xxPICGUM)


                매출금액 = 매출금액 + A(i, 3)
                매입금액 = 매입금액 + A(i, 2)

                면세금액 = 면세금액 + A(i, 4)
                영세금액 = 영세금액 + A(i, 5)

            End If

        Next


        ' Grand-total row, drawn with a top border.
        p.fpS.RowCount = p.fpS.RowCount + 1
        xROW = p.fpS.RowCount - 1
        p.fpS.Cells(xROW, 0, xROW, p.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)

        p.fpS.Cells(xROW, p.pos("회사명", True)).Text = TRG(매입금액 + 매출금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("적수", True)).Text = TRG(매입금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("차변", True)).Text = TRG(매출금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("계정과목", True)).Text = "合\  計"
        p.fpS.Cells(xROW, p.pos("대변", True)).Text = TRG(면세금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("대수", True)).Text = TRG(영세금액, xxPICGUM)
        p.fpS.Cells(xROW, p.fpS.ColumnCount - 1).Text = TRG(영세금액 + 면세금액, xxPICGUM)

        ' Recomputed as E월잔액 + 면세금액 - 매출금액. Example: 1000 + 300 - 200 gives 1100.
        D월잔액 = E월잔액 + 면세금액 - 매출금액

        p.fpS.RowCount = p.fpS.RowCount + 1
        xROW = p.fpS.RowCount - 1
        p.fpS.Cells(xROW, 0, xROW, p.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)

        p.fpS.Cells(xROW, p.pos("회사명", True)).Text = TRG(D월잔액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("차변", True)).Text = TRG(D월잔액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("계정과목", True)).Text = "前月繰越"
        p.fpS.Cells(xROW, p.pos("대변", True)).Text = TRG(E월잔액, xxPICGUM)
        p.fpS.Cells(xROW, p.fpS.ColumnCount - 1).Text = TRG(E월잔액, xxPICGUM)


        ' Final row adds the carried-forward amounts: D월잔액 on the 차변 side and E월잔액 on the 대변 side.
        p.fpS.RowCount = p.fpS.RowCount + 1
        xROW = p.fpS.RowCount - 1
        p.fpS.Cells(xROW, 0, xROW, p.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)

        p.fpS.Cells(xROW, p.pos("회사명", True)).Text = TRG(D월잔액 + 매입금액 + 매출금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("적수", True)).Text = TRG(매입금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("차변", True)).Text = TRG(D월잔액 + 매출금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("계정과목", True)).Text = "合\  計"
        p.fpS.Cells(xROW, p.pos("대변", True)).Text = TRG(E월잔액 + 면세금액, xxPICGUM)
        p.fpS.Cells(xROW, p.pos("대수", True)).Text = TRG(영세금액, xxPICGUM)
        p.fpS.Cells(xROW, p.fpS.ColumnCount - 1).Text = TRG(E월잔액 + 영세금액 + 면세금액, xxPICGUM)

        Cursor = Cursors.Arrow

        ' When this setting is 0, the report opens as an MDI child of n메인폼. Otherwise it opens as
        ' a separate window. Show does not block, so this form stays open.
        If cfg숫자(CFK.CFK.CPAGE, CFK.CFK.CROW, "") = 0 Then : p.MdiParent = n메인폼
        End If

        p.Show()

    End Sub



    ''' <summary>
    ''' Closes the form when Escape is released, which works from any control because KeyPreview is
    ''' set on load.
    ''' </summary>
    Private Sub Form_KeyUP(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Dim KeyAscii As System.Windows.Forms.Keys = eventArgs.KeyCode
        If KeyAscii = System.Windows.Forms.Keys.Escape Then

            eventArgs.Handled = True
            Me.Close()

        End If

    End Sub

End Class
