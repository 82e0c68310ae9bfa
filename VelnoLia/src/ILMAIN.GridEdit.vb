' Handles keyboard-driven editing of a grid where each entry line takes two sheet rows, an even
' row and the odd row after it, as F줄번호 maps them. fp_KeyUp and fp_EditModeOn find the active line
' and which of its two rows is active. Then, by the active column, they pick a lookup, a
' recalculation or an IME mode, with every column index resolved through f.pos or f2.pos. F다음줄이동,
' F줄이동 and F입력줄이동 move the cursor, call F줄추가 when the target is near the end, and leave the grid
' in edit mode. F저장 saves through m전표시트 only while m변경됨 is True, and fp_KeyUp sets that flag.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared by fp_KeyUp just before each F품목선택 call.
    ''' </summary>
    Dim wlw As Boolean  '처방코드,처방명
    ''' <summary>
    ''' Cleared by fp_KeyUp before F거래처선택 and before wpt.
    ''' </summary>
    Dim wly As Boolean  '검사명
    ''' <summary>
    ''' Cleared by fp_KeyUp before wpu.
    ''' </summary>
    Dim wlz As Boolean  '수납만
    ''' <summary>
    ''' Cleared by fp_KeyUp before F수입금액처리 and F지출금액처리.
    ''' </summary>
    Dim wma As Boolean
    ''' <summary>
    ''' Passed to F줄추가 every time this code adds a line.
    ''' </summary>
    Dim m거래처키강제 As Integer  '거래처키강제

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Dim nKind As Integer
        Dim bFirstLine As Boolean
        Dim nRow, nCol As Integer
        Dim bArrow As Boolean
        Dim nLine As Integer
        ' Arrow keys count only when cfgFARROW_MOV is 1; any other key, or an arrow when that
        ' option is off, leaves at once.
        bArrow = (config.cfgFARROW_MOV = 1) And (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down)
        If e.KeyCode <> Keys.Return And bArrow = False Then Exit Sub
        nRow = fpS.ActiveRowIndex
        ' bFirstLine is True when drMOD(nRow, 2) is 0, and nLine is the index that both rows of
        ' the pair share.
        bFirstLine = util.BooIF(util.drMOD(nRow, 2) = 0, True, False)
        nLine = F줄번호(nRow)
        nCol = fpS.ActiveColumnIndex
        ' nKind is read from the line's first row and drives the kind-based branches below.
        nKind = fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C5FD0, True, True)).Value
        ' F현재줄표시 is called with True before the dispatch and with False at the end of the method.
        F현재줄표시(True)
        If e.KeyCode = Keys.Escape Then  '처방검색표올리기.
            fp.EditMode = False
            Exit Sub
        End If
        If Me.bt저장.Enabled = False Then Exit Sub
        ' Any handled key marks the screen changed, so F저장 saves even if the routine called below
        ' alters nothing.
        m변경됨 = True
        '처방행
        If bFirstLine = True Then
            ' Each branch fires only when the active column matches and the checked cell of this
            ' line is unlocked; the first matching branch wins.
            If nCol = Me.f.pos(&H1C5FE0, True, True) And fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C5FE8, True, True)).Locked = False Then  '처방코드.
                wqf(True, True)
            ElseIf nCol = Me.f.pos(&H1C5FF0, True, True) And fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C5FF6, True, True)).Locked = False Then  'cd_수가.
                wly = False
                F거래처선택()  '수가검색.
            ElseIf nCol = Me.f.pos(&H1C6000, True, True) And fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C6008, True, True)).Locked = False Then  '처방명칭.
                ' Kinds 7 and 8 skip the search and move focus: to the code cell when it is
                ' editable, otherwise to a cell on the second row.
                If nKind = 7 Or nKind = 8 Then  '주사코드가 7번이면 약품이므로 약품검색으로 간다.
                    If fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C5FD0, True, True)).Locked = False Then  '약품이면서 약품코드 수정가능이면.
                        fpS.SetActiveCell(ILUTIL.L1(nLine), Me.f.pos(&H1C5FD0, True, True))  '코드로.
                    Else
                        fpS.SetActiveCell(ILUTIL.L2(nLine), Me.f2.pos(&H1C5FF0, True, True))
                    End If
                Else  '처방검색.
                    wly = False
                    wpt()
                End If
            ElseIf nCol = Me.f.pos(&H1C6018, True, True) And fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C6020, True, True)).Locked = False Then  '검사명
                wlz = False
                wpu()
            ElseIf nCol = Me.f.pos(&H1C6030, True, True) And fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C6036, True, True)).Locked = False Then '수납만.
                wqg(True)
                '2줄.
            End If
        Else
            ' Second-row columns; the same rule applies: active column match plus an unlocked
            ' cell.
            If nCol = Me.f2.pos(&H1C6050, True, True) And fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C6058, True, True)).Locked = False Then  '처방 명
                '특정주사.
                Dim zc(7) As Integer
                ' Kinds 5, 6, 7, 8, 11, 12, 29 and 30 take the amount routine instead of item
                ' selection; the test passes when ASCAN returns more than -1.
                zc(0) = 5 : zc(1) = 6 : zc(2) = 7 : zc(3) = 8
                zc(4) = 11 : zc(5) = 12 : zc(6) = 29 : zc(7) = 30
                If util.ASCAN(zc, nKind) > -1 Then
                    wma = False : F수입금액처리()
                    fp.EditMode = True
                Else
                    ' When the quantity cell is locked, the item picker runs; when it is editable,
                    ' focus moves there instead.
                    If fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C6078, True, True)).Locked = True Then  '용량.
                        wlw = False : F품목선택() '용량
                        '검색표 올리기
                        fp.EditMode = True
                    Else
                        fpS.SetActiveCell(ILUTIL.L2(nLine), Me.f2.pos(&H1C6080, True, True))
                        fp.EditMode = True
                    End If
                End If
            ElseIf nCol = Me.f2.pos(&H1C60B0, True, True) And fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C60B8, True, True)).Locked = False Then  '용량.
                '특정주사.
                Dim zc(7) As Integer
                zc(0) = 5 : zc(1) = 6 : zc(2) = 7 : zc(3) = 8
                zc(4) = 11 : zc(5) = 12 : zc(6) = 29 : zc(7) = 30
                ' Same kind list as above, but this column calls F지출금액처리.
                If util.ASCAN(zc, nKind) > -1 Then
                    wma = False : F지출금액처리()
                    fp.EditMode = True
                Else
                    wlw = False : F품목선택() '용량
                    '검색표 올리기
                    fp.EditMode = True
                End If
            ElseIf nCol = Me.f2.pos(&H1C60E0, True, True) And fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C60E8, True, True)).Locked = False Then '실시량
                ' Each remaining column triggers one recalculation routine, passing True.
                F금액부가세재계산(True)
            ElseIf nCol = Me.f2.pos(&H1C6110, True, True) And fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C6118, True, True)).Locked = False Then '횟수
                F재료단가적용(True)
            ElseIf nCol = Me.f2.pos(&H1C6140, True, True) And fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C6148, True, True)).Locked = False Then '일수
                wqd(True)
            ElseIf nCol = Me.f2.pos(&H1C6170, True, True) And fpS.Cells(ILUTIL.L2(nLine), Me.f2.pos(&H1C6178, True, True)).Locked = False Then
                F부가세재계산(True)
            End If
        End If
        F현재줄표시(False)
    End Sub

    Private Sub fp_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.Enter
        F현재줄표시(False)
    End Sub

    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        Dim nCol, nLine As Integer, bFirstLine As Boolean
        Dim nRow As Integer
        nRow = fpS.ActiveRowIndex
        bFirstLine = util.BooIF(util.drMOD(nRow, 2) = 0, True, False)
        nLine = F줄번호(nRow)
        nCol = fpS.ActiveColumnIndex
        If bFirstLine Then
            ' Only the listed columns change the IME; any other column keeps the current mode.
            Select Case nCol
                Case Me.f.pos(&H1C5FE0, True, True), Me.f.pos(&H1C5FF0, True, True), Me.f.pos(&H1C6000, True, True) '처방, 코드, 약품명
                    ' For each config value, 2 selects Alpha, 3 leaves the IME unchanged and any
                    ' other value selects Hangul. cfgFHAN_ON1 covers these columns, cfgFHAN_ON3
                    ' the 검사명 column and cfgFHAN_ON2 the second-row columns.
                    Select Case config.cfgFHAN_ON1
                        Case 2 : fp.ImeMode = ImeMode.Alpha
                        Case 3
                        Case Else : fp.ImeMode = ImeMode.Hangul
                    End Select
                Case Me.f.pos(&H1C6018, True, True) '검사명
                    Select Case config.cfgFHAN_ON3
                        Case 2 : fp.ImeMode = ImeMode.Alpha
                        Case 3
                        Case Else : fp.ImeMode = ImeMode.Hangul
                    End Select
            End Select
        Else
            Select Case nCol
                Case Me.f2.pos(&H1C6050, True, True), Me.f2.pos(&H1C60B0, True, True) '처방명, 용량
                    Select Case config.cfgFHAN_ON2
                        Case 2 : fp.ImeMode = ImeMode.Alpha
                        Case 3
                        Case Else : fp.ImeMode = ImeMode.Hangul
                    End Select
            End Select
        End If

    End Sub

    Private Function F저장(ByVal conn As OleDbConnection) As Boolean
        ' With nothing changed, the method reports success without touching the database.
        If m변경됨 = False Then Return True
        Dim nLine As Integer, decPay, decNonPay As Decimal
        For nLine = 0 To F줄수() - 1
            Dim z As String = "@"
            Dim nKind As Integer = fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C69B4, True, True)).Value
            Dim tot As Decimal = fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C69C8, True, True)).Value

            ' Only kinds 29 and 30 are summed, into separate totals.
            If nKind = 29 Or nKind = 30 Then
                If nKind = 29 Then decPay += ILUTIL.BUHO(z, tot) Else decNonPay += ILUTIL.BUHO(z, tot)
            End If
        Next
        ' Example: if the kind-29 sum comes to 50000 and the kind-30 sum to 40000, a message is
        ' shown and False is returned before SaveData runs.
        If decPay <> decNonPay Then
            util.SIGN("급여,비급여 비율이 맞지 않습니다.[20:80]", 2, "", True, False, True)
            Return False
        End If

        With m전표시트
            .mUpdate = m변경됨 : .mDate = Me.mDate : .InWork = Me.InWork : .InWork전체입력 = Me.InWork
            ' SaveData's result clears m변경됨 on success and leaves it True on failure.
            m변경됨 = Not .SaveData(False, False)
        End With

        ' A False here makes the method report failure even though SaveData has already run.
        If MainUt.WOLGEMAGAM(conn, mDate, True) = False Then Return False
        Return Not m변경됨
    End Function

    Private Function F마지막입력줄() As Integer
        Dim nLine As Integer
        ' Scans from the bottom, so the result is the highest line that F입력줄여부 accepts.
        For nLine = F줄수() - 1 To 0 Step -1
            If F입력줄여부(nLine) Then
                If nLine = F줄수() - 1 Then F줄추가(Me.m거래처키강제, True)
                Return nLine
            End If
        Next
        Return 0
    End Function

    Private Function F줄번호(ByVal nRow As Integer) As Integer
        Dim nLine As Integer = 0
        If util.drMOD(nRow, 2) = 0 Then
            ' Example: row 6 gives 6 / 2 = 3, and row 7 through the Else branch gives (7 - 1) / 2
            ' = 3.
            nLine = nRow / 2
        Else
            nLine = (nRow - 1) / 2
        End If
        Return nLine
    End Function

    Private Function F줄수() As Integer
        Dim mlRowCount As Integer
        ' The Double quotient is rounded into an Integer half to even, so an odd RowCount of 7
        ' gives 4 and 5 gives 2; even counts divide exactly.
        mlRowCount = fpS.RowCount / 2
        Return mlRowCount
    End Function

    Private Function F빈줄() As Integer
        Dim mlRowCount As Integer, TF As Boolean
        TF = False
        mlRowCount = F줄수()
        ' The result is the first line F입력줄여부 rejects, or F줄수() when every line is filled.
        For nLine As Integer = 0 To F줄수() - 1
            '맨밑 빈줄.
            If F입력줄여부(nLine) = False Then mlRowCount = nLine : Exit For  '2007.11.16
        Next
        ' Example: with 10 lines and the first empty one at 8, 8 >= 8, so F줄추가 runs before 8 is
        ' returned.
        If mlRowCount >= F줄수() - 2 Then F줄추가(Me.m거래처키강제, True)
        '빈줄이 없으면 입력하려는데도 못들어간다.

        Return mlRowCount
    End Function

    '보험체크 하면 1번만 들어오고, 비급여체크하면 2번 들어온다.

    Private Sub F다음줄이동(Optional ByVal blBack As Boolean = False, Optional ByVal blNoMove As Boolean = False)
        Dim nLine As Integer
        ' blBack keeps the current line as the target instead of the next one.
        If blBack = True Then
            nLine = F줄번호(fpS.ActiveRowIndex)
        Else
            nLine = F줄번호(fpS.ActiveRowIndex) + 1
        End If
        ' A target within the last two lines adds a line first.
        If nLine >= F줄수() - 2 Then F줄추가(Me.m거래처키강제, True)

        F현재줄표시(True)
        If blNoMove = False Then F줄이동(nLine)
        F현재줄표시(False)

        ' Only a forward move onto a line that looks blank is prefilled from wms and wmt. The
        ' blank test accepts a non-zero code when mCustKey is one of the two listed keys.
        If blBack = False And blNoMove = False And wms <> "" Then
            Dim nCode, nIO As Integer, nQty, dblDan, dblAmt As Decimal
            nCode = fpS.Cells(ILUTIL.L1(nLine), f.pos(&H1C5FE0, True, True)).Value
            nIO = fpS.Cells(ILUTIL.L1(nLine), f.pos(&H1C5FF0, True, True)).Value
            nQty = fpS.Cells(ILUTIL.L1(nLine), f.pos(&H1C632C, True, True)).Value
            dblDan = fpS.Cells(ILUTIL.L1(nLine), f.pos(&H1C6340, True, True)).Value
            dblAmt = fpS.Cells(ILUTIL.L1(nLine), f.pos(&H1C6354, True, True)).Value

            If (nCode = 0 Or mCustKey = "77777777" Or mCustKey = "88888888") _
                And nIO = 0 And nQty = 0 And dblDan = 0 And dblAmt = 0 Then
                fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C6368, True, True)).Text = wms
                fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C6380, True, True)).Text = "0"
                fpS.Cells(ILUTIL.L1(nLine), Me.f.pos(&H1C63AA, True, True)).Text = wmt

                ' The connection exists only for the wno call and is closed in Finally, even when
                ' wno throws.
                Dim Conn As New OleDb.OleDbConnection(config.ConnStr)
                Conn.Open()
                Try
                    wno(Conn, nLine, nLine, False)
                Finally
                    Conn.Close()
                End Try

                ' F줄이동 runs again so focus follows the kind of the prefilled line.
                F줄이동(nLine)
            End If
        End If

        ' Edit mode is switched on in every path, including when no move happened.
        fp.EditMode = True

    End Sub

    Private Sub F줄이동(ByVal CurRow As Integer)
        ' A line index past the end is replaced by F빈줄's result, which may also add a line.
        If CurRow > F줄수() - 1 Then
            CurRow = F빈줄()
        End If  '전체가 다 찼으면 빈줄이나  있는 줄로가라.
        Dim lY As Integer
        F현재줄표시(True)  '포커스.
        ' lY, the kind read from the first row, picks the target cell in both layouts below.
        lY = fpS.Cells(ILUTIL.L1(CurRow), Me.f.pos(&H1C5FF0, True, True)).Value
        ' The two listed customer keys use their own kind-to-cell table.
        If mCustKey = "77777777" Or mCustKey = "88888888" Then  '일반약제
            Select Case lY
                Case 7
                    fpS.SetActiveCell(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6230, True, True))
                Case 10, 15
                    ' The JUNINP3 default is written only into an empty cell. cfgFJUNINP3 values 2
                    ' and 3 choose the column, and any other value writes nothing.
                    If fpS.Cells(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6260, True, True)).Text = "" Then
                        Select Case config.cfgFJUNINP3
                            Case 1
                            Case 2 : fpS.Cells(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6288, True, True)).Text = util.cfgRead("JUNINP3", "", "")
                            Case 3 : fpS.Cells(ILUTIL.L2(CurRow), Me.f2.pos(&H1C62B0, True, True)).Text = util.cfgRead("JUNINP3", "", "")
                        End Select
                    End If
                    fpS.SetActiveCell(ILUTIL.L2(CurRow), Me.f2.pos(&H1C62D8, True, True))
                Case Else  '1줄로 포커스.
                    ' Only when cfgFJUNINP is 2 is the JUNINP default written, and only into an
                    ' empty cell.
                    If config.cfgFJUNINP = 2 Then '2번 열람.
                        If fpS.Cells(ILUTIL.L1(CurRow), Me.f.pos(&H1C63C0, True, True)).Text = "" Then
                            fpS.Cells(ILUTIL.L1(CurRow), Me.f.pos(&H1C63F0, True, True)).Text = util.cfgRead("JUNINP", "", "")
                        End If
                    End If
                    fpS.SetActiveCell(ILUTIL.L1(CurRow), Me.f.pos(&H1C6424, True, True))
            End Select
        Else  '약제검색.
            ' For every other customer key, the kind decides which row and column get focus.
            Select Case lY
                Case 5, 6
                    fpS.SetActiveCell(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6450, True, True))  '약품은 검색으로 !!.
                Case 7, 8, 29, 30
                    fpS.SetActiveCell(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6460, True, True))
                Case 9 '원외/원내.
                    fpS.SetActiveCell(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6474, True, True))
                Case 11, 12, 22, 23
                    fpS.SetActiveCell(ILUTIL.L1(CurRow), Me.f.pos(&H1C6494, True, True))
                Case Else
                    If fpS.Cells(ILUTIL.L2(CurRow), Me.f2.pos(&H1C64BC, True, True)).Text = "" Then
                        Select Case config.cfgFJUNINP3
                            Case 1
                            Case 2 : fpS.Cells(ILUTIL.L2(CurRow), Me.f2.pos(&H1C64E4, True, True)).Text = util.cfgRead("JUNINP3", "", "")
                            Case 3 : fpS.Cells(ILUTIL.L2(CurRow), Me.f2.pos(&H1C650C, True, True)).Text = util.cfgRead("JUNINP3", "", "")
                        End Select
                    End If
                    fpS.SetActiveCell(ILUTIL.L2(CurRow), Me.f2.pos(&H1C6558, True, True))
            End Select
        End If
        F현재줄표시(False)
        fp.EditMode = True

    End Sub

    Private Sub F입력줄이동(Optional ByVal blCD As Boolean = False)  '코드에서 오는가?
        ' F빈줄 may add a line before returning the index.
        Dim nLine As Integer = F빈줄()  '입력가능한 줄을 찾는다.
        ' blCD sends focus straight to a second-row cell; otherwise F줄이동 picks the cell from the
        ' line's kind.
        If blCD Then
            fpS.SetActiveCell(ILUTIL.L2(nLine), Me.f.pos(&H1C6580, True, True))
            fp.EditMode = True
        Else
            F줄이동(nLine)  '포커스,검사명 주사코드 확인후
        End If
    End Sub
End Class
