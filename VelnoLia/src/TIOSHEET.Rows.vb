Imports System.Data.SqlClient
Imports System.Data.sqlTypes
Imports System.ServiceProcess
Imports System.Security.Cryptography
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the cursor after a set is finished. When the 고객담당꼭입력 setting reads 1, it moves on from
    ''' the current row through GoNextRow. Otherwise it jumps to the first row whose 전표번호 is zero,
    ''' through GoEmptyRow.
    ''' </summary>
    Function Go셋트처리작업완료() As Integer
        If util.cfg숫자(고객담당꼭입력, "", "") = 1 Then
            GoNextRow()
        Else
            GoEmptyRow()
        End If
    End Function

    ''' <summary>
    ''' Scans from the bottom row upward and returns the index of the last row whose 품목코드 is
    ''' positive, or -1 if no row has one. When that row is the grid's final row, 라인증가수 rows are
    ''' appended (and locked through Row증가) first, and the returned index stays the same. Example:
    ''' 10 rows with an item in row 9 makes the grid grow and still returns 9.
    ''' </summary>
    Private Function 마지막품목행() As Integer
        For i As Integer = (fpS.RowCount - 1) To 0 Step -1
            If fpS.Cells(i, f.pos(품목코드, True, True)).Value > 0 Then
                If i = fpS.RowCount - 1 Then
                    Row증가(라인증가수, True)
                End If
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Returns the first row whose 전표번호 is zero, or the last row if every row has a slip number.
    ''' When the chosen row is one of the last two rows, the grid grows by 라인증가수. Example: with 20
    ''' rows and the first zero at row 18, 18 ≥ 18, so the grid grows and 18 is returned.
    ''' </summary>
    Public Function EmptyRow() As Integer
        Dim mTmp, i As Integer
        mTmp = fpS.RowCount - 1

        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, f.pos(전표번호, True, True)).Value = 0 Then
                mTmp = i : Exit For
            End If
        Next

        If mTmp >= (fpS.RowCount - 2) Then
            Row증가(라인증가수, True)
        End If
        Return mTmp
    End Function
    ''' <summary>
    ''' Does nothing while the save button is disabled. is현위치맨앞 starts the search at the current row
    ''' instead of the row below it. is현위치그대로 keeps the current column instead of jumping to 품목코드.
    ''' </summary>
    Public Sub GoNextRow(Optional ByVal is현위치맨앞 As Boolean = False, Optional ByVal is현위치그대로 As Boolean = False)
        If bt저장.Enabled = False Then Exit Sub
        Dim mRow, mT2, i, mCol, nJunNo As Integer,
            nEmptyRow As Integer, nYong As Decimal
        mRow = fpS.ActiveRowIndex
        mCol = fpS.ActiveColumnIndex
        nJunNo = fpS.Cells(mRow, f.pos(전표번호, True, True)).Value
        nYong = util.drVAL(fpS.Cells(mRow, f.pos(품목용량, True, True)).Text, True)
        nEmptyRow = -1

        If is현위치맨앞 = True Then
            mT2 = fpS.ActiveRowIndex
        Else
            mT2 = fpS.ActiveRowIndex + 1
        End If

        ' Column 0's Locked flag, as set by Lock쉬트, decides whether a row counts as open.
        For i = mT2 To fpS.RowCount - 1
            If fpS.Cells(i, 0).Locked = False Then
                nEmptyRow = i : Exit For
            End If
        Next
        ' When no open row is found, the target is the old RowCount, which becomes a valid row
        ' only once Row증가 has appended rows.
        If nEmptyRow = -1 Then
            nEmptyRow = fpS.RowCount
            Row증가(라인증가수, True)
        End If

        ' Without is현위치그대로, GoEmptyRow receives the search start mT2. It uses mT2 only when it
        ' lies inside the grid and otherwise falls back to EmptyRow.
        If is현위치그대로 Then
            F셀편집이동(nEmptyRow, mCol)
        Else
            GoEmptyRow(mT2)
        End If

    End Sub

    ''' <summary>
    ''' Puts the cursor on the 품목코드 column of a target row and first fills in default values.
    ''' EmptyRow runs on every call, so its grid growth happens even when n강제라인 overrides the row it
    ''' returns.
    ''' </summary>
    Public Sub GoEmptyRow(Optional ByVal n강제라인 As Integer = -1)
        Dim mRow, mT2, mCol, nJunNo As Integer,
            n용량 As Decimal
        mRow = fpS.ActiveRowIndex
        mCol = fpS.ActiveColumnIndex
        nJunNo = fpS.Cells(mRow, f.pos(전표번호, True, True)).Value
        n용량 = util.drVAL(fpS.Cells(mRow, f.pos(품목용량, True, True)).Text, True)
        mT2 = EmptyRow()

        ' A forced line is used only if it is between 0 and RowCount-1; any other value keeps the
        ' EmptyRow result.
        If n강제라인 > -1 And n강제라인 <= fpS.RowCount - 1 Then mT2 = n강제라인

        ' With cfgFWORK 38 and InWorkKind 21, blank 단위코드 and 수주번호 cells take m기본단위코드 and m기본수주번호,
        ' and cells that already hold text keep it.
        If config.cfgFWORK = 38 And InWorkKind = 21 Then

            If fpS.Cells(mT2, f.pos(단위코드, True, True)).Text = "" Then
                fpS.Cells(mT2, f.pos(단위코드, True, True)).Text = m기본단위코드
            End If
            If fpS.Cells(mT2, f.pos(수주번호, True, True)).Text = "" Then
                fpS.Cells(mT2, f.pos(수주번호, True, True)).Text = m기본수주번호
            End If

            F셀편집이동(mT2, f.pos(품목코드, True, True))
        Else

            ' Defaults are written only while the row's 창고코드 is still blank. cfgFJUNINP3 picks
            ' which stored setting is written, and any value other than 2 or 3 writes nothing.
            If fpS.Cells(mT2, f.pos(창고코드, True, True)).Text = "" Then
                Select Case config.cfgFJUNINP3
                    Case 2
                        fpS.Cells(mT2, f.pos(창고코드, True, True)).Text = util.cfgRead(고객담당코드, "", "")
                    Case 3
                        fpS.Cells(mT2, f.pos(창고코드, True, True)).Text = util.cfgRead(회사코드, "", "")
                End Select

            End If

            F셀편집이동(mT2, f.pos(품목코드, True, True))
        End If

    End Sub

    ''' <summary>
    ''' Appends nCo rows. With ReLock, Lock쉬트 runs only on the range from the old RowCount to the
    ''' new end, so existing rows keep their locks. Example: 30 rows with nCo 10 applies the lock
    ''' rules to rows 30 to 39.
    ''' </summary>
    Public Sub Row증가(ByVal nCo As Integer, Optional ByVal ReLock As Boolean = True)
        Dim nOldRow As Integer

        nOldRow = fpS.RowCount
        fpS.RowCount += nCo

        If ReLock = True Then
            Lock쉬트(nOldRow)
        End If
    End Sub


    Private Function F셀잠김(ByVal nRow As Integer, ByVal nCol As Integer) As Boolean
        Return fpS.Cells(nRow, nCol).Locked
    End Function

    ''' <summary>
    ''' Locks every row from column 0 through the 라인번호 column with a single range assignment.
    ''' </summary>
    Private Sub Lock라인번호까지()
        fpS.Cells(0, 0, fpS.RowCount - 1, f.pos(라인번호, True, True)).Locked = True
    End Sub

    ''' <summary>
    ''' Recomputes Locked for rows mST..mEN (all rows by default) and for either all columns up to
    ''' f.LastCol or only mCol. Each call overwrites earlier locks in that range, so it must run
    ''' again whenever settings, menu checks or row contents change. Focus returns to fp afterwards.
    ''' </summary>
    Public Sub Lock쉬트(Optional ByVal mST As Integer = -1, Optional ByVal mEN As Integer = -1, Optional ByVal mCol As Integer = -1)
        Dim i, 시작, 마지막, sFlag, s창고 As Integer,
            lks전표번호 As Integer, lks품목코드 As Integer, lks단위코드 As Integer,
            n입력가능 As Boolean, b품목입력 As Boolean, is고객창고입력 As Boolean, JJ As Integer

        Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If mST = -1 Then mST = 0
        If mEN = -1 Then mEN = fpS.RowCount - 1

        If mCol = -1 Then
            시작 = 0 : 마지막 = f.LastCol
        Else
            시작 = mCol : 마지막 = mCol
        End If

        ' These flags are worked out once before the row loop, so every row uses the same setting
        ' values.
        is고객창고입력 = config.cfgFJUN_GUM = 2 Or config.cfgFJUN_GUM = 3 Or config.cfgFJUN_GUM = 6 Or config.cfgFJUN_GUM = 7
        b품목입력 = config.cfgFJUNINP18 = 2 Or config.cfgFWORK = 38

        ' 고객코드 can be edited per line when the 영업란라인별입력 menu item is checked or m물류중앙 is set.
        If ctm영업란라인별입력.Checked = True OrElse m물류중앙 = True Then
            n입력가능 = True
        Else
            n입력가능 = False
        End If

        s창고 = CInt(util.cfg숫자(고객담당꼭입력, "", ""))

        For JJ = mST To mEN
            lks전표번호 = fpS.Cells(JJ, f.pos(전표번호, True, True)).Value
            lks단위코드 = fpS.Cells(JJ, f.pos(단위코드, True, True)).Value
            lks품목코드 = fpS.Cells(JJ, f.pos(품목코드, True, True)).Value
            sFlag = util.drVAL(fpS.Cells(JJ, f.pos(부가세, True, True)).Text, True)

            ' Rows with a positive 품목코드 or a zero 단위코드 get the item-line rules. All other rows go
            ' to the red-row rules below.
            If lks품목코드 > 0 Or lks단위코드 = 0 Then
                For i = 시작 To 마지막

                    ' If the 품목코드 appears in config.x특수목적_비품목코드, every cell in the range is
                    ' locked, whatever the work kind.
                    If Array.IndexOf(config.x특수목적_비품목코드, lks품목코드) > -1 Then
                        fpS.Cells(JJ, i).Locked = True
                        Continue For
                    End If

                    ' For kinds 10 and 27 only the 고객코드 column is opened here. Their other columns
                    ' fall through to the general Select below.
                    If (InWorkKind = 10 Or InWorkKind = 27) AndAlso i = f.pos(고객코드, True, True) Then
                        fpS.Cells(JJ, i).Locked = False
                    ElseIf InWorkKind = 7 Or InWorkKind = 8 Then

                        ' For kinds 7 and 8, a few columns open and all others lock. 순번 locks only
                        ' for kind 7 while 고객담당꼭입력 reads 0.
                        Select Case i
                            Case f.pos(수주번호, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(순번, True, True)
                                fpS.Cells(JJ, i).Locked = (InWorkKind = 7) And s창고 = 0

                            Case f.pos(품목코드, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(단위코드, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(고객코드, True, True)
                                fpS.Cells(JJ, i).Locked = n입력가능 = False
                            Case f.pos(사원코드, True, True)
                                fpS.Cells(JJ, i).Locked = b품목입력 = False
                            Case Else
                                fpS.Cells(JJ, i).Locked = True
                        End Select

                    Else
                        Select Case i
                            Case f.pos(수주번호, True, True)
                                ' Once the row has a slip number and svFS_BALJU is positive, 수주번호
                                ' and 순번 are locked. Before that, 순번 follows the 규격검색 menu check.
                                If lks전표번호 > 0 AndAlso config.svFS_BALJU > 0 Then
                                    fpS.Cells(JJ, i).Locked = True
                                Else
                                    fpS.Cells(JJ, i).Locked = False
                                End If
                            Case f.pos(순번, True, True)
                                fpS.Cells(JJ, i).Locked = ctm규격검색.Checked = False
                                If lks전표번호 > 0 AndAlso config.svFS_BALJU > 0 Then
                                    fpS.Cells(JJ, i).Locked = True
                                End If

                            Case f.pos(부서코드, True, True)
                                If config.cfgFWORK = 38 Then
                                    fpS.Cells(JJ, i).Locked = False
                                Else
                                    fpS.Cells(JJ, i).Locked = True
                                End If

                            Case f.pos(수량, True, True)
                                fpS.Cells(JJ, i).Locked = ctm수량입력.Checked = False
                            Case f.pos(단위코드, True, True)
                                ' 단위코드 stays open when cfgFWORK is 38 or cfgFJUNINP5 is 5 or 6,
                                ' and is locked otherwise.
                                If config.cfgFWORK <> 38 AndAlso util.ASCAN(New Integer() {5, 6}, config.cfgFJUNINP5) <= -1 Then
                                    fpS.Cells(JJ, i).Locked = True
                                Else
                                    fpS.Cells(JJ, i).Locked = False
                                    Continue For
                                End If
                            Case f.pos(단가, True, True)
                                fpS.Cells(JJ, i).Locked = ctm단가입력.Checked = False
                            Case f.pos(추가사항, True, True)
                                fpS.Cells(JJ, i).Locked = (is고객창고입력 = False)
                            Case f.pos(부가세, True, True)
                                ' Checks go in order: a 단위코드 listed in ILUTIL.a부가세Lock전표 locks the
                                ' cell, then an unchecked 부가세입력 locks it. After that, a row flag
                                ' of 1 or 3, or guraeVAT 1, opens the cell only if cfgFJUN_VAT is
                                ' nonzero. Example: sFlag 3 with the menu checked and cfgFJUN_VAT
                                ' 0 gives a locked cell.
                                If util.ASCAN(ILUTIL.a부가세Lock전표, lks단위코드) > -1 Then
                                    fpS.Cells(JJ, i).Locked = True
                                ElseIf ctm부가세입력.Checked = False Then
                                    fpS.Cells(JJ, i).Locked = True
                                Else
                                    If sFlag = 1 Or sFlag = 3 Or guraeVAT = 1 Then
                                        If config.cfgFJUN_VAT = 0 Then
                                            fpS.Cells(JJ, i).Locked = True
                                        Else
                                            fpS.Cells(JJ, i).Locked = False
                                        End If
                                    Else
                                        fpS.Cells(JJ, i).Locked = False
                                    End If
                                End If

                            Case f.pos(사원코드, True, True)
                                fpS.Cells(JJ, i).Locked = (b품목입력 = False)
                            Case f.pos(고객코드, True, True)
                                fpS.Cells(JJ, i).Locked = n입력가능 = False
                            Case f.pos(창고코드, True, True)
                                fpS.Cells(JJ, i).Locked = (is입출고창고용거래() = False)
                            Case f.pos(로트순, True, True)
                                fpS.Cells(JJ, i).Locked = is로트관리() = False
                            ' On item rows, any column not named above is left editable.
                            Case Else
                                fpS.Cells(JJ, i).Locked = False
                        End Select
                    End If
                Next
            Else
                ' Rows with no item and a nonzero 단위코드 are drawn in red. Kinds 7 and 8 switch them
                ' back to black below.
                fpS.Rows(JJ).ForeColor = System.Drawing.Color.Red
                ' For 단위코드 5, 6, 11, 12, 28 or 31 while bt입출금 is disabled, the rest of this row's
                ' rules are skipped.
                If lks단위코드 = 5 Or lks단위코드 = 6 Or lks단위코드 = 11 Or lks단위코드 = 12 Or lks단위코드 = 28 Or lks단위코드 = 31 Then
                    If bt입출금.Enabled = False Then
                        fpS.Cells(JJ, 시작, JJ, 마지막).Locked = True
                        Continue For
                    End If
                End If

                ' For kinds 7 and 8 on these rows, 순번, 품목코드 and 단위코드 open. 수주번호 follows the same
                ' kind-7 and 고객담당꼭입력 test that item rows use for 순번.
                If InWorkKind = 7 Or InWorkKind = 8 Then
                    fpS.Rows(JJ).ForeColor = Color.Black
                    For i = 시작 To 마지막
                        Select Case i
                            Case f.pos(순번, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(수주번호, True, True)
                                fpS.Cells(JJ, i).Locked = (InWorkKind = 7) And s창고 = 0

                            Case f.pos(품목코드, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(단위코드, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(고객코드, True, True)
                                fpS.Cells(JJ, i).Locked = (n입력가능 = False)
                            Case f.pos(사원코드, True, True)
                                fpS.Cells(JJ, i).Locked = (b품목입력 = False)
                            Case Else
                                fpS.Cells(JJ, i).Locked = True
                        End Select
                    Next
                Else
                    ' For other kinds, only 지불방법 and the setting-driven columns can open. 수량 stays
                    ' locked for 단위코드 5, 6, 9, 28 or 31, and every other column is locked.
                    For i = 시작 To 마지막
                        Select Case i
                            Case f.pos(지불방법, True, True)
                                fpS.Cells(JJ, i).Locked = False
                            Case f.pos(수량, True, True)
                                If util.ASCAN(New Integer() {5, 6, 9, 28, 31}, lks단위코드) > -1 Then
                                    fpS.Cells(JJ, i).Locked = True
                                Else
                                    fpS.Cells(JJ, i).Locked = False
                                End If

                            Case f.pos(고객코드, True, True)
                                fpS.Cells(JJ, i).Locked = (n입력가능 = False)
                            Case f.pos(창고코드, True, True)
                                fpS.Cells(JJ, i).Locked = (is입출고창고용거래() = False)
                            Case f.pos(로트순, True, True)
                                fpS.Cells(JJ, i).Locked = is로트관리() = False
                            Case f.pos(사원코드, True, True)
                                fpS.Cells(JJ, i).Locked = (b품목입력 = False)
                            Case Else
                                fpS.Cells(JJ, i).Locked = True
                        End Select
                    Next
                End If
            End If
        Next
        Me.Cursor = oldCursor
        fp.Focus()
    End Sub

    ''' <summary>
    ''' Counts the rows selected in column 0 before the grid menu opens, and two or more disable the
    ''' row-level items. Most items also need b단가변경가능, and some need a config.ChkPass permission.
    ''' The paste and file-write items need something stored in ILUTIL.al복사읽기.
    ''' </summary>
    Private Sub ct리스트_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct리스트.Popup
        Dim i, n As Integer, b멀티일 As Boolean = False

        For i = 0 To fpS.RowCount
            If fpS.IsSelected(i, 0) Then n += 1
        Next
        If n >= 2 Then b멀티일 = True

        ctm단가재처리.Enabled = b단가변경가능 And config.ChkPass("2105", 26, "")
        ctm삭제처음부터.Enabled = (b멀티일 = False) And config.ChkPass("2103", 26, "") And b단가변경가능
        ctm삭제전체.Enabled = (b멀티일 = False) And config.ChkPass("2106", 26, "") And b단가변경가능
        ctm잘라내기전체.Enabled = (b멀티일 = False) And config.ChkPass("2107", 26, "") And b단가변경가능
        ctm복사읽기처음부터.Enabled = (b멀티일 = False) And b단가변경가능
        ctm복사읽기전체.Enabled = (b멀티일 = False) And b단가변경가능
        ctm빈줄삽입.Enabled = (b멀티일 = False) And b단가변경가능 And config.ChkPass("5101", 26, "")
        ctm화일읽기.Enabled = (b멀티일 = False) And b단가변경가능
        ctm화일쓰기.Enabled = (b멀티일 = False) And b단가변경가능 And ILUTIL.al복사읽기.Count > 0
        ctm복사쓰기앞.Enabled = (b멀티일 = False) And b단가변경가능 And ILUTIL.al복사읽기.Count > 0
        ctm복사쓰기뒤.Enabled = (b멀티일 = False) And b단가변경가능 And ILUTIL.al복사읽기.Count > 0
        ' Return-paste is always disabled for kinds 7 and 8.
        If util.ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
            ctm복사쓰기반품처리.Enabled = False
        Else
            ctm복사쓰기반품처리.Enabled = (b멀티일 = False) And b단가변경가능 And ILUTIL.al복사읽기.Count > 0
        End If
        ' Reload is enabled only while mUpdate is set.
        ctm다시읽기.Enabled = mUpdate And b단가변경가능

        ' The force-complete item is shown only when 주문번호 has non-blank text.
        ctm발수주강제완료처리.Visible = tb주문번호.Text.Trim.Length > 0

    End Sub

    ''' <summary>
    ''' Three menu items share this handler, which dispatches on the sender's caption. A caption
    ''' that matches none of the cases does nothing, so changing a caption changes the behavior.
    ''' </summary>
    Private Sub ctm삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm삭제.Click, ctm삭제처음부터.Click, ctm삭제전체.Click
        Dim mA As Object : mA = sender.Text
        Select Case mA
            Case "행 삭제"
                F삭제(False, False, False, True, -1)
            Case "전체 삭제"
                F삭제(True, False, False, True, -1)
            Case "행 재생성"
                F삭제(False, True, False, True, -1)
        End Select
    End Sub

    ''' <summary>
    ''' Sets mUpdate after inserting, which also enables the reload item the next time the menu
    ''' opens.
    ''' </summary>
    Private Sub ctm빈줄삽입_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm빈줄삽입.Click
        F빈줄삽입()
        mUpdate = True
    End Sub

    ''' <summary>
    ''' A caption containing "[" is cut with util.SUBS from the position util.drAT returns before it
    ''' is matched. Captions that match no case do nothing.
    ''' </summary>
    Private Sub ctm복사_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm복사읽기.Click, ctm복사쓰기앞.Click, ctm복사쓰기뒤.Click, ctm복사읽기처음부터.Click, ctm복사읽기전체.Click, ctm복사쓰기반품처리.Click
        Dim mA As String, nF As Integer
        mA = sender.Text
        nF = util.drAT("[", mA, False)
        If nF > 0 Then
            mA = util.SUBS(mA, nF, 10000000)
        End If

        ' The three 저장 captions fill the copy buffer starting from the first row, from the current
        ' row, or from the selection. The insert captions paste ILUTIL.al복사읽기.
        Select Case mA
            Case ("처음부터 저장")
                F복사읽기(False, False)
            Case ("현재행부터 저장")
                F복사읽기(True, False)
            Case ("복사될 현행 선택)")
                F복사읽기(False, True)
            Case ("선택행 앞에 삽입") : F복사쓰기(ILUTIL.al복사읽기, "", False)
            Case ("선택행 뒤에 삽입") : F복사쓰기(ILUTIL.al복사읽기, "", False)
            Case ("선택행 부터 삽입") : F복사쓰기(ILUTIL.al복사읽기, "", False)

        End Select

    End Sub

    ''' <summary>
    ''' After the user confirms, mUpdate is cleared and aDelete is replaced with an empty list
    ''' before the slip is read again. Deletions queued earlier are therefore no longer held.
    ''' </summary>
    Private Sub ctm다시읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다시읽기.Click

        If MsgBox("전표를 다시 읽으시겠습니까?", MsgBoxStyle.YesNo, mJunNo & " 다시읽기") = MsgBoxResult.No Then Exit Sub

        mUpdate = False
        aDelete = New ArrayList

        F전표읽기(sender, e)
    End Sub

    ''' <summary>
    ''' Cancel searches for an open row starting at the current row and keeps the current column. If
    ''' the current row is unlocked, focus stays on it.
    ''' </summary>
    Private Sub ctm리스트취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm리스트취소.Click

        GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' All of the work is done by OilUtil.ctm거래처최근거래로입력.
    ''' </summary>
    Private Sub ctm거래처최근거래로입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처최근거래로입력.Click
        OilUtil.ctm거래처최근거래로입력()
    End Sub

End Class
