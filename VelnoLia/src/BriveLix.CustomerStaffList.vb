Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class BriveLix
	Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "
	
#End Region
#Region "변수 정의"
	
#End Region
#Region "내부엑션"
  '----------------------------------------------------------------------------------------------------------------------
  ' 내부 액션
  '----------------------------------------------------------------------------------------------------------------------	
  Enum kind수금지출 As Byte
    현금 = &H39
    통장 = &HC
    받어 = &H12
    받카 = &H21
    지어 = &H7F
    지카 = &H8B
  End Enum
#End Region
#Region "이벤트 정의"
  '----------------------------------------------------------------------------------------------------------------------
  ' 이벤트 정의
  '----------------------------------------------------------------------------------------------------------------------
  Private Sub bt거래처담당리스트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처담당리스트.Click
    ' Only trailing spaces are removed. A name typed with leading spaces keeps them, and they
    ' count toward its prefix length below.
    Dim str담당자1 = tb담당리스트1.Text
    Dim str담당자2 = tb담당리스트2.Text
    str담당자1 = str담당자1.TrimEnd()
    str담당자2 = str담당자2.TrimEnd()

    ' When a slash is found at a position above zero, the first idx - 1 characters are kept. For
    ' example, "Kim/Sales" has its slash at 4 and is searched as "Kim".
    Dim idx1 = DrAT("/", str담당자1, False)
    Dim idx2 = DrAT("/", str담당자2, False)
    If idx1 > 0 Then
      str담당자1 = SUBS(str담당자1, 1, idx1 - 1)
    End If
    If idx2 > 0 Then
      str담당자2 = SUBS(str담당자2, 1, (idx2 - 1))
    End If
    ' These lengths are written into the SQL as literal numbers, so each condition compares only
    ' that many leading characters of 담당. With "Kim" the length is 3, and any 담당 starting with
    ' "Kim" matches.
    If str담당자1 = "" Then str담당자1 = str담당자2
    If str담당자2 = "" Then str담당자2 = str담당자1
    Dim l1 As Integer = LEN(str담당자1)
    Dim l2 As Integer = LEN(str담당자2)

    ' OLE DB binds ? markers by position, not by name. The two AddWithValue calls below must
    ' therefore stay in this order: first name, then second.
    Dim strSQL_data = "LEFT(담당," & l1 & ") = ?" & " OR LEFT(담당," & l2 & ") = ?"
    Dim strSQL_Field = "거래처코드"
    If rd담당.Checked Then strSQL_data = STRT(strSQL_data, "FROM", "ORDER BY 거래처코드")

    Dim frm = New frmPRINT
    config.al독립폼.Add(New Object() {frm, ""})

    ' Each entry defines one grid column, in display order. The NO column is declared here but
    ' never filled by the loop below.
    frm.spFIELD = New String(,) {{"NO", "", ""}, _
                                 {"거래처코드", "", ""}, _
                                 {"약칭", "", ""}, _
                                 {"거래처명", "", ""}, _
                                 {"대표", "", ""}, _
                                 {"사업자번호", "", ""}, _
                                 {"전화", "", ""}, _
                                 {"핸드폰", "", ""}, _
                                 {"팩스", "", ""}, _
                                 {"E메일", "", ""}, _
                                 {"담당", "", ""}, _
                                 {"주소", "", ""}, _
                                 {"학생수", "", ""}, _
                                 {"계약일", "", ""}, _
                                 {"학과", "", ""}}
    frm.spEXTEND = New String(,) {{"", ""}}
    frm.Text = "거래처담당리스트"
    frm.Title = frm.Text
    ' The fifteen dot-separated widths pair with the fifteen spFIELD entries in order, so 주소 gets
    ' 10. Adding or removing a column means changing both lists.
    frm.c환경폭디폴트 = "3.2.3.3.3.3.4.4.5.3.4.10.6.6.6"
    frm.c환경폰트디폴트 = ASPACE("", 20) & "10,궁서체,0,0,248,0,255"

    ' This runs after the field list and defaults are set and before any rows are added. The pos
    ' lookups below find columns by the names given in spFIELD.
    frm.fp정의(False, True)

    Dim CnS As New OleDb.OleDbConnection(config.ConnStr)
    Dim sSQL_data = "SELECT * FROM 거래처마스타 WHERE " & strSQL_data & " ORDER BY " & strSQL_Field

    Dim AdapterD = New OleDbDataAdapter(sSQL_data, CnS)
    AdapterD.SelectCommand.Parameters.AddWithValue("@담당1", str담당자1)
    AdapterD.SelectCommand.Parameters.AddWithValue("@담당2", str담당자2)
    Dim dsD = New DataTable()
    ' Fill opens the closed connection itself and closes it again when done, so CnS is never
    ' opened explicitly.
    AdapterD.Fill(dsD)

    ' Starting from zero makes the row count equal the number of matches, and that count decides
    ' below whether the window is shown.
    frm.fpS.RowCount = 0

    For i = 0 To dsD.Rows.Count - 1
      Dim R = dsD.Rows(i)

      frm.fpS.RowCount += 1
      Dim nRow = frm.fpS.RowCount - 1
      ' CInt requires 거래처코드 to be numeric, because it gets no null handling like the other
      ' columns. SUBS, given the very large length, keeps everything from position 6 of the GURSTR
      ' text.
      Dim key = SUBS(GURSTR(CInt(R("거래처코드"))), 6, 10000000)

      With frm.fpS.Cells

        .Item(nRow, frm.pos("거래처코드", True)).Text = key
        ' Every column other than the code is passed through NullToStr before it is shown.
        .Item(nRow, frm.pos("약칭", True)).Text = NullToStr(R("약칭"))
        .Item(nRow, frm.pos("거래처명", True)).Text = NullToStr(R("거래처명"))
        .Item(nRow, frm.pos("대표", True)).Text = NullToStr(R("대표"))
        .Item(nRow, frm.pos("사업자번호", True)).Text = NullToStr(R("사업자번호"))
        .Item(nRow, frm.pos("전화", True)).Text = NullToStr(R("전화"))
        .Item(nRow, frm.pos("핸드폰", True)).Text = NullToStr(R("핸드폰"))
        .Item(nRow, frm.pos("팩스", True)).Text = NullToStr(R("팩스"))
        .Item(nRow, frm.pos("E메일", True)).Text = NullToStr(R("E메일"))
        .Item(nRow, frm.pos("담당", True)).Text = NullToStr(R("담당"))
        .Item(nRow, frm.pos("주소", True)).Text = NullToStr(R("주소"))
        .Item(nRow, frm.pos("학생수", True)).Text = NullToStr(R("학생수"))
        .Item(nRow, frm.pos("계약일", True)).Text = NullToStr(R("계약일"))
        .Item(nRow, frm.pos("학과", True)).Text = NullToStr(R("학과"))
      End With
    Next

    ' The arrow cursor is restored before the branch, so it is reset whether or not rows were
    ' found.
    Me.Cursor = Cursors.Arrow

    ' With no matches, the unused print window is disposed and only a notice is shown.
    If frm.fpS.RowCount = 0 Then
      frm.Dispose()

      util.SIGN("자료가 없습니다....", 2, "알림", True, False, True)
      Exit Sub
    Else
      ' Only when this setting reads 0 is the window attached as a child of the main form. Any
      ' other value shows it as a separate top-level window.
      If cfg숫자("DrJALNENIX_TEST", "PRINT_SKIP_YN", "") = 0 Then
        frm.MdiParent = config.n메인폼
      End If
      frm.Show()
    End If
  End Sub
#End Region

End Class
