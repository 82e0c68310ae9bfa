Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds either a start date computed from a period setting or the raw configured text,
    ''' depending on is기간지정.
    ''' </summary>
    Dim strLastDate As String
    Dim strValues() As Object
    Dim strValuesX() As Object
    Dim str미수기간기본 As String
    Dim str미수기간키 As String
    Dim is기간지정 As Boolean
    Dim str여신기간기본 As String
    Dim str여신기간키 As String
    Dim str미수항목기본 As String
    Dim str미수항목키 As String
    Dim str미수항목값 As String
    ''' <summary>
    ''' Numeric flags split from the active mode's 항목 setting. set표시항목 uses them to blank pairs of
    ''' strValues.
    ''' </summary>
    Dim str항목값() As String
    Dim str여신항목기본 As String
    Dim str여신항목키 As String
    Dim str여신항목값 As String
    Dim str미수비고기본 As String
    Dim str미수비고키 As String
    Dim str미수비고값 As String
    Dim str여신비고기본 As String
    Dim str여신비고키 As String
    Dim str여신비고값 As String
    Dim strValues2() As String
    ''' <summary>
    ''' Fixed column indexes used directly, unlike the columns looked up with fp.pos.
    ''' </summary>
    Dim pos거래처코드 As Integer
    Dim pos거래처명 As Integer
    Dim pos거래처 As Integer
    Dim pos채종 As Integer
    Dim pos채종명 As Integer
    Dim str다중선택예금주 As String
    ''' <summary>
    ''' The release loop counts checked rows here and then subtracts one before releasing.
    ''' </summary>
    Dim cnt선택행 As Integer

    ''' <summary>
    ''' Looks up at most 15 client records whose 예금주 equals this row's 예금주, once with "(주)" removed
    ''' and once as typed, and shows them in J_예금주매칭. If the user saves, the chosen code and name go
    ''' into the row, 속성순환 and 속성 are reset from the client's stored 속성, and set조회기간금액표시 is called
    ''' with that code and row.
    ''' </summary>
    Private Sub 예금주매칭(row As Integer)
        Dim strSub As String = ""
        ' strSub adds a filter on [사원] only when config.x사원고정 is nonzero; with zero the query is
        ' not narrowed by employee.
        If config.x사원고정 <> 0 Then
            strSub = " and [사원] = " & config.x사원고정 & " "
        End If

        Dim da As New OleDb.OleDbDataAdapter()
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)

        Dim sql As String = " SELECT top 15 [거래처코드],[업체명], Max([매출일자]) as 최근매출일자,[사원],[관리3] "
        sql &= "  FROM [거래처] "
        sql &= ""
        ' For a 예금주 of "(주)AB", this condition compares against "AB" and the next one against
        ' "(주)AB". Doubling single quotes keeps a name such as "A'B" inside the SQL string
        ' literal.
        sql &= "  where ([예금주]='" & fpS.Cells(row, pos("예금주", True, True)).Text.Trim().Replace("(주)", "").Replace("'", "''") & "') "
        sql &= "  Or ([예금주]='" & fpS.Cells(row, pos("예금주", True, True)).Text.Trim().Replace("'", "''") & "') "
        sql &= ""
        sql &= "" & strSub & ""
        sql &= ""
        sql &= "" & strSub & ""
        sql &= ""
        sql &= "" & strSub & ""
        sql &= ""
        sql &= "" & strSub & ""
        ' Grouping with Max([매출일자]) gives one row per client carrying its most recent sale date,
        ' and TOP 15 caps the list shown in the dialog.
        sql &= " group by [거래처코드],[업체명],[사원],[관리3] "
        da = New OleDb.OleDbDataAdapter(sql, conn)
        Dim cb As New OleDb.OleDbCommandBuilder(da)

        Dim dt As New DataTable
        da.Fill(dt)
        Dim frm As J_예금주매칭 = New J_예금주매칭
        frm.dt = dt
        frm.예금주 = fpS.Cells(row, pos("예금주", True, True)).Text.Trim()
        ' The dialog is modal, so isSaved and the 선택_ values are read only after it closes.
        frm.ShowDialog()

        ' If nothing is saved, the row is left exactly as it was.
        If frm.isSaved Then
            Dim temp거래처코드 As Integer = 0
            Dim temp거래처 As String
            Dim sel거래처코드 As String
            Dim sel거래처 As String

            Dim clr As Color
            Dim 속성순환 As Integer
            ' A Color that is declared but never assigned holds Color.Empty, so this resets the
            ' code cell's back color instead of setting a new one.
            fpS.Cells(row, pos거래처코드).BackColor = clr
            sel거래처코드 = frm.선택_거래처코드
            sel거래처 = frm.선택_거래처
            Dim conn2 As New OleDb.OleDbConnection(config.ConnStr)
            conn2.Open()

            속성순환 = CInt(DBUtil.GuraeReadFast(conn2, "select [속성] from [거래처] where [거래처코드] = ", CInt(sel거래처코드), False, False).ToString())
            conn2.Close()
            ' When 속성순환 reads "일반" or is blank, the stored value is replaced with 16 if the 속성
            ' column reads "순환", otherwise with 126. When it reads "순환", the stored value is kept.
            If (fpS.Cells(row, pos("속성순환", True, True)).Text = "일반") Or (fpS.Cells(row, pos("속성순환", True, True)).Text = "") Then
                If (fpS.Cells(row, pos("속성", True, True)).Text = "순환") Then
                    속성순환 = 16
                Else
                    속성순환 = 126
                End If
                temp거래처코드 = CInt(sel거래처코드)
                temp거래처 = sel거래처
            ElseIf (fpS.Cells(row, pos("속성순환", True, True)).Text = "순환") Then
                temp거래처코드 = CInt(sel거래처코드)
                temp거래처 = sel거래처
            End If

            fpS.Cells(row, pos거래처코드).Text = CStr(temp거래처코드)
            fpS.Cells(row, pos거래처명).Text = temp거래처

            ' The number goes into 속성순환, and its label from config.GURARR goes into 속성, so the two
            ' columns stay consistent.
            fpS.Cells(row, pos("속성순환", True, True)).Text = CStr(속성순환)
            fpS.Cells(row, pos("속성", True, True)).Text = config.GURARR(속성순환)
            set조회기간금액표시(temp거래처코드, row)
        End If
    End Sub

    ''' <summary>
    ''' Multi-select mode checks every checked row before releasing any of them, so a single blocked
    ''' row stops the whole batch. Single mode applies the same checks to the active row only. Both
    ''' modes call set속성 once at the end.
    ''' </summary>
    Private Sub btn전표지정해지_Click(sender As System.Object, e As System.EventArgs) Handles btn전표지정해지.Click
        If fpS.RowCount = 0 Then
            Return
        End If
        cnt선택행 = 0
        str다중선택예금주 = ""
        If chk다중선택.Checked = True Then
            Dim IsBut = False
            Dim cnt = 0
            Dim cnt2 = 0
            For i = 0 To fpS.RowCount - 1
                ' Only rows whose check cell Value is True take part.
                If fpS.Cells(i, pos("", True, True)).Value = True Then
                    ' Keeps the part of 예금주 that util.SUBS returns for 3 and 8, with spaces
                    ' removed. Because it is overwritten on each pass, it ends up holding the
                    ' value from the last checked row.
                    Dim tempStr = Replace(util.SUBS(fpS.Cells(i, pos("예금주", True, True)).Text, 3, 8), " ", "")

                    If util.drVAL(fpS.Cells(i, pos("전표지정의뢰", True, True)).Text, True) = 1 Then
                        MsgBox("전표지정 의뢰한 건은 해지가 불가능합니다.")
                        Return
                    Else
                        ' A checked row in 출고 or 반품 state ends the click silently, before any row
                        ' has been released.
                        If (fpS.Cells(i, pos("상태", True, True)).Text = "출고" Or fpS.Cells(i, pos("상태", True, True)).Text = "반품") Then
                            '출고나 반품건은 해지가 불가능함
                            Return
                        Else
                            IsBut = True
                            cnt = cnt + 1
                            cnt선택행 = cnt선택행 + 1
                            str다중선택예금주 = tempStr
                        End If
                    End If

                End If
            Next
            If IsBut = False Then
                MsgBox("해지할 건이 없습니다.")
                Return
            End If
            Dim 순서 = 1
            ' 순서 is 1, so only the first checked row can trigger the confirmation. For example, if
            ' rows 2 and 5 are checked and only row 5 has a 전표번호, no question is asked and both
            ' are released. Answering anything but Yes returns before any release.
            cnt선택행 = cnt선택행 - 1
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, pos("", True, True)).Value = True Then
                    cnt2 = cnt2 + 1
                    If 순서 = cnt2 Then
                        If fpS.Cells(i, pos("전표번호", True, True)).Text <> "" Then
                            Dim msgAns5 As MsgBoxResult = MsgBox("전표지정 해지시 매입처리한 전표도 자동으로 삭제합니다.", MsgBoxStyle.YesNo)
                            If msgAns5 <> MsgBoxResult.Yes Then
                                Return
                            End If
                        End If
                    End If
                    전표지정해지(i)
                End If
            Next
            ' Clears the header check cell and every row check so the next click starts with
            ' nothing selected.
            fpS.ColumnHeader.Cells(1, 0).Value = False
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, pos("", True, True)).Value = False
            Next
            set속성()
        Else
            ' Single mode works on ActiveRowIndex, whether or not that row is checked.
            If util.drVAL(fpS.Cells(fpS.ActiveRowIndex, pos("전표지정의뢰", True, True)).Text, True) = 1 Then
                MsgBox("전표지정 의뢰한 건은 해지가 불가능합니다.")
                Return
            Else
                If (fpS.Cells(fpS.ActiveRowIndex, pos("상태", True, True)).Text = "출고" Or fpS.Cells(fpS.ActiveRowIndex, pos("상태", True, True)).Text = "반품") Then
                    Return
                Else
                    ' The question is asked only when a 전표번호 exists. Answering No leaves the row
                    ' assigned.
                    If fpS.Cells(fpS.ActiveRowIndex, pos("전표번호", True, True)).Text <> "" Then
                        Dim msgAns As MsgBoxResult = MsgBox("전표지정 해지시 매입처리한 전표도 자동으로 삭제합니다.", MsgBoxStyle.YesNo)
                        If msgAns = MsgBoxResult.No Then
                            Return
                        End If
                    End If
                    전표지정해지(fpS.ActiveRowIndex)
                    set속성()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only horizontal alignment is changed, to center, for a fixed set of columns; no colors are
    ''' touched.
    ''' </summary>
    Private Sub 색변경(row As Integer)
        fpS.Cells(row, pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("전표번호", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("주문번호", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("품번", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("속성순환", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("상태", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("전표지정의뢰", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos거래처코드).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos거래처).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same centering as 색변경 except for the 속성순환 column, which is left as it is.
    ''' </summary>
    Private Sub 색변경미지정(row As Integer)
        fpS.Cells(row, pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        fpS.Cells(row, pos("전표번호", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("주문번호", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("품번", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("상태", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos("전표지정의뢰", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center


        fpS.Cells(row, pos거래처코드).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Cells(row, pos거래처).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same lookup and dialog as 예금주매칭, but it matches on 거래처명 and writes the result into the pos채종
    ''' and pos채종명 cells without any 속성 handling.
    ''' </summary>
    Private Sub 거래처매칭(row As Integer)
        Dim strSub As String = ""
        If config.x사원고정 <> 0 Then
            strSub = " and [사원] = " & config.x사원고정 & " "
        End If

        Dim da As New OleDb.OleDbDataAdapter()
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)

        Dim sql As String = " SELECT top 15 [거래처코드],[업체명], Max([매출일자]) as 최근매출일자,[사원],[관리3] "
        sql &= "  FROM [거래처] "
        sql &= "  where ([거래처명]='" & fpS.Cells(row, pos("거래처명", True, True)).Text.Trim().Replace("'", "''") & "') "
        sql &= ""
        sql &= "" & strSub & ""
        sql &= ""
        sql &= "" & strSub & ""
        sql &= " group by [거래처코드],[업체명],[사원],[관리3]"
        da = New OleDb.OleDbDataAdapter(sql, conn)
        Dim cb As New OleDb.OleDbCommandBuilder(da)

        Dim dt As New DataTable
        da.Fill(dt)
        Dim frm As J_예금주매칭 = New J_예금주매칭
        frm.dt = dt
        frm.예금주 = fpS.Cells(row, pos("거래처명", True, True)).Text.Trim()
        frm.ShowDialog()

        If frm.isSaved Then
            Dim clr As Color
            ' Both cells get Color.Empty, which clears any earlier highlight.
            fpS.Cells(row, pos채종).BackColor = clr
            fpS.Cells(row, pos채종명).BackColor = clr
            fpS.Cells(row, pos채종).Text = frm.선택_거래처코드

            fpS.Cells(row, pos채종명).Text = frm.선택_거래처
            ' CInt requires 선택_거래처코드 to be numeric text.
            set조회기간금액표시(CInt(frm.선택_거래처코드), row)
        End If
    End Sub

    ''' <summary>
    ''' Opens J_Setting1906. After a save, it rereads the period, 항목 flags and 비고 text for whichever
    ''' mode rb여신 selects. str항목값 must be refreshed before set표시항목 runs.
    ''' </summary>
    Private Sub btn설정_Click(sender As System.Object, e As System.EventArgs) Handles btn설정.Click
        Dim frm As J_Setting1906 = New J_Setting1906
        If rb여신.Checked Then
            frm.whichForm = ""
        Else
            frm.whichForm = ""
        End If
        frm.ShowDialog()
        If frm.isSaved Then
            If rb여신.Checked Then
                ' When the stored setting is blank, the default value is used.
                strLastDate = util.cfgRead(str여신기간키, str여신기간기본, "")
                If strLastDate.Trim() = "" Then
                    strLastDate = str여신기간기본
                End If
            Else
                strLastDate = util.cfgRead(str미수기간키, str미수기간기본, "")
                If strLastDate.Trim() = "" Then
                    strLastDate = str미수기간기본
                End If
            End If
            If strLastDate.Contains("") Then
                is기간지정 = True
                ' The setting is split into at most 2 parts, and the second part picks the start
                ' date. The choices are today, or config.x가상시계 moved back 7 days, 1, 3 or 6
                ' months, with one year back as the fallback. J_DTOC formats the result.
                Dim arr() As String = util.drSPLIT(strLastDate, "", 2, 1000)
                strLastDate = arr(1)
                If strLastDate = "" Then
                    strLastDate = J_config.J_DTOC(Today, True, 0)
                ElseIf strLastDate = "" Then
                    strLastDate = J_config.J_DTOC(config.x가상시계.AddDays(-7), True, 0)
                ElseIf strLastDate = "" Then
                    strLastDate = J_config.J_DTOC(config.x가상시계.AddMonths(-1), True, 0)
                ElseIf strLastDate = "" Then
                    strLastDate = J_config.J_DTOC(config.x가상시계.AddMonths(-3), True, 0)
                ElseIf strLastDate = "" Then
                    strLastDate = J_config.J_DTOC(config.x가상시계.AddMonths(-6), True, 0)
                Else
                    strLastDate = J_config.J_DTOC(config.x가상시계.AddYears(-1), True, 0)
                End If
            Else
                ' Without a period setting, strLastDate keeps the raw text read from config.
                is기간지정 = False
            End If
            If rb여신.Checked Then
                str여신항목값 = util.cfgRead(str여신항목키, str여신항목기본, "")
                If str여신항목값.Trim() = "" Then
                    str여신항목값 = str여신항목기본
                End If
                ' 여신 splits into 6 flags and 미수 into 5. set표시항목 reads index 5 only in 여신 mode, so
                ' these counts and that check must change together.
                str항목값 = util.drSPLIT(str여신항목값, "", 6, 1000)
            Else
                str미수항목값 = util.cfgRead(str미수항목키, str미수항목기본, "")
                If str미수항목값.Trim() = "" Then
                    str미수항목값 = str미수항목기본
                End If
                str항목값 = util.drSPLIT(str미수항목값, "", 5, 1000)
            End If
            set표시항목()
            If rb여신.Checked Then
                str여신비고값 = util.cfgRead(str여신비고키, str여신비고기본, "")
                If str여신비고값.Trim() = "" Then
                    str여신비고값 = str여신비고기본
                End If
                ' Only the slot for the active mode is updated: 0 for 여신, 1 for 미수. The other slot
                ' keeps its earlier value.
                strValues2(0) = str여신비고값
            Else
                str미수비고값 = util.cfgRead(str미수비고키, str미수비고기본, "")
                If str미수비고값.Trim() = "" Then
                    str미수비고값 = str미수비고기본
                End If
                strValues2(1) = str미수비고값
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanks every entry of strValues and the same index of strValuesX. strValuesX must be at
    ''' least as long as strValues.
    ''' </summary>
    Private Sub set조회기간금액표시()
        For i = 0 To strValues.Length - 1
            strValues(i) = ""
            strValuesX(i) = ""
        Next
    End Sub

    ''' <summary>
    ''' Each flag equal to 0 blanks a fixed group of strValues entries: flag 0 clears 0 and 1, flag
    ''' 1 clears 2 and 3, flag 3 clears 6 and 7, flag 4 clears 8, and flag 5 clears 9 and 10 in 여신
    ''' mode only. A nonzero flag leaves its entries untouched and never restores them.
    ''' Convert.ToInt32 needs numeric flags.
    ''' </summary>
    Private Sub set표시항목()
        If Convert.ToInt32(str항목값(0)) = 0 Then
            strValues(0) = ""
            strValues(1) = ""
        End If
        If Convert.ToInt32(str항목값(1)) = 0 Then
            strValues(2) = ""
            strValues(3) = ""
        End If
        If Convert.ToInt32(str항목값(3)) = 0 Then
            strValues(6) = ""
            strValues(7) = ""
        End If

        ' For example, with x사원고정 = 3 and the 사원 setting not equal to 1, entries 4 and 5 stay as
        ' they are whatever flag 2 says. Otherwise flag 2 applies only when the 담당자 setting is not
        ' 1.
        If config.x사원고정 > 0 And Not (util.cfg숫자("통계및출력", "사원", "") = 1) Then

        ElseIf util.cfg숫자("통계및출력", "담당자", "") <> 1 Then
            If Convert.ToInt32(str항목값(2)) = 0 Then
                strValues(4) = ""
                strValues(5) = ""
            End If
        End If


        If util.NullToNum(str항목값(4)) = 0 Then
            strValues(8) = ""
        End If


        If rb여신.Checked Then
            If util.NullToNum(str항목값(5)) = 0 Then
                strValues(9) = ""
                strValues(10) = ""
            End If
        End If


    End Sub

End Class
