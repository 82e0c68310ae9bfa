' A Windows form where the user picks a year, a sort order with an optional start and end range,
' and one of three radio-button categories, then gets a print-viewer report of the matching rows.
' The print button handler drives all of it. It sets up column and extension definitions on a new
' frmPRINT and loads one table through a data adapter. It then walks a second query's reader row
' by row, filtering the table for each record and passing the filtered values through
' MainUt.MISU가상 before deciding whether to emit a row. The connection, command and reader are form
' fields used only inside that handler, and each of its error handlers closes the connection
' before leaving.
Imports dznet.MainUt
Imports dznet.util
Imports dznet.config
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Public Class MISUBUL

    ''' <summary>
    ''' Opened, used and closed within bt인쇄_Click; nothing else in the form touches these.
    ''' </summary>
    Private objCn As OleDb.OleDbConnection
    Private objCmd As OleDb.OleDbCommand
    Private dRead As OleDb.OleDbDataReader


    Private arrData As Array
    ''' <summary>
    ''' Set from the year selector at print time; it feeds both MISUCHECK and the table suffix of
    ''' the reader query.
    ''' </summary>
    Private nYear As Integer

    ''' <summary>
    ''' A fresh viewer is created on every print and registered in config.al독립폼 before it is filled.
    ''' </summary>
    Private F관리자Print As frmPRINT
    Private Sub MISUBUL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the call with 15032 returns False, the rest of Load is skipped, so the year range,
        ' sort list and default radio are not set up.
        If Not e6EgGHlmH(15032) Then Exit Sub
        With Me
            '-----------------------------------------------------------------
            Me.KeyPreview = True
            '-----------------------------------------------------------------
            '화면 색깔
            '-----------------------------------------------------------------
            If cfgFCOLOR = 0 Then
                ' cfgFCOLOR of 0 keeps the system colour; any other value uses the menu background
                ' colour and recolours both buttons to match.
                Me.BackColor = System.Drawing.SystemColors.Control
            Else
                Me.BackColor = cfg메뉴바탕색
                F버튼색상처리(Me.BackColor, _
                                        bt인쇄, _
                                        bt취소)
            End If
            '----------------------------------------------------------
            up출력년도.Minimum = CDec(svSTARTYEAR)
            ' The selectable years run from svSTARTYEAR up to the year of x가상시계, and the latest
            ' year is preselected.
            up출력년도.Maximum = CDec(x가상시계.Year)
            up출력년도.Value = up출력년도.Maximum
            '----------------------------------------------------------
            cb거래처정렬.DataSource = MainUt.NTXSEL(eaFkVdCf4(2848114), -1, eaFkVdCf4(117), eaFkVdCf4(117))
            cb거래처정렬.MaxDropDownItems = 20
            rd적색거래처.Checked = True
        End With
    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        '-----------------------------------------------------------------------------------------
        Close()
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click

        ' Printing is gated the same way as Load, here with 15036; a False result leaves the
        ' cursor untouched because it is set only afterwards.
        If Not e6EgGHlmH(15036) Then Exit Sub
        '-----------------------------------------------------------------------------------------
        Dim i As Integer
        Dim sqlDa As OleDb.OleDbDataAdapter
        Dim Dt As DataTable

        With Me

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            nYear = up출력년도.Value
            ' When the check fails, the cursor is restored and the handler returns before any
            ' viewer or connection exists.
            If MainUt.MISUCHECK(eaFkVdCf4(2848124), SUBS(nYear, 3, 2) & eaFkVdCf4(2848138), Nothing) = False Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Return
            End If

            '-----------------------------------------------------------------------------------------
            '-----------전표 양식 설정
            F관리자Print = New frmPRINT
            config.al독립폼.Add(New Object() {F관리자Print, ""}) '-->생성된 프린트뷰어 폼의 리스트를 갖는 리스트임.

            With F관리자Print
                ' Ten field rows of three strings each; the first three use the same
                ' eaFkVdCf4(117) value in their last two slots, and the remaining seven carry
                ' config.xxPICGUM in the middle slot.
                .spFIELD = New String(9, 2) { _
                    {eaFkVdCf4(2848148), eaFkVdCf4(117), eaFkVdCf4(117)}, _
                    {eaFkVdCf4(2848156), eaFkVdCf4(117), eaFkVdCf4(117)}, _
                    {eaFkVdCf4(2848166), eaFkVdCf4(117), eaFkVdCf4(117)}, _
                    {eaFkVdCf4(2848178), config.xxPICGUM, eaFkVdCf4(2848190)}, _
                    {eaFkVdCf4(2848200), config.xxPICGUM, eaFkVdCf4(2848218)}, _
                    {eaFkVdCf4(2848228), config.xxPICGUM, eaFkVdCf4(2848248)}, _
                    {eaFkVdCf4(2848258), config.xxPICGUM, eaFkVdCf4(2848270)}, _
                    {eaFkVdCf4(2848280), config.xxPICGUM, eaFkVdCf4(2848292)}, _
                    {eaFkVdCf4(2848302), config.xxPICGUM, eaFkVdCf4(117)}, _
                    {eaFkVdCf4(2848320), config.xxPICGUM, eaFkVdCf4(117)} _
                }

                .spEXTEND = New String(2, 1) { _
                {eaFkVdCf4(2848338), eaFkVdCf4(117)}, _
                {eaFkVdCf4(2848346), eaFkVdCf4(2848358)}, _
                {eaFkVdCf4(2848364), eaFkVdCf4(117)}}

                .Text = Me.Text
                .c환경폭디폴트 = eaFkVdCf4(117)
                .c환경폰트디폴트 = eaFkVdCf4(117)

            End With


            '-----------설정된 정보로 인쇄 데이터 생성 
            Dim sSubTot, B거래처정렬, s정렬범위, sTot_grp, sMsg As String
            Dim nSubTot As Integer
            ' Of the returned array, element 0 is spliced into the reader query, element 1 is the
            ' grouping column, and element 2 describes the range shown in the subtitle.
            Dim aSelB거래처정렬 = MainUt.NTXSEL(eaFkVdCf4(2848372), cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)

            B거래처정렬 = aSelB거래처정렬(0)
            sSubTot = aSelB거래처정렬(1)

            If sSubTot = eaFkVdCf4(2848382) Then sSubTot = eaFkVdCf4(2848394)

            s정렬범위 = aSelB거래처정렬(2)

            '새소계,소계처리...... 합계처리시는 필요없음...
            '앞쪽 1은 값의 정렬순서를 변경하며 전체 0을 처리한것은 합계 처리시 동일한
            'form을 바로 사용하기 위해서 임
            sTot_grp = sSubTot
            ' With the first sort option selected, the grouping column is replaced, while sSubTot
            ' itself still goes into the query unchanged.
            If cb거래처정렬.SelectedIndex + 1 = 1 Then sTot_grp = eaFkVdCf4(2848412) '거래처코드 소계 option에서 제외

            ' The cut position is searched in sSubTot but applied to sTot_grp; if the separator is
            ' found at position 5, the first 4 characters are kept, and a result of 0 leaves
            ' sTot_grp whole.
            nSubTot = drAT(eaFkVdCf4(2848424), sSubTot, False)
            If nSubTot > 0 Then sTot_grp = SUBS(sTot_grp, 1, nSubTot - 1)

            '----------- 전표양식에 타이틀
            If sTot_grp = eaFkVdCf4(2848430) Then
                sTot_grp = eaFkVdCf4(2848448)
                ck소계.Checked = False
                tb소계.Text = 0
            ElseIf sTot_grp = eaFkVdCf4(2848460) Then    '거래처구분,거래처코드   외에는 소계 없음
                tb소계.Text = 0
            End If

            If rd적색거래처.Checked Then
                sMsg = eaFkVdCf4(2848472)
            ElseIf rd황색거래처.Checked Then
                sMsg = eaFkVdCf4(2848486)
            Else
                sMsg = eaFkVdCf4(2848500)
            End If


            F관리자Print.Title = Text
            ' The subtitle has three entries: the range text, the category message and an empty
            ' third line.
            F관리자Print.SubTitle = New String() {MainUt.P정렬범위(s정렬범위, tb거래처시작범위.Text, tb거래처끝범위.Text, True, False), sMsg, ""}

            '-----------설정된 정보로 전표를 만듬 
            F관리자Print.fp정의(True, True)


            '----------- 데이터 출력

            '일단 가상접속...


            objCn = New OleDb.OleDbConnection(ConnStr)
            objCn.Open()
            objCmd = objCn.CreateCommand

            Dim cMONTH = STRZERO(util.MONTH(config.x가상시계), 2)

            '해당마감기간 파일에서 계산해서 자료를 추가시킴-------------
            sqlDa = New OleDb.OleDbDataAdapter(eaFkVdCf4(2848518) & cYY(config.x가상시계.Year) & eaFkVdCf4(2848600) & drLEFT(DTOC(config.x가상시계, False, 0), 5) & eaFkVdCf4(2848648), objCn)

            Dt = New DataTable()

            Try
                sqlDa.Fill(Dt)
            Catch Exp As Exception
                objCn.Close()
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(Exp.Message)
                Exit Sub
            End Try


            ' The reader query uses nYear, the selected year, so the two data sources can refer to
            ' different years.
            objCmd.CommandText = eaFkVdCf4(2848654) & cYY(nYear) & eaFkVdCf4(2848866) & _
                  B거래처정렬 & eaFkVdCf4(2848930) & sSubTot

            Try
                dRead = objCmd.ExecuteReader
            Catch Exp As Exception
                objCn.Close()
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(Exp.Message)
                Exit Sub
            End Try


            ' The grid is cleared so row indexes start at 0 for the rows appended below.
            F관리자Print.fpS.RowCount = 0

            Try
            While dRead.Read
                Dim nTGWICHK As Boolean = False
                ' This key is embedded twice in the table filter and printed 7 characters wide.
                Dim seyo As Integer = dRead(eaFkVdCf4(2848954))
                Dim m월매출, m금월매출, m금월채권액, m유통기한위험액, m전월위험 As Decimal

                With Dt.DefaultView
                    .RowFilter = eaFkVdCf4(2848970) & seyo & eaFkVdCf4(2848986) & _
                                        seyo & eaFkVdCf4(2849012)

                    ' These two totals are reset once per reader row, before the table loop, while
                    ' the other three are reset for each filtered table row; their values after
                    ' the loop are what the print step writes.
                    m금월매출 = 0
                    m금월채권액 = 0

                    ' i is reused below as the grid row index once this loop is done.
                    For i = 0 To Dt.DefaultView.Count - 1
                        Dim aMISUDT = Dt.DefaultView.Item(i)
                        Dim nBYEAR, nBMONTH, nDAY As Integer
                        Dim nBMONEY, nCR_FS_AC As Decimal
                        nBYEAR = aMISUDT.Item(eaFkVdCf4(2849018))
                        nBMONTH = aMISUDT.Item(eaFkVdCf4(2849030))
                        nDAY = aMISUDT.Item(eaFkVdCf4(2849042))
                        nBMONEY = aMISUDT.Item(eaFkVdCf4(2849058))
                        nCR_FS_AC = aMISUDT.Item(eaFkVdCf4(2849068))
                        m월매출 = 0
                        m유통기한위험액 = 0
                        m전월위험 = 0

                        MainUt.MISU가상(nBYEAR, nBMONTH, nDAY, nBMONEY, nCR_FS_AC, m월매출, m금월매출, m금월채권액, m유통기한위험액, m전월위험)
                    Next
                End With


                If rd적색거래처.Checked Then
                    ' Red and yellow tests scale one column by 10000 before comparing it with
                    ' another; the remaining option compares a column with the period total from
                    ' the table loop.
                    If NullToNum(dRead(eaFkVdCf4(2849078))) * 10000 < NullToNum(dRead(eaFkVdCf4(2849094))) Then nTGWICHK = True    '적색거래처 추가 
                ElseIf rd황색거래처.Checked Then
                    If NullToNum(dRead(eaFkVdCf4(2849108))) * 10000 < NullToNum(dRead(eaFkVdCf4(2849126))) Then nTGWICHK = True    '황색거래처 추가 
                Else
                    If NullToNum(dRead(eaFkVdCf4(2849140))) > m금월매출 Then nTGWICHK = True     '정상거래처 추가 
                End If

                If nTGWICHK = True Then
                    F관리자Print.fpS.RowCount += 1
                    ' RowCount was just incremented, so this is the index of the new last row.
                    i = F관리자Print.fpS.RowCount - 1

                    ' A subtotal width of 0 or less prints the full grouping value; otherwise only
                    ' that many leading characters are printed, so rows group by prefix.
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849154), True)).Text = StrIF(tb소계.Text <= 0, dRead(sTot_grp), drLEFT(dRead(sTot_grp), tb소계.Text)) '소계필드1 = 소계
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849162), True)).Text = drSTR(seyo, 7)
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849170), True)).Text = dRead(eaFkVdCf4(2849180))
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849192), True)).Text = dRead(eaFkVdCf4(2849204))
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849218), True)).Text = TRG(NullToNum(dRead(eaFkVdCf4(2849230))), config.xxPICGUM, eaFkVdCf4(2849244))

                    Dim nYTOT As Decimal = 0
                    ' nSubTot is reused as a month counter, so it no longer holds the separator
                    ' position; the suffixes run "01" to "12", and null columns count as zero
                    ' through NullToNum.
                    For nSubTot = 1 To 12
                        nYTOT += NullToNum(dRead(eaFkVdCf4(2849250) & STRZERO(nSubTot, 2)))
                    Next
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849256), True)).Text = TRG(nYTOT, config.xxPICGUM, eaFkVdCf4(2849274))
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849280), True)).Text = TRG(NullToNum(dRead(eaFkVdCf4(2849300))), config.xxPICGUM, eaFkVdCf4(2849314))

                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849320), True)).Text = TRG(m금월매출, config.xxPICGUM, eaFkVdCf4(2849332))
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849338), True)).Text = TRG(m금월채권액, config.xxPICGUM, eaFkVdCf4(2849350))
                    ' These two values are scaled by 10000, the same factor the red and yellow
                    ' tests use.
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849356), True)).Text = TRG(NullToNum(dRead(eaFkVdCf4(2849374))) * 10000, config.xxPICGUM, eaFkVdCf4(2849390))
                    F관리자Print.fpS.Cells(i, F관리자Print.pos(eaFkVdCf4(2849396), True)).Text = TRG(NullToNum(dRead(eaFkVdCf4(2849414))) * 10000, config.xxPICGUM, eaFkVdCf4(2849432))
                End If
            End While
            Catch Exp As Exception
                ' A failure mid-read closes both the reader and the connection, restores the
                ' cursor and leaves the partly filled viewer unshown.
                dRead.Close()
                objCn.Close()
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(Exp.Message)
                Exit Sub
            End Try

            dRead.Close()
            objCn.Close()

            ' With no qualifying rows, the viewer is disposed instead of shown and a message is
            ' raised through util.SIGN.
            If F관리자Print.fpS.RowCount = 0 Then
                F관리자Print.Dispose()
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                util.SIGN(eaFkVdCf4(2849438), 2, eaFkVdCf4(2849468), True, False, True)
                Return
            End If

            ' Whether subtotal lines appear follows ck소계, which the grouping logic above may have
            ' cleared.
            F관리자Print.P합계표시(ck소계.Checked, False, eaFkVdCf4(2849480), 0, False, 1, False)

            '-----------범위 
            F관리자Print.c환경폭디폴트 = eaFkVdCf4(2849488)
            ' The first part is padded to 20 characters by ASPACE before the second is appended.
            F관리자Print.c환경폰트디폴트 = ASPACE(eaFkVdCf4(2849570), 20) & eaFkVdCf4(2849588)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow

            ' A config value of 0 opens the viewer as an MDI child of the main form; any other
            ' value opens it as a separate window.
            If cfg숫자(eaFkVdCf4(2849598), eaFkVdCf4(2849614), "") = 0 Then F관리자Print.MdiParent = config.n메인폼
            F관리자Print.Show()
        End With
    End Sub

    Private Sub tb거래처범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyUp, tb거래처끝범위.KeyUp
        ' When both range boxes are blank, the label signalling that everything will be printed is
        ' shown.
        If tb거래처시작범위.Text.Trim = eaFkVdCf4(117) And tb거래처끝범위.Text.Trim = eaFkVdCf4(117) Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub

    Private Sub MISUBUL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' This works from any control because Load turns on KeyPreview, so the form sees
                ' Escape first.
                e.Handled = True
                Close()
        End Select
    End Sub

End Class
