' Lets the user place items from an item list into a fixed grid of 400 numbered slots, then saves
' each slot's item code to the config.ini table and writes a set of check marks per user ID. On
' first activation INITAIL builds both grids and restores window geometry. It then reads item
' codes from keys "20" plus a slot number, loads matching items from Data품명 through F읽기, and fills
' each slot from keys "30" plus a slot number. Finally it loads the user IDs and the check marks
' for the current ID. The flag cb아이디변경사항 tracks unsaved edits: switching IDs saves them for the
' previous ID, and closing the form asks before discarding them. bt저장 writes every slot back,
' saves the marks, reloads the configuration and closes with OK.
Imports System.data.oledb
Imports FarPoint.Win.Spread

Public Class JI_RESIST
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, first activation selects row index 300 (slot 301, the first "기타" slot) instead of
    ''' row 0.
    ''' </summary>
    Public is자금처리용 As Boolean
    Dim 윈도우크기확인용 As String
    ''' <summary>
    ''' Geometry string read at startup: height (4 characters), width (4), top (5) and left (5),
    ''' followed by 3 characters per fpS column; the closing handler compares against it to decide
    ''' whether to write.
    ''' </summary>
    Dim 최초윈도우크기 As String
    ''' <summary>
    ''' Default geometry string, used when the stored one is blank.
    ''' </summary>
    Dim 그리드열너비 As String
    ''' <summary>
    ''' Column-width part of the geometry string, from character 19 onward.
    ''' </summary>
    Dim 크기정보 As String
    Dim ad As oledbDataAdapter
    ''' <summary>
    ''' Item rows from the last F읽기 call; INITAIL also uses this table to resolve the code stored in
    ''' each slot.
    ''' </summary>
    Dim dt As DataTable
    Dim eve_ck As Object
    Dim eve As EventArgs
    ''' <summary>
    ''' Makes INITAIL run once, since Activated fires on every focus; while it is False, cbID선택 also
    ''' ignores combo changes, such as the one LoadID causes by setting cb아이디.Text.
    ''' </summary>
    Dim IsInitOK As Boolean
    ''' <summary>
    ''' Positive item codes read from the "20" keys, in slot order; F읽기 joins them into an IN list
    ''' when cfgFGUR_START is 2.
    ''' </summary>
    Dim 개별ID As New ArrayList
#Region "폼액션"
    ''' <summary>
    ''' fp3유틸 maps field names to columns of the item list Fp대분류 (코드, 내용); fp4유틸 does the same for
    ''' the slot grid fp (선택, 코드, 내용, 단위, ID구분).
    ''' </summary>
    Dim fp3유틸 As fp유틸
    Dim fp4유틸 As fp유틸
    ''' <summary>
    ''' The user ID selected in cb아이디, whose check marks are shown and saved.
    ''' </summary>
    Dim 개별ID구분 As String
    ''' <summary>
    ''' Key prefix; joined with "대체상품" and a user ID, it forms the config.ini key for that ID's
    ''' check marks.
    ''' </summary>
    Dim 개별ID건수구분 As String
    ''' <summary>
    ''' Set by any click in the slot grid or any toggle of the per-ID checkbox; cleared by cb아이디처리
    ''' after saving.
    ''' </summary>
    Dim cb아이디변경사항 As Boolean
    Private Sub utlRegisterE(ByVal s As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.Closing
        ' Restores the normal window state first, so the recorded size and position are the
        ' restored bounds.
        Me.WindowState = FormWindowState.Normal
        If Me.cb아이디변경사항 AndAlso MsgBox("변경사항이 저장되지 않았습니다. 창을 닫으시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then
            e.Cancel = True
        End If
        ' Builds the geometry string in the same field order that setLayout reads, and writes it
        ' only when it differs from the value loaded at startup.
        Dim i As Integer
        Dim 변경사항 As String
        변경사항 = ""
        변경사항 += drSTR(Me.Height, 4)
        변경사항 += drSTR(Me.Width, 4)
        변경사항 += drSTR(Me.Top, 5)
        변경사항 += drSTR(Me.Left, 5)
        For i = 0 To Me.fpS.Columns.Count - 1
            변경사항 += drSTR(Me.fpS.Columns(i).Width, 3)
        Next
        If (Me.최초윈도우크기 <> 변경사항) Then
            cfg(Me.윈도우크기확인용, 변경사항)
        End If
    End Sub
#End Region
#Region "SUB INITAIL"
    Private Sub INITAIL(ByVal eve_ck As Object, ByVal eve As EventArgs) Handles MyBase.Activated
        If Me.IsInitOK Then Exit Sub
        Me.KeyPreview = True
        ' gridSetting runs first, so the column set that setLayout sizes is already defined.
        Call gridSetting() '스프레드 및 기타 설정
        Call setLayout()  '윈도우 크기조절
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.eve_ck = eve_ck
        Me.eve = eve
        ' Rereads the config rows, so the dv.Find lookups below see current values.
        Call config.ini.F공통처리초기화읽기("", True)
        '스프레드에 개별ID 읽기
        For i As Integer = 1 To 400
            ' Find's result is used directly as a row index, so each of the 400 "20" keys must
            ' exist; only positive values are kept.
            Dim cho As Integer = config.ini.dv.Find("20" & STRZERO(i, 3))
            Dim j As Integer = CInt(drVAL(CStr(config.ini.dv(cho).Item("내용")), True))
            If (j > 0) Then
                Me.개별ID.Add(drVAL(CStr(j), True))
            End If
        Next
        ' Loads the items into dt; this feeds the item list and also the slot lookup below.
        Call F읽기("")
        '표시지점읽기
        Me.fpS.RowCount = 400
        ' Sorting by 코드 makes drview.Find below search on the item code.
        dt.DefaultView.Sort = "코드"
        For i As Integer = 1 To 400
            Dim cho As Integer = config.ini.dv.Find("30" & STRZERO(i, 3))
            ' Stored code for slot i; row i-1 holds slot i.
            Dim j As Integer = CInt(drVAL(CStr(config.ini.dv(cho).Item("내용")), True))
            Dim drview As DataView = dt.DefaultView
            If (j > 0) Then
                cho = drview.Find(j)
                If (cho > -1) Then
                    Me.fpS.Cells(i - 1, Me.fp4유틸.pos("코드", True, True)).Text = CStr(drview.Item(cho).Item("코드"))
                    Me.fpS.Cells(i - 1, Me.fp4유틸.pos("내용", True, True)).Text = CStr(drview.Item(cho).Item("내용"))
                    Me.fpS.Cells(i - 1, Me.fp4유틸.pos("선택", True, True)).Text = NullToStr(drview.Item(cho).Item("선택"))
                ElseIf (j > 0) Then
                    ' A positive code with no matching item shows "내용없음::" plus the code, so the
                    ' reference stays visible, but the 코드 cell is left empty.
                    Me.fpS.Cells(i - 1, Me.fp4유틸.pos("내용", True, True)).Text = "내용없음::" & CStr(j)
                End If
            End If
            drview = Nothing
            Dim IDStr As String
            ' Labels slots by range: 1–300 blank, 301–320 기타, 321–360 예약, 361–380 계정, 381–400 코드;
            ' for example, slot 350 (row 349) gets "예약".
            If 1 <= i And i <= 300 Then
                IDStr = ""
            ElseIf 301 <= i And i <= 320 Then
                IDStr = "기타"
            ElseIf 321 <= i And i <= 360 Then
                IDStr = "예약"
            ElseIf 361 <= i And i <= 380 Then
                IDStr = "계정"
            ElseIf 381 <= i And i <= 400 Then
                IDStr = "코드"
            End If
            Me.fpS.Cells(i - 1, Me.fp4유틸.pos("ID구분", True, True)).Text = IDStr
        Next i
        If Me.is자금처리용 Then
            Me.fpS.SetActiveCell(300, 0)
            Me.fpS.AddSelection(300, 0, 1, 1)
            Me.fp.ShowRow(0, 300, FarPoint.Win.Spread.VerticalPosition.Center)
            Me.Fp대분류_CellClick(Me.eve_ck, Me.eve)
        Else
            Me.fpS.SetActiveCell(0, 0)
            Me.fpS.AddSelection(0, 0, 1, 1)
            Me.Fp대분류_CellClick(Me.eve_ck, Me.eve)
        End If
        ' LoadID must run before Load표시지점, because it sets 개별ID구분, which Load표시지점 uses to choose
        ' whose check marks to read.
        Call LoadID()
        Call Load표시지점()
        Me.IsInitOK = True
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
#End Region
#Region "setGrid"
    Private Sub gridSetting()
        '98~99 : 그리드셋팅
        fp3유틸 = New fp유틸(Fp대분류)
        ' The item list has two locked columns, 코드 and 내용, and single selection; F읽기 later
        ' replaces the initial 40-row count.
        fp3유틸.spFIELD = New String(,) {{"코드", "", ""}, _
        {"내용", "", ""}}
        fp3유틸.spEXTEND = New String(-1, -1) {}
        fp3유틸.fp정의(False, True)
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp대분류.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fps대분류.RowCount = 40
        Fps대분류.Columns(0, 1).Locked = True
        Fps대분류.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Fps대분류.Rows.Default.Resizable = False
        Fps대분류.Columns(0).Width = 40
        Fps대분류.Columns(1).Width = 200

        '100: 그리드셋팅
        fp4유틸 = New fp유틸(fp)
        fp4유틸.spFIELD = New String(,) {{"선택", "", ""}, _
        {"코드", "", ""}, _
        {"내용", "", ""}, _
        {"단위", "", ""}, _
        {"ID구분", "", ""}}
        fp4유틸.spEXTEND = New String(-1, -1) {}
        fp4유틸.fp정의(False, True)
        ' Two-state checkbox for the 선택 column, showing "선택" when checked.
        Dim CK_ As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType : CK_.ThreeState = False : CK_.TextTrue = "선택" : CK_.TextFalse = ""
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        ' The whole slot grid is locked except column 0, so only the check mark can be edited in
        ' place; code and content change only through the buttons.
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fpS.Columns(0).CellType = CK_
        fpS.Rows.Default.Resizable = False
        fpS.Columns(0).Locked = False
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        ' Every column except the checkbox column can be auto-sorted.
        fpS.Columns(1, fpS.ColumnCount - 1).AllowAutoSort = True
        ' A cfgFCOLOR value of 0 gives the black skin and the system background; any other value
        ' gives the yellow skin, the configured background and matching button colours.
        If config.cfgFCOLOR = 0 Then
            Fps대분류.ActiveSkin = util_Farpoint.BlackSkin
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Fps대분류.ActiveSkin = util_Farpoint.YellowSkin
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            F버튼색상처리(Me.BackColor, Me.bt등록, Me.bt해제, btSearch, bt취소, bt저장)
        End If
    End Sub

    Private Sub setLayout()
        Dim i, j As Integer
        최초윈도우크기 = cfgRead(윈도우크기확인용, 그리드열너비, "")
        If Me.최초윈도우크기.Trim = "" Then
            최초윈도우크기 = 그리드열너비
        End If
        ' Passes top, left, width and height, read from characters 9, 14, 5 and 1, to
        ' MainUt.F폼조정_독립.
        MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(최초윈도우크기, 9, 5), True)), CInt(drVAL(SUBS(최초윈도우크기, 14, 5), True)), CInt(drVAL(SUBS(최초윈도우크기, 5, 4), True)), CInt(drVAL(SUBS(최초윈도우크기, 1, 4), True)), False)
        Me.크기정보 = SUBS(Me.최초윈도우크기, 19, 10000000)
        For i = 0 To fpS.Columns.Count - 1
            ' Column i reads 3 characters starting at i*3+1 of the width tail, so column 2 reads
            ' characters 7–9; a zero or non-numeric value gives width 30.
            j = CInt(drVAL(SUBS(크기정보, i * 3 + 1, 3), True))
            Me.fpS.Columns(i).Width = IIf(j = 0, 30, j)
        Next
    End Sub
#End Region
#Region "SQLFIND"
    ''' <summary>
    ''' Fills dt and the item list from Data품명, restricted to the 분류코드 values in an IN list. A
    ''' non-blank sql검색 is used as the list text unchanged.
    ''' </summary>
    Public Sub F읽기(Optional ByVal sql검색 As String = "")
        Dim i As Integer
        Dim baesinsql As Boolean
        ' A blank sql검색 with cfgFGUR_START = 2 builds the list from 개별ID: codes 12 and 57 give "
        ' (12,57) ", and drLEFT drops the trailing comma; no IDs, or a blank argument otherwise,
        ' gives " ('0') ".
        If sql검색 = "" AndAlso config.cfgFGUR_START = 2 Then
            baesinsql = True
            sql검색 = ""
            For i = 0 To 개별ID.Count - 1
                sql검색 = sql검색 & 개별ID.Item(i) & ","
            Next
            If 개별ID.Count = 0 Then
                sql검색 = " ('0') "
            Else
                sql검색 = " (" & drLEFT(sql검색, sql검색.Length - 1) & ") "
            End If
        ElseIf sql검색 = "" Then
            sql검색 = " ('0') "
        End If
        Dim myConnection_이전 As New OleDb.OleDbConnection(ConnStr)
        Dim TableName As String = "LK"
        dt = New DataTable : If config.XDB = "MDBXP" Then
            TableName = "LK bb ON aa.코드 = bb.제조사코드"
        Else
            TableName = "LK bb ON aa.코드 = bb.제조사코드"
        End If
        ' The left join keeps every matching item row, even when LK has no row whose 제조사코드 matches
        ' its 코드.
        Dim selectCmd As String = "Select * FROM(Select * From Data품명 Where 분류코드 in" & sql검색 & ") aa Left JOIN " & TableName
        ad = New OleDb.OleDbDataAdapter(selectCmd, myConnection_이전)
        ad.Fill(dt)
        ' Resizing to the result count also clears rows left over from a larger earlier search.
        Me.Fps대분류.RowCount = Me.dt.DefaultView.Count    '고유값이 중복되어있으므로...
        If (Me.dt.DefaultView.Count > 0) Then
            For i = 0 To Me.dt.DefaultView.Count - 1
                Fps대분류.Cells(i, Me.fp3유틸.pos("코드", True, True)).Text = CStr(Me.dt.DefaultView.Item(i).Item("코드"))
                Fps대분류.Cells(i, Me.fp3유틸.pos("내용", True, True)).Text = CStr(Me.dt.DefaultView.Item(i).Item("내용"))
            Next
            Fps대분류.SetActiveCell(0, 0)
            Fps대분류.AddSelection(0, 0, 1, 1)
            Fps대분류_CellClick(New Object, New EventArgs)
            ' The view is re-sorted only after the list is filled, so the list shows rows in fill
            ' order.
            Me.dt.DefaultView.Sort = "코드, 내용"
        End If
        ' When the query came from the ID list, the item list is emptied, but dt keeps its rows
        ' for INITAIL's slot lookup.
        If baesinsql = True Then Fps대분류.RowCount = 0
    End Sub

#End Region


#Region "ID처리"
    ''' <summary>
    ''' Sets the check marks on the slot grid from a stored string. The first 3 characters give a
    ''' count n, followed by n three-character slot numbers. The per-ID value is read when the
    ''' "d0아이디구분" key exists for the current ID, otherwise the shared value.
    ''' </summary>
    Public Sub Load표시지점()
        Dim 변환체크(400) As Boolean
        Dim 내용 As String
        Dim chk As Integer
        Dim checkCount As Integer
        Dim valx As Integer
        Dim Prefix As String = "d0"
        Me.IsInitOK = False
        If config.ini.dv.Find(Prefix & "아이디구분" & Me.개별ID구분) > -1 Then
            ck아이디별설정.Checked = True : ck아이디별설정.ForeColor = Color.Red
        Else
            ck아이디별설정.Checked = False : ck아이디별설정.ForeColor = Nothing
        End If
        Me.IsInitOK = True
        If ck아이디별설정.Checked Then
            내용 = cfgRead(Prefix, "", Me.개별ID구분)
        Else
            내용 = cfgRead(Prefix, "", "")
        End If
        valx = CInt(Val(SUBS(내용, 1, 3)))
        Dim i As Integer
        For i = 1 To valx
            ' Entry i starts at character 4+3(i-1); the string "002005017" yields slots 5 and 17,
            ' so rows 4 and 16 are checked.
            chk = CInt(Val(SUBS(내용, 4 + (3 * i - 3), 3)))
            ' Only slots 1–300 can be checked; every other row is explicitly unchecked below.
            If 1 <= chk And chk <= 300 Then
                변환체크(chk) = True : checkCount += 1
            End If
        Next i
        For i = 1 To 400
            If 변환체크(i) Then fpS.Cells(i - 1, 0).Value = True
            If Not 변환체크(i) Then fpS.Cells(i - 1, 0).Value = False
        Next i
    End Sub
    Public Sub LoadID()
        Dim dt As DataTable
        Dim myDataAdapter As OleDbDataAdapter
        Dim myConnection As OleDbConnection
        Dim i As Integer
        myConnection = New OleDbConnection(ConnStr)
        ' Distinct IDs from 환경설정 fill the combo, which is then set to xID; with only one ID,
        ' per-ID settings cannot be toggled.
        myDataAdapter = New OleDbDataAdapter("Select distinct ID From 환경설정 ", myConnection)
        dt = New DataTable
        myDataAdapter.Fill(dt)
        For i = 0 To dt.Rows.Count - 1
            Me.cb아이디.Items.Add(dt.Rows(i).Item(0))
        Next i
        If Me.cb아이디.Items.Count > 0 Then
            Me.cb아이디.Text = xID : Me.개별ID구분 = Me.cb아이디.Text
        End If
        If Me.cb아이디.Items.Count = 1 Then
            Me.ck아이디별설정.Enabled = False
        End If
    End Sub
#End Region
#Region "FP3"
    Private Sub Fp대분류_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Integer = e.KeyCode
        Select Case (KeyCode)
            ' Escape closes the form, which passes through the unsaved-changes prompt in the
            ' Closing handler.
            Case Keys.Escape : e.Handled = True : Me.Close()
        End Select
    End Sub
#End Region
#Region "상호입력"
    Private Sub tb상호_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb상호.GotFocus
        Dim imeValue As Decimal
        ' Setting "D9" picks the input mode: 1 gives Korean, 2 gives alphabetic, and any other
        ' value leaves it unchanged.
        imeValue = cfg숫자("D9", "", "")
        If (imeValue = 1) Then
            Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Me.ImeMode = System.Windows.Forms.ImeMode.Hangul
        ElseIf (imeValue = 2) Then
            Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Alpha
            Me.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End If
    End Sub
    Private Sub tb상호_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb상호.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            btSearch_Click(sender, e)
        End If
    End Sub

#End Region
#Region "BUTTON"
    Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        ' Reloads the item list with the typed text, single quotes doubled, inside the IN list,
        ' then selects and centres the first row whose content starts with the text.
        Call F읽기(" ('대체품목조회" & Replace(Me.tb상호.Text.Trim, "'", "''") & "%') ")
        Dim cho As Integer = GuraeStrFind(Me.tb상호.Text.TrimEnd)
        If (cho > -1) Then
            Me.Fps대분류.SetActiveCell(cho, 0)
            Me.Fps대분류.AddSelection(cho, 0, 1, 1)
            Me.Fp대분류.ShowRow(0, cho, FarPoint.Win.Spread.VerticalPosition.Center)
        End If
        tb상호.Focus()
    End Sub
    ''' <summary>
    ''' Copies the active item-list row's code and content into the active slot.
    ''' </summary>
    Private Sub bt등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt등록.Click
        Dim i As Integer
        Dim 삽입여부 As Boolean
        Dim 코드제거, 대체품목 As Integer
        Dim rowValue As Integer = Me.Fps대분류.ActiveRowIndex                          '추가대상
        코드제거 = CInt(Me.Fps대분류.Cells(rowValue, Me.fp3유틸.pos("코드", True, True)).Text) '추가대상
        대체품목 = Me.fpS.ActiveRowIndex                              '추가장소

        ' Rejects the code if any of the 400 slots already holds it.
        For i = 0 To Me.fpS.RowCount - 1
            If (drVAL(Me.fpS.Cells(i, Me.fp4유틸.pos("코드", True, True)).Text, True) = 코드제거) Then
                MsgBox("추가 하시려는 대상은 이미 등록된 대체품목입니다. 다시 한번 확인하세요.", MsgBoxStyle.Critical, Me.fpS.Cells(i, Me.fp4유틸.pos("내용", True, True)).Text)
                Return
            End If
        Next i
        삽입여부 = True
        ' An occupied target slot is overwritten only after the user confirms.
        If drVAL(Me.fpS.Cells(대체품목, Me.fp4유틸.pos("코드", True, True)).Text, True) > 0 Then
            삽입여부 = MSGNOYES(Me.fpS.Cells(대체품목, Me.fp4유틸.pos("내용", True, True)).Text & " 위치에 " & Me.Fps대분류.Cells(rowValue, Me.fp3유틸.pos("내용", True, True)).Text & "을(를) 삽입하시겠습니까?", "확인")
        End If
        If (삽입여부) Then
            Me.fpS.Cells(대체품목, Me.fp4유틸.pos("코드", True, True)).Text = CStr(코드제거)
            Me.fpS.Cells(대체품목, Me.fp4유틸.pos("내용", True, True)).Text = Me.Fps대분류.Cells(rowValue, Me.fp3유틸.pos("내용", True, True)).Text
            ' After placing, the selection moves down one row while the new row index is at most
            ' 300.
            If 대체품목 + 1 <= 300 Then
                Me.fpS.SetActiveCell(대체품목 + 1, 0)
                Me.fpS.AddSelection(대체품목 + 1, 0, 1, 1)
                Me.fp.ShowRow(0, 대체품목 + 1, FarPoint.Win.Spread.VerticalPosition.Center)
                Call Fp대분류_CellClick(sender, e)
            End If
        End If
    End Sub
    Private Sub bt해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt해제.Click
        Dim 현재위치 As Integer = Me.fpS.ActiveRowIndex
        ' Clears the check mark, code and content of the active slot; 단위 and ID구분 stay as they
        ' were.
        Me.fpS.Cells(현재위치, Me.fp4유틸.pos("선택", True, True)).Value = False
        Me.fpS.Cells(현재위치, Me.fp4유틸.pos("코드", True, True)).Text = ""
        Me.fpS.Cells(현재위치, Me.fp4유틸.pos("내용", True, True)).Text = ""
    End Sub
    ''' <summary>
    ''' Returns the first item-list row whose content starts with cFindStr, or -1 if none does.
    ''' </summary>
    Public Function GuraeStrFind(ByVal cFindStr As String) As Integer
        Dim i As Integer
        Dim Cnt As Integer = Me.Fps대분류.RowCount
        For i = 0 To Cnt - 1
            If drLEFT(Me.Fps대분류.Cells(i, Me.fp3유틸.pos("내용", True, True)).Text, cFindStr.Length) = cFindStr Then
                Return i
            End If
        Next i
        Return -1
    End Function
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the config rows and writes each slot's code to its "30" key, with 0 for an empty
    ''' slot, and saves the current ID's check marks. It then reloads the configuration, calls
    ''' MakeYearTable for each year from svSTARTYEAR to the virtual-clock year, logs the change and
    ''' closes with OK.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        config.ini.F공통처리초기화읽기("", True)
        For i As Integer = 1 To 400
            Dim cho As Integer = config.ini.dv.Find("30" & STRZERO(i, 3))
            config.ini.dv(cho)("내용") = drVAL(Me.fpS.Cells(i - 1, Me.fp4유틸.pos("코드", True, True)).Text, True)
        Next i
        config.ini.ap.Update(config.ini.dt)
        Call cb아이디처리()
        Call Initial.LoadCfg(False)
        Dim myConnection As New OleDbConnection(ConnStr) : myConnection.Open()
        For i As Integer = config.svSTARTYEAR To config.x가상시계.Year : Call DBUtil.MakeYearTable(myConnection, cYY(i), False, False) : Next
        Call MainUt.F작업로그기록(myConnection, "", "대체품목", False, "", 0, "수정")
        myConnection.Close()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub bt별칭입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt별칭입력.Click
        Dim 대체품목 As Integer
        Dim 코드, 별칭 As String
        If fpS.RowCount = 0 Then Exit Sub
        Dim 체크위치 As Integer = Me.fpS.ActiveRowIndex                         '별칭입력
        대체품목 = CInt(drVAL(Me.fpS.Cells(체크위치, Me.fp4유틸.pos("코드", True, True)).Text, True))  '코드
        코드 = Me.fpS.Cells(체크위치, Me.fp4유틸.pos("내용", True, True)).Text                          '제품명
        별칭 = Me.fpS.Cells(체크위치, Me.fp4유틸.pos("별칭", True, True)).Text
        ' An alias needs a slot holding a code within slots 1–300; row index 300 and above is
        ' refused.
        If 대체품목 = 0 Or 체크위치 >= 300 Then
            SIGN("추가 하시려는 대상에 대한 코드가 없습니다. 다시 한번 확인하세요.", 2, "", True, False, True)
            Exit Sub
        End If
        별칭 = InputBox(코드 & "의 별칭을 입력하세요.", 별칭, 별칭)
        ' Cancelling or clearing the input box leaves the alias unchanged.
        If 별칭 = "" Then Exit Sub
        Dim myCommand As OleDbCommand
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection(ConnStr)
        myConnection.Open()
        myCommand = myConnection.CreateCommand()
        ' Updates the 대체품목 rows whose 대체품목 value equals the slot's code, then shows the alias in
        ' the grid.
        myCommand.CommandText = "UPDATE 대체품목 SET 별칭='" & STRT(별칭, "'", "") & "' WHERE 대체품목=" & CStr(대체품목)
        myCommand.ExecuteNonQuery()
        myConnection.Close()
        Me.fpS.Cells(체크위치, Me.fp4유틸.pos("별칭", True, True)).Text = 별칭
    End Sub
#End Region
    '98~99 : 그 이하줄 추가
    Private Sub Fp대분류_CellClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Fps대분류_CellClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        cb아이디변경사항 = True
    End Sub
#Region "환경설정관련"
    Private Sub ck아이디별설정_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck아이디별설정.CheckedChanged
        If ck아이디별설정.Checked Then
            ck아이디별설정.ForeColor = Color.Red
        Else
            ck아이디별설정.ForeColor = Nothing
        End If
        Me.cb아이디변경사항 = True
    End Sub
    Private Sub cbID선택(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb아이디.SelectedIndexChanged
        If Not Me.IsInitOK Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Unsaved marks are saved while 개별ID구분 still names the previous ID; only then does it
        ' switch to the new ID and reload.
        If Me.cb아이디변경사항 Then
            Call cb아이디처리()
        End If
        Me.개별ID구분 = Me.cb아이디.Text : Call Load표시지점() : Me.cb아이디변경사항 = False : Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub cb아이디처리()
        Me.cb아이디변경사항 = False : Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call F개별ID저장(개별ID구분)
        Dim myConnection As New OleDbConnection(ConnStr) : myConnection.Open()
        Call MainUt.F작업로그기록(myConnection, 개별ID구분, "대체상품", False, "", 0, "수정")
        myConnection.Close() : Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Collects each of slots 1–300 that is checked and has a positive code. The result is a
    ''' 3-character count followed by those slot numbers, 3 characters each. With per-ID settings
    ''' on, it inserts or updates the row keyed 개별ID건수구분 &amp; "대체상품" &amp; ID; otherwise it removes
    ''' that row and stores the value under the shared key.
    ''' </summary>
    Public Sub F개별ID저장(ByVal c저장ID As String)
        Dim 저장내용 As String = ""
        Dim i, j As Integer
        Dim AA As String
        Dim myCnt As Integer
        For i = 1 To 300
            If CBool(Me.fpS.Cells(i - 1, Me.fp4유틸.pos("선택", True, True)).Value = True And drVAL(Me.fpS.Cells(i - 1, Me.fp4유틸.pos("코드", True, True)).Text, True) > 0) Then
                저장내용 += drSTR(i, 3)
                myCnt += 1
            End If
        Next i
        저장내용 = drSTR(myCnt, 3) & 저장내용
        AA = Me.개별ID건수구분 & "대체상품" & c저장ID
        j = config.ini.dv.Find(AA)
        If (ck아이디별설정.Checked) Then
            If (j > -1) Then
                config.ini.dv(j).Item("내용") = 저장내용
            Else
                Dim dr As DataRow : dr = config.ini.dt.NewRow
                dr.Item("id") = AA
                dr.Item("내용") = 저장내용
                config.ini.dt.Rows.Add(dr)
            End If
            config.ini.ap.Update(config.ini.dt)
            Call F아이디환경저장(c저장ID)
        Else
            Call F아이디환경삭제(c저장ID)
            Call cfg(개별ID건수구분, 저장내용)
        End If
    End Sub
    Private Sub F아이디환경저장(ByVal a As String)
    End Sub
    Private Sub F아이디환경삭제(ByVal a As String)
        ' Deletes the per-ID row when present, then pushes the table changes through the config
        ' adapter.
        Dim 전체ID As String = Me.개별ID건수구분 & "대체상품" & a
        Dim 제거ROW As Integer = config.ini.dv.Find(전체ID)
        If (제거ROW > -1) Then
            config.ini.dv(제거ROW).Delete()
        End If
        config.ini.ap.Update(config.ini.dt)
    End Sub
#End Region
#Region "대체품목입력"
#End Region
End Class
