' Links checked grid rows to one voucher, runs the bank-transaction search, and fills and colours
' one grid row from a delimited record. bt전표연결 first checks every selected row, then opens one
' connection, shows Tio전표찾기 once, and passes its result to F거래처ERP코드저장 for each selected row.
' btDB검색 builds its condition from the search text, the cb입출금 index and the aaqe mode, and hands
' the query to LoadBankTransactions. aanz is set to Now by clicks, typing and mouse movement over
' fp or gb출력기간.
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    Dim aani As String

    Private aanz As DateTime

    Private aapc As String()

    ''' <summary>
    ''' Every named cell access in this file goes through its pos method, which maps a header key to
    ''' a column index.
    ''' </summary>
    Private aapd As fp유틸
    Dim aapq As String
    Dim aapx As String
    Dim aaqe As String
    Dim aaqo As String

    ''' <summary>
    ''' Counts the rows that pass the first pass of bt전표연결 and is then reduced by one.
    ''' </summary>
    Dim aaqr As Integer

    ''' <summary>
    ''' Column indexes used directly in F행채우기 without a pos lookup.
    ''' </summary>
    Dim aaqx As Integer
    Dim aaqy As Integer
    Dim aaqz As Integer
    Dim aara As Integer

    ''' <summary>
    ''' Background for columns 10 and up in F행채우기's default colouring branch.
    ''' </summary>
    Dim aarf As System.Drawing.Color

    Private Sub bt전표연결_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전표연결.Click
        Dim 선택건수 As Integer
        Dim 처리건수 As Integer
        Dim 선택됨 As Boolean
        Dim 전표일자 As String = Nothing
        Dim 연결내용 As String = Nothing
        Dim 행내용 As String
        aanz = Now()
        aaqr = 0
        aaqo = ""
        If fpS.RowCount = 0 Then Exit Sub
        Dim 시작행 As Integer = 0
        For 행 As Integer = 시작행 To fpS.RowCount - 1
            ' First pass: every checked row must share the date cut from SUBS(...,3,8) of one
            ' column and must not have the value 1 in another. aaqo holds the previous row's date,
            ' so the first row always passes the date check.
            If fpS.Cells(행, aapd.pos("", True, True)).Value = True Then
                행내용 = fpS.Cells(행, aapd.pos(eaFkVdCf4(2236244), True, True)).Text
                전표일자 = SUBS(fpS.Cells(행, aapd.pos(eaFkVdCf4(2236254), True, True)).Text, 3, 8)
                If aaqo <> 전표일자 And aaqo <> "" Then
                    MsgBox(eaFkVdCf4(2236262))
                    Exit Sub
                End If
                If drVAL(fpS.Cells(행, aapd.pos(eaFkVdCf4(2236284), True, True)).Text, True) = 1 Then
                    MsgBox(eaFkVdCf4(2236298))
                    Exit Sub
                End If
                선택됨 = True
                선택건수 += 1
                aaqr += 1
                aaqo = 전표일자
            End If
        Next
        ' No checked row means no connection is opened.
        If 선택됨 = False Then MsgBox(eaFkVdCf4(2236378)) : Exit Sub

        Using conn As New OleDb.OleDbConnection(ConnStr)
        conn.Open()
        Dim 연결순번 As Integer = 1
        aaqr -= 1
        Dim z전표찾기 As New Tio전표찾기
        Dim 연결시작행 As Integer = 0
        For 행 As Integer = 연결시작행 To fpS.RowCount - 1
            If fpS.Cells(행, aapd.pos("", True, True)).Value = True Then
                처리건수 += 1
                ' 연결순번 stays 1, so the dialog opens only for the first checked row. Later rows
                ' reuse the voucher number and 연결내용 from that one choice.
                If 연결순번 = 처리건수 Then
                    z전표찾기.is단순전표번호찾기 = True
                    z전표찾기.mDate = 전표일자
                    z전표찾기.mJunNo = 0
                    z전표찾기.mKind = 3
                    z전표찾기.ParamConn = conn
                    z전표찾기.MinimizeBox = False
                    ' The timer is stopped while the modal dialog is open and restarted after it
                    ' closes.
                    tm1000ms컨트롤.Stop()
                    z전표찾기.ShowDialog()
                    tm1000ms컨트롤.Start()
                    ' A result of -1 or 0 asks Yes/No. Yes sets mJunNo to 0 and goes on, so each
                    ' checked row is saved with 0 and an empty 연결내용. No leaves the method.
                    If z전표찾기.mJunNo = -1 Or z전표찾기.mJunNo = 0 Then
                        Dim 전표번호 As MsgBoxResult = MsgBox(eaFkVdCf4(2236416), MsgBoxStyle.YesNo)
                        If 전표번호 = MsgBoxResult.Yes Then
                            z전표찾기.mJunNo = 0
                        Else
                            Exit Sub
                        End If
                    ElseIf z전표찾기.mJunNo = -1 Or z전표찾기.mJunNo = 0 Then
                        Exit Sub
                    End If
                End If
                ' When a voucher was chosen, its date must equal the selected rows' date, or the
                ' run stops before anything is saved.
                If z전표찾기.외부용날짜 <> 전표일자 And z전표찾기.mJunNo <> 0 Then
                    MsgBox(eaFkVdCf4(2236500))
                    Exit Sub
                End If
                ' 연결내용 joins the dialog's date, customer, item and total with x가상시계 formatted two
                ' ways, xID and aapq.
                If z전표찾기.mJunNo <> 0 Then
                    연결내용 = z전표찾기.외부용날짜 & eaFkVdCf4(2236514) & DTOC(x가상시계, False, 0) & eaFkVdCf4(2236520) _
                        & Format(x가상시계, eaFkVdCf4(2236526)) & eaFkVdCf4(2236546) & z전표찾기.외부용거래처명 _
                        & eaFkVdCf4(2236552) & z전표찾기.외부용품목명 & eaFkVdCf4(2236558) & z전표찾기.외부용합계금액 & eaFkVdCf4(2236564) & xID & eaFkVdCf4(2236570) & aapq
                End If
                F거래처ERP코드저장(행, z전표찾기.mJunNo, 연결내용)

            End If
        Next
        ' Clears every row checkbox after linking, so the same rows are not linked again by
        ' mistake.
        Dim 해제시작행 As Integer = 0
        For 행 As Integer = 해제시작행 To fpS.RowCount - 1
            fpS.Cells(행, aapd.pos("", True, True)).Value = False
        Next
        End Using
    End Sub


    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Updates the activity time, then runs the same search as btDB검색.
        aanz = Now()
        btDB검색_Click(sender, e)
    End Sub

    Private Sub F검색어지우기(ByVal sender As Object, ByVal e As System.EventArgs)
        tb검색.Text = ""
    End Sub
    Private Sub F붙여넣기검색(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Replaces the search text with the clipboard text and searches at once.
        tb검색.Text = Clipboard.GetText()
        btDB검색_Click(sender, e)
    End Sub

    Private Sub tb검색_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged
        aanz = Now()
    End Sub
    Private Sub fp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.MouseHover, gb출력기간.MouseHover
    End Sub
    Private Sub fp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fp.MouseMove, gb출력기간.MouseMove
        aanz = Now()
    End Sub

    Private Sub F행채우기(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal data As String)

        ' drSPLIT is asked for 12 fields, and indexes 2 to 11 are read, so a record must yield at
        ' least 12 items.
        Dim items() As String = drSPLIT(data, eaFkVdCf4(2236576), 12, 1000)
        sheet.Cells(row, aaqy).Text = items(2)

        sheet.Cells(row, aara).Text = items(3)


        sheet.Cells(row, aapd.pos(eaFkVdCf4(2236582), True, True)).Text = items(5)
        sheet.Cells(row, aapd.pos(eaFkVdCf4(2236594), True, True)).Text = items(6)
        sheet.Cells(row, aapd.pos(eaFkVdCf4(2236602), True, True)).Text = items(7)
        ' Items 8, 9 and 10 are shown only when drVAL is above 0. For example, an items(8) of "0"
        ' leaves the cell blank.
        If drVAL(items(8), True) > 0 Then
            sheet.Cells(row, aaqx).Text = items(8)
        Else : sheet.Cells(row, aaqx).Text = ""
        End If
        If drVAL(items(9), True) > 0 Then
            sheet.Cells(row, aaqz).Text = NullToStr(items(9))
        Else : sheet.Cells(row, aaqz).Text = ""
        End If

        If drVAL(items(10), True) > 0 Then
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236614), True, True)).Text = items(10)
        Else : sheet.Cells(row, aapd.pos(eaFkVdCf4(2236624), True, True)).Text = ""
        End If

        ' The cell is unlocked here, and only the default colouring branch locks it again.
        sheet.Cells(row, aapd.pos(eaFkVdCf4(2236634), True, True)).Locked = False
        ' An empty items(11) makes sql_update유형 choose aapc(0) or aapc(1) by whether a cell value
        ' is above 0, so aapc must hold at least two integer strings.
        If items(11) = "" Then
            If drVAL(sheet.Cells(row, aapd.pos(eaFkVdCf4(2236646), True, True)).Value, True) > 0 Then
                sql_update유형(eaFkVdCf4(2236656), CInt(aapc(0)), row)
            Else
                sql_update유형(eaFkVdCf4(2236664), CInt(aapc(1)), row)
            End If

        Else : sheet.Cells(row, aapd.pos(eaFkVdCf4(2236672), True, True)).Text = items(11)
        End If

        ' The first matching condition sets the text colour. Only when none match are the
        ' backgrounds reset: columns 0–9 get one HTML colour, columns 10 and up get aarf, and a
        ' cell is locked.
        If sheet.Cells(row, aapd.pos(eaFkVdCf4(2236684), True, True)).Text = eaFkVdCf4(2236692) Then
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236702), True, True)).ForeColor = System.Drawing.Color.OrangeRed
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236710), True, True)).ForeColor = System.Drawing.Color.OrangeRed
        ElseIf sheet.Cells(row, aaqy).Text = eaFkVdCf4(2236720) Then
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236736), True, True)).ForeColor = System.Drawing.Color.OrangeRed
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236744), True, True)).ForeColor = System.Drawing.Color.OrangeRed
        ElseIf sheet.Cells(row, aapd.pos(eaFkVdCf4(2236754), True, True)).Text = eaFkVdCf4(2236762) Then
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236774), True, True)).ForeColor = System.Drawing.Color.Blue
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236782), True, True)).ForeColor = System.Drawing.Color.Blue
        Else
            For col As Integer = 10 To sheet.ColumnCount - 1
                sheet.Cells(row, col).BackColor = aarf
            Next
            For col As Integer = 0 To 9
                sheet.Cells(row, col).BackColor = System.Drawing.ColorTranslator.FromHtml(eaFkVdCf4(2236792))
            Next
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236810), True, True)).ForeColor = System.Drawing.SystemColors.ControlText
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236818), True, True)).ForeColor = System.Drawing.SystemColors.ControlText
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236828), True, True)).ForeColor = System.Drawing.SystemColors.ControlText
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236838), True, True)).BackColor = System.Drawing.Color.White
            sheet.Cells(row, aapd.pos(eaFkVdCf4(2236846), True, True)).Locked = True
        End If
    End Sub

    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        Dim 열번호 As Integer = CInt(CallByName(e.ColumnList(0), eaFkVdCf4(2236858), CallType.Get))
    End Sub

    Private Sub btDB검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btDB검색.Click

        ' A particular bank-combo text stops the search with a message.
        If cb은행명.Text = eaFkVdCf4(2236884) Then MsgBox(eaFkVdCf4(2236896)) : Exit Sub

        lbColor거래처중복.Visible = False
        lb거래처중복.Visible = False

        fp.FocusRenderer = Nothing
        Me.fpS.ColumnHeader.Cells(1, 0).Value = False
        Dim 쿼리문 As String = ""
        Dim 조건문 As String = ""
        Dim 검색어 As String = F순상호(tb검색.Text.Trim)
        ' Doubling single quotes keeps the term usable inside a quoted SQL literal.
        Dim 검색어SQL As String = Replace(검색어, "'", "''")
        If 검색어 <> "" Then
            ' A term that drVAL reads as above 0 uses a three-place condition, and other terms use
            ' a two-place one.
            If drVAL(검색어, True) > 0 Then
                조건문 = eaFkVdCf4(2236922) & 검색어SQL & eaFkVdCf4(2236956) & 검색어SQL & eaFkVdCf4(2236980) & 검색어SQL & eaFkVdCf4(2237002)
            Else
                조건문 = eaFkVdCf4(2237008) & 검색어SQL & eaFkVdCf4(2237052) & 검색어SQL & eaFkVdCf4(2237094)
            End If
        End If

        Select Case cb입출금.SelectedIndex
            ' Index 0 adds no deposit or withdrawal filter.
            Case 0
            Case 1
                조건문 &= eaFkVdCf4(2237104)

            Case 2
                조건문 &= eaFkVdCf4(2237136)

            Case 3
                조건문 &= eaFkVdCf4(2237166)

            Case 4
                조건문 &= eaFkVdCf4(2237278)
        End Select

        Dim 시작일 As String = J_DTOC(dt1.Value, True, 0)
        Dim 종료일 As String = J_DTOC(dt2.Value, True, 0)

        ' The date clause depends on aaqe: two fixed values select fixed forms, and any other
        ' value is placed into the clause itself.
        If aaqe = eaFkVdCf4(2237388) Then
            조건문 &= eaFkVdCf4(2237394) & 시작일 & eaFkVdCf4(2237440) & 종료일 & eaFkVdCf4(2237458) & 종료일 & eaFkVdCf4(2237494)
        ElseIf aaqe = eaFkVdCf4(2237584) Then
            조건문 &= eaFkVdCf4(2237592) & 시작일 & eaFkVdCf4(2237638) & 종료일 & eaFkVdCf4(2237656)
        Else
            조건문 &= eaFkVdCf4(2237664) & 시작일 & eaFkVdCf4(2237712) & 종료일 & eaFkVdCf4(2237730) & aaqe & eaFkVdCf4(2237812) & 종료일 & eaFkVdCf4(2237830) & aaqe & eaFkVdCf4(2237946)
        End If
        쿼리문 = eaFkVdCf4(2237956) & aapx & eaFkVdCf4(2238036) & aani & eaFkVdCf4(2238068) & 조건문 & eaFkVdCf4(2238076)
        ' The final query puts aapx and aani around the built condition.
        LoadBankTransactions(쿼리문, 검색어)
    End Sub
    Private Sub bt저장된계좌조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장된계좌조회.Click
        fp.FocusRenderer = Nothing
        Me.fpS.ColumnHeader.Cells(1, 0).Value = False
        lbColor거래처중복.Visible = False
        lb거래처중복.Visible = False
        ' Resets the grid layout and sets cb입출금 to index 0 before loading the saved account
        ' entries.
        fpS_화면조정_시디(True)
        cb입출금.SelectedIndex = 0
        F계좌내역조회()

        ' After loading, columns 0–9 of every row get the same fixed background.
        For col As Integer = 0 To 9
            For row As Integer = 0 To fpS.RowCount - 1
                fpS.Cells(row, col).BackColor = System.Drawing.ColorTranslator.FromHtml(eaFkVdCf4(2238148))

            Next

        Next
    End Sub


End Class
