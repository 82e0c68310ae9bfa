Public Class TempUse

    ''' <summary>
    ''' With this constructor p거래처코드 stays 0, so Load disables bt승인 and no client name is read.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Windows 폼 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub
    ''' <summary>
    ''' Stores the client code that Load uses to fetch the name and 가상거래처 values written into new
    ''' approval rows.
    ''' </summary>
    Public Sub New(ByVal p거래처코드 As Integer)
        MyBase.New()

        'Windows 폼 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.p거래처코드 = p거래처코드
    End Sub

    ''' <summary>
    ''' Zero means no client is selected, and approving is then blocked.
    ''' </summary>
    Public p거래처코드 As Integer
    Private v상호 As String
    Private v가상거래처 As String
    Private v주소 As String
    Private v연락처 As String
    Private v발급일자 As String
    Private v유효일자 As String
    Private v대표자 As String
    Private v사업자번호 As String

    '환경설정관련
    Dim cm As OleDb.OleDbCommand                     'oleDB command 선언                  
    Dim dr As OleDb.OleDbDataReader              'oleDB datareader 선언
    ''' <summary>
    ''' Adapter, builder, table and view are all replaced on every DataRetrieve, and both approve
    ''' buttons write through whatever the last call left here.
    ''' </summary>
    Private FreeDataAdapter1 As OleDb.OleDbDataAdapter
    Private FreeCommandBuilder1 As OleDb.OleDbCommandBuilder
    Private FreeDataTable1 As DataTable
    Private FreeDataView1 As DataView
    '
    Private frmOK As Boolean = False                 'form_activated
    Private KeyRow As Integer                       'rowindex
    ''' <summary>
    ''' Keeps the layout string as loaded, so closing the form writes the config only when the
    ''' layout changed.
    ''' </summary>
    Private CfgValue As String = ""
    Private CfgDef As String
    Private CfgKey As String
    Private CfgStr As String                        'fp사이즈 문자열 
    Private cfgFormOK As Boolean = False                    '초기조회 활성화
    Private Fp조회OK As Boolean = False
    Private fpUtil As fp유틸

    Private Sub TempUse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Client fields are read only for a nonzero code, so v상호 and v가상거래처 stay empty when bt승인
        ' is disabled.
        If Me.p거래처코드 = 0 Then
            bt승인.Enabled = False
        Else
            v상호 = DBUtil.GuraeRead("상호", p거래처코드, False, False).상호
            v상호 = util.STRT(v상호)
            v가상거래처 = DBUtil.GuraeRead("가상거래처", p거래처코드, False, False).가상거래처
            tb상호.Text = v상호
        End If
        ' Compares the formatted clock date with KEYLIMIT as strings, and closes the form before
        ' any grid or data setup when it is past the limit.
        If util.DTOC4(config.x가상시계, False) > config.KEYLIMIT Then MsgBox("이 프로그램은 사용기간이 만료되었습니다.", MsgBoxStyle.Critical, "거래처관리") : Me.Close() : Exit Sub

        fpUtil = New fp유틸(Fp)
        ' Later fpUtil.pos calls find grid columns by these names, so each name used in
        ' DataRetrieve must resolve here.
        fpUtil.spFIELD = New String(,) _
        {{"상호", "", ""}, {"가상거래처", "", ""}, {"발급일자", "", ""}, _
         {"유효일자", "", ""}, {"주소", "", ""}, {"전화번호", "", ""}, _
         {"사용자정보", "", ""}, {"메모", "", ""}, {"종가산금액", "", ""}, {"묶음번호", "", ""}, {"택배회사", "", ""}, {"병원", "", ""}, {"위臟", "", ""}}
        fpUtil.spEXTEND = New String(-1, -1) {}
        fpUtil.fp정의(False, True)

        With FpS
            Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        End With

        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        Dim i As Integer
        For i = 0 To FpS.ColumnCount - 1
            FpS.Columns(i).AllowAutoSort = True
        Next

        ' The two columns stay visible only when xJIGWON is "boneg3".
        If config.xJIGWON <> "boneg3" Then
            FpS.Columns(fpUtil.pos("병원", True, True)).Visible = False '병원
            FpS.Columns(fpUtil.pos("위臟", True, True)).Visible = False '위臟
        End If
        ' From here on, checkbox changes may reload the grid, because fpUtil and the sheet are now
        ' ready.
        frmOK = True

        Call Get_Config()        '환경설정 파일 load
        Call DataRetrieve()

    End Sub


    Private Sub Get_Config()
        Dim i As Integer
        Dim cfgdata As Integer
        CfgDef = "Size"
        CfgKey = "TempUse.cfg"
        ' The stored string is fixed width: height in chars 1-4, width 5-8, top 9-13, left 14-18,
        ' then 3 chars per column width, matching what bt종료 writes.
        CfgValue = util.cfgRead(CfgKey, CfgDef, "")
        If CfgValue.Trim = "" Then CfgValue = CfgDef        '폼사이즈 정보가 없을 경우 CfgValue(초기설정정보) = CfgDef
        Call MainUt.F폼조정_독립(Me, _
                      CInt(util.drVAL(util.SUBS(CfgValue, 9, 5), True)), _
                      CInt(util.drVAL(util.SUBS(CfgValue, 14, 5), True)), _
                      CInt(util.drVAL(util.SUBS(CfgValue, 5, 4), True)), _
                      CInt(util.drVAL(util.SUBS(CfgValue, 1, 4), True)), _
                      False)

        '환경설정 파일에서 데이터 가져온다
        CfgStr = util.SUBS(CfgValue, 19, 10000000)

        For i = 0 To Me.FpS.Columns.Count - 1
            ' Column i reads chars 3i+1 to 3i+3, so "080120" gives column 0 width 80 and column 1
            ' width 120; a missing or zero value becomes 50.
            cfgdata = util.drVAL(util.SUBS(CfgStr, (i * 3) + 1, 3), True)
            Me.FpS.Columns(i).Width = IIf(cfgdata = 0, 50, cfgdata)
        Next

    End Sub


    Private Sub DataRetrieve()
        Dim data As String
        Dim brno As Integer

        Dim str_wh As String = ""
        Dim str_습 As String
        ' The filter compares 유효일자 against the clock date minus 10 days as text, so it relies on
        ' the DTOC4 format sorting in date order.
        If ck유효기간.Checked = True Then
            str_습 = " (유효일자>'" & util.DTOC4(config.x가상시계.AddDays(-10), False) & "')"   ' 유효기간이 지난것들은 뺀다
        Else
            str_습 = " (1=1)"
        End If

        str_wh = "Select * From TempUse Where" & str_습
        Dim hconn As New OleDb.OleDbConnection(config.HostConnStr)
        '
        FreeDataAdapter1 = New OleDb.OleDbDataAdapter(str_wh, hconn)
        ' The command builder produces the insert and update commands that Update later needs in
        ' bt승인 and bt승인취소.
        FreeCommandBuilder1 = New OleDb.OleDbCommandBuilder(FreeDataAdapter1)
        FreeDataTable1 = New DataTable
        FreeDataAdapter1.Fill(FreeDataTable1)
        FreeDataView1 = New DataView(FreeDataTable1)
        FreeDataView1.RowStateFilter = DataViewRowState.CurrentRows
        ' Rows are listed by user info and then by newest issue date.
        FreeDataView1.Sort = " 사용자정보 desc, 발급일자 desc "

        '그리드 클리어
        FpS.RowCount = 0
        ' Each record adds one grid row, and brno is the index of that new row.
        For i As Integer = 0 To FreeDataView1.Count - 1
            FpS.RowCount = FpS.RowCount + 1
            brno = FpS.RowCount - 1

            FpS.Cells(brno, fpUtil.pos("상호", True, True)).Text = util.NullToStr(FreeDataView1(i)("상호"))
            v발급일자 = util.NullToStr(FreeDataView1(i)("발급일자"))
            FpS.Cells(brno, fpUtil.pos("발급일자", True, True)).Text = v발급일자
            ' Validity is the issue date plus 10 days, so an entry issued on the 1st shows the
            ' 11th.
            v유효일자 = util.DTOC4(util.CTOD(v발급일자).AddDays(10), False)
            FpS.Cells(brno, fpUtil.pos("유효일자", True, True)).Text = v유효일자
            FpS.Cells(brno, fpUtil.pos("가상거래처", True, True)).Text = util.NullToStr(FreeDataView1(i)("가상거래처"))
            FpS.Cells(brno, fpUtil.pos("주소", True, True)).Text = util.NullToStr(FreeDataView1(i)("주소"))
            FpS.Cells(brno, fpUtil.pos("전화번호", True, True)).Text = util.NullToStr(FreeDataView1(i)("전화번호"))
            FpS.Cells(brno, fpUtil.pos("사용자정보", True, True)).Text = util.NullToStr(FreeDataView1(i)("사용자정보"))

            FpS.Cells(brno, fpUtil.pos("종가산금액", True, True)).Value = util.NullToNum(FreeDataView1(i)("종가산금액"))
            FpS.Cells(brno, fpUtil.pos("택배회사", True, True)).Text = ""
            FpS.Cells(brno, fpUtil.pos("메모", True, True)).Text = util.NullToStr(FreeDataView1(i)("메모"))

            data = util.NullToStr(FreeDataView1(i)("묶음번호"))
            ' Only 12-character values are converted through ASCAN값; other values are shown as
            ' stored.
            If data.Length > 0 AndAlso data.Length = 12 Then
                data = util.ASCAN값(config.aJigwon, data, 0, 1)
            End If
            FpS.Cells(brno, fpUtil.pos("묶음번호", True, True)).Text = data

            ' Expired rows stay in the list but are drawn in light grey.
            If v유효일자 < util.DTOC4(config.x가상시계, False) Then
                FpS.Rows(brno).ForeColor = Color.LightGray
            End If

        Next

        ' Selects the first row so that bt승인취소 has an active row to work on.
        If FpS.RowCount > 0 Then
            FpS.SetActiveCell(0, 0)
            FpS.AddSelection(0, 0, 1, 1)
        End If

    End Sub

    Private Sub bt승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인.Click
        If util.DTOC4(config.x가상시계, False) > config.KEYLIMIT Then MsgBox("이 프로그램은 사용기간이 만료되었습니다.") : Exit Sub
        ' The row is built from the table filled by the last DataRetrieve, and it records the
        ' staff name with the date plus today's issue date.
        Dim newRow As DataRow = FreeDataTable1.NewRow
        newRow("사용자정보") = config.xJIGWON명 & " " & Format(config.x가상시계, "yyyy/MM/dd")
        newRow("상호") = v상호
        newRow("가상거래처") = v가상거래처
        newRow("발급일자") = util.DTOC4(config.x가상시계, False)
        FreeDataTable1.Rows.Add(newRow)
        ' Inserts the new row through the generated command, then reloads so the grid shows it
        ' sorted and filtered.
        FreeDataAdapter1.Update(FreeDataTable1)
        DataRetrieve()

    End Sub

    Private Sub bt승인취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인취소.Click
        ' The active row is read before the empty check, but it is only used once the grid has
        ' rows.
        Dim rowind As Integer = FpS.ActiveRowIndex
        Dim keyval As String
        If FpS.RowCount = 0 Then Exit Sub
        If util.DTOC4(config.x가상시계, False) > config.KEYLIMIT Then MsgBox("이 프로그램은 사용기간이 만료되었습니다.") : Exit Sub
        If MsgBox("승인취소 됩니다~ 계속 하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        keyval = FpS.Cells(rowind, fpUtil.pos("발급일자", True, True)).Text
        ' DataView.Find searches the sort key, so the view is re-sorted on 발급일자, 상호 and 사용자정보
        ' before the lookup; DataRetrieve later builds a fresh view with the normal sort.
        FreeDataView1.Sort = "발급일자 desc, 상호, 사용자정보"
        ' keyval 로 검색을하여 변수에 가져온다,

        KeyRow = FreeDataView1.Find(New Object() {keyval, _
                                    FpS.Cells(rowind, fpUtil.pos("상호", True, True)).Text, _
                                    FpS.Cells(rowind, fpUtil.pos("사용자정보", True, True)).Text})
        ' Find returns -1 when no row matches, and then nothing is written.
        If KeyRow > -1 Then
            ' The record is kept and marked as cancelled, with the memo showing who cancelled it
            ' and when.
            FreeDataView1(KeyRow)("사용자정보") = "승인취소"
            FreeDataView1(KeyRow)("메모") = config.xJIGWON명 & " " & Format(config.x가상시계, "yyyy/MM/dd")
            FreeDataAdapter1.Update(FreeDataTable1)
            DataRetrieve()
        End If

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Dim i As Integer
        Dim CfgStr As String = ""
        ' Builds the same fixed-width layout that Get_Config parses: 4+4+5+5 characters for the
        ' form, then 3 per column.
        CfgStr = CfgStr & util.drSTR(Me.Height, 4)
        CfgStr = CfgStr & util.drSTR(Me.Width, 4)
        CfgStr = CfgStr & util.drSTR(Me.Top, 5)
        CfgStr = CfgStr & util.drSTR(Me.Left, 5)

        For i = 0 To Me.FpS.Columns.Count - 1
            CfgStr = CfgStr & util.drSTR(Me.FpS.Columns(i).Width, 3)
        Next
        '
        If CfgValue <> CfgStr Then util.cfg(CfgKey, CfgStr)

        Me.Close()

    End Sub

    Private Sub bt특수업종_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt특수업종.Click
        ' The wait cursor covers only the call that opens the independent form.
        Me.Cursor = Cursors.WaitCursor

        util.F독립폼관리(New Desk특수업종(p거래처코드), "", False, False)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub ck유효기간_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck유효기간.CheckedChanged
        ' InitializeComponent sets Checked to True and fires this event before Load has built
        ' fpUtil, so the frmOK guard skips that early call.
        If frmOK = False Then Exit Sub
        DataRetrieve()

    End Sub

End Class
