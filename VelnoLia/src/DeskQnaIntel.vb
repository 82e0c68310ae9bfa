Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win


''' <summary>
''' Word-extraction and search dialog. Load turns the incoming question into candidate keywords in
''' lstPart, 대분류검색 picks the default checked words and starts a search, and bt검색 fills lstItem from
''' the FAQ and board tables. Dictionary mode swaps lstPart to show the stored word dictionary, and
''' the word buttons write to it and then re-extract.
''' </summary>
Public Class DeskQnaIntel
    '기능
    '조회 및 답변확인, 안되는 것 조회 및 답변 확인
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Question text to analyse. Load reads it, so it must be set before the form loads; 대분류검색
    ''' later overwrites it with the cleaned, dictionary-rewritten text.
    ''' </summary>
    Public p질문내용 As String = ""
    ''' <summary>
    ''' Stays -1 unless 확인 is pressed while lstItem has rows; it then holds the dt검색결과 row index
    ''' behind the active lstItem row.
    ''' </summary>
    Public pSel As Integer = -1
    ''' <summary>
    ''' Raw rows from every query of the last search, appended in query order (FAQ, then answer,
    ''' then question); each lstItem row keeps the number of its row here in its Tag.
    ''' </summary>
    Public dt검색결과 As New DataTable
    ''' <summary>
    ''' Untouched copy of the incoming question, so that 대분류검색 can restart from the original text
    ''' each time it runs.
    ''' </summary>
    Dim vTop As String = ""
    ''' <summary>
    ''' Layout string as read at load; FormClosing writes the new one only if it differs.
    ''' </summary>
    Dim vscreen As String = ""
    ''' <summary>
    ''' Tail of the layout string from position 19 on; F환경설정적용 reads the 대분류 panel width from its
    ''' first three characters.
    ''' </summary>
    Dim vConfig As String
    ''' <summary>
    ''' Column of the lstPart cell last entered; FpPart_EditModeOn acts on it once and then clears
    ''' it.
    ''' </summary>
    Dim vEditCol As Integer
    Dim pn대분류list As fp유틸
    Dim pItemList As fp유틸
    ''' <summary>
    ''' False while Load runs and while 대치제외내주문 resets the dictionary-mode checkbox, so that
    ''' ck사전모드_CheckedChanged skips reloading lstPart at those times.
    ''' </summary>
    Dim vform_load As Boolean = False

    ''' <summary>
    ''' Packs the layout into fixed-width fields that Load slices by position: height 1–4, width
    ''' 5–8, top 9–13, left 14–18, and 대분류 panel width from 19 on.
    ''' </summary>
    Private Sub DeskQnaIntel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim cfg As String = ""
        cfg = cfg & drSTR(CDec(Me.Height), 4)
        cfg = cfg & drSTR(CDec(Me.Width), 4)
        cfg = cfg & drSTR(CDec(Me.Top), 5)
        cfg = cfg & drSTR(CDec(Me.Left), 5)
        cfg = cfg & drSTR(CDec(pn대분류.Width), 3)
        If Me.vscreen <> cfg Then util.cfg("Qna지능형검색", cfg)
    End Sub

    Private Sub DeskQnaIntel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        vTop = p질문내용
        tb답변내용.Text = p질문내용
        tb단어.ImeMode = Windows.Forms.ImeMode.Hangul
        tb치환단어.ImeMode = Windows.Forms.ImeMode.Hangul
        ' When no layout has been saved yet, a default string is stored first, so the position
        ' slices below always have input.
        Me.vscreen = cfgRead("Qna지능형검색", "", "")
        If Me.vscreen.Trim = "" Then
            Me.vscreen = "5,000549,003,003,175,"
            cfg("Qna지능형검색", Me.vscreen)
        End If
        ' Passes the top, left, width and height slices (positions 9, 14, 5 and 1) of the layout
        ' string.
        Call F폼조정_독립(Me, CInt(drVAL(SUBS(Me.vscreen, 9, 5), True)), CInt(drVAL(SUBS(Me.vscreen, 14, 5), True)), CInt(drVAL(SUBS(Me.vscreen, 5, 4), True)), CInt(drVAL(SUBS(Me.vscreen, 1, 4), True)), False)
        vConfig = SUBS(Me.vscreen, 19, 10000000)
        F환경설정적용()
        pn대분류list = New fp유틸(Me.FpPart)
        With pn대분류list
            .spFIELD = New String(,) {{"갯수", "", ""}, {"대분류명", "", ""}, {"그룹명", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With
        Me.FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        ' Column 0 of lstPart becomes a two-state checkbox; bt검색 reads these checks to decide
        ' which words go into the query.
        Dim evv As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        evv.ThreeState = False
        Me.lstPart.Columns(0).CellType = evv
        Me.lstPart.ColumnHeader.Cells(0, 0).Text = "선택"

        lstPart.DefaultStyle.CellType = TxtCell
        lstPart.DefaultStyle.Locked = False
        lstPart.Columns(pn대분류list.pos("선택", True, True)).Width = 20
        lstPart.Columns(pn대분류list.pos("대분류명", True, True)).Width = 100
        lstPart.Columns(pn대분류list.pos("그룹명", True, True)).Width = 100
        ' Only the 그룹명 column is locked, so words in column 1 stay editable and can be picked up
        ' by FpPart_EditModeOn.
        lstPart.Columns(pn대분류list.pos("그룹명", True, True)).Locked = True

        lstPart.SelectionPolicy = Spread.Model.SelectionPolicy.Single
        lstPart.SelectionUnit = Spread.Model.SelectionUnit.Row
        lstPart.Rows.Default.Resizable = False
        lstPart.FrozenColumnCount = 1
        lstPart.Columns(0).Resizable = False
        lstPart.Columns(1).Resizable = False

        pItemList = New fp유틸(Me.FpItem)
        With pItemList
            .spFIELD = New String(,) {{"갯수", "", ""}, {"질문내용", "", ""}, {"질문번호", "", ""}}
            .spEXTEND = New String(0, 1) {{"질문일자", ""}}
            .fp정의(False, True)
        End With
        lstItem.DefaultStyle.CellType = TxtCell
        lstItem.DefaultStyle.Locked = True
        lstItem.Columns(0).Width = 65
        ' The question column starts as wide as the whole item panel, so long question text is
        ' visible without resizing.
        lstItem.Columns(1).Width = pn품목.Width
        lstItem.Columns(2).Width = 50
        ' The list starts empty; rows are added only by bt검색.
        lstItem.RowCount = 0
        lstItem.OperationMode = OperationMode.RowMode


        ' Extracting words also runs the first search when at least one word survives.
        Call 대분류검색()

        vform_load = True
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds the keyword list from the question and fills lstPart. Dictionary rows with
    ''' replace_word_index 0 act as important words, and other rows map part_name to
    ''' part_name_alias. Important words found in the question are checked and shown in red. If none
    ''' is found, the first two words are checked instead.
    ''' </summary>
    Private Sub 대분류검색()
        Dim codeValue As String()
        Dim 선택수 As Integer
        ' Characters stripped from the end of a word of three or more letters; the loops below
        ' already blank these in ASCII, so only text inserted by dictionary aliases can still end
        ' in one.
        codeValue = New String() {".", ",", "[", "]", "{", "}", "(", ")", "/", "|", "\", ":", ";", "?", "<", ">", "-", "_", "'", "`", "+", "="}
        tb답변내용.Text = Me.vTop
        Me.p질문내용 = Me.vTop

        Dim sql As String = "exec dp_helpsearch_sp '빈문자열'"
        Dim dt As DataTable = UtilWebService.QryHome(sql, True)
        ' Every printable ASCII punctuation mark, in the four ranges, becomes a space so that
        ' words split cleanly.
        For i As Integer = 33 To 47
            '!"#$%&'()*+,-./
            p질문내용 = STRT(p질문내용, CStr(Chr((i))), " ")
        Next
        For i As Integer = 58 To 64
            ':, ;, <, =, >,?,@
            p질문내용 = STRT(p질문내용, CStr(Chr((i))), " ")
        Next
        For i As Integer = 91 To 96
            '[\]^_`
            p질문내용 = STRT(p질문내용, CStr(Chr((i))), " ")
        Next
        For i As Integer = 123 To 126
            '{, |, } , ~
            p질문내용 = STRT(p질문내용, CStr(Chr((i))), " ")
        Next

        ' CRLF pairs are removed outright, while lone LF or CR characters become spaces.
        p질문내용 = STRT(p질문내용, vbCrLf, "")
        p질문내용 = STRT(p질문내용, vbLf, " ")
        p질문내용 = STRT(p질문내용, vbCr, " ")
        Dim 증복체크 As New ArrayList
        ' Collects the important words.
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim part_name As String = CStr(dt.Rows(i)("part_name"))
            Dim replace_word_index As Integer = CInt(dt.Rows(i)("replace_word_index"))
            If replace_word_index = 0 Then 증복체크.Add(part_name)
        Next
        ' Each important word found in the question is also prepended to it, so the word appears
        ' as a separate token after the split even when the question has it inside a longer word.
        For i As Integer = 0 To 증복체크.Count - 1
            Dim tmp증복체크 As String = CStr(증복체크(i))
            If drAT(tmp증복체크, p질문내용, False) > 0 Then p질문내용 = CStr(증복체크(i) & " " & p질문내용)
        Next

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim part_name As String = CStr(dt.Rows(i)("part_name"))
            Dim part_name_alias As String = NullToStr(dt.Rows(i)("part_name_alias"))
            Dim replace_word_index As Integer = CInt(dt.Rows(i)("replace_word_index"))
            ' Replacement rows apply only if their part_name is not itself an important word.
            If replace_word_index > 0 AndAlso 증복체크.IndexOf(part_name) = -1 Then
                Dim 증복여부체크 As Boolean = False
                For j As Integer = 0 To 증복체크.Count - 1
                    ' A replacement is skipped when its part_name lies inside an important word
                    ' that is present in the question, so rewriting never breaks up that important
                    ' word.
                    If drAT(part_name, CStr(증복체크(j)), False) > 0 AndAlso drAT(CStr(증복체크(j)), p질문내용, False) > 0 Then
                        증복여부체크 = True : Exit For
                    End If
                Next
                If 증복여부체크 = False Then
                    p질문내용 = STRT(p질문내용, part_name, part_name_alias & " ")
                End If
            End If
        Next
        p질문내용 = STRT(p질문내용, "  ", " ")

        Dim 단어 As String() = Split(p질문내용, " ")
        Dim 단어목록 As ArrayList = New ArrayList


        For i As Integer = 0 To 단어.GetUpperBound(0)
            ' Important words keep their last character even when it is in codeValue.
            If 단어(i).Length >= 3 AndAlso System.Array.IndexOf(codeValue, drRIGHT(단어(i), 1)) > -1 Then
                If 증복체크.IndexOf(단어(i)) = -1 Then '증복체크에 해당하는 단어가 아니면 제거
                    단어(i) = SUBS(단어(i), 1, 단어(i).Length - 1)
                End If
            End If
        Next

        For i As Integer = 0 To 단어.GetUpperBound(0)
            ' Keeps words of at least two characters after trimming, once each, and drops pure
            ' numbers. For example, with no dictionary matches, "배송 언제 되나요?" yields 배송, 언제 and
            ' 되나요, and the first two get checked.
            If 단어(i).Trim.Length >= 2 AndAlso 단어목록.IndexOf(단어(i)) = -1 AndAlso Not IsNumeric(단어(i)) Then
                단어목록.Add((단어(i)))
            End If
        Next

        '대분류삭제
        Me.lstPart.RowCount = 0
        Dim idx As Integer = 0
        For i As Integer = 0 To 단어목록.Count - 1
            Me.lstPart.RowCount += 1
            idx = lstPart.RowCount - 1
            If 증복체크.IndexOf(단어목록(i)) > -1 Then
                Me.lstPart.Cells(idx, 0).Value = True
                Me.lstPart.Cells(idx, 1).ForeColor = Color.Red
                선택수 += 1
            End If
            Me.lstPart.Cells(idx, 1).Text = CStr(단어목록(i))
        Next

        ' Fallback when no important word matched: the first two rows (or fewer) are checked, so
        ' the automatic search still has terms.
        If 선택수 = 0 Then
            For idx = 0 To lstPart.RowCount - 1
                If 선택수 >= 2 Then Exit For
                lstPart.Cells(idx, 0).Value = True
                선택수 += 1
            Next
        End If
        If 단어목록.Count > 0 Then bt검색_Click(New Object, New EventArgs)

    End Sub
    ''' <summary>
    ''' Restores the 대분류 panel width saved in the layout tail.
    ''' </summary>
    Private Sub F환경설정적용()
        pn대분류.Width = CInt(drVAL(SUBS(vConfig, 1, 3), True))
    End Sub

#Region "이벤트"
    ''' <summary>
    ''' Runs up to three LIKE queries into one DataTable and lists each distinct sno once, keeping
    ''' its first row. The board queries only cover posts dated within the last year.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click

        If Me.ckFAQ검색.Checked = False And Me.ck답변검색.Checked = False And Me.ck질문검색.Checked = False Then
            SIGN("어떤 부분의 내용을 검색할지 선택해주세요.", 2, , True, False, True)

        Else
            Me.Cursor = Cursors.WaitCursor

            Dim sql As String = ""
            Dim sqlFAQ As String = ""
            Dim sqlAnswer As String = ""
            Dim sqlQuestion As String = ""
            ' Separator written between the checked words in each pattern: "dz" with AND checked
            ' and "." otherwise.
            Dim VB6_DEL As String = "dz"
            ' Cutoff date one year before today, formatted by DTOC4 for the wdate comparison.
            Dim VB6_DATE As String = DTOC4(Today.AddYears(-1), False)

            Dim Conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
            Dim Adpt As OleDb.OleDbDataAdapter
            Dim i As Integer

            ' A fresh table per search, so results from earlier searches never mix in.
            dt검색결과 = New DataTable
            Conn.Open()


            If Me.ckAND.Checked = False Then
                VB6_DEL = "."
            End If

            ' Each checked, non-empty word in lstPart is appended with "%" and the separator; the
            ' trailing part is cut off before the pattern is wrapped in wildcards.
            If Me.ckFAQ검색.Checked Then
                For i = 0 To lstPart.RowCount - 1
                    If lstPart.Cells(i, 0).Value = True AndAlso lstPart.Cells(i, 1).Text.Length > 0 Then
                        sqlFAQ &= lstPart.Cells(i, 1).Text + "%" & VB6_DEL
                    End If
                Next
                If sqlFAQ.Length > 0 Then
                    sqlFAQ = "%" & SUBS(sqlFAQ, 1, sqlFAQ.Length - VB6_DEL.Length - 1) & "%"
                    sql = "select * from item_faq where faq like ?"
                    Adpt = New OleDb.OleDbDataAdapter(sql, Conn)
                    Adpt.SelectCommand.Parameters.AddWithValue("?", sqlFAQ)
                    ' Fill appends to the same table as the later queries, so rows from the FAQ
                    ' come first in dt검색결과.
                    Adpt.Fill(dt검색결과)
                End If
            End If

            If Me.ck답변검색.Checked Then
                For i = 0 To lstPart.RowCount - 1
                    If lstPart.Cells(i, 0).Value = True AndAlso lstPart.Cells(i, 1).Text.Length > 0 Then
                        sqlAnswer &= lstPart.Cells(i, 1).Text + "%" & VB6_DEL
                    End If
                Next
                sqlAnswer = SUBS(sqlAnswer, 1, sqlAnswer.Length - VB6_DEL.Length - 1)
                If sqlAnswer.Length > 0 Then
                    sql = "select * from item_board where wdate>= '" & VB6_DATE & "'" & " and answer like ? order by wdate desc"
                    Adpt = New OleDb.OleDbDataAdapter(sql, Conn)
                    Adpt.SelectCommand.Parameters.AddWithValue("?", "%" & sqlAnswer & "%")
                    Adpt.Fill(dt검색결과)
                End If
            End If

            If Me.ck질문검색.Checked Then
                For i = 0 To lstPart.RowCount - 1
                    If lstPart.Cells(i, 0).Value = True AndAlso lstPart.Cells(i, 1).Text.Length > 0 Then
                        sqlQuestion &= lstPart.Cells(i, 1).Text + "%" & VB6_DEL
                    End If
                Next
                sqlQuestion = SUBS(sqlQuestion, 1, sqlQuestion.Length - VB6_DEL.Length - 1)
                If sqlQuestion.Length > 0 Then
                    ' Same rows as the answer search but matched on the question column.
                    sql = "select * from item_board where wdate>= '" & VB6_DATE & "'" & " and (question like ?) order by wdate desc"
                    Adpt = New OleDb.OleDbDataAdapter(sql, Conn)
                    Adpt.SelectCommand.Parameters.AddWithValue("?", "%" & sqlQuestion & "%")
                    Adpt.Fill(dt검색결과)
                End If
            End If

            Conn.Close()

            Dim sno목록 As New ArrayList
            Dim 질문번호 As Integer
            Dim sno As String
            Me.lstItem.RowCount = 0
            ' A sno seen before is skipped, so a post matched by more than one query appears once,
            ' with its earliest row.
            For i = 0 To dt검색결과.Rows.Count - 1
                sno = NullToStr(dt검색결과.Rows(i)("sno")) : 질문번호 = CInt(NullToNum(dt검색결과.Rows(i)("hino")))
                If sno목록.IndexOf(sno) = -1 Then
                    sno목록.Add(sno)
                    Me.lstItem.RowCount += 1
                    Dim idx As Integer = Me.lstItem.RowCount - 1
                    lstItem.Cells(idx, pItemList.pos("질문내용", True, True)).Text = NullToStr(dt검색결과.Rows(i)("question"))
                    lstItem.Cells(idx, pItemList.pos("질문번호", True, True)).Text = sno
                    Me.lstItem.Rows(idx).Tag = i
                    lstItem.Cells(idx, pItemList.pos("질문일자", True, True)).Text = CStr(dt검색결과.Rows(i)("wdate"))
                    ' grade "0" rows are tinted turquoise and "1" rows green; any other grade
                    ' leaves the default colour.
                    Select Case dt검색결과.Rows(i)("grade")
                        Case ""
                        Case "0"
                            Me.lstItem.Rows(idx).BackColor = Color.PaleTurquoise
                        Case "1"
                            Me.lstItem.Rows(idx).BackColor = Color.PaleGreen
                    End Select
                    ' Rows with a positive hino are shown in blue, and all others in black.
                    If 질문번호 > 0 Then
                        Me.lstItem.Rows(idx).ForeColor = Color.Blue
                    Else
                        Me.lstItem.Rows(idx).ForeColor = Color.Black
                    End If
                End If
            Next

            Me.Cursor = Cursors.Arrow
        End If


    End Sub
    ''' <summary>
    ''' Always closes the form; OK and pSel are set only when there are results to choose from.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        If Me.lstItem.RowCount > 0 Then
            pSel = CInt(Me.lstItem.Rows(Me.lstItem.ActiveRowIndex).Tag)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the hino of the result row behind the active lstItem row. Zero means no answer exists; a positive number opens
    ''' the help page from UtilWebService.url_Help; a negative number uses its absolute value in a
    ''' fixed detail address.
    ''' </summary>
    Private Sub bt상세설명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세설명.Click
        If Me.lstItem.RowCount = 0 Then Exit Sub
        Dim sel_row As Integer = Me.lstItem.ActiveRowIndex
        Dim 질문번호 As Integer = CInt(NullToNum(dt검색결과.Rows(CInt(Me.lstItem.Rows(sel_row).Tag))("hino")))
        If 질문번호 = 0 Then
            SIGN("답변이 없습니다. 바로 확인 누르시면 됩니다.", 1, , True, False, True)
        Else
            Dim frmHelp As New QNAhelp
            If 질문번호 > 0 Then
                frmHelp.url = UtilWebService.url_Help(질문번호)
            Else
                질문번호 = CInt(ABS(질문번호))
                frmHelp.url = "http://www.calvavel.example/item/qsearch_detail.asp?sno=" & CStr(질문번호)
            End If
            frmHelp.Show()
        End If
    End Sub
    ''' <summary>
    ''' Toggles every checkbox to the opposite of row 0's state. For example, if row 0 is checked
    ''' and the others are mixed, all become unchecked.
    ''' </summary>
    Private Sub bt전체선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체선택.Click
        If Me.lstPart.RowCount > 0 Then
            Dim Sel1 As Boolean = False
            Sel1 = Not lstPart.Cells(0, 0).Value
            Dim i As Integer
            For i = 0 To Me.lstPart.RowCount - 1
                lstPart.Cells(i, 0).Value = Sel1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Requires the active row to be selected and to carry a nonzero 질문번호; it then edits that post
    ''' in a modal form and searches again when the form returns OK.
    ''' </summary>
    Private Sub bt수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정.Click
        Dim SR As Integer = lstItem.ActiveRowIndex
        If lstItem.IsSelected(SR, 0) = False Then
            SIGN("수정할 항목에 마우스를 올려 주세요.. ", 2, , True, False, True)
        Else
            Dim ItemSno As Integer = CInt(drVAL(lstItem.Cells(SR, pItemList.pos("질문번호", True, True)).Text, True))
            If ItemSno = 0 Then
                SIGN("수정할 항목에 마우스를 올려 주세요.. ", 2, , True, False, True)
                Exit Sub
            Else
                Dim FRM As New Desk직원게시판작성
                FRM.pID = ItemSno
                If FRM.ShowDialog() = DialogResult.OK Then
                    Call bt검색_Click(sender, e)
                End If
                FRM.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting text in the answer box copies it to tb단어, ready for the dictionary buttons.
    ''' </summary>
    Private Sub tb답변내용_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb답변내용.MouseUp
        tb단어.Text = tb답변내용.SelectedText
    End Sub

#End Region

#Region "실행함수"
#Region "FORM명령"
    ''' <summary>
    ''' EnterCell sets vEditCol and turns edit mode on, which raises this event. For column 1, the
    ''' editor is highlighted and the word is copied to tb단어.
    ''' </summary>
    Private Sub FpPart_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpPart.EditModeOn
        Dim evv As FarPoint.Win.Spread.CellType.GeneralEditor
        Select Case vEditCol
            Case 1
                evv = CType(Me.FpPart.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                evv.BackColor = Color.GreenYellow
                evv.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
                Me.tb단어.Text = evv.Text
                Me.FpPart.ImeMode = Windows.Forms.ImeMode.Hangul
        End Select
        ' Cleared so that later edit-mode starts not preceded by EnterCell do nothing.
        vEditCol = 0
    End Sub

    Private Sub FpPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        vEditCol = e.Column
        Me.FpPart.EditMode = True
    End Sub
    ''' <summary>
    ''' Clicking the checkbox column header toggles all rows in the same way as bt전체선택.
    ''' </summary>
    Private Sub FpPart_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpPart.CellClick
        If Me.lstPart.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim Sel1 As Boolean = False
            Sel1 = Not lstPart.Cells(0, 0).Value
            Dim i As Integer
            For i = 0 To Me.lstPart.RowCount - 1
                lstPart.Cells(i, 0).Value = Sel1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the answer from the dt검색결과 row recorded in the active lstItem row's Tag.
    ''' </summary>
    Private Sub lstItem_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles FpItem.SelectionChanged
        Dim sel_row As Integer = Me.lstItem.ActiveRowIndex

        If Me.lstItem.RowCount = 0 Then Exit Sub
        Me.tb답변내용.Text = NullToStr(dt검색결과.Rows(CInt(Me.lstItem.Rows(sel_row).Tag))("answer"))
    End Sub

    ''' <summary>
    ''' The tooltip for the hovered row shows its answer, wrapped at a width of 500.
    ''' </summary>
    Private Sub lstItem_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles FpItem.TextTipFetch
        If Me.lstItem.RowCount = 0 Then Exit Sub
        Dim sel_row As Integer = e.Row
        e.TipText = NullToStr(dt검색결과.Rows(CInt(Me.lstItem.Rows(sel_row).Tag))("answer"))
        e.WrapText = True
        e.TipWidth = 500
        e.ShowTip = True
    End Sub
#End Region

    Private Sub ck사전모드_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck사전모드.CheckedChanged
        ' Runs before the load guard, so 확인 is disabled in dictionary mode even when the checkbox
        ' changes during a guarded reset.
        bt확인.Enabled = Not ck사전모드.Checked
        If vform_load = False Then Return
        If ck사전모드.Checked Then
            Me.lstPart.ColumnHeader.Cells(0, pn대분류list.pos("선택", True, True)).Text = "대치"
            Me.lstPart.ColumnHeader.Cells(0, pn대분류list.pos("대분류명", True, True)).Text = ""
            Call 대분류사전()
        Else
            Me.lstPart.ColumnHeader.Cells(0, pn대분류list.pos("선택", True, True)).Text = "선택"
            Me.lstPart.ColumnHeader.Cells(0, pn대분류list.pos("대분류명", True, True)).Text = "그룹명"

            Call 대분류검색()
        End If
    End Sub

    ''' <summary>
    ''' Lists the whole stored dictionary in lstPart: the word goes in the 대분류명 column and its alias
    ''' in 그룹명, and important words (replace_word_index 0) are shown in red.
    ''' </summary>
    Private Sub 대분류사전()
        Dim dt대분류사전 As New DataTable

        Dim sql As String = "exec dp_helpsearch_sp_dict '빈문자열'"
        dt대분류사전 = UtilWebService.QryHome(sql, True)

        Me.lstPart.RowCount = 0
        Me.lstPart.RowCount = dt대분류사전.Rows.Count
        For i As Integer = 0 To dt대분류사전.Rows.Count - 1
            lstPart.Cells(i, pn대분류list.pos("대분류명", True, True)).Text = CStr(dt대분류사전.Rows(i)("part_name"))
            lstPart.Cells(i, pn대분류list.pos("그룹명", True, True)).Text = NullToStr(dt대분류사전.Rows(i)("part_name_alias"))
            If dt대분류사전.Rows(i)("replace_word_index") = 0 Then
                lstPart.Cells(i, pn대분류list.pos("대분류명", True, True)).ForeColor = Color.Red
            End If
        Next
    End Sub

#Region "제외/대치/동의어 데이터 입력"
    '제외 : excludeStr
    Private Sub 대치제외내주문(ByVal excludeStr As String)
        ' Picks one of three stored procedures by excludeStr. Quotes in the words are doubled
        ' before they are placed in the SQL text, and a replacement also sends the trimmed word's
        ' length.
        Dim sql As String
        Select Case excludeStr
            Case "선택제외"
                sql = "exec dp_helpsearch_exclude_sp_insert '빈문자열','" & Me.tb단어.Text.Trim.Replace("'", "''") & "'"
            Case "선택대치"
                sql = "exec dp_helpsearch_replace_sp_insert '빈문자열','" & Me.tb단어.Text.Trim.Replace("'", "''") & "','" & Me.tb치환단어.Text.Trim().Replace("'", "''") & "','" & CStr(tb단어.Text.Trim.Length) & "'"
            Case "선택동의어"
                sql = "exec dp_helpsearch_synonym_sp_insert '" & Me.tb단어.Text.Replace("'", "''") + "'"
        End Select

        Dim complete As Boolean
        Try
            ' A failure is reported in a message box, and the word list is still rebuilt below.
            complete = UtilWebService.NoneQryHome(sql, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        '완료되면 검색.. 
        Call 대분류검색()
        ' Turns dictionary mode off with the guard lowered, so CheckedChanged only re-enables 확인
        ' and does not run 대분류검색 a second time.
        vform_load = False
        ck사전모드.Checked = False '초기화
        vform_load = True
    End Sub
#End Region

    ''' <summary>
    ''' Shared by the three word buttons. It refuses an empty or blank word and passes the clicked
    ''' button's caption to 대치제외내주문 as the action.
    ''' </summary>
    Private Sub tb단어txt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제외단어등록.Click, bt단어삭제.Click, bt중요단어등록.Click
        '제외 / 대치
        If Me.tb단어.Text.Trim = "" Then
            SIGN("입력하세요.", 2, , True, False, True)
            Exit Sub
        End If
        대치제외내주문(sender.Text.ToString())
    End Sub
#End Region


End Class
