Option Explicit On
Imports VelnoLia.MainUt
''' <summary>
''' Account names are loaded into gDs through gDa and shown one tab at a time in lstItem. Edits are
''' copied back into gDv rows when a cell or the grid loses focus, and stay in memory until bt저장
''' runs gDa.Update. Load must finish filling gDv before TabControl1_SelectedIndexChanged can build
''' rows; until then the handler returns at once.
''' </summary>
Public Class GEJONG_EDIT
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tab selected when the form loads, so it must be 0 to 3. Any other value makes the
    ''' SelectedIndex assignment in Load throw ArgumentOutOfRangeException.
    ''' </summary>
    Public initWork As Integer = 0
    ''' <summary>
    ''' Fill and Update open this connection themselves and close it again afterwards, so it is
    ''' never opened explicitly.
    ''' </summary>
    Private gConn As New OleDb.OleDbConnection(ConnStr)
    Private gCmd As OleDb.OleDbCommand '필드사이즈를 알기위해서는 CommandBuilder사용하여 명령을 만들어준다.
    ''' <summary>
    ''' Generates the UPDATE command that gDa.Update uses. This only works if SelectGeJo_SQL returns
    ''' a key column.
    ''' </summary>
    Private gCB As OleDb.OleDbCommandBuilder
    Private gDa As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' A DataTable despite the name; it holds every account row, and edits reach it through gDv.
    ''' </summary>
    Private gDs As DataTable
    Private gDv As DataView
    ''' <summary>
    ''' Each entry is an Object array {number from column 0, text from column 2}. Entries are added
    ''' in EditModeOff and listed by bt저장; the shown code only ever adds to it.
    ''' </summary>
    Private lstAccid As New ArrayList '++ 계정오류 건의 인덱스 목록 통합관리 Constraint
    Private lstChg As Boolean = False ';변경 여부
    ''' <summary>
    ''' When True, the next search in bt반复 starts at row 0. A hit clears it so repeated clicks
    ''' continue below the found row, and a miss sets it again so the search wraps.
    ''' </summary>
    Private EnterContoDo As Boolean = True
    ''' <summary>
    ''' Set on every keystroke by EditChange and consumed by EditModeOff, so the year check runs
    ''' only for edits where text was typed.
    ''' </summary>
    Private keyPrs As Boolean = False ';키가 눌린경우  ++ 가속 Key Blocking 방지.
    Private fpUtil As fp유틸
#Region " Windows Form 디자이너에서 생성한 코드 "

    ''' <summary>
    ''' The controls exist only after InitializeComponent, so nothing may touch them before this
    ''' call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region
#Region " 폼 초기화 "
    '[ Global Declaration ]***********************************************************************
    Private Sub GEJONG_EDIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '[ Initialization ]**************************************************************************
        Me.KeyPreview = True
        '**********************************************************************************************
        gDa = New OleDb.OleDbDataAdapter(SelectGeJo_SQL, gConn)
        gCB = New OleDb.OleDbCommandBuilder(gDa)
        gDs = New DataTable
        ' Loads every account row once per form; tab changes only filter this table and never
        ' query again.
        gDa.Fill(gDs)
        gDv = New DataView(gDs)
        ' CurrentRows keeps modified rows visible with their new values and hides deleted rows.
        gDv.RowStateFilter = DataViewRowState.CurrentRows
        ' Find in TabControl1_SelectedIndexChanged and sbDrMath계정자료갱신 searches on this sort key,
        ' so the numbers in grid column 0 must be 반복필드 values.
        gDv.Sort = "반복필드"
        '***** FpSpread 속성 설정 ***************************************
        fpUtil = New fp유틸(FpItem)
        With fpUtil
            .spFIELD = {{"", "", ""}, _
                     {"반복필드", "", ""}, _
                     {"", "", ""}, _
                     {"", "", ""}}
            ' A two-dimensional string array with no elements.
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With
        ' These widths are the values bt저장 later writes through cfg("GEJONG").
        lstItem.Columns(0).Width = 38.0!
        lstItem.Columns(1).Width = 38.0!
        lstItem.Columns(2).Width = 136.0!
        lstItem.Columns(3).Width = 171.0!
        lstItem.Rows.Default.Resizable = False
        ' A value of 0 gives the black skin on the system colour. Any other value gives the yellow
        ' skin on cfg가변창바탕색 and recolours the three buttons to match.
        If cfgFCOLOR = 0 Then
            lstItem.ActiveSkin = BlackSkin : BackColor = System.Drawing.SystemColors.Control
        Else
            lstItem.ActiveSkin = YellowSkin : BackColor = cfg가변창바탕색
            F버튼색상처리(BackColor, bt반복, bt저장, bt취소)
        End If
        ' One row at a time is selected, which bt반복 relies on when it moves the highlight.
        lstItem.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        lstItem.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        lstItem.Columns(3).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Restricted
        lstItem.Columns(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        FpItem.SetCursor(FarPoint.Win.Spread.CursorType.Protect, Cursors.No)
        FpItem.SetCursor(FarPoint.Win.Spread.CursorType.Edit, Cursors.IBeam)
        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        TabControl1.SelectedIndex = initWork
        ' Assigning a SelectedIndex that is already current raises no SelectedIndexChanged, so the
        ' handler is called directly to fill the grid for the first time.
        TabControl1_SelectedIndexChanged(sender, e)
    End Sub
#End Region
#Region " 계정그룹 "
    ''' <summary>
    ''' Rebuilds the grid with the accounts whose sorted code falls in the range of the selected
    ''' tab, taking each name from gDv.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        '[ Local Var.s ]****************************************************************************** 
        Dim Lgu_Start As String
        Dim Gcx_Start As String
        Dim ixx, nnn, accno, accord, cprc As Integer
        Dim ggg, bbb As String
        '**********************************************************************************************
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '*자료를 OPEN해서 사용한다.******************************************************
        If gDv Is Nothing Then Exit Sub
        '[ Processing ]******************************************************************************
        If MAINWORK = "경주" And ASCAN({2, 4}, TabControl1.SelectedIndex + 1) > -1 Then Exit Sub

        ' The bounds are strings and are compared as text. On tab 2, a code "2055" passes ("2055"
        ' >= "201" and <= "299"), while "3010" fails. For 경주, assets stop at "141" and income at
        ' "341".
        Select Case TabControl1.SelectedIndex + 1
            Case Is = 1
                '자산
                Lgu_Start = "101"
                If MAINWORK = "경주" Then
                    Gcx_Start = "141"
                Else
                    Gcx_Start = "199"
                End If
            Case Is = 2
                '부채/기타계정
                Lgu_Start = "201"
                Gcx_Start = "299"
            Case Is = 3
                '수익
                Lgu_Start = "301"
                If MAINWORK = "경주" Then
                    Gcx_Start = "341"
                Else
                    Gcx_Start = "399"
                End If
            Case Is = 4
                '비용
                Lgu_Start = "401"
                Gcx_Start = "499"
        End Select
        '[ 필드 준비 ] *********************************************************************************
        lstItem.Columns(0, 1).Locked = True '계정
        lstItem.Columns(3).Locked = True '구분 

        ' With 1, every row shows its stored name and no cell is locked. Any other value applies
        ' the 차/대 rules below.
        accord = cfg숫자("GEJONG", "정렬순서", "")
        With lstItem
            .RowCount = 0
            For ixx = 1 To x계정최대인덱스
                If GURARR코드정렬(ixx) >= Lgu_Start AndAlso GURARR코드정렬(ixx) <= Gcx_Start Then
                    .RowCount += 1
                    nnn = lstItem.RowCount - 1
                    accno = GURARR인덱스정렬(ixx)
                    ' Every accno must exist in 반복필드. Otherwise Find returns -1, and gDv(-1)
                    ' throws.
                    cprc = gDv.Find(accno)
                    ggg = NullToStr(gDv(cprc)("계정이름"))
                    If accord = 1 Then
                        bbb = ggg
                    Else
                        ' Rows marked 차 show fixed text with a suffix and are locked. Rows marked
                        ' 대 stay editable except 173 and 194. sbDrMath계정자료갱신 skips the same rows.
                        If GURSTR_Int2(accno, 22, 1) = "차" Then
                            bbb = GURSTR_Int2(accno, 6, 16) & "   [계정빈인건]"
                            .Cells(nnn, 2).Locked = True
                        ElseIf GURSTR_Int2(accno, 22, 1) = "대" Then
                            bbb = ggg
                            If (accno = 173 Or accno = 194) Then
                                .Cells(nnn, 2).Locked = True
                            End If
                        Else
                            bbb = ggg
                        End If
                    End If
                    ' Column 0 carries the 반복필드 key that sbDrMath계정자료갱신 and EditModeOff read back.
                    .Cells(nnn, 0).Text = gDv(cprc)("반복필드") '번호
                    .Cells(nnn, 1).Text = SUBS(GURARR(accno), 1, 4) '계정
                    .Cells(nnn, 2).Text = bbb : .Cells(nnn, 3).Text = KindStr(drLEFT(GURARR코드정렬(ixx), 2)) '명칭//구분
                End If
            Next
            .RemoveSelection(0, 0, .RowCount, .ColumnCount)
            .SetActiveCell(0, 2)
            .AddSelection(0, 2, 1, 1)
        End With
        Windows.Forms.Cursor.Current = Cursors.Arrow
    End Sub
    '[필드기준]을 그룹화하여 설명해주는 필드로 변경하여 리턴한다.
    Public Function KindStr(ByVal c코드 As String) As String
        ' Codes that are not listed, including an empty string, map to "". Codes "213" and "214"
        ' share one label.
        Select Case c코드
            Case "121"
                KindStr = "토지"
            Case "122"
                KindStr = "건물"
            Case "123"
                KindStr = "건설중인자산"
            Case "124"
                KindStr = "구축물"
            Case "125"
                KindStr = "기계장치"
            Case "126"
                KindStr = "비품"
            Case "127"
                KindStr = "통신교환설비"
            Case "128"
                KindStr = "영업권"
            Case "129"
                KindStr = "저작권"
            Case "130"
                KindStr = "산업재산권"
            Case "131"
                KindStr = "기타무형자산"
            Case "132"
                KindStr = "차량운반구"
            Case "141"
                KindStr = "시설관리"
            Case "142"
                KindStr = "찬조금"
            Case "201"
                KindStr = "부채총계"
            Case "202"
                KindStr = "자본총계"
            Case "203"
                KindStr = "매입채무"
            Case "204"
                KindStr = "단기차입금"
            Case "205"
                KindStr = "미지급금"
            Case "213", "214"
                KindStr = "부가세예수금&대급금"
            Case "206"
                KindStr = "선수금"
            Case "208"
                KindStr = "계약부채"
            Case "209"
                KindStr = "불공제부가세차액"
            Case Else
                KindStr = ""
        End Select
    End Function
#End Region

    ''' <summary>
    ''' Warns about flagged rows, writes gDs, notifies other stations, reloads the account cache,
    ''' stores the column widths, logs the edit and closes with OK. Choosing No leaves everything
    ''' unsaved and the form open.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim f As OleDb.OleDbConnection
        Dim ix As Integer
        Dim strWrite As String = ""
        '[ Operation ]***************************************************************************
        For ix = 0 To lstAccid.Count - 1
            ' An entry {5, "현금"} adds a line starting "5번째줄..." and ending "현금", and each line
            ' ends with vbLf.
            strWrite &= lstAccid.Item(ix)(0) & "번째줄의 계정과목이 잘못지정되었습니다. 지정내용을 삭제합니다." & lstAccid.Item(ix)(1) & vbLf
        Next
        If Not strWrite = "" Then If MsgBox(strWrite & "계속 하시겠습니까?", MsgBoxStyle.YesNo, "계정확인") = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor ';커서모양바꿈
        '자료를 Update
        gDa.Update(gDs)
        ' Sent after the update, so stations that reload read the new names.
        Make전체명령하달("9901", "")
        xGEJONG = False
        '재로딩 시킨다.
        f = New OleDb.OleDbConnection(ConnStr)
        f.Open()
        GEJONG_READ(f)
        strWrite = ""
        ' Adds one drSTR piece per column, in column order.
        For ix = 0 To lstItem.Columns.Count - 1
            strWrite &= drSTR(lstItem.Columns(ix).Width, 3)
        Next
        Call cfg("GEJONG", strWrite)
        ' Uses the same connection f as GEJONG_READ, so the log is written before f.Close.
        F작업로그기록(f, "", "계정명칭순서", False, "", 0)
        f.Close()
        '***********************************************************************************************
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' Because DialogResult was set first, a ShowDialog caller receives OK.
        Me.Close()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Names already copied into gDs are discarded with the form, because gDa.Update is never
    ''' called here.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        '[ Operation ]***************************************************************************
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FPITEM_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.EditModeOn
        Dim ctl As FarPoint.Win.Spread.CellType.GeneralEditor
        ' CType throws InvalidCastException unless the cell's editor is a GeneralEditor.
        ctl = CType(FpItem.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
        ctl.BackColor = Color.GreenYellow
        ctl.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.CursorMoveBetweenText
        FpItem.ImeMode = Windows.Forms.ImeMode.Hangul
    End Sub

    '수정 했을때 이벤트
    Private Sub fpitem_EditModeOff(ByVal sender As Object, ByVal e As EventArgs) Handles FpItem.EditModeOff
        Dim clmn As Integer
        Dim accno As String
        Dim nnn As Integer
        '[ Operation ]***************************************************************************
        If keyPrs Then  '++ 가속Key Blocking
            keyPrs = False
            nnn = lstItem.ActiveRowIndex
            ' Text is converted to Integer implicitly, so a non-numeric column 0 throws. accno
            ' receives the column 2 text.
            clmn = lstItem.Cells(nnn, 0).Text
            accno = lstItem.Cells(nnn, 2).Text
            Dim accno2 As Integer
            Dim strSrch As String
            Dim mTable계정마스타 As DataTable
            Dim c마스타Conn As New OleDb.OleDbConnection(ConnStr)

            c마스타Conn.Open()
            Try

            ' One query per year. With svSTARTYEAR 2019 and a clock year of 2021, up to three
            ' queries run on TB_마스타, and cYY(year) supplies the column prefix.
            For accno2 = svSTARTYEAR To x가상시계.Year
                strSrch = "SELECT * FROM TB_마스타   WHERE " & cYY(accno2) & "년도계정번호 <> " & BI계정변환(clmn, True) & _
                          " AND (" & cYY(accno2) & "년도대체계정번호 =" & clmn & _
                          " OR " & cYY(accno2) & "년도계정번호 =" & clmn & ")"
                '계정명 으로 해당 년도에 중복되는게 있는가 확인
                Dim cmdd As New OleDb.OleDbDataAdapter(strSrch, c마스타Conn)
                mTable계정마스타 = New DataTable
                cmdd.Fill(mTable계정마스타)

                ' Exit For limits each edit to one lstAccid entry, however many years match.
                If mTable계정마스타.Rows.Count > 0 Then
                    lstAccid.Add(New Object() {clmn, accno})
                    Exit For
                End If
            Next
            Finally
            c마스타Conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Turning edit mode on at every cell entry lets typing replace the name without a
    ''' double-click.
    ''' </summary>
    Private Sub lstITEM_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        FpItem.EditMode = True
    End Sub

    ''' <summary>
    ''' LeaveCell and Leave both run the same copy, so an edit reaches gDv whether the user moves to
    ''' another cell or leaves the grid.
    ''' </summary>
    Private Sub lstItem_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpItem.LeaveCell
        Dim ndx As Integer
        '[ Operation ]****************************************************************************
        ndx = lstItem.ActiveRowIndex
        sbDrMath계정자료갱신(ndx)
    End Sub

    Private Sub FPITEM_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.EditChange
        ' Fires on each keystroke: it marks a change, turns the Save caption red and arms the
        ' check in EditModeOff.
        lstChg = True : bt저장.ForeColor = Color.Red : keyPrs = True
    End Sub

    Private Sub lstItem_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles FpItem.Leave
        Dim ndx As Integer
        '[ Operation ]****************************************************************************
        ndx = lstItem.ActiveRowIndex
        sbDrMath계정자료갱신(ndx)
    End Sub

    ''' <summary>
    ''' Copies the grid name into the gDv row found by the number in column 0. With 정렬순서 1, 차 rows
    ''' are not locked, but their typed text is still not copied, because of the check below.
    ''' </summary>
    Private Sub sbDrMath계정자료갱신(ByVal ndx As Integer)
        '[ Local Var.s ]*************************************************************************
        Dim cprc As Integer
        Dim clmn As Integer
        Dim accord As String
        '[ Operation ]***************************************************************************
        clmn = lstItem.Cells(ndx, 0).Text
        accord = lstItem.Cells(ndx, 2).Text
        '[번호순서]로 검색하여 View에 따라서 변경하여준다.
        cprc = gDv.Find(clmn)
        If GURSTR_Int2(clmn, 22, 1) = "차" Or clmn = 173 Or clmn = 194 Then
            Exit Sub
        End If
        If GURSTR_Int2(clmn, 22, 1) = "대" Then
            gDv(cprc)("계정이름") = accord
        Else
            gDv(cprc)("계정이름") = accord
        End If
    End Sub

    ''' <summary>
    ''' Searches for the next row whose name contains the text box value. For example, with the
    ''' active row 3 and EnterContoDo False, the search starts at 4. A hit on 7 selects that row and
    ''' scrolls it to the top, and the next click starts at 8.
    ''' </summary>
    Private Sub bt반복_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles bt반복.Click
        '[ Local Var.s ]*************************************************************************
        Dim ix As Integer
        Dim cX As Integer = -1, cY As Integer = -1
        Dim row As Integer
        '[ Operation ]***************************************************************************
        row = lstItem.ActiveRow.Index + 1
        ' When the active row is the last one, the search wraps to row 0.
        If EnterContoDo Or row > lstItem.RowCount - 1 Then row = 0

        Dim EBLM As Boolean = False
        For ix = row To lstItem.RowCount - 1 '찾기는 시작 행 부터
            If drAT(STRT(tb계정과목명.Text), STRT(lstItem.Cells(ix, 2).Text), False) > 0 Then
                EBLM = True : EnterContoDo = False
                lstItem.RemoveSelection(0, 0, lstItem.RowCount, lstItem.ColumnCount)
                lstItem.SetActiveCell(ix, 2)
                lstItem.AddSelection(ix, 2, 1, 1)
                FpItem.ShowRow(0, ix, FarPoint.Win.Spread.VerticalPosition.Top)
                Exit For
            End If
        Next
        ' A miss shows the message and sets EnterContoDo, so the next click searches from the top.
        If EBLM = False Then SIGN("찾는 계정명칭이 없습니다..", 2, "", True, False, True) : EnterContoDo = True
        ' Returns focus to the grid so the found row can be edited right away.
        FpItem.Focus()
    End Sub

    ''' <summary>
    ''' KeyPreview set in Load lets this see keys typed in the grid. For a modal dialog, Close
    ''' without a set DialogResult gives Cancel.
    ''' </summary>
    Private Sub KeyEve(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

End Class
