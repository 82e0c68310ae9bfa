Option Explicit On
Imports System.IO
Imports System.ServiceProcess
Imports System.Web
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the bank combo selection and kept for the rest of the form's life.
    ''' </summary>
    Private str_은행명 As String
    ''' <summary>
    ''' Filled from the AutoKey of the first 통장카드사 row matching the company and bank; if no row
    ''' matches, the value from the previous selection stays.
    ''' </summary>
    Private lng_통장카드사Autokey As Integer
    ''' <summary>
    ''' Filled from the 거래처AutoKey of the same 통장카드사 row as lng_통장카드사Autokey, so the two always come
    ''' from one row.
    ''' </summary>
    Private lng_통장내역거래처Autokey As Integer
    ''' <summary>
    ''' Base folder for the import executable (joined with "\") and for the BakForDown folder
    ''' (joined directly).
    ''' </summary>
    Private str_전산Path As String
    ''' <summary>
    ''' Reset to Now whenever the account or staff lookup text is edited or a staff search starts.
    ''' </summary>
    Private DTP조회일시 As Date
    ''' <summary>
    ''' Fallback for str_설정_가수금처리 when the cfgRead value under str_설정_가수금처리구분 is blank.
    ''' </summary>
    Private str_설정_가수금처리코드 As String
    ''' <summary>
    ''' Fallback for str_관리공통 when the cfgRead value under str_관리공통구분 is blank.
    ''' </summary>
    Private str_관리공통코드 As String
    Private str_설정_가수금처리구분 As String
    Private str_관리공통구분 As String
    Private str_관리공통 As String
    ''' <summary>
    ''' Built from str_관리공통 by util.drSPLIT on ";" after the settings dialog is saved.
    ''' </summary>
    Private arr_관리공통 As String()
    ''' <summary>
    ''' Its pos method turns a column key into the column index passed to fpS.Cells throughout the
    ''' form.
    ''' </summary>
    Private fgSheet As fp유틸
    ''' <summary>
    ''' Set False after each 구분코드 write in btn가수금제외_Click.
    ''' </summary>
    Private 계정변경 As Boolean
    ''' <summary>
    ''' Cleared on Enter in tb사원1 together with fp사원_부서_초기화설정값1, before the staff search runs.
    ''' </summary>
    Private fp사원_초기화설정값1 As Boolean
    Private str_사원번호1 As String
    Private str_사원명1 As String
    ''' <summary>
    ''' Company key kept as text; it is sent as a query parameter, added to the import tool argument
    ''' and converted with CInt for the history form.
    ''' </summary>
    Private str_통장내역사업자번호Autokey As String
    ''' <summary>
    ''' True while the account text is being typed. Enter sets it False so that the TextChanged
    ''' caused by the lookup keeps the new code in lb계정코드.
    ''' </summary>
    Private fp계정_부서_초기화설정값 As Boolean
    ''' <summary>
    ''' Works like fp계정_부서_초기화설정값 for tb사원1 and lb사원코드1.
    ''' </summary>
    Private fp사원_부서_초기화설정값1 As Boolean
    ''' <summary>
    ''' Company registration number with hyphens removed, e.g. "123-45-67890" becomes "1234567890".
    ''' </summary>
    Private integ_card_사업자번호 As String
    Private str_설정_가수금처리 As String
    ''' <summary>
    ''' True only when the saved setting text contains "디폴트기간".
    ''' </summary>
    Private 관리공통_가수금사용 As Boolean

    ''' <summary>
    ''' Clears both grids and resets the two total labels, then loads the 통장카드사 keys for the chosen
    ''' bank under the current company.
    ''' </summary>
    Private Sub cb은행명_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb은행명.SelectedIndexChanged
        Dim fsCM은행명 As String

        '클리어
        fpS.RowCount = 0
        fp가수금S.RowCount = 0

        lb합계.Text = "가수금"
        lb가수금_가지급금.Text = "가지급금"

        ' The bank name is taken from the combo text with util.After and the "┘" marker; the same
        ' value is stored and used in the query.
        fsCM은행명 = util.After(cb은행명.Text, "┘")
        str_은행명 = fsCM은행명
        Dim 첫번째sql As String = "select * FROM 통장카드사 where 사업자번호autokey=?" _
            & " and 은행명=?"

        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Dim DA3 As New OleDb.OleDbDataAdapter  '첫번째 가져온다..
        DA3 = New System.Data.OleDb.OleDbDataAdapter(첫번째sql, cn)
        ' OleDb binds "?" placeholders by position, not by name, so the company key has to be
        ' added before the bank name.
        DA3.SelectCommand.Parameters.AddWithValue("?", str_통장내역사업자번호Autokey)
        DA3.SelectCommand.Parameters.AddWithValue("?", fsCM은행명)
        Dim CB3 As New System.Data.OleDb.OleDbCommandBuilder(DA3)
        Dim dt3 As New DataTable
        DA3.Fill(dt3)
        ' Only the first matching row is used; with no match both key fields keep their old
        ' values.
        If dt3.DefaultView.Count > 0 Then
            Dim sdr문자 As DataRowView
            sdr문자 = dt3.DefaultView.Item(0)
            lng_통장카드사Autokey = Convert.ToInt32(util.NullToNum(sdr문자.Item("AutoKey")))
            lng_통장내역거래처Autokey = Convert.ToInt32(util.NullToNum(sdr문자.Item("거래처AutoKey")))
            sdr문자 = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Runs the external import tool, waits for it to close and then reloads the bank list, so the
    ''' grid shows the newly imported rows.
    ''' </summary>
    Private Sub btn통장등록_Click(sender As Object, e As EventArgs) Handles btn통장등록.Click
        '프로그램 존재 체크

        Dim path_통장등록 As String = str_전산Path & "\J_중복데이터제거.exe"
        Dim exeExist As Diagnostics.Process

        exeExist = Nothing
        Dim proc() As Diagnostics.Process
        ' GetProcessesByName takes the process name without ".exe"; a running instance only
        ' triggers a warning, and the user can still go on.
        proc = Diagnostics.Process.GetProcessesByName("J_중복데이터제거")
        If proc.Length > 0 Then

            Dim 답 As Object = MsgBox("통장거래내역 등록모듈 구동중입니다." & ControlChars.CrLf & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "구동중인 모듈 확인")
            If 답 <> MsgBoxResult.Yes Then Exit Sub

        End If

        ' Declared without a value, so it starts False; the backup copy below runs only if it is
        ' True after the download call.
        Dim 수정버전 As Boolean

        Try
            MainUt.F유틸다운로드("J_중복데이터제거.exe", 387848, 수정버전, "", False)

            MainUt.F유틸다운로드("J_유틸폴더체크.exe", 1, False, "", True)
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
        If Not (IO.Directory.Exists(str_전산Path & "BakForDown")) Then
            IO.Directory.CreateDirectory(str_전산Path & "BakForDown")
        End If

        Dim intA As String = "J_중복데이터제거.exe"

        ' The tool is looked up under str_전산Path, where the update step below also looks for it.
        If Not (File.Exists(path_통장등록)) Then
            MsgBox("확인필요!J_중복데이터제거.exe 파일을 못찾습니다.", MsgBoxStyle.Critical, "확인필요")

            Exit Sub
        End If
        '업데이트파트
        '--intA로 돌려준다.
        If 수정버전 Then
            ' Overwrites any earlier backup, because overwrite is True.
            File.Copy(str_전산Path & intA, str_전산Path & "BakForDown\" & intA, True)
        End If

        '업데이트 끝-------------------------------

        Dim ConnStr암호화 As String = config.ConnStr & "&파이썬2=" & str_통장내역사업자번호Autokey.ToString & "&xID=" & config.xID

        Dim proc1 As Object = System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\J_유틸파일실행.exe", FEncry.F암호걸기(ConnStr암호화, False))

        ' Blocks the UI thread until the launcher exits, so the reload below reads the imported
        ' data.
        proc1.WaitForExit()
        '현금출납장 로드
        F통장내역사업자번호_변경시그리드로드합니다()
    End Sub

    ''' <summary>
    ''' Sends the current account text to ILUTIL.BISEL and shows the returned key. The name comes
    ''' from MainUt.BISTR, and focus then moves to the summary box.
    ''' </summary>
    Private Sub bt계정찾기_Click(sender As Object, e As EventArgs) Handles bt계정찾기.Click
        Dim int_반환 As Decimal
        int_반환 = 0

        Dim 찾을계정AutoKey1 As String
        If tb계정.Text <> "" Then
            찾을계정AutoKey1 = tb계정.Text
        End If

        ' When tb계정 is empty, 찾을계정AutoKey1 is never assigned and Nothing is passed.
        int_반환 = ILUTIL.BISEL(Convert.ToInt32(int_반환), 찾을계정AutoKey1)
        ' The text is set before lb계정코드, so tb계정_TextChanged cannot wipe the code that is set
        ' next.
        tb계정.Text = MainUt.BISTR(Convert.ToInt32(int_반환), 5, 0, "").Trim
        lb계정코드.Text = CStr(int_반환)
        tb적요.Select()

    End Sub


    Private Sub tb계정_KeyUp(sender As Object, e As KeyEventArgs) Handles tb계정.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True '해야지만 한번만 엔터가 작동함
            ' Clearing the flag makes the TextChanged caused by the lookup leave lb계정코드 alone.
            fp계정_부서_초기화설정값 = False
            bt계정찾기_Click(sender, e)
        End If
    End Sub

    Private Sub tb검색_KeyUp(sender As Object, e As KeyEventArgs) Handles tb검색.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True '해야지만 한번만 엔터가 작동함
            btDB검색_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' The first change after the flag was cleared keeps the code. Every later change clears lb계정코드
    ''' and resets DTP조회일시, because the flag is always set True on exit.
    ''' </summary>
    Private Sub tb계정_TextChanged(sender As Object, e As EventArgs) Handles tb계정.TextChanged
        If fp계정_부서_초기화설정값 = True Then
            DTP조회일시 = Now
            lb계정코드.Text = ""
            fp계정_부서_초기화설정값 = False
        End If
        fp계정_부서_초기화설정값 = True
    End Sub
    Private Sub btn사원찾기1_Click(sender As Object, e As EventArgs) Handles btn사원찾기1.Click
        DTP조회일시 = Now
        ' The staff browser opens seeded with the current text; only OK continues.
        Dim XB As New XBROW("사원정보", False, tb사원1.Text, "")

        If XB.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Dim arrData As String() = {XB.retArr(0, 0), XB.retArr(0, 1), XB.retArr(0, 2)}
        ' A first column that util.drVAL reads as zero or below ends the method, and the previous
        ' staff name and number stay.
        If util.drVAL(arrData(0), True) <= 0 Then Exit Sub
        tb사원1.Text = arrData(1).ToString
        lb사원코드1.Text = arrData(0).ToString
        str_사원명1 = arrData(1).ToString
        str_사원번호1 = arrData(0).ToString
    End Sub

    Private Sub tb사원1_KeyUp(sender As Object, e As KeyEventArgs) Handles tb사원1.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True '해야지만 한번만 엔터가 작동함
            fp사원_초기화설정값1 = False
            fp사원_부서_초기화설정값1 = False
            ' Focus leaves the text box before the dialog opens.
            bt더미.Focus()
            btn사원찾기1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same flag pattern as tb계정_TextChanged, except the flag is never cleared here, so every
    ''' change after the first clears lb사원코드1.
    ''' </summary>
    Private Sub tb사원1_TextChanged(sender As Object, e As EventArgs) Handles tb사원1.TextChanged
        If fp사원_부서_초기화설정값1 = True Then
            DTP조회일시 = Now
            lb사원코드1.Text = ""
        End If
        fp사원_부서_초기화설정값1 = True
    End Sub
    ''' <summary>
    ''' Returns the progress bar and percent label to an empty 0–100 state.
    ''' </summary>
    Private Sub SKIN()
        JProgressBar.Value = 0
        lbPer.Text = ""
        JProgressBar.Maximum = 100
    End Sub


    ''' <summary>
    ''' Polls the shared J_config.isErrorExist flag; clearing it after the reset means each error
    ''' resets the progress display only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JTimerChkError.Tick
        If J_config.isErrorExist = True Then
            SKIN()
            J_config.isErrorExist = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the company picker modally; nothing changes unless the dialog reports isSaved.
    ''' </summary>
    Private Sub btn회사변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn회사변경.Click
        Dim frm As New 기초정보등록_회사선택
        frm.ShowDialog()
        If frm.isSaved = True Then
            fpS.RowCount = 0
            fp가수금S.RowCount = 0
            lb조회일시.Text = ""
            lb안내.Text = ""
            lb계정코드.Text = ""
            lb품목코드.Text = ""
            lb합계.Text = "매출/매입"

            lb가수금_가지급금.Text = "가수금/가지급금"

            lb통장내역안내.Visible = True

            ' A key of 1 takes the F사업자번호_변경시그리드로드합니다 path and leaves the stored key, number and
            ' label as they were.
            If frm.send사업자번호Autokey = 1 Then

                F사업자번호_변경시그리드로드합니다()
            Else

                str_통장내역사업자번호Autokey = CStr(frm.send사업자번호Autokey)
                integ_card_사업자번호 = frm.send사업자번호.Replace("-", "")

                lb회사정보.Text = frm.send상호 & " / " & frm.send사업자번호

            End If

            ' Runs on both branches, so the bank list always reloads after a saved company change.
            F통장내역사업자번호_변경시그리드로드합니다()

        End If
    End Sub


    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Dim Flag As Boolean = False
        ' An already visible J_History window is brought to the front, and no second one is
        ' opened.
        For Each f1 As Form In My.Application.OpenForms
            If f1.Name = "J_History" Then
                If f1.Visible = True Then
                    Flag = True
                    MsgBox("조회이력 화면이 이미 떠 있습니다.")
                    f1.Activate()
                    Exit Sub
                End If
            End If
        Next
        If Flag = False Then
            Dim frm As New J_History

            ' CInt needs the stored company key to be numeric text.
            frm.사업자번호Autokey = CInt(str_통장내역사업자번호Autokey)
            frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' After a saved settings dialog, re-reads both settings; a blank stored value falls back to
    ''' its code field.
    ''' </summary>
    Private Sub btn설정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn설정.Click
        Dim frm As New J_Setting
        frm.ShowDialog()
        If frm.isSaved Then
            str_설정_가수금처리 = util.cfgRead(str_설정_가수금처리구분, str_설정_가수금처리코드, "")
            If str_설정_가수금처리.Trim = "" Then
                str_설정_가수금처리 = str_설정_가수금처리코드
            End If

            ' A "디폴트기간" setting turns into a start date. Element 1 of the split names the period
            ' and goes back from config.x가상시계: WEEK 7 days, 월별 1 month, 분기 3 months, 반년 6 months,
            ' any other value 1 year.
            If str_설정_가수금처리.Contains("디폴트기간") Then
                관리공통_가수금사용 = True
                Dim arrSTR디폴트 As String() = util.drSPLIT(str_설정_가수금처리, "디폴트기간", 2, 1000)
                str_설정_가수금처리 = arrSTR디폴트(1)

                If str_설정_가수금처리 = "주별" Then
                    ' 주별 uses Today rather than config.x가상시계.
                    str_설정_가수금처리 = J_config.J_DTOC(Today, True, 0)
                ElseIf str_설정_가수금처리 = "WEEK" Then
                    str_설정_가수금처리 = J_config.J_DTOC(config.x가상시계.AddDays(-7), True, 0)
                ElseIf str_설정_가수금처리 = "월별" Then
                    str_설정_가수금처리 = J_config.J_DTOC(config.x가상시계.AddMonths(-1), True, 0)
                ElseIf str_설정_가수금처리 = "분기" Then
                    str_설정_가수금처리 = J_config.J_DTOC(config.x가상시계.AddMonths(-3), True, 0)
                ElseIf str_설정_가수금처리 = "반년" Then
                    str_설정_가수금처리 = J_config.J_DTOC(config.x가상시계.AddMonths(-6), True, 0)
                Else
                    str_설정_가수금처리 = J_config.J_DTOC(config.x가상시계.AddYears(-1), True, 0)
                End If
            Else
                관리공통_가수금사용 = False

            End If

            str_관리공통 = util.cfgRead(str_관리공통구분, str_관리공통코드, "")
            If str_관리공통.Trim = "" Then
                str_관리공통 = str_관리공통코드
            End If
            ' util.drSPLIT is called with 5 and 1000 here, as it is for the "디폴트기간" split.
            arr_관리공통 = util.drSPLIT(str_관리공통, ";", 5, 1000)

        End If
    End Sub

    Private Sub btn도움말_Click(sender As Object, e As EventArgs) Handles btn도움말.Click
        Dim frm As New QNAhelp
        ' Opens the help page non-modally, so the form stays usable.
        frm.url = UtilWebService.url_Help(3160)
        frm.Show()
    End Sub

    ''' <summary>
    ''' For checked rows, writes 구분코드 to 통장카드내역 (0 or 1), recolours the row, unchecks everything and
    ''' recounts the totals.
    ''' </summary>
    Private Sub btn가수금제외_Click(sender As Object, e As EventArgs) Handles btn가수금제외.Click
        If fpS.RowCount = 0 Then Exit Sub

        Dim 선택여부 As Boolean = False
        Dim i, j As Integer
        Dim dt1 As DataTable
        Dim da1 As OleDb.OleDbDataAdapter
        Dim cb1 As OleDb.OleDbCommandBuilder
        Dim cn1 As OleDb.OleDbConnection

        Dim rowcount1 As Integer
        For i = 0 To fpS.RowCount - 1
            ' At least one row must be checked in the cn선택구분 column; otherwise nothing happens.
            If fpS.Cells(i, fgSheet.pos(cn선택구분, True, True)).Value = True Then
                선택여부 = True
            End If
        Next
        If 선택여부 = False Then Exit Sub

        Dim retMsg As Microsoft.VisualBasic.MsgBoxResult
        retMsg = MsgBox("가수금 처리 설정이 해제됩니다." & ControlChars.CrLf & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "설정해제")

        If retMsg = MsgBoxResult.Yes Then
            Dim 계정검사 As Boolean
            Dim 가수금 As Boolean
            '검사

            For i = 0 To fpS.RowCount - 1
                ' A checked row whose cn적요2 text is anything other than 매출, 매입 or 가수금 stops the
                ' whole action before any database write.
                If fpS.Cells(i, fgSheet.pos(cn선택구분, True, True)).Value = True And
                (fpS.Cells(i, fgSheet.pos(cn적요2, True, True)).Text <> "매출" And fpS.Cells(i, fgSheet.pos(cn적요2, True, True)).Text <> "매입" And fpS.Cells(i, fgSheet.pos(cn적요2, True, True)).Text <> "가수금") Then
                    MsgBox("선택된 행 중에 빈칸 혹은 매출/매입을 제외하고 설정하실 수 없습니다." & ControlChars.CrLf & "한번에 하나의 옵션을 선택해주세요!")
                    Exit Sub
                Else
                    If fpS.Cells(i, fgSheet.pos(cn선택구분, True, True)).Value = True And
                    fpS.Cells(i, fgSheet.pos(cn적요2, True, True)).Text = "가수금" Then
                        계정검사 = True
                    ElseIf fpS.Cells(i, fgSheet.pos(cn선택구분, True, True)).Value = True And
                    fpS.Cells(i, fgSheet.pos(cn적요2, True, True)).Text = "매출" Then
                        가수금 = True
                    End If
                End If
            Next

            '검사 종료

            If 가수금 And 계정검사 Then
                MsgBox("가수금 처리 설정이 해제됩니다." & ControlChars.CrLf & "가수금, 매출/매입 한번에 하나의 옵션을 선택해주세요!")
                Exit Sub
            End If

            ' One connection serves every per-row adapter and the final recount.
            cn1 = New OleDb.OleDbConnection(config.ConnStr)

            Dim fsSQL As String = ""
            Dim fs거래처AutoKey As String = ""
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, fgSheet.pos(cn선택구분, True, True)).Value = True Then
                    fs거래처AutoKey = fpS.Cells(i, fgSheet.pos(cnAUTOKEY1, True, True)).Text
                    fsSQL = "Select * from 통장카드내역 where autokey = ?"
                    da1 = New OleDb.OleDbDataAdapter(fsSQL, cn1)
                    da1.SelectCommand.Parameters.AddWithValue("?", fs거래처AutoKey)
                    ' The command builder derives the UPDATE for da1.Update from this single-table
                    ' select *, which returns the key columns it needs.
                    cb1 = New OleDb.OleDbCommandBuilder(da1)
                    dt1 = New DataTable
                    da1.Fill(dt1)

                    If fs거래처AutoKey.Trim <> "" Then
                        If dt1.Rows.Count > 0 Then
                            Dim dr1 As DataRow
                            dr1 = dt1.Rows(0)
                            ' 구분코드 0 restores normal colours: a positive cn금액1 (e.g. "15000")
                            ' turns three cells orange-red, otherwise a positive cn수입 turns three
                            ' cells blue. 구분코드 1 greys the whole row.
                            If 가수금 Then
                                dr1("구분코드") = 0
                                fpS.Cells(i, fgSheet.pos(cn가수금2, True, True)).Text = 0
                                For j = 0 To fpS.ColumnCount - 1
                                    fpS.Cells(i, j).ForeColor = Color.Black
                                Next
                                ' An empty amount cell counts as not positive; CDbl on the cell text
                                ' throws if it is not numeric.
                                If fpS.Cells(i, fgSheet.pos(cn금액1, True, True)).Text.Trim <> "" AndAlso CDbl(fpS.Cells(i, fgSheet.pos(cn금액1, True, True)).Text) > 0 Then
                                    fpS.Cells(i, fgSheet.pos(cn금액1, True, True)).ForeColor = Color.OrangeRed
                                    fpS.Cells(i, fgSheet.pos(cn지출1, True, True)).ForeColor = Color.OrangeRed
                                    fpS.Cells(i, fgSheet.pos(cn적요1, True, True)).ForeColor = Color.OrangeRed
                                ElseIf fpS.Cells(i, fgSheet.pos(cn수입, True, True)).Text > 0 Then
                                    fpS.Cells(i, fgSheet.pos(cn수입_1, True, True)).ForeColor = Color.Blue
                                    fpS.Cells(i, fgSheet.pos(cn입금, True, True)).ForeColor = Color.Blue
                                    fpS.Cells(i, fgSheet.pos(cn적요2, True, True)).ForeColor = Color.Blue
                                End If
                            Else
                                dr1("구분코드") = 1
                                fpS.Cells(i, fgSheet.pos(cn가수금2, True, True)).Text = 1
                                For j = 0 To fpS.ColumnCount - 1
                                    fpS.Cells(i, j).ForeColor = Color.Gray
                                Next
                            End If

                            dr1 = Nothing
                            da1.Update(dt1)
                            계정변경 = False
                        End If
                    End If
                    ' Counts every checked row, including rows with a blank key or no database
                    ' row, so the message can report more rows than were written.
                    rowcount1 += 1
                End If
            Next
            ' Unchecks all rows only after the writes, so the loop above still sees every
            ' selection.
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, fgSheet.pos(cn선택구분, True, True)).Value = False
            Next
            If 가수금 Then
                MsgBox(rowcount1.ToString & "건의 설정이 해제 되었습니다.")
            Else
                MsgBox(rowcount1.ToString & "건이 매출/매입 설정되었습니다.")
            End If

            ' Recounts the totals with the same connection once all rows are written.
            Call 매입매출_가수금_갯수(cn1)
        End If
    End Sub
End Class
