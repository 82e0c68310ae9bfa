Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

''' <summary>
''' Lets the user edit category special prices in two Spread grids: the left grid lists every
''' category from the 거래처코드=0 rows with the chosen customer's rate or price on top, and the right
''' grid shows the detail rows of the selected category. Each edit puts "&lt;변경&gt;" in a marker
''' column and sets a flag, and F자료저장 writes the marked rows before any customer change, category
''' reload or close. bt복사 replaces one customer's rows with another's. The bulk conversion runs on a
''' worker thread that fills the shared tables and progress fields, while Timer1 on the UI thread
''' polls m진행수 and stops once m최종매출유무 turns True.
''' </summary>
Public Class frm특별단가_대분류할인률

  '화면변수
  Public mCust As Integer         '거래처번호
  Public mCustName As String      '거래처명
  ''' <summary>
  ''' Holds the saved screen settings: FormClosing writes the checkbox state into 일반환경Value and
  ''' 환경설정읽기 reads it back.
  ''' </summary>
  Dim c화면환경 As util.C폼환경   '각 폼마다 선언한다.
  Dim m복사거래처번호 As Integer         '거래처번호
  Dim m복사거래처명 As String      '거래처명
  ''' <summary>
  ''' m거래처수정 is passed to G_EDIT and reset to False by the Enter key paths; m대분류상세수정 is set by edits
  ''' in the left grid and m상세수정 by edits or button clicks in the right grid, and F자료저장 uses both to
  ''' decide what to write.
  ''' </summary>
  Dim m거래처수정 As Boolean, m대분류상세수정 As Boolean, m상세수정 As Boolean
  Dim m화면명칭 As String
  Dim fp유틸 As fp유틸
  Dim fp유틸1 As fp유틸
  Dim m거래처 As String, m복사거래처 As String
  ''' <summary>
  ''' Stays False until Load ends, so setting the checkbox in 환경설정읽기 does not trigger a detail
  ''' reload.
  ''' </summary>
  Dim m화면준비 As Boolean
  Dim tID As System.Threading.Thread
  ''' <summary>
  ''' Written by the worker thread and read by Timer1_Tick; m최종매출유무 becoming True makes the next
  ''' tick stop the timer.
  ''' </summary>
  Dim m진행수 As Integer, m진행안내 As String, m최종매출유무 As Boolean
  ''' <summary>
  ''' m상세수정변화행 holds the column index saved in fp_EnterCell, not a row, and fp_EditModeOn reads it.
  ''' </summary>
  Dim mStartSecond As Integer, m상세수정변화행 As Integer

  '최종매출특별단가관련 자료
  Dim m최종매출_대분류거래처변환단가 As DataTable
  ''' <summary>
  ''' Filled from 거래처 and sorted by 거래처코드, so it serves only as a lookup for DefaultView.Find.
  ''' </summary>
  Dim m최종매출_대분류거래처상세단가 As DataTable
  ''' <summary>
  ''' Filled from 대분류 and sorted by 대분류코드 for the same Find lookup.
  ''' </summary>
  Dim m대분류최종매출단가 As DataTable


  ''' <summary>
  ''' Saves the checkbox state and then aborts the worker if one was started; after an abort its
  ''' adp.Update is not reached, so nothing from that run is written.
  ''' </summary>
  Private Sub frm특별단가_대분류할인률_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Me.WindowState = FormWindowState.Normal
    c화면환경.일반환경Value = "" '초기화 
    ' The stored text starts with "<" only when the box is checked, and 환경설정읽기 tests just that
    ' first character.
    c화면환경.일반환경Value &= StrIF(ck제외품목보기.Checked, "<제외품목표시>", "")
    c화면환경.저장()
    If Not tID Is Nothing Then tID.Abort()
  End Sub

  Private Sub frm특별단가_대분류할인률_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    KeyPreview = True
    '--------------
    fp유틸1 = New fp유틸(Fp대분류)
    With fp유틸1
      ' The left grid's column order fixes the indexes used directly elsewhere: 0 code, 1 name, 2
      ' rate or price, 3 상세여부, 4 the change marker.
      .spFIELD = New String(,) {{"대분류코드", "", ""}, {"대분류명", "", ""}, {"할인률", "%", ""}, {"상세여부", "", ""}, {"상세비고", "", ""}}
      .spEXTEND = New String(,) {}
      .fp정의(False, True)
      ' When this setting is 25, column 2 holds a price instead of a percentage; 상세변환조회 applies
      ' the same test when it fills the column.
      If cfg숫자("cfgPRICE_SELECTIVE", ":", "") = 25 Then
        Fps대분류.ColumnHeader.Cells(0, .pos("할인률", True, True)).Text = "적용단가"
      End If
    End With
    fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
    Fp대분류.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
    '
    Fps대분류.RowCount = 40
    ' Code and name stay read-only, and 자료복사모드 toggles only column 2.
    Fps대분류.Columns(0, 1).Locked = True
    Fps대분류.SelectionPolicy = SelectionPolicy.Single
    Fps대분류.SelectionUnit = SelectionUnit.Row
    Fps대분류.Rows.Default.Resizable = False
    Fps대분류.ColumnHeader.Cells(0, 2).ForeColor = Color.Blue
    '--------------
    '대분류거래처상세-----------------------------------------------------
    fp유틸 = New fp유틸(fp)
    With fp유틸
      ' Positions in this grid are looked up by name through pos, but the ranges below span by
      ' index, so the order here decides which columns each range covers.
      .spFIELD = New String(,) {{"대분류코드", "", ""}, {"대분류명", "", ""}, {"거래처코드", "", ""}, {"거래처명", "", ""}, _
                                {"거래처할인률", xxPICPR, ""}, {"거래처상세단가", xxPICPR, ""}, {"상세여부", xxPICPR, ""}, {"상세비고", "", ""}, _
                                {"대분류거래처상세", xxPICPR, ""}, {"대분류거래처변환단가", ":", ""}, {"변환단가", "", ""}, {"상세일자", "", ""}}
      .spEXTEND = New String(,) {}
      .fp정의(False, True)
    End With
    fpS.RowCount = 40
    fpS.Rows.Default.Resizable = False
    ' Every column starts locked, and 자료복사모드 and List대분류 unlock chosen ranges later.
    fpS.Columns(0, fpS.ColumnCount - 1).Locked = True
    fpS.SelectionPolicy = SelectionPolicy.Single
    fpS.SelectionUnit = SelectionUnit.Row
    fpS.ColumnHeader.Cells(0, fp유틸.pos("대분류거래처상세", True, True), 0, fp유틸.pos("대분류거래처변환단가", True, True)).ForeColor = Color.Blue
    fpS.Columns(fp유틸.pos("거래처상세단가", True, True), fp유틸.pos("대분류거래처상세", True, True)).BackColor = Color.PaleGreen
    fpS.ColumnHeader.Cells(0, fp유틸.pos("변환단가", True, True), 0, fp유틸.pos("대분류거래처상세", True, True)).ForeColor = Color.Blue
    ' Given this order, the range covers only 거래처할인률 and 거래처상세단가.
    fpS.Columns(fp유틸.pos("거래처할인률", True, True), fp유틸.pos("거래처상세단가", True, True)).BackColor = Color.PaleGreen
    ' Keeps code, name and customer code visible while the grid scrolls sideways.
    fpS.FrozenColumnCount = 3
    fpS.Columns(0, fpS.ColumnCount - 1).AllowAutoSort = True
    ' Must run before 환경설정읽기, which reads this object's 일반환경Value.
    c화면환경 = New util.C폼환경("제품\frm특별단가_대분류할인률", Me, {Fps대분류, fpS}, "최종매출특별단가변환")
    '----------------------------------------------------------------------
    환경설정읽기()
    화면변수초기화()
    ' Set last so that later checkbox changes can reload the detail grid.
    m화면준비 = True
  End Sub

  ''' <summary>
  ''' Empties both grids and labels and leaves both grids read-only through 자료복사모드(False, False).
  ''' </summary>
  Private Sub 화면변수초기화()
    Fps대분류.RowCount = 0
    fpS.RowCount = 0
    m거래처 = "" : lb거래처코드.Text = ""
    lb복사거래처코드.Text = ""
    lb대분류명.Text = ""
    lb대분류코드.Text = ""
    ' The purchase-rate button is shown only when XDB equals "DB_제일1".
    bt입고가공급률특별단가.Visible = XDB = "DB_제일1"
    자료복사모드(False, False)
  End Sub

  ''' <summary>
  ''' Saves pending edits first, then lists every category from the 거래처코드=0 rows, overlays the
  ''' current customer's rows by matching category code, and clears the detail grid so it is loaded
  ''' again on the next category pick.
  ''' </summary>
  Private Sub 상세변환조회()
    If F자료저장() = False Then Exit Sub
    Dim conn As New OleDbConnection(ConnStr)
    conn.Open()
    Dim adp As OleDbDataAdapter
    Dim dt As DataTable, i As Integer, pos As Integer
    Dim SQL As String

    '먼저 대분류 기본할인률을 읽어 들입니다.

    SQL = "SELECT * FROM 대분류_특별단가관리변환 WHERE 거래처코드=0"
    Fps대분류.RowCount = 0
    adp = New OleDbDataAdapter(SQL, conn)
    dt = New DataTable
    adp.Fill(dt)
    ' The loop reads through DefaultView, so the rows reach the grid in code order whatever order
    ' the database returns.
    dt.DefaultView.Sort = "대분류코드"
    Fps대분류.RowCount = dt.DefaultView.Count
    Dim drVW As DataRowView
    For i = 0 To dt.DefaultView.Count - 1
      drVW = dt.DefaultView.Item(i)
      Fps대분류.Cells(i, 0).Text = drVW.Item("대분류코드")
      Fps대분류.Cells(i, 1).Text = drVW.Item("대분류명")
      drVW = Nothing
    Next
    SQL = "SELECT * FROM 대분류_특별단가관리변환 WHERE 거래처코드=" & mCust
    adp = New OleDbDataAdapter(SQL, conn)
    dt = New DataTable
    adp.Fill(dt)
    For i = 0 To dt.DefaultView.Count - 1
      drVW = dt.DefaultView.Item(i)
      ' A result of -1 means the customer row's category is not in the base list, and that row is
      ' skipped.
      pos = util.FnumSCAN(Fp대분류, drVW.Item("대분류코드"), 0)
      If pos > -1 Then
        ' With setting 25 the customer's 단가 is shown, otherwise 할인률 as a percentage, both in
        ' column 2.
        If cfg숫자("cfgPRICE_SELECTIVE", ":", "") = 25 Then
          Fps대분류.Cells(pos, 2).Text = TRA(drVW.Item("단가"), xxPICPR, "", -1, -1)
        Else
          Fps대분류.Cells(pos, 2).Text = TRA(drVW.Item("할인률"), "%", "0.00#", -1, -1)
        End If
        Fps대분류.Cells(pos, 3).Text = drVW.Item("상세여부")
        ' Clears the marker so that freshly loaded rows are not written back by 대분류거래처상세반영.
        Fps대분류.Cells(pos, 4).Text = ""
      End If
      drVW = Nothing
    Next

    conn.Close()
    fpS.RowCount = 0
    ' With 0 here, the drVAL > 0 test in ck제외품목보기_CheckedChanged skips reloading until a category
    ' is entered.
    lb대분류코드.Text = 0
    lb대분류명.Text = ""

    자료복사모드(True, False)

  End Sub

  Private Sub tb거래처_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처.GotFocus
    ' A setting of 1 switches the IME to Hangul and 2 to Alpha; any other value leaves it as it
    ' is.
    Select Case cfgFHAN_ON1
      Case 1 : tb거래처.ImeMode = ImeMode.Hangul
      Case 2 : tb거래처.ImeMode = ImeMode.Alpha
    End Select
  End Sub

  Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
    ' Clears m거래처수정 before the lookup, so G_EDIT receives False on the Enter path; the click
    ' handler sets it back to True afterwards.
    If e.KeyValue = Keys.Enter Then e.Handled = True : m거래처수정 = False : bt거래처_Click(sender, e)
  End Sub

  Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
    ' Saving before mCust changes makes pending edits go to the customer they were made for.
    If F자료저장() = False Then Exit Sub
    Dim rt As String()

    Me.Cursor = Cursors.WaitCursor    '마우스 포인터 모양
    ' If the lookup fails, mCust stays 0, and bt복사 refuses to run with a zero customer.
    mCust = 0
    rt = G_EDIT(0, tb거래처.Text, False, m거래처수정, False, False)
    m거래처수정 = True
    ' rt(0) is the code and rt(1) the name; a code above zero means a customer was chosen,
    ' otherwise the screen is reset.
    If rt(0) > 0 Then
      mCust = rt(0) : mCustName = rt(1)
      lb거래처코드.Text = mCust
      tb거래처.Text = rt(1)
      m거래처 = rt(1)
      Me.Text = m화면명칭 & "  < " & m거래처 & " >"
      상세변환조회()
    Else
      lb거래처코드.Text = 0 : m거래처 = ""
      Me.Text = m화면명칭
      화면변수초기화()
    End If
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Sub tb복사거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb복사거래처.KeyUp
    If e.KeyValue = Keys.Enter Then e.Handled = True : m거래처수정 = False : bt복사거래처_Click(sender, e)
  End Sub

  ''' <summary>
  ''' Picks only the copy target; unlike bt거래처_Click it neither saves nor reloads the grids, and it
  ''' shares the m거래처수정 flag.
  ''' </summary>
  Private Sub bt복사거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복사거래처.Click
    Dim rt As String()

    Me.Cursor = Cursors.WaitCursor    '마우스 포인터 모양
    m복사거래처번호 = 0
    rt = G_EDIT(0, tb복사거래처.Text, False, m거래처수정, False, False)
    m거래처수정 = True
    If rt(0) > 0 Then
      m복사거래처번호 = rt(0) : m복사거래처명 = rt(1)
      lb복사거래처코드.Text = m복사거래처번호
      tb복사거래처.Text = rt(1)
      m복사거래처 = rt(1)
    Else
      lb복사거래처코드.Text = 0 : m복사거래처 = ""
    End If
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
    Me.Close()
  End Sub

  Private Sub frm특별단가_대분류할인률_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' As written, F자료저장 always returns True, so this handler only saves and never cancels the
    ' close.
    If F자료저장() = False Then e.Cancel = True : Exit Sub
  End Sub

  Private Sub 환경설정읽기()
    Dim 전체환경값 As String
    전체환경값 = c화면환경.일반환경Value
    ' Restores the checkbox from the first character of the saved text written in FormClosing.
    ck제외품목보기.Checked = BooIF(SUBS(전체환경값, 1, 1) = "<", True, False)
    If cfgFCOLOR = 0 Then Fps대분류.ActiveSkin = BlackSkin : fpS.ActiveSkin = BlackSkin : Me.BackColor = SystemColors.Control Else Fps대분류.ActiveSkin = YellowSkin : fpS.ActiveSkin = YellowSkin
    ' Outside xTEST mode the left grid hides 상세여부 and the marker column, and the right grid hides
    ' everything from 거래처할인률 on; hidden marker columns are still read when saving.
    If xTEST = False Then
      Fps대분류.Columns(3, Fps대분류.Columns.Count - 1).Visible = False
      fpS.Columns(fp유틸.pos("거래처할인률", True, True), fpS.Columns.Count - 1).Visible = False
    End If
  End Sub

  ''' <summary>
  ''' 상태 unlocks column 2 of the left grid, and 상세상태 unlocks the two editable ranges of the right
  ''' grid and turns on its edit mode.
  ''' </summary>
  Private Sub 자료복사모드(ByVal 상태 As Boolean, ByVal 상세상태 As Boolean)
    Fps대분류.Columns(2).Locked = Not (상태)
    Fp대분류.EditMode = 상태
    ' By the spFIELD order this range runs from 거래처할인률 through 대분류거래처변환단가.
    fpS.Columns(fp유틸.pos("거래처할인률", True, True), fp유틸.pos("대분류거래처변환단가", True, True)).Locked = Not (상세상태)
    fpS.Columns(fp유틸.pos("변환단가", True, True), fp유틸.pos("대분류거래처상세", True, True)).Locked = Not (상세상태)
    fp.EditMode = 상세상태
  End Sub

  ''' <summary>
  ''' Copies the active row's code and name to the labels, then loads details only when the code
  ''' parses above zero, so blank rows cause no query.
  ''' </summary>
  Private Sub Fp대분류_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp대분류.EnterCell
    Dim row As Integer
    '현재 열의 값을 읽어들입니다.
    row = Fps대분류.ActiveRowIndex
    lb대분류코드.Text = Fps대분류.Cells(row, 0).Text
    lb대분류명.Text = Fps대분류.Cells(row, 1).Text
    '디테일 읽는다
    If drVAL(lb대분류코드.Text, True) > 0 Then List대분류()
    Fp대분류.EditMode = True
  End Sub

  Private Sub Fp대분류_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp대분류.EditChange
    Dim row As Integer
    row = Fps대분류.ActiveRowIndex
    ' Any row with non-empty text in column 4 is written by 대분류거래처상세반영 on the next save.
    Fps대분류.Cells(row, 4).Text = "<변경>"
    m대분류상세수정 = True
  End Sub

  Private Sub Fp대분류_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp대분류.EditModeOn
    Dim ec As FarPoint.Win.Spread.CellType.GeneralEditor = Fp대분류.EditingControl
    ec.BackColor = Color.GreenYellow
    ec.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.AllTextSelected
  End Sub

  ''' <summary>
  ''' Marks the row for saving and stamps 상세일자 with the current time when the checkbox is on, or
  ''' clears it when off; a positive 상세일자 later picks the UPDATE that also writes the date.
  ''' </summary>
  Private Sub fp_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
    Dim vRow As Integer
    vRow = fpS.ActiveRowIndex
    fpS.Cells(vRow, fp유틸.pos("대분류거래처상세", True, True)).Text = "<변경>"
    m상세수정 = True
    If fpS.Cells(vRow, fp유틸.pos("상세여부", True, True)).Value = True Then
      fpS.Cells(vRow, fp유틸.pos("상세일자", True, True)).Text = DTOC4(Now, False)
    Else
      fpS.Cells(vRow, fp유틸.pos("상세일자", True, True)).Text = ""
    End If
  End Sub

  Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
    ' Saves the column index for fp_EditModeOn, which resets it to 0 after use.
    m상세수정변화행 = e.Column
    fp.EditMode = True
  End Sub

  Private Sub fp_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
    Dim vRow As Integer
    vRow = fpS.ActiveRowIndex
    ' The marker goes into 대분류거래처변환단가, which is both the save trigger in 대분류거래처상세변환반영 and the text
    ' it stores in 대분류최근거래처상세반영내역.
    fpS.Cells(vRow, fp유틸.pos("대분류거래처변환단가", True, True)).Text = "<변경>"
    m상세수정 = True
  End Sub

  Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
    ' Checkbox editors are skipped; other editors are highlighted only in the listed columns.
    If fp.EditingControl.ToString = "FarPoint.Win.Spread.TypeCheckBoxEditor" Then Exit Sub ' 현재편집이 체크박스라면 아무런 작동도 하지 않는다.
    If m상세수정변화행 = fp유틸.pos("거래처상세할인률", True, True) OrElse m상세수정변화행 = fp유틸.pos("상세단가", True, True) OrElse _
       m상세수정변화행 = fp유틸.pos("대분류거래처변환단가", True, True) Then
      Dim ec As FarPoint.Win.Spread.CellType.GeneralEditor = fp.EditingControl
      ec.BackColor = Color.GreenYellow
      ec.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.AllTextSelected
    End If
    m상세수정변화행 = 0
  End Sub

  ''' <summary>
  ''' Updates, or inserts when none exists, the 대분류_특별단가관리변환 row for mCust for every left-grid row marked
  ''' in column 4, then clears the markers and the flag.
  ''' </summary>
  Private Sub 대분류거래처상세반영()
    Dim n As Integer, cmd As OleDbCommand, conn As OleDbConnection, createdate As Integer
    conn = New OleDbConnection(ConnStr)
    conn.Open()
    cmd = conn.CreateCommand
    cmd.Parameters.Add("@vDJCODE", OleDbType.Integer)
    cmd.Parameters.Add("@vDETAIL", OleDbType.Integer)
    cmd.Parameters.Add("@vPANCUST", OleDbType.Integer)
    cmd.Parameters.Add("@vDJDANGA", OleDbType.Decimal)
    cmd.Parameters.Add("@vDJRATE", OleDbType.Decimal)

    For n = 0 To Fps대분류.RowCount - 1
      If Fps대분류.Cells(n, 4).Text <> "" Then '수정된 행에는 "<변경>"이라는 문자열이 존재한다.
        '테이블 업그레이드를 위해서
        createdate = drVAL(Fps대분류.Cells(n, 3).Text, True)
        cmd.Parameters("@vDJCODE").Value = Fps대분류.Cells(n, 0).Value
        ' 상세여부 is always 0; with setting 25 the edited column 2 text goes into 단가 and 할인률 is 0,
        ' otherwise into 할인률 and 단가 is 0; for example, "12.5" is stored as 12.5.
        cmd.Parameters("@vDETAIL").Value = 0
        cmd.Parameters("@vPANCUST").Value = mCust
        If cfg숫자("cfgPRICE_SELECTIVE", ":", "") = 25 Then
          cmd.Parameters("@vDJDANGA").Value = drVAL(Fps대분류.Cells(n, 2).Text, True)
          cmd.Parameters("@vDJRATE").Value = 0
        Else
          cmd.Parameters("@vDJDANGA").Value = 0
          cmd.Parameters("@vDJRATE").Value = drVAL(Fps대분류.Cells(n, 2).Text, True)
        End If
        cmd.CommandText = "Update 대분류_특별단가관리변환 Set 대분류코드=@vDJCODE,상세여부=@vDETAIL,거래처코드=@vPANCUST,단가=@vDJDANGA,할인률=@vDJRATE " _
                        & "where 대분류코드=@vDJCODE AND 거래처코드=@vPANCUST AND 상세여부=0"
        If cmd.ExecuteNonQuery() = 0 Then
          '테이블 업그레이드를 위해서
          If createdate > 0 Then
            cmd.CommandText = "Insert into 대분류_특별단가관리변환 (대분류코드,상세여부,거래처코드,단가,할인률,등록일자) " _
                            & "select @vDJCODE,@vDETAIL,@vPANCUST,@vDJDANGA,@vDJRATE," & createdate
          Else
            cmd.CommandText = "Insert into 대분류_특별단가관리변환 (대분류코드,상세여부,거래처코드,단가,할인률) " _
                            & "values (@vDJCODE,@vDETAIL,@vPANCUST,@vDJDANGA,@vDJRATE)"
          End If
          cmd.ExecuteNonQuery()
        End If
        Fps대분류.Cells(n, 4).Text = ""
      End If
    Next

    conn.Close()
    ' Each written row's column 4 marker was cleared above, and the flag is reset here.
    m대분류상세수정 = False
  End Sub

  ''' <summary>
  ''' Updates 대분류_거래처변환단가 for every right-grid row marked in 대분류거래처변환단가; an UPDATE that matches no
  ''' row changes nothing, and no row is inserted here.
  ''' </summary>
  Private Sub 대분류거래처상세변환반영()
    Dim n As Integer, cmd As OleDbCommand, conn As OleDbConnection, createdate As Integer
    conn = New OleDbConnection(ConnStr)
    conn.Open()
    cmd = conn.CreateCommand
    cmd.Parameters.Add("@vDJCODE", OleDbType.Integer)
    cmd.Parameters.Add("@vPANCUST", OleDbType.Integer)
    cmd.Parameters.Add("@vCUSTCODE", OleDbType.Integer)
    cmd.Parameters.Add("@vDANGARATE", OleDbType.Decimal)
    cmd.Parameters.Add("@vDANGA", OleDbType.Decimal)
    cmd.Parameters.Add("@vDETAIL", OleDbType.VarWChar, 255)
    cmd.Parameters.Add("@vDJDANGA", OleDbType.Decimal)
    cmd.Parameters.Add("@vCODE", OleDbType.Integer)

    For n = 0 To fpS.RowCount - 1

      If fpS.Cells(n, fp유틸.pos("대분류거래처변환단가", True, True)).Text <> "" Then '수정된 행에는 "<변경>"이라는 문자열이 존재한다.
        createdate = drVAL(fpS.Cells(n, fp유틸.pos("상세일자", True, True)).Text, True)

        cmd.Parameters("@vDJCODE").Value = 0
        cmd.Parameters("@vCUSTCODE").Value = NullToNum(fpS.Cells(n, fp유틸.pos("거래처코드", True, True)).Value)
        cmd.Parameters("@vPANCUST").Value = mCust
        ' The existing comments note that only 거래처상세단가 is the reference price; the rate is stored
        ' as shown.
        cmd.Parameters("@vDANGARATE").Value = drVAL(fpS.Cells(n, fp유틸.pos("거래처할인률", True, True)).Text, True) '이부분은 출력용으로 해서 계산치가 표시될 뿐이고 실제로는 사용되지 않는다.
        cmd.Parameters("@vDANGA").Value = drVAL(fpS.Cells(n, fp유틸.pos("거래처상세단가", True, True)).Text, True) '이것이 참조단가 즉 원단가다.
        cmd.Parameters("@vDETAIL").Value = fpS.Cells(n, fp유틸.pos("대분류거래처변환단가", True, True)).Text
        cmd.Parameters("@vDJDANGA").Value = drVAL(fpS.Cells(n, fp유틸.pos("변환단가", True, True)).Text, True)
        cmd.Parameters("@vCODE").Value = drVAL(fpS.Cells(n, fp유틸.pos("대분류코드", True, True)).Text, True)

        ' 상세일자 is filled by fp_ButtonClicked; when it parses above zero, the update also stamps
        ' 대분류최근거래처상세반영일자 with that number.
        If createdate > 0 Then
          '테이블 업그레이드를 위해서
          cmd.CommandText = "Update 대분류_거래처변환단가 Set 참조단가코드=@vDJCODE,거래처코드=@vPANCUST,참조거래처코드=@vCUSTCODE,참조거래처할인률=@vDANGARATE,참조거래처단가=@vDANGA,대분류최근거래처상세반영내역=@vDETAIL,변환단가=@vDJDANGA " _
                          & ",대분류최근거래처상세반영일자=" & createdate _
                          & " where 대분류코드=@vCODE AND 거래처코드=@vPANCUST"
        Else
          cmd.CommandText = "Update 대분류_거래처변환단가 Set 참조단가코드=@vDJCODE,거래처코드=@vPANCUST,참조거래처코드=@vCUSTCODE,참조거래처할인률=@vDANGARATE,참조거래처단가=@vDANGA,대분류최근거래처상세반영내역=@vDETAIL,변환단가=@vDJDANGA " _
                          & "where 대분류코드=@vCODE AND 거래처코드=@vPANCUST"
        End If
        cmd.ExecuteNonQuery()
      End If
    Next

    conn.Close()
    m상세수정 = False
  End Sub

  ''' <summary>
  ''' Saves only the detail edits, since is단가모드 = True skips the left grid, then lists the base rows
  ''' for the selected category and overlays this customer's conversion rows.
  ''' </summary>
  Private Sub List대분류()
    F자료저장(True)
    Dim adp As OleDbDataAdapter, dt As DataTable, conn As New OleDbConnection(ConnStr)
    conn.Open()
    Dim SQL As String, i As Integer, pos As Integer

    SQL = "SELECT * FROM 대분류_특별단가관리변환 WHERE 거래처코드=0 AND 대분류코드=" & drVAL(lb대분류코드.Text, True)
    ' Unless the box is checked, only rows with 상세여부 = 0 are listed.
    If ck제외품목보기.Checked = False Then SQL &= " AND 상세여부 = 0"
    SQL &= " ORDER BY 대분류코드,상세여부 DESC"

    adp = New OleDbDataAdapter(SQL, conn)
    dt = New DataTable
    adp.Fill(dt)
    ' Matches the SQL ORDER BY, so DefaultView keeps code order with 상세여부 descending.
    dt.DefaultView.Sort = "대분류코드,상세여부 DESC"
    fpS.RowCount = 0
    fpS.RowCount = dt.DefaultView.Count
    Dim drVW As DataRowView
    For i = 0 To dt.DefaultView.Count - 1
      drVW = dt.DefaultView.Item(i)
      fpS.Cells(i, fp유틸.pos("대분류코드", True, True)).Text = drVW.Item("대분류코드")
      fpS.Cells(i, fp유틸.pos("대분류명", True, True)).Text = drVW.Item("대분류명")
      fpS.Cells(i, fp유틸.pos("상세여부", True, True)).Text = drVW.Item("상세여부")
      fpS.Cells(i, fp유틸.pos("상세일자", True, True)).Text = drVW.Item("등록일자")
      fpS.Cells(i, fp유틸.pos("거래처할인률", True, True)).Text = TRA(drVW.Item("할인률"), xxPICPR, "", -1, -1)
      fpS.Cells(i, fp유틸.pos("거래처상세단가", True, True)).Text = TRA(drVW.Item("단가"), xxPICPR, "", -1, -1)
      drVW = Nothing
    Next

    SQL = "SELECT * FROM 대분류_거래처변환단가 WHERE 거래처코드=" & mCust
    adp = New OleDbDataAdapter(SQL, conn)
    dt = New DataTable
    adp.Fill(dt)
    For i = 0 To dt.DefaultView.Count - 1
      drVW = dt.DefaultView.Item(i)
      ' Matches each conversion row to a grid row whose column 0 holds the same category code; -1
      ' skips the row.
      pos = util.FnumSCAN(fp, drVW.Item("대분류코드"), 0)
      If pos > -1 Then
        fpS.Cells(pos, fp유틸.pos("대분류거래처상세단가", True, True)).Text = TRA(drVW.Item("대분류거래처상세반영단가"), xxPICPR, "", -1, -1)
        fpS.Cells(pos, fp유틸.pos("대분류거래처변환단가", True, True)).Text = TRA(drVW.Item("변환단가"), xxPICPR, "", -1, -1)
        fpS.Cells(pos, fp유틸.pos("대분류거래처상세내역", True, True)).Text = NullToStr(drVW.Item("대분류최근거래처상세반영내역"))
        fpS.Cells(pos, fp유틸.pos("대분류거래처상세일자", True, True)).Text = TRA(NullToNum(drVW.Item("대분류최근거래처상세반영일자")), "yyyy.MM.dd HH:mm:ss", "", -1, -1)
        fpS.Cells(pos, fp유틸.pos("대분류거래처상세할인률", True, True)).Text = drVW.Item("대분류거래처상세추가할인률")
        fpS.Cells(pos, fp유틸.pos("변환단가내역", True, True)).Text = ""
      End If
      drVW = Nothing
    Next
    conn.Close()
    ' Unlocks the detail columns after the load, because Load locked every column.
    fpS.Columns(fp유틸.pos("대분류거래처상세단가", True, True), fp유틸.pos("대분류거래처상세할인률", True, True)).Locked = False
    fpS.Columns(fp유틸.pos("대분류거래처변환단가", True, True), fp유틸.pos("변환단가내역", True, True)).Locked = False
    ' Columns allow auto sort, but the sort arrows are hidden.
    fpS.SetColumnShowSortIndicator(0, fpS.Columns.Count - 1, False)
    fp.EditMode = True
  End Sub

  ''' <summary>
  ''' Writes the left grid unless is단가모드 is True, writes the detail grid whenever its flag is set,
  ''' and always returns True, so callers never stop on a save.
  ''' </summary>
  Function F자료저장(Optional ByVal is단가모드 As Boolean = False) As Boolean
    If is단가모드 = False And m대분류상세수정 = True Then Call 대분류거래처상세반영()
    If m상세수정 = True Then Call 대분류거래처상세변환반영()
    Return True          'True면 저장되어있거나 그럴필요가 없으므로 다음준비단계로 넘어갈 수 있다.
  End Function

  ''' <summary>
  ''' Escape released inside the detail grid closes the form, which runs the save in the Closing
  ''' handler.
  ''' </summary>
  Private Sub frm특별단가___EscKey_Press(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
    Select Case e.KeyCode
      Case Keys.Escape
        Me.Close()
    End Select
  End Sub

  Private Sub frm특별단가_복사_KeyEscPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp대분류.KeyUp
    Select Case e.KeyCode
      Case Keys.Escape
        Me.Close()
    End Select
  End Sub

  ''' <summary>
  ''' KeyPreview, set in Load, lets this handler see Escape from any control.
  ''' </summary>
  Private Sub Control_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    Select Case e.KeyCode
      Case Keys.Escape
        e.Handled = True
        Me.Close()
    End Select
  End Sub

  ''' <summary>
  ''' Saves first, needs two different non-zero customers and a Yes answer, then replaces all of the
  ''' target's 대분류_특별단가관리변환 rows with copies of the source's rows.
  ''' </summary>
  Private Sub bt복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복사.Click
    F자료저장()
    If m복사거래처번호 = 0 Or mCust = 0 Then
      MsgBox("복사기능은 원자료거래처와 대상거래처가 함께 지정되어있어야 합니다.")
      Exit Sub
    ElseIf m복사거래처번호 = mCust Then
      MsgBox("대상원자료가 서로 같을수 없습니다.")
      Exit Sub
    End If

    If MsgBox("할인기준단가의 원거래처는 " & mCustName & vbCrLf & "대상거래처는 " & m복사거래처명 & vbCrLf _
              & vbCrLf & "대상거래처의 모든 자료가 삭제되고 원거래처의 자료로 대체되면 다시는 복구할수 없습니다." & vbCrLf _
              & "계속 하시겠습니까?", MsgBoxStyle.YesNo, "복사기능실행") = vbNo Then
      Exit Sub
    End If


    '원자료 읽기
    Dim dtGd원 As DataTable, dtGd복사 As DataTable
    Dim conn As OleDbConnection
    conn = New OleDbConnection(ConnStr)
    dtGd원 = New DataTable
    dtGd복사 = New DataTable
    conn.Open()
    Dim sSQL As String, adp As OleDbDataAdapter
    sSQL = "SELECT * FROM 대분류_특별단가관리변환 WHERE 거래처코드=" & mCust
    adp = New OleDbDataAdapter(sSQL, conn)
    dtGd원 = New DataTable
    adp.Fill(dtGd원)
    Dim cmd As OleDbCommand
    cmd = conn.CreateCommand
    ' Runs before the target is read, so the fill below returns only the schema, and every copied
    ' row becomes an INSERT in adp.Update.
    cmd.CommandText = "DELETE FROM 대분류_특별단가관리변환 WHERE 거래처코드=" & m복사거래처번호
    cmd.ExecuteNonQuery()
    sSQL = "SELECT * FROM 대분류_특별단가관리변환 WHERE 거래처코드=" & m복사거래처번호
    adp = New OleDbDataAdapter(sSQL, conn)
    ' Builds the INSERT used by adp.Update from this adapter's SELECT.
    Dim adpCB As OleDbCommandBuilder = New OleDbCommandBuilder(adp)
    dtGd복사 = New DataTable
    adp.Fill(dtGd복사)
    '
    Dim i As Integer, Drow As DataRow, ii As Integer
    For i = 0 To dtGd원.Rows.Count - 1
      With dtGd원.Rows(i)
        Drow = dtGd복사.NewRow
        ' Copies by column index, which relies on both SELECTs reading the same table and so
        ' giving the same column order.
        For ii = 0 To dtGd복사.Columns.Count - 1
          Drow.Item(ii) = .Item(ii)
        Next ii
        ' Only the customer code changes; every other value, keys included, comes from the source
        ' row.
        Drow.Item("거래처코드") = m복사거래처번호
        dtGd복사.Rows.Add(Drow)
      End With
    Next
    adp.Update(dtGd복사)
    conn.Close()
    ' The title shows the number of source rows copied.
    MsgBox("복사작업이 끝났습니다.", MsgBoxStyle.Information, "복사결과: " & dtGd원.Rows.Count)
  End Sub

  Private Sub ck제외품목보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck제외품목보기.CheckedChanged
    ' Skipped during Load; after that, a category must already be selected before the details
    ' reload.
    If m화면준비 = False Then Exit Sub
    If drVAL(lb대분류코드.Text, True) > 0 Then List대분류()
  End Sub

  Private Sub rd개별거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd개별거래처.CheckedChanged, rd전체거래처_품목일괄.CheckedChanged
    bt거래처.Enabled = False
    tb거래처.Enabled = False
    bt최종매출특별단가변환.Enabled = False
    ' Individual mode enables the customer lookup; all-customer mode enables the bulk conversion
    ' button instead.
    If rd개별거래처.Checked = True Then bt거래처.Enabled = True : tb거래처.Enabled = True Else bt최종매출특별단가변환.Enabled = True
    ' The purchase-rate button is enabled only in all-customer mode.
    bt입고가공급률특별단가.Enabled = rd전체거래처_품목일괄.Checked

  End Sub

  Private Sub bt최종매출특별단가변환_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt최종매출특별단가변환.Click
    Dim s안내 As String = "최종매출단가를 기준으로 전체 거래처의 대분류 특별단가를 변환합니다." & vbCrLf & "계속 하시겠습니까?"
    If MsgBox(s안내, MsgBoxStyle.YesNo, "최종매출특별단가변환") <> MsgBoxResult.Yes Then
      Exit Sub
    End If
    최종매출제품처리(True)
    ' A thread built this way is a foreground thread; FormClosing aborts it through tID.
    tID = New System.Threading.Thread(AddressOf 최종매출특별단가변환실행)
    tID.Start()
  End Sub

  ''' <summary>
  ''' Runs on the worker thread and builds the result table schema, then loads the lookup tables and
  ''' all existing conversion rows, fills the results with F최종매출단가만들기, and merges them into
  ''' 대분류_거래처변환단가 with one Update.
  ''' </summary>
  Private Sub 최종매출특별단가변환실행()
    Try
    Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.WaitCursor))
    Dim adp As OleDbDataAdapter, adpCB As OleDbCommandBuilder, conn As OleDbConnection
    Dim v거래처 As Integer, col As DataColumn, dt변환 As DataTable
    Dim i As Integer, v대분류 As Integer, drW As DataRow, n변경 As Integer

    m최종매출_대분류거래처변환단가 = New DataTable
    m최종매출_대분류거래처변환단가.TableName = "최종매출변환단가"
    col = New DataColumn
    col.DataType = System.Type.GetType("System.Int32")
    col.ColumnName = "거래처코드"
    m최종매출_대분류거래처변환단가.Columns.Add(col)
    col = New DataColumn
    col.DataType = System.Type.GetType("System.Int32")
    col.ColumnName = "대분류코드"
    m최종매출_대분류거래처변환단가.Columns.Add(col)
    col = New DataColumn
    col.DataType = System.Type.GetType("System.Decimal")
    col.ColumnName = "최종매출단가"
    m최종매출_대분류거래처변환단가.Columns.Add(col)

    conn = New OleDbConnection(ConnStr)
    Dim SQL As String = "SELECT * FROM 거래처"
    adp = New OleDbDataAdapter(SQL, conn)
    adpCB = New OleDbCommandBuilder(adp)
    m최종매출_대분류거래처상세단가 = New DataTable
    adp.Fill(m최종매출_대분류거래처상세단가)
    ' The sort key must match the value passed to DefaultView.Find in F최종매출단가만들기.
    m최종매출_대분류거래처상세단가.DefaultView.Sort = "거래처코드"
    SQL = "SELECT * FROM 대분류"
    adp = New OleDbDataAdapter(SQL, conn)
    adpCB = New OleDbCommandBuilder(adp)
    m대분류최종매출단가 = New DataTable
    adp.Fill(m대분류최종매출단가)
    m대분류최종매출단가.DefaultView.Sort = "대분류코드"
    SQL = "SELECT * FROM 대분류_거래처변환단가"
    ' adp is reassigned for the last time here, so the adp.Update at the end uses this adapter and
    ' its command builder.
    adp = New OleDbDataAdapter(SQL, conn)
    adpCB = New OleDbCommandBuilder(adp)
    dt변환 = New DataTable
    adp.Fill(dt변환)

    F최종매출단가만들기("최종매출단가 산정")
    ' Resets the bar to the result count for the merge loop; F최종매출단가만들기 had set it to its own
    ' source row count.
    Me.Invoke(New MethodInvoker(Sub() PBar1.Maximum = m최종매출_대분류거래처변환단가.Rows.Count))
    m진행수 = 0
    Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Arrow))
    n변경 = 0
    For i = 0 To m최종매출_대분류거래처변환단가.Rows.Count - 1
      m진행안내 = "특별단가 변환 " & i + 1 & " / " & m최종매출_대분류거래처변환단가.Rows.Count & "..."
      m진행수 += 1
      v거래처 = m최종매출_대분류거래처변환단가.Rows(i).Item("거래처코드")
      v대분류 = m최종매출_대분류거래처변환단가.Rows(i).Item("대분류코드")
      With m최종매출_대분류거래처변환단가.Rows(i)
        ' Narrows the view to one pair; for example, customer 12 and category 3 give "거래처코드=12 AND
        ' 대분류코드=3".
        dt변환.DefaultView.RowFilter = "거래처코드=" & v거래처 & " AND 대분류코드=" & v대분류
        dt변환.DefaultView.Sort = "거래처코드,대분류코드"
        If dt변환.DefaultView.Count > 0 Then
          ' Counts and writes only prices that differ, so unchanged rows stay unmodified and
          ' Update skips them.
          If dt변환.DefaultView.Item(0).Item("변환단가") <> m최종매출_대분류거래처변환단가.Rows(i).Item("최종매출단가") Then
            n변경 += 1
            dt변환.DefaultView.Item(0).Item("변환단가") = m최종매출_대분류거래처변환단가.Rows(i).Item("최종매출단가")
          End If
        Else
          n변경 += 1
          drW = dt변환.NewRow
          drW.Item("거래처코드") = .Item("거래처코드")
          drW.Item("대분류코드") = .Item("대분류코드")
          drW.Item("변환단가") = .Item("최종매출단가")
          ' New rows get 0 for both reference codes.
          drW.Item("참조거래처코드") = 0
          drW.Item("참조단가코드") = 0
          dt변환.Rows.Add(drW)
        End If
      End With
    Next
    m진행안내 = "변경자료 " & n변경 & " 건"
    adp.Update(dt변환)
    Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
      m최종매출유무 = True
      MsgBox(ex.Message, MsgBoxStyle.OkOnly, "최종매출특별단가변환")
      Exit Sub
    End Try
    ' Tells Timer1_Tick to stop the timer and re-enable the button on its next tick.
    m최종매출유무 = True
    MsgBox("최종매출특별단가 변환이 끝났습니다.")
  End Sub

  ''' <summary>
  ''' Collects the latest-year sales price for each customer and category pair into
  ''' m최종매출_대분류거래처변환단가, keeping only pairs whose customer and category exist in the lookup tables.
  ''' </summary>
  Public Sub F최종매출단가만들기(ByVal c진행안내서문 As String)
    Dim conn As OleDbConnection
    conn = New OleDbConnection(ConnStr)
    Dim 최소년 As Integer, 마지막년도 As Integer = x가상시계.Year
    ' With year Y and cfgPRICE_YEAR 3, the years are Y, Y-1 and Y-2; a zero setting leaves 0,
    ' which the next line raises to svSTARTYEAR.
    If cfgPRICE_YEAR > 0 Then 최소년 = (마지막년도 - cfgPRICE_YEAR + 1)
    If 최소년 < svSTARTYEAR Then 최소년 = svSTARTYEAR
    conn.Open()
    Dim adp As OleDbDataAdapter, dt As DataTable, SQL As String, n As Integer
    dt = New DataTable
    Dim s조건 As String = "당년매출수량 > 0"
    ' Fills the same table year by year, newest first; rows are appended, so earlier rows come
    ' from later years.
    For n = 마지막년도 To 최소년 Step -1
      SQL = "SELECT * FROM 대분류_최종매출단가 WHERE 최종매출년도=" & cYY(n) & " AND " & s조건 & " ORDER BY 거래처코드,대분류코드"
      adp = New OleDbDataAdapter(SQL, conn)
      adp.Fill(dt)
    Next
    conn.Close()

    Dim arrList As ArrayList
    arrList = New ArrayList
    Dim j As Integer, v품목1 As Integer, v품목2 As Integer, r1 As Integer, r2 As Integer, drW As DataRow
    Me.Invoke(New MethodInvoker(Sub() PBar1.Maximum = dt.Rows.Count))
    m진행수 = 0
    For r1 = 0 To dt.DefaultView.Count - 1   '페리컬에서 데이타뷰수만큼
      m진행안내 = c진행안내서문 & " 자료 " & r1 + 1 & " / " & dt.Rows.Count & "..."
      m진행수 += 1

      With dt.DefaultView.Item(r1)
        ' Both branches assign 거래처코드, so v품목1 is the same for any 최종매출년도.
        If .Item("최종매출년도") = 22 OrElse .Item("최종매출년도") = 23 Then '구분 1 또는 2이면
          v품목1 = .Item("거래처코드")
        Else                                                '구분이 4이면
          v품목1 = .Item("거래처코드")
        End If
        v품목2 = .Item("대분류코드")        '초지별 번호
        ' Find returns -1 when the code is not in the sorted lookup view, and the row is then
        ' skipped.
        j = m최종매출_대분류거래처상세단가.DefaultView.Find(v품목1)       '거래처찾기
        r2 = m대분류최종매출단가.DefaultView.Find(v품목2)       '초지찾기
        If j > -1 And r2 > -1 Then
          ' A key such as "12-3" is added only the first time a pair appears, so the newest year's
          ' price wins over older years.
          j = arrList.IndexOf(CStr(v품목1) & "-" & v품목2)
          If j = -1 AndAlso v품목1 > 0 AndAlso v품목2 > 0 AndAlso .Item("당년매출수량") > 0 Then
            arrList.Add(CStr(v품목1) & "-" & v품목2)
            drW = m최종매출_대분류거래처변환단가.NewRow
            drW.Item("거래처코드") = v품목1
            drW.Item("최종매출단가") = .Item("최종매출단가")
            drW.Item("대분류코드") = .Item("대분류코드")
            m최종매출_대분류거래처변환단가.Rows.Add(drW)
          End If
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' Fires every 300 ms while enabled, copying the worker's progress to the bar and stopping
  ''' everything once the worker reports it is done.
  ''' </summary>
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    PBar1_Print()   '매번 작동
    Dim tDelta As Integer = ToSECOND(x가상시계) - mStartSecond
    '
    If m최종매출유무 = True Then 최종매출제품처리(False) '타이머 작동을 중지시키면서 마지막 프로세스작동실시
  End Sub

  Private Sub PBar1_Print()
    ' Skips the update when there is no maximum or progress has passed it, since a Value above
    ' Maximum would throw.
    If PBar1.Maximum <= 0 Or m진행수 > PBar1.Maximum Then Exit Sub
    PBar1.Value = m진행수
  End Sub

  ''' <summary>
  ''' True starts the timer, disables the conversion button and records the start second; False
  ''' reverses both and resets the cursor; either way progress returns to zero.
  ''' </summary>
  Private Sub 최종매출제품처리(ByVal 시작 As Boolean)
    Timer1.Enabled = 시작
    bt최종매출특별단가변환.Enabled = Not 시작
    If 시작 Then
      m진행안내 = "실행자료 범위 산정중입니다."
      m최종매출유무 = False
      mStartSecond = ToSECOND(x가상시계)
    Else
      m진행안내 = "실행자료 범위 산정중입니다."
      Me.Cursor = Cursors.Arrow
    End If
    m진행수 = 0
    PBar1_Print()  '초기화
  End Sub

  ''' <summary>
  ''' Runs the SQL text from F입고가공급률변환SQL생성 in one command, shows any error in a message box and
  ''' closes the connection in Finally.
  ''' </summary>
  Private Sub bt입고가공급률특별단가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입고가공급률특별단가.Click
    Dim sSQL As String
    sSQL = F입고가공급률변환SQL생성()
    Dim connent As New OleDbConnection(ConnStr)
    Try
      connent.Open()
      Dim command As OleDbCommand
      command = connent.CreateCommand()
      command.CommandText = sSQL
      command.ExecuteNonQuery()
      MsgBox("완료")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.OkOnly, "자료삭제작동에러 ")
    Finally
      connent.Close()
    End Try
  End Sub
  '입고가공급을 특별단가를 변환한다.
  Private Function F입고가공급률변환SQL생성() As String
    Dim Str As String = "" & _
    "UPDATE1 SET "
    Return Str
  End Function

End Class
