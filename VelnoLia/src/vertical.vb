Imports System.Data.OleDb
''' <summary>
''' Edits the pricing settings kept in order2 for one category at a time, with categories listed
''' from sisul_util. Load fills the list and the fixed combo lists, then loads either the
''' preselected category or the first one. Each click on the list saves the row on screen before
''' loading the clicked category. LoadSettings and SaveSettings share mAdapter, mTable and mView,
''' which hold the current category's single row, so a save must run before LoadSettings replaces
''' them. OK saves the current row, while Cancel and Escape close without saving it.
''' </summary>
Public Class Vertical

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Code of the category to open with; Load preselects the list row whose codeRep equals it and
    ''' falls back to the first row when none does.
    ''' </summary>
    Public 대분류코드 As Integer
    ''' <summary>
    ''' One connection shared by every query here; each use opens it and closes it again before
    ''' returning.
    ''' </summary>
    Dim mConn As New OleDbConnection(config.ConnStr)
    Dim mCmd As OleDbCommand
    Dim mCmdBuilder As OleDbCommandBuilder
    Dim mReader As OleDbDataReader
    ''' <summary>
    ''' mTable, mAdapter and mView hold only the current category's order2 row; LoadSettings
    ''' replaces all three, and SaveSettings writes through them.
    ''' </summary>
    Dim mTable As DataTable
    Dim mAdapter As OleDbDataAdapter
    Dim mView As DataView
    ''' <summary>
    ''' Stays False until Load ends, so the category combo handler ignores the SelectedIndexChanged
    ''' events raised while DataSource and the first load set indexes.
    ''' </summary>
    Dim mLoaded As Boolean

    Private Sub Vertical_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim _i As Integer
        Dim _repPostion As Integer = -1
        ' KeyPreview lets Vertical_KeyUp see Escape even when a child control has the focus.
        Me.KeyPreview = True '폼에 있는 모든 키누름 이벤트를 받아서 처리

        ' A cfgFCOLOR of 0 keeps the system colour; any other value applies config.cfg메뉴바탕색 to the
        ' form and the cancel button.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, Me.bt취소)
        End If


        mConn.Open()
        mCmd = mConn.CreateCommand

        mCmd.CommandText = "select * from sisul_util order by coderep asc"

        ' Column 0 is read as codeRep and column 1 as the name, by position rather than by column
        ' name.
        mReader = mCmd.ExecuteReader
        _i = 0
        With lstPart
            Do While mReader.Read
                lstPart.Items.Add(mReader(0)) 'codeRep
                lstPart.Items(_i).SubItems.Add(mReader(1)) 'nameRep

                ' _repPostion records the list index of the matching code and stays -1 if no row
                ' matches.
                If 대분류코드 = mReader(0) Then
                    _repPostion = _i
                End If
                _i = _i + 1
            Loop
            ' The reader must be closed and the connection shut before LoadSettings opens mConn
            ' again, since opening an already open connection throws.
            mReader.Close()
            mConn.Close()
            .CheckBoxes = False
            .MultiSelect = False
            .View = View.Details
            .GridLines = True
            .FullRowSelect = True
            .Columns.Add("Code", 40, HorizontalAlignment.Right)
            .Columns.Add("대분류명", 160, HorizontalAlignment.Left)
        End With

        ' The position of each item is what gets stored: SaveSettings writes SelectedIndex and
        ' LoadSettings restores it, so reordering or inserting items changes the meaning of saved
        ' rows.
        With Me.cb품목지정
            .DataSource = New String() {"공통사항", _
                                        "블라인드-알미늄", _
                                        "블라인드-우드", _
                                        "블라인드-스틸", _
                                        "커버보우-원칼라", _
                                        "커버보우-투칼라", _
                                        "커버보우-쓰리칼라", _
                                        "기타적용", _
                                        "철강용단중계산", _
                                        "철판절곡", _
                                        "가스켓-고무가스켓", _
                                        "가스켓-쇠가스켓"}
        End With

        With Me.cb쪽수표시
            .DataSource = New String() {"없음", _
                                        "이상", _
                                        "반올림"}
        End With
        With Me.cb편개
            .DataSource = New String() {"없음", _
                                        "50%", _
                                        "100%"}

        End With
        With Me.cb역편개
            .DataSource = New String() {"없음", _
                                        "50%", _
                                        "100%"}

        End With
        With Me.cb이분의일
            .DataSource = New String() {"없음", _
                                        "50%", _
                                        "100%"}

        End With
        With Me.cb양개
            .DataSource = New String() {"없음", _
                                        "50%", _
                                        "100%"}
        End With
        With Me.cb브라인드날개표시
            .DataSource = New String() {"없슴", _
                                        "있슴"}

        End With
        With Me.cb사칙연산
            .DataSource = New String() {"+", _
                                        "*", _
                                        "/"}

        End With

        ' With a match, the row is loaded directly because mTable is still Nothing and there is
        ' nothing to save. Otherwise the first item is selected and lstPart_Click loads it through
        ' the same path a user click takes.
        If _repPostion > -1 Then
            Me.lstPart.Items(_repPostion).Selected = True
            Me.lstPart.Items(_repPostion).EnsureVisible()
            LoadSettings(대분류코드)
        Else
            Me.lstPart.Items(0).Selected = True
            lstPart_Click(sender, e)
        End If

        mLoaded = True
    End Sub

    Private Sub lstPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPart.Click
        Dim _Index, _Rep, j As Integer
        ' The empty loop only leaves _Index at the last selected index; with MultiSelect off that
        ' is the single selection, and with none selected _Index stays 0.
        For Each _Index In Me.lstPart.SelectedIndices
        Next
        For j = 0 To Me.lstPart.Items.Count - 1
            Me.lstPart.Items(j).BackColor = Color.White
        Next
        Me.lstPart.Items(_Index).BackColor = Color.Yellow
        _Rep = Me.lstPart.Items(_Index).SubItems(0).Text
        ' The save must come first: LoadSettings replaces mTable and mView, so the values on
        ' screen, which belong to the previous category, must be written before that. mTable is
        ' Nothing only on the first load.
        If Not mTable Is Nothing Then
            SaveSettings()
        End If
        Call LoadSettings(_Rep)
    End Sub


    Private Sub LoadSettings(ByVal codeRep As Integer)
        mConn.Open()
        mAdapter = New OleDbDataAdapter("select * from order2 where codeRep = " & codeRep, mConn)
        mCmdBuilder = New OleDbCommandBuilder(mAdapter)
        mTable = New DataTable
        mAdapter.Fill(mTable)
        mView = New DataView(mTable)
        ' CurrentRows includes added rows, so a row added below becomes mView.Item(0).
        mView.RowStateFilter = DataViewRowState.CurrentRows
        mConn.Close()

        ' A category with no order2 row gets a new row holding only codeRep; the controls then
        ' show what util.NullToNum returns for its empty columns, and mAdapter.Update inserts the
        ' row on save.
        If mView.Count = 0 Then
            Dim row As DataRow
            row = mTable.NewRow
            row("codeRep") = codeRep
            mTable.Rows.Add(row)
        End If

        '초기상태 입력 값 영역
        Me.tb1.Text = util.NullToNum(mView.Item(0).Item("r"))
        Me.tb2.Text = util.NullToNum(mView.Item(0).Item("r2"))
        Me.tb3.Text = util.NullToNum(mView.Item(0).Item("r3"))
        Me.tb4.Text = util.NullToNum(mView.Item(0).Item("r4"))
        Me.tb5.Text = util.NullToNum(mView.Item(0).Item("r5"))
        Me.tb6.Text = util.NullToNum(mView.Item(0).Item("r6"))
        Me.tb7.Text = util.NullToNum(mView.Item(0).Item("r7"))
        Me.tb8.Text = util.NullToNum(mView.Item(0).Item("r8"))
        Me.tb9.Text = util.NullToNum(mView.Item(0).Item("r9"))
        Me.tb10.Text = util.NullToNum(mView.Item(0).Item("r10"))

        Me.tb이상반올림쪽수.Text = util.NullToNum(mView.Item(0).Item("mutempCnt"))
        Me.tb기본평.Text = util.NullToNum(mView.Item(0).Item("mutempPyung"))
        Me.tb기본세로길이.Text = util.NullToNum(mView.Item(0).Item("mutempV"))

        Me.tb기본가로길이.Text = util.NullToNum(mView.Item(0).Item("mutempH"))
        ' Setting this index raises SelectedIndexChanged, which after Load switches to the tab for
        ' the stored kind.
        Me.cb품목지정.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("mutempKind")))
        Me.cb쪽수표시.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("vbCut")))
        Me.cb편개.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("vb1")))
        Me.cb역편개.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("vb2")))
        Me.cb이분의일.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("vb3")))
        Me.cb양개.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("vb4")))
        Me.cb브라인드날개표시.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("vbBlindDay")))

        Me.cb사칙연산.SelectedIndex = Convert.ToInt32(util.NullToNum(mView.Item(0).Item("gi1")))
        Me.tb기타팩터.Text = util.NullToNum(mView.Item(0).Item("gi"))  '기타단가

        Me.tb철강기본직경.Text = util.NullToNum(mView.Item(0).Item("steel_D"))  '직경
        Me.tb철강기본길이.Text = util.NullToNum(mView.Item(0).Item("steel_L"))  '길이

    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click

        ' The row on screen is not written; rows saved earlier when switching categories stay in
        ' the table.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SaveSettings()
        ' Val reads the leading number of the text, so "12.5%" stores 12.5, and empty or
        ' non-numeric text stores 0.
        mView.Item(0).Item("r") = Val(tb1.Text) 'r
        mView.Item(0).Item("r2") = Val(tb2.Text) 'r2
        mView.Item(0).Item("r3") = Val(tb3.Text) 'r3
        mView.Item(0).Item("r4") = Val(tb4.Text) 'r4
        mView.Item(0).Item("r5") = Val(tb5.Text) 'r5
        mView.Item(0).Item("r6") = Val(tb6.Text) 'r6
        mView.Item(0).Item("r7") = Val(tb7.Text) 'r7
        mView.Item(0).Item("r8") = Val(tb8.Text) 'r8
        mView.Item(0).Item("r9") = Val(tb9.Text) 'r9
        mView.Item(0).Item("r10") = Val(tb10.Text) 'r10
        mView.Item(0).Item("mutempPyung") = Val(tb기본평.Text) '기본평 길이
        mView.Item(0).Item("mutempCnt") = Val(tb이상반올림쪽수.Text) '이상반올림쪽수
        mView.Item(0).Item("mutempV") = Val(tb기본세로길이.Text) '기본세로길이

        mView.Item(0).Item("mutempKind") = cb품목지정.SelectedIndex '품목지정
        mView.Item(0).Item("vbCut") = cb쪽수표시.SelectedIndex
        mView.Item(0).Item("vb1") = cb편개.SelectedIndex
        mView.Item(0).Item("vb2") = cb역편개.SelectedIndex
        mView.Item(0).Item("vb3") = cb이분의일.SelectedIndex
        mView.Item(0).Item("vb4") = cb양개.SelectedIndex
        mView.Item(0).Item("vbBlindDay") = cb브라인드날개표시.SelectedIndex

        ' The index is shifted by one to match the Case numbers: SelectedIndex 7 gives 8, so only
        ' gi and gi1 are written. mutempH, gi, gi1, steel_D and steel_L are written only for their
        ' own kinds; for any other kind those columns keep their loaded values.
        Select Case cb품목지정.SelectedIndex + 1
            Case 1 '공통사항
            Case 2, 3, 4, 5, 6, 7, 10, 11, 12
                mView.Item(0).Item("mutempH") = util.drVAL(tb기본가로길이.Text, True) '기본가로길이
            Case 8 '기타적용
                mView.Item(0).Item("gi") = util.drVAL(tb기타팩터.Text, True) '기타단가팩터
                mView.Item(0).Item("gi1") = cb사칙연산.SelectedIndex '사칙 연산 기호
            Case 9 '철강용 단중계산
                mView.Item(0).Item("steel_D") = util.drVAL(tb철강기본직경.Text, True)  '직경
                mView.Item(0).Item("steel_L") = util.drVAL(tb철강기본길이.Text, True)  '길이
        End Select
        ' Update sends the single row through the commands from mCmdBuilder: an UPDATE for a
        ' fetched row, or an INSERT for a row added by LoadSettings.
        mAdapter.Update(mTable)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not mTable Is Nothing Then
            SaveSettings()
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Vertical_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub

    Private Sub cb품목지정_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb품목지정.SelectedIndexChanged
        If mLoaded = False Then
            Exit Sub
        End If

        ' Maps the kind to its tab: 1, 11 and 12 show tab 0, 2 to 7 tab 1, 8 tab 2, 9 tab 3 and 10
        ' tab 4. For example, SelectedIndex 8 gives 9, which opens tab 3 and focuses the diameter
        ' box.
        Select Case cb품목지정.SelectedIndex + 1
            Case 1, 11, 12 '공통사항
                Me.TabControl1.SelectedIndex = 0
                Me.tb1.Focus()
            Case 2, 3, 4, 5, 6, 7
                Me.tb기본평.Focus()
                Me.TabControl1.SelectedIndex = 1
            Case 8 '기타적용
                Me.TabControl1.SelectedIndex = 2
                Me.tb기타팩터.Focus()
            Case 9 '철강용 단중계산
                Me.TabControl1.SelectedIndex = 3
                Me.tb철강기본직경.Focus()
            Case 10
                Me.TabControl1.SelectedIndex = 4
        End Select
    End Sub


End Class
