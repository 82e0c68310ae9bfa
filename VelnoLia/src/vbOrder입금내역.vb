Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient

''' <summary>
''' Queries delivery and payment rows from SQL Server for a chosen organization code, date range and
''' partner, and writes them into the spreadsheet grid. On load the form sets a default date range,
''' reads the saved organization code, builds a connection string, lays out the grid columns and
''' fills the partner combo box from bank_m, whose rows are also cached in bankSearhInfo. Every
''' query runs F전체대기해제 (busy flag, clear grid, start timer, lock controls), then F조회실행 and F자료호출
''' (build SQL, run goSql, fill rows), then F완료처리 (unlock, stop timer, show toastMsg). toastMsg is
''' shared state: a non-empty value skips the query and is shown at the end.
''' </summary>
Public Class vbOrder입금내역

#Region " 전역변수 "
    ''' <summary>
    ''' Gate for ck오늘_CheckedChanged: while False the handler returns at once. Load sets it True
    ''' before any date button runs.
    ''' </summary>
    Private USData As Boolean
    ''' <summary>
    ''' Day the form loaded. 금월, 금주 and 금년 compute from it, and it is only assigned in Load, so
    ''' those ranges stay fixed for as long as the form is open.
    ''' </summary>
    Private dtInit As DateTime
    ''' <summary>
    ''' Read by ck오늘_CheckedChanged to build the lower date bound of both pickers.
    ''' </summary>
    Private SessionDate As String
    ''' <summary>
    ''' Index of the last grid column. F기본정보호출 sets it to 7, so the sheet has fpLimit + 1 = 8
    ''' columns, and each row's status text goes here.
    ''' </summary>
    Private fpLimit As Integer
    ''' <summary>
    ''' Column indexes 0 to 6, all assigned in F기본정보호출. F자료호출 writes into the grid through these, so
    ''' they must be set before the first query.
    ''' </summary>
    Private ColOrderNum As Integer
    Private ColBit As Integer
    Private ColMsg As Integer
    Private ColStateCode As Integer
    Private ColOrderButton As Integer
    Private ColStandbyButton As Integer
    Private ColIndex As Integer
    ''' <summary>
    ''' Measures a query's elapsed time. F타임시작 creates it anew and F타임계산 reads it on every timer
    ''' tick.
    ''' </summary>
    Private timestart As System.Diagnostics.Stopwatch

    ''' <summary>
    ''' Both are reset to zero by F타임시작.
    ''' </summary>
    Public counter As Integer
    Public tCount As Integer
    ''' <summary>
    ''' Busy flag. F전체대기해제 sets it at the start of a query and F긴급정지버튼비활성 clears it at the end;
    ''' while it is set, a new start is refused.
    ''' </summary>
    Private isToastProcess As Boolean

    ''' <summary>
    ''' Carries an error or result message between steps. Empty means no problem so far. F조회실행 only
    ''' queries while it is empty and shows it through F완료처리 afterwards.
    ''' </summary>
    Private toastMsg As String

    ''' <summary>
    ''' Last combo index picked by selection. Find_Bank restores it when typed text matches no
    ''' partner.
    ''' </summary>
    Private selectBank1 As Integer
    ''' <summary>
    ''' Connection string built by F접속문자열생성 and used to read the partner list.
    ''' </summary>
    Private conectString As String
    ''' <summary>
    ''' Message put into toastMsg when a query returns no rows. With its default of empty text, no
    ''' box is shown.
    ''' </summary>
    Public errMsgList0 As String = ""

    ''' <summary>
    ''' Partner cache filled from bank_m. The key is the segment taken from each code by
    ''' util.drSPLIT. The value is an ArrayList of bank_user, bank_name and bank_num, in that order.
    ''' Its Count serves as the check that partners were loaded.
    ''' </summary>
    Private bankSearhInfo As Hashtable

    ''' <summary>
    ''' Connection string that F자료호출 opens for the delivery query.
    ''' </summary>
    Private dataConnectString As String
    ''' <summary>
    ''' Order matters here: dates first, then the organization code, then the connection string that
    ''' F거래처목록호출 needs, then the grid columns that the first query fills. F거래처목록호출(True) sets the
    ''' partner index to 0. That raises SelectedIndexChanged and so runs a query right away when
    ''' partners were loaded.
    ''' </summary>
    Private Sub vbOrder입금내역_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.USData = True
        Me.dtInit = System.DateTime.Today
        Me.Text = "입금내역"


        ' The designer leaves ck오늘 unchecked, so on load the range normally becomes the month of
        ' dtInit.
        If Me.ck오늘.Checked = True Then
            bt오늘_Click(e, New System.EventArgs)
        Else
            bt금월_Click(e, New System.EventArgs)
        End If

        ' Restores the organization code that FormClosed saved.
        tb기관코드.Text = util.cfgRead("기관코드", "", "")
        F접속문자열생성()
        F기본정보호출()
        F거래처목록호출(True)
    End Sub

    Private Sub vbOrder입금내역_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stores the trimmed organization code and writes the ini, so the next Load reads it back.
        util.cfg("기관코드", Me.tb기관코드.Text.ToString.Trim)
        config.ini.SaveIni()
    End Sub

    ''' <summary>
    ''' Reads server, catalog, user and password from the config and assembles conectString. The
    ''' stored password goes through FEncry.F디코드 before it is placed in the string.
    ''' </summary>
    Private Sub F접속문자열생성()
        Dim dbName As String
        Dim dbUser As String
        Dim dbPwd As String
        Dim dbServer As String = util.cfgRead("DBSERVER", "", "")

        dbName = util.cfgRead("DBNAME", "", "")
        dbUser = util.cfgRead("DBUSER", "", "")
        dbPwd = util.cfgRead("DBPWD", "", "")

        Dim serverNo As Integer
        ' Applies only when util.drAT finds "sqlserver" in the server value (result above 0) and
        ' the value begins with "ts". The number util.drVAL reads from the text after the prefix,
        ' in the part before any "@", picks a user suffix. Example: a number of 6 is above 4, so
        ' the user becomes user@ts2 (6 - 4). A number of 4 or less leaves the user unchanged.
        If util.drAT("sqlserver", dbServer, False) > 0 AndAlso util.SUBS(dbServer, 1, 2) = "ts" Then
            serverNo = CInt(util.drVAL(util.SUBS(util.drSPLIT(dbServer, "@", 0, 1000)(0), 3, 10000000), True))
            If serverNo > 4 Then
                dbUser = dbUser + "@" + String.Format("ts{0}", serverNo - 4)
            End If
        End If

        conectString = "Data Source=" + dbServer + ";Initial Catalog=" + dbName + ";User ID=" + dbUser + ";Password=" + FEncry.F디코드(dbPwd) + ""
        dataConnectString = conectString

    End Sub

    ''' <summary>
    ''' Refills both combo boxes: the two search modes, then "전체보기" at index 0 followed by one
    ''' "bank_name-code" entry per bank_m row, while rebuilding bankSearhInfo. Because index 0 is
    ''' always the show-all entry, F조회실행 filters by partner only when the index is above 0.
    ''' </summary>
    Private Sub F거래처목록호출(Optional reSelect_ComboBox As Boolean = False)
        Dim searchItem() As String = {"은행별검색", "스캔검색"}
        cb검색조건.Items.Clear()
        cb검색조건.Items.AddRange(searchItem)

        cb거래처.Items.Clear()
        cb거래처.Items.Add("전체보기")

        Dim currData As String = "SELECT code, bank_user, bank_name, bank_num FROM bank_m"
        Dim ecubotConnection As New SqlConnection(conectString)
        ' A new Hashtable replaces the old cache on every call, so partners from an earlier load
        ' never survive a reload.
        bankSearhInfo = New Hashtable

        Using cmd As New SqlCommand(currData, ecubotConnection)
            Try
                If ecubotConnection.State = ConnectionState.Closed Then
                    ecubotConnection.Open()
                End If
                Using sdr As SqlDataReader = cmd.ExecuteReader
                    Dim code, accNum, bankName, bankUserName, bankFullname As String
                    Dim bankUserInfo As ArrayList

                    While sdr.Read
                        code = sdr("code").ToString.Trim
                        bankUserName = sdr("bank_user").ToString.Trim
                        bankFullname = sdr("bank_name").ToString.Trim
                        accNum = sdr("bank_num").ToString.Trim
                        ' The key is element 1 of util.drSPLIT on "-". A later code with the same
                        ' key replaces the earlier cache entry, and the loop goes on.
                        bankName = util.drSPLIT(code, "-", 3, 1000)(1)
                        bankUserInfo = New ArrayList
                        bankUserInfo.Add(bankUserName)
                        bankUserInfo.Add(bankFullname)
                        bankUserInfo.Add(accNum)
                        bankSearhInfo(bankName) = bankUserInfo
                        ' Entries are bank_name, "-", then code. F조회실행 splits this text on "-" and
                        ' takes element 2, which is the second segment of code as long as
                        ' bank_name has no "-". Example: name "Full" and code "P-Q-R" give
                        ' "Full-P-Q-R", so element 2 is "Q".
                        cb거래처.Items.Add(bankFullname + "-" + code)
                    End While
                    sdr.Close()
                End Using
            Catch ddd As Exception
                ' A connection or read failure is kept in toastMsg instead of being raised. The
                ' combo then holds "전체보기" and whatever rows came before the failure.
                toastMsg = ddd.Message
            End Try
        End Using

        ' Selecting index 0 raises SelectedIndexChanged, which starts a query when partners are
        ' cached.
        If reSelect_ComboBox Then
            cb거래처.SelectedIndex = 0
            cb검색조건.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Fixes the column layout. Indexes 0 to 7 get headers. Widths are 120 for ColOrderNum, 50 for
    ''' ColIndex and the last column, and 100 for the rest. Auto-sort is on and filters are off for
    ''' every column, and ColIndex is hidden. RowCount 0 clears any earlier result.
    ''' </summary>
    Public Sub F기본정보호출()
        ColOrderNum = 0
        ColBit = 1
        ColMsg = 2
        ColStateCode = 3
        ColOrderButton = 4
        ColStandbyButton = 5
        ColIndex = 6
        fpLimit = 7

        With Me.fp1_Sheet1
            Try
                .RowCount = 0
                ' fpLimit is an index, so one more column is needed to reach it.
                .ColumnCount = fpLimit + 1

                .ColumnHeader.Cells(0, ColOrderNum).Text = "주문번호"
                .ColumnHeader.Cells(0, ColBit).Text = "비트"
                .ColumnHeader.Cells(0, ColMsg).Text = "유형"
                .ColumnHeader.Cells(0, ColStateCode).Text = "상태"
                .ColumnHeader.Cells(0, ColOrderButton).Text = "주문내역보기"
                .ColumnHeader.Cells(0, ColStandbyButton).Text = "대기등록하기"
                .ColumnHeader.Cells(0, ColIndex).Text = "IDX"
                .ColumnHeader.Cells(0, fpLimit).Text = ""
            Catch ex As Exception
            End Try

        End With

        Dim columnIndex As Integer
        ' fp1.ActiveSheet is fp1_Sheet1 here, since it is the only sheet the designer adds.
        For columnIndex = 0 To fp1_Sheet1.ColumnCount - 1 Step 1
            If columnIndex = ColIndex Or columnIndex = fpLimit Then
                fp1.ActiveSheet.SetColumnWidth(columnIndex, 50)
            ElseIf columnIndex = ColOrderNum Then
                fp1.ActiveSheet.SetColumnWidth(columnIndex, 120)
            Else
                fp1.ActiveSheet.SetColumnWidth(columnIndex, 100)
            End If
            fp1.ActiveSheet.SetColumnAllowAutoSort(columnIndex, True)
            fp1.ActiveSheet.SetColumnAllowFilter(columnIndex, False)
            If columnIndex = ColIndex Then
                fp1.ActiveSheet.SetColumnVisible(columnIndex, False)
            Else
                fp1.ActiveSheet.SetColumnVisible(columnIndex, True)
            End If

        Next columnIndex

    End Sub

#End Region

    Private Sub fp1_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellClick
    End Sub

    ''' <summary>
    ''' The empty-cache check runs on every key, so with no partners loaded any key press shows the
    ''' message. Only Enter passes the typed text to Find_Bank.
    ''' </summary>
    Private Sub cb거래처_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb거래처.KeyDown
        If bankSearhInfo.Count = 0 Then
            MsgBox("먼저 연결상태를 확인하세요.")
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            Find_Bank(cb거래처.Text.ToString.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Runs a query for each new selection. The search text is cleared first, so a name or amount
    ''' filter does not carry over to the new partner. The index is stored afterwards in selectBank1
    ''' for Find_Bank to fall back on.
    ''' </summary>
    Private Sub cb거래처_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb거래처.SelectedIndexChanged
        If bankSearhInfo.Count = 0 Then
            MsgBox("먼저 연결상태를 확인하세요.")
            Exit Sub
        End If

        ' Items.Clear in F거래처목록호출 can leave the index at -1; then no query runs.
        If cb거래처.SelectedIndex < 0 Then
            Exit Sub
        End If

        tb검색값.Text = ""

        F전체대기해제(True)
        F조회실행()
        Dim bankNum As String = ""
        If Not Me.toastMsg.Length = 0 Then
            bankNum = toastMsg
        End If
        selectBank1 = cb거래처.SelectedIndex
    End Sub

    ''' <summary>
    ''' Strips "및", "은행" and "뱅크" from the typed text so a shortened name still matches, then
    ''' selects the first combo entry that contains the rest. Example: "X은행" becomes "X". Setting
    ''' SelectedIndex to a different index raises SelectedIndexChanged and so runs a query.
    ''' </summary>
    Private Sub Find_Bank(ByVal bankName As String)
        Dim setBankName As String = bankName
        setBankName = Replace(setBankName, "및", "")
        setBankName = Replace(setBankName, "은행", "")
        setBankName = Replace(setBankName, "뱅크", "")
        Dim findIndex As Integer = Find_Item(cb거래처, setBankName)
        ' No match: warn, then return to the previous selection.
        If findIndex < 0 Then
            MsgBox("거래처입력을 조금 더 상세하게 조정하세요.")
            cb거래처.SelectedIndex = selectBank1
            Exit Sub
        End If
        cb거래처.SelectedIndex = findIndex
    End Sub

    ''' <summary>
    ''' Linear search that returns the index of the first item whose text contains Str, or -1. InStr
    ''' with an empty Str returns 1, so empty text matches index 0, the "전체보기" entry. Typing just
    ''' "은행" leads there through Find_Bank.
    ''' </summary>
    Public Function Find_Item(ByVal cmb As ComboBox, ByVal Str As String) As Integer
        Dim hot_max As Double = cmb.Items.Count
        Dim hot_cnt As Double
        For hot_cnt = 0 To hot_max - 1
            If InStr(1, CStr(cmb.Items(CInt(hot_cnt))), Str) > 0 Then
                Find_Item = CInt(hot_cnt)
                Exit Function
            End If
        Next hot_cnt
        Find_Item = -1
    End Function

    ''' <summary>
    ''' Prepares a query and refuses while isToastProcess is set. It clears toastMsg, because F조회실행
    ''' only queries when it is empty and a leftover message would skip the query. It then marks the
    ''' form busy, empties the grid when andDisplay is True, starts the timer and disables the
    ''' search controls until F완료처리 re-enables them.
    ''' </summary>
    Private Sub F전체대기해제(Optional ByVal andDisplay As Boolean = True)
        If Me.isToastProcess Then
            MsgBox("현재 위텍스가동중입니다.")
            Exit Sub
        End If
        Me.toastMsg = ""
        Me.isToastProcess = True

        If andDisplay Then
            With Me.fp1_Sheet1
                .RowCount = 0
            End With
        End If

        F타임시작()
        F시작분()

        F조작버튼활성(False)
    End Sub

    ''' <summary>
    ''' Same sequence as a partner selection; F자료호출 applies the current search mode and text.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        F전체대기해제(True)
        F조회실행()
        Dim bankNum As String = ""
        If Not Me.toastMsg.Length = 0 Then
            bankNum = toastMsg
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box acts as the search button.
    ''' </summary>
    Private Sub tb검색값_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색값.KeyDown
        If e.KeyCode = Keys.Enter Then
            bt검색_Click(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Needs a non-empty partner cache; otherwise it shows a message and does nothing.
    ''' </summary>
    Private Sub bt조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt조회.Click
        If bankSearhInfo.Count = 0 Then
            MsgBox("先繋げよ")
            Exit Sub
        End If

        F전체대기해제(True)
        F조회실행()
        Dim bankNum As String = ""
        If Not Me.toastMsg.Length = 0 Then
            bankNum = toastMsg
        End If
    End Sub

    ''' <summary>
    ''' Two texts drive two actions. "대기종료" shows a stop message and runs F완료처리. "종료", which
    ''' F긴급정지버튼비활성 sets after every query, closes the form. Any other text does nothing.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If Me.bt종료.Text.Trim = "대기종료" Then
            toastMsg = "소재지를 정지했습니다"
            F완료처리(toastMsg)
        ElseIf Me.bt종료.Text.Trim = ("종료") Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' End of every query. F긴급정지버튼비활성 re-enables the controls and stops the timer. Then the message
    ''' is shown when one is given, and a garbage collection is forced with a wait for finalizers
    ''' before the working-set call. The parameter hides the toastMsg field inside this method.
    ''' </summary>
    Public Sub F완료처리(Optional ByVal toastMsg As String = "")
        F긴급정지버튼비활성()

        If toastMsg.Length > 0 Then
            MessageBox.Show(toastMsg, "DrNet하이테크 통합서비스 인사」")
        End If

        GC.Collect()
        GC.WaitForPendingFinalizers()
        ' Runs only on NT platforms. For the Win32 SetProcessWorkingSetSize of the same name,
        ' passing -1 for both sizes asks Windows to trim the process working set.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            sUtil.SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess().Handle, -1, -1)
        End If
    End Sub

    ''' <summary>
    ''' True enables and False disables the partner, search and query controls together. bt종료 is
    ''' left alone, so it stays usable during a query.
    ''' </summary>
    Private Sub F조작버튼활성(Optional ByVal bt1 As Boolean = True)

        Me.cb거래처.Enabled = bt1
        cb검색조건.Enabled = bt1

        tb검색값.Enabled = bt1
        bt검색.Enabled = bt1

        Me.bt조회.Enabled = bt1

    End Sub
    '////////////////////////// 시작 버튼 관련 
    Private Sub F긴급정지버튼비활성()
        ' Reverse of F전체대기해제: clear the busy flag, stop the clock, unlock the controls, and set
        ' the exit button text that bt종료_Click treats as a close request.
        Me.isToastProcess = False
        F타임중지()
        F시작분()
        F조작버튼활성(True)
        Me.bt종료.Text = "종료"
    End Sub

    '/////////////////////작동시간 체크 관련 
    Private Sub F시작분1()
        lbTIME.Text = "가동시간분석"
    End Sub
    ''' <summary>
    ''' Maps two exit-button texts: "完了しました" becomes "대기종료" and "전체대기주문" becomes "종료". Any other
    ''' text is kept.
    ''' </summary>
    Private Sub F시작분()
        If Me.bt종료.Text = "完了しました" Then
            Me.bt종료.Text = "대기종료"
        ElseIf Me.bt종료.Text = "전체대기주문" Then
            Me.bt종료.Text = "종료"
        End If

    End Sub
    Private Sub Timer1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Disposed
    End Sub

    ''' <summary>
    ''' The designer sets no Interval, so the Windows Forms default of 100 ms applies. Ticks arrive
    ''' through the UI message loop, so the label does not advance while a query blocks that thread.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        F타임계산()
    End Sub
    Private Sub F타임시작()
        lbTIME.Text = "계산시작"
        ' The stopwatch is created before Timer1 starts, so the first tick already has something
        ' to read.
        timestart = New System.Diagnostics.Stopwatch()
        timestart.Start()
        Me.Timer1.Start()
        Me.counter = 0
        Me.tCount = 0
    End Sub
    Private Sub F타임중지()
        timestart.Stop()
        Me.Timer1.Stop()
    End Sub
    ''' <summary>
    ''' Shows hours, minutes and seconds of the elapsed time as two digits each; 65 seconds reads
    ''' "00시01분05". Only the Hours component is used, so whole days are not shown.
    ''' </summary>
    Private Sub F타임계산()
        Dim format As String = "00"
        Me.lbTIME.Text = _
            timestart.Elapsed.Hours.ToString(format) + "시" + _
            timestart.Elapsed.Minutes.ToString(format) + "분" + _
            timestart.Elapsed.Seconds.ToString(format)
    End Sub

    ''' <summary>
    ''' When a specific partner is chosen, takes the partner segment from the selected entry
    ''' (element 2 of the "-" split). Index 0 "전체보기" or no selection leaves it empty, which F자료호출
    ''' turns into an IN list over all cached partners. Any exception becomes toastMsg text, and
    ''' F완료처리, which always runs, shows it.
    ''' </summary>
    Private Sub F조회실행()
        Dim toastResult As String
        Dim bankName As String = ""
        If Me.cb거래처.SelectedIndex > 0 Then
            Dim bitVal As String = CStr(Me.cb거래처.SelectedItem)
            bankName = Split(bitVal, "-")(2)
        End If
        Try
            If toastMsg.Length = 0 Then
                F자료호출(bankName)
            End If
        Catch ex As Exception
            toastMsg = ex.ToString
        End Try
        toastResult = ""
        If toastMsg.Length > 0 Then
            toastResult = toastMsg
        End If
        F완료처리(toastResult)
    End Sub

    Public Sub F자료호출(Optional selectBankNum As String = "")
        Dim i As Integer
        Dim fromDate, toDate As Date
        Dim readDt As New DataTable
        Dim sql As String
        Dim sqlParams As New List(Of SqlParameter)

        Dim selectClause As String = ""
        Dim havingClause As String = ""
        If selectBankNum.Length > 0 Then
            selectClause = "AND 통장번호 = @bankNum "
            sqlParams.Add(New SqlParameter("@bankNum", selectBankNum))
        Else
            Dim bankListStr As String = ""
            bankListStr = ""
            Dim key As String
            For Each key In Me.bankSearhInfo.Keys
                If bankListStr.Length > 0 Then
                    bankListStr += ","
                End If
                ' Names come from sqlParams.Count, which at this point holds only these bank
                ' parameters, so they run @bank0, @bank1 and so on without gaps.
                Dim paramName As String = "@bank" + CStr(sqlParams.Count)
                bankListStr += paramName
                sqlParams.Add(New SqlParameter(paramName, "BANK-" + key))
            Next
            selectClause = "AND BANK_NUM IN (" + bankListStr + ") "
        End If

        fromDate = CDate(dt1.Text)
        toDate = CDate(dt2.Text)

        ' Both ends are written as yyyyMMdd text into a BETWEEN, so the first and last day are
        ' both included.
        selectClause = selectClause + "AND (출금일자 BETWEEN '" + fromDate.ToString("yyyyMMdd") + "' AND '" + toDate.ToString("yyyyMMdd") + "') "

        ' Search mode 0 adds a LIKE on the partner name, with the sarchVal pattern written into
        ' the SQL text. Mode 1 compares 입금금액 with the raw text as a parameter, which adds no
        ' wildcards of its own. Other modes add nothing.
        If Me.tb검색값.Text.ToString.Length > 0 Then
            Dim selectCol As Integer = Me.cb검색조건.SelectedIndex
            Dim sarchData As String = sarchVal(Me.tb검색값.Text.ToString)
            Dim sendWhere As String = ""
            If selectCol = 0 Then
                selectClause += "AND tb_shiiresaki_mst.shiiresaki_nm_1 like '%" + sarchVal(Me.tb검색값.Text.ToString) + "%'  "
            ElseIf selectCol = 1 Then
                havingClause = " having sum(tb_yakuhin_nouhin_nounyu_meisai.nounyuu_amount) + sum(isnull(tb_yakuhin_nouhin_nounyu_meisai.nounyuu_amount_tax, 0)) like @amount"
                sqlParams.Add(New SqlParameter("@amount", Me.tb검색값.Text.ToString))
            End If
        End If

        ' The statement is joined from "SEL" and "ECT ..." and begins with SELECT. The amount
        ' column sums the net amounts plus the taxes, with a null tax counted as 0. Example: rows
        ' of 100 and 200 with taxes 10 and null give 300 + 10 = 310.
        sql = "SEL"
        sql += "ECT " + _
            "tb_yakuhin_nouhin.yakuhin_cd '주문번호' " + _
            " ,tb_shiiresaki_mst.shiiresaki_nm_1 '거래처' " + _
            " ,tb_yakuhin_nouhin.nouhin_yoteibi '생성일' " + _
            " ,sum(tb_yakuhin_nouhin_nounyu_meisai.nounyuu_amount) + sum(isnull(tb_yakuhin_nouhin_nounyu_meisai.nounyuu_amount_tax, 0))  as '입금금액'" + _
            " ,sum(tb_yakuhin_nouhin_nounyu_meisai.ryou) '수량' " + _
            " ,tb_yakuhin_chuumon_hachuu_meisai.chuumon_tanka 단가 " + _
            " ,'' '환자명' " + _
            " ,'' '진료과' " + _
            " ,tb_yakuhin_nouhin.nounyuu_flg '출고지시' " + _
            " ,tb_yakuhin_nouhin_nounyu_denpyou.nounyuu_no '입금번호' " + _
            " from tb_yakuhin_nouhin inner join tb_shiiresaki_mst " + _
            "on tb_yakuhin_nouhin.shiiresaki_cd = tb_shiiresaki_mst.shiiresaki_cd " + _
            "inner join tb_yakuhin_nouhin_nounyu_denpyou " + _
            "on tb_yakuhin_nouhin.organization_cd = tb_yakuhin_nouhin_nounyu_denpyou.organization_cd " + _
            "and tb_yakuhin_nouhin.shiiresaki_cd = tb_yakuhin_nouhin_nounyu_denpyou.shiiresaki_cd " + _
            "inner join tb_yakuhin_nouhin_nounyu_meisai " + _
            "on tb_yakuhin_nouhin_nounyu_denpyou.nounyuu_no = tb_yakuhin_nouhin_nounyu_meisai.nounyuu_no " + _
            "inner join tb_yakuhin_nouhin_meisai " + _
            "on tb_yakuhin_nouhin_nounyu_meisai.tanpin_cd = tb_yakuhin_nouhin_meisai.tanpin_cd " + _
            "and tb_yakuhin_nouhin.yakuhin_cd = tb_yakuhin_nouhin_meisai.yakuhin_cd " + _
            "and tb_yakuhin_nouhin_nounyu_meisai.shiiresaki_cd = tb_yakuhin_nouhin_meisai.shiiresaki_cd " + _
            "inner join tb_yakuhin_chuumon_hachuu_meisai " + _
            "on tb_yakuhin_nouhin_meisai.yakuhin_cd = tb_yakuhin_chuumon_hachuu_meisai.yakuhin_cd " + _
            "and tb_yakuhin_nouhin_meisai.tanpin_cd = tb_yakuhin_chuumon_hachuu_meisai.tanpin_cd " + _
            "and tb_yakuhin_nouhin_meisai.shiiresaki_cd = tb_yakuhin_chuumon_hachuu_meisai.shiiresaki_cd " + _
            "inner join tb_yakuhin_hachuu " + _
            "on tb_yakuhin_nouhin_meisai.hachuu_no = tb_yakuhin_hachuu.hachuu_no " + _
            "and tb_yakuhin_chuumon_hachuu_meisai.yakuhin_cd = tb_yakuhin_hachuu.yakuhin_cd " + _
            "and tb_yakuhin_nouhin_meisai.yakuhin_cd = tb_yakuhin_hachuu.yakuhin_cd "
        ' @orgCode is added to the list after the text is built; named parameters make the order
        ' of the list irrelevant.
        sql = sql + " where tb_yakuhin_nouhin.organization_cd = " + "@orgCode" + " " + selectClause
        sqlParams.Add(New SqlParameter("@orgCode", Me.tb기관코드.Text.ToString.Trim))
        ' The GROUP BY lists exactly the non-aggregated columns of the SELECT, so a column added
        ' to one must also be added to the other.
        sql += " group by tb_yakuhin_nouhin.nouhin_yoteibi,tb_shiiresaki_mst.shiiresaki_nm_1 , tb_yakuhin_nouhin.yakuhin_cd ,tb_yakuhin_chuumon_hachuu_meisai.chuumon_tanka,tb_yakuhin_nouhin.nounyuu_flg,tb_yakuhin_nouhin_nounyu_denpyou.nounyuu_no"
        sql += havingClause


        Using conn As New SqlClient.SqlConnection(dataConnectString)
            conn.Open()
            ' goSql passes errors on to F조회실행; an empty table is handled by the count check
            ' below like a query with no rows.
            readDt = goSql(conn, sql, sqlParams)

            conn.Close()
        End Using
        ' No rows: clear the grid and set toastMsg to errMsgList0. F조회실행 shows it only when it is
        ' non-empty.
        If readDt.DefaultView.Count = 0 Then

            Me.toastMsg = Me.errMsgList0

            Me.fp1_Sheet1.RowCount = 0
            Exit Sub
        End If

        Try
            Me.fp1_Sheet1.RowCount = readDt.DefaultView.Count
        Catch ex As Exception

        End Try

        '읽어들인 행
        If readDt.DefaultView.Count > 0 Then
            For i = 0 To readDt.DefaultView.Count - 1
                ' Each result row is matched back to the partner cache by its 거래처 name.
                ' Hashtable.Item gives Nothing for an unknown key; the partner cells are then
                ' skipped and the rest of the row is still filled.
                Dim sessionList As DataRowView = readDt.DefaultView.Item(i)

                Try
                    Dim bankName As String = sessionList("거래처").ToString.Trim
                    Dim localBankInfo As New ArrayList
                    localBankInfo = DirectCast(bankSearhInfo.Item(bankName), ArrayList)

                    ' Grid placement: bank_num goes to ColStandbyButton, bank_name to
                    ' ColOrderButton, bank_user to the hidden ColIndex, and the partner name to
                    ' ColStateCode. All go through fpCellType as locked, left-aligned text.
                    If localBankInfo IsNot Nothing Then
                        fpCellType(fp1.ActiveSheet.Cells(i, ColStandbyButton), localBankInfo(2), "문자", "좌측", True)
                        fpCellType(fp1.ActiveSheet.Cells(i, ColOrderButton), localBankInfo(1), "문자", "좌측", True)
                        fpCellType(fp1.ActiveSheet.Cells(i, ColIndex), localBankInfo(0), "문자", "좌측", True)
                    End If
                    fpCellType(fp1.ActiveSheet.Cells(i, ColStateCode), bankName, "문자", "좌측", True)

                    Dim inputVal As String = ""

                    ' 출고지시 values 0, 1 and 2 become 발주, 일부출고 and 출고지시완료 in the last column; any
                    ' other value leaves it empty.
                    Select Case sessionList("출고지시").ToString.Trim
                        Case "0"
                            inputVal = "발주"
                        Case "1"
                            inputVal = "일부출고"
                        Case "2"
                            inputVal = "출고지시완료"
                    End Select
                    fpCellType(fp1.ActiveSheet.Cells(i, fpLimit), inputVal, "문자", "좌측", True)

                    fpCellType(fp1.ActiveSheet.Cells(i, ColMsg), sessionList("수량").ToString.Trim, "문자", "", True)

                    Dim setDate As String = ""
                    Dim month = sessionList("생성일").ToString.Trim
                    Dim day = sessionList("입금번호").ToString.Trim
                    ' util.SUBS counts from 1, as the loop in sarchVal shows. 생성일 gives characters
                    ' 1-4, 5-6 and 7-8 as year, month and day. 입금번호 gives characters 1-2, 3-4 and
                    ' 5-6 as hour, minute and second, so "093015" yields "09시 30분 15".
                    setDate = util.SUBS(month, 1, 4) + "년 " + util.SUBS(month, 5, 2) + "월 " + util.SUBS(month, 7, 2) + "일 " _
                        + util.SUBS(day, 1, 2) + "시 " + util.SUBS(day, 3, 2) + "분 " + util.SUBS(day, 5, 2)
                    fpCellType(fp1.ActiveSheet.Cells(i, ColOrderNum), setDate, "문자", "좌측", True)

                    fpCellType(fp1.ActiveSheet.Cells(i, ColBit), sessionList("단가").ToString.Trim, "문자", "좌측", True)

                Catch ex As Exception
                End Try

            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs a statement without parameters and loads the reader into a DataTable, opening the
    ''' connection first if it is closed. Any exception is discarded, so the caller gets whatever
    ''' was loaded, usually an empty table.
    ''' </summary>
    Public Function goSql(ByVal ParamConn As SqlClient.SqlConnection, ByVal sql As String) As DataTable
        Dim readDt As New DataTable
        Using data_command As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, ParamConn)

            Try
                If ParamConn.State = ConnectionState.Closed Then

                    ParamConn.Open()

                End If

                Using rdr = data_command.ExecuteReader
                    readDt.Load(rdr)
                End Using

            Catch ex As Exception

            Finally

            End Try
        End Using
        Return readDt
    End Function

    ''' <summary>
    ''' Parameterized form used by F자료호출. The given parameters are attached before execution, and
    ''' errors are passed on to the caller, unlike the other overload.
    ''' </summary>
    Private Function goSql(ByVal ParamConn As SqlClient.SqlConnection, ByVal sql As String, ByVal sqlParams As List(Of SqlParameter)) As DataTable
        Dim readDt As New DataTable
        Using data_command As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, ParamConn)
            data_command.Parameters.AddRange(sqlParams.ToArray())

            Try
                If ParamConn.State = ConnectionState.Closed Then
                    ParamConn.Open()
                End If

                Using rdr = data_command.ExecuteReader
                    readDt.Load(rdr)
                End Using

            Catch ex As Exception
                Throw
            End Try
        End Using
        Return readDt
    End Function

    ''' <summary>
    ''' Turns search text into a LIKE fragment. Each ordinary character is followed by "%", while
    ''' "%" and "_" get a backslash in front instead, and single quotes are doubled last. Example:
    ''' "ab%" becomes "a%b%\%", which F자료호출 wraps as '%a%b%\%%'. Empty input returns empty text.
    ''' </summary>
    Public Function sarchVal(ByVal val As String) As String
        Dim rtnVal As String
        Dim i As Integer
        rtnVal = ""
        If val.Length = 0 Then
            Return ""
        End If

        For i = 1 To val.Length Step 1
            If util.SUBS(val, i, 1) = "%" Or util.SUBS(val, i, 1) = "_" Then
                rtnVal += "\" + util.SUBS(val, i, 1)
            Else
                rtnVal += util.SUBS(val, i, 1) + "%"
            End If
        Next i
        rtnVal = rtnVal.Replace("'", "''")
        Return rtnVal
    End Function

    ''' <summary>
    ''' Sets a cell's type, value, lock state and alignment in one call and returns the same cell.
    ''' type picks percent ("번호"), number ("금액") or check box ("체크"), and read-only text for
    ''' anything else, such as the "문자" used throughout. center takes "가운데", "우측" or "좌측". Other
    ''' text means right alignment for the number types and left for check box and text.
    ''' </summary>
    Public Function fpCellType(ByRef cell As FarPoint.Win.Spread.Cell, _
                         ByVal val As Object, _
                         ByVal type As String, _
                         Optional ByVal center As String = "", _
                         Optional ByVal locked As Boolean = True) As FarPoint.Win.Spread.Cell
        Select Case type
            Case "번호"
                ' Percent cell accepting -1000 to 50000 with 3 fixed decimals, and spin buttons
                ' that wrap at the limits.
                Dim cellType1 As New PercentCellType
                cellType1.DecimalPlaces = 3
                cellType1.DecimalSeparator = "."
                cellType1.FixedPoint = True
                cellType1.LeadingZero = LeadingZero.UseRegional
                cellType1.MaximumValue = 50000.0#
                cellType1.MinimumValue = -1000.0#
                cellType1.NegativeFormat = PercentNegativeFormat.UseRegional
                cellType1.NegativeRed = True
                cellType1.PercentSign = "%"
                cellType1.PositiveFormat = PercentPositiveFormat.NumberSpacePercent
                cellType1.Separator = ","
                cellType1.ShowSeparator = True
                cellType1.SpinButton = True
                cellType1.SpinDecimalIncrement = 10.0!
                cellType1.SpinIntegerIncrement = 5.0!
                cellType1.SpinWrap = True
                cell.Locked = locked
                cell.CellType = cellType1
                cell.Value = val
                cell.VerticalAlignment = CellVerticalAlignment.Center
                If center = "가운데" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Center
                ElseIf center = "우측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Right
                ElseIf center = "좌측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = CellHorizontalAlignment.Right
                End If
                Return cell
            Case "금액"
                ' Read-only number cell with up to 3 decimals and thousands separators, limited to
                ' plus or minus 999999999999.99.
                Dim numCellType As New NumberCellType
                Dim decimalVal As Integer = 3
                numCellType.DecimalPlaces = decimalVal
                numCellType.DecimalSeparator = "."
                numCellType.FixedPoint = False
                numCellType.Separator = ","
                numCellType.ShowSeparator = True
                numCellType.MaximumValue = 999999999999.99#
                numCellType.MinimumValue = -999999999999.99#
                numCellType.ReadOnly = True
                cell.Locked = locked
                cell.CellType = numCellType
                cell.Value = val
                cell.VerticalAlignment = CellVerticalAlignment.Center
                If center = "가운데" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Center
                ElseIf center = "우측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Right
                ElseIf center = "좌측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = CellHorizontalAlignment.Right
                End If
                Return cell
            Case "체크"

                ' This branch never sets Locked, so the locked argument has no effect for check
                ' boxes.
                Dim cellType2 As New CheckBoxCellType
                cellType2.TextTrue = "선택"

                cell.CellType = cellType2
                cell.Value = val
                cell.VerticalAlignment = CellVerticalAlignment.Center
                If center = "가운데" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Center
                ElseIf center = "우측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Right
                ElseIf center = "좌측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = CellHorizontalAlignment.Left
                End If
                Return cell
            Case Else
                Dim cellType1 As New TextCellType
                cellType1.ReadOnly = True
                cell.Locked = locked
                cell.CellType = cellType1
                cell.Value = val
                cell.VerticalAlignment = CellVerticalAlignment.Center
                If center = "가운데" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Center
                ElseIf center = "우측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Right
                ElseIf center = "좌측" Then
                    cell.HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    cell.HorizontalAlignment = CellHorizontalAlignment.Left
                End If
                Return cell

        End Select
        Return cell
    End Function

    ''' <summary>
    ''' Skipped until Load sets USData. Restores the picker formats and sets both lower bounds to
    ''' the 01월 01일 built from SessionDate through util.drSTR and util.CTOD. Then both pickers get
    ''' today when checked, or the month range of dtInit otherwise.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Me.USData = False Then

            Exit Sub
        End If


        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일"

        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일"

        Me.dt1.MinDate = util.CTOD _
            (util.drSTR(CDec(Me.SessionDate), 4) + "년 01월 01일")
        Me.dt2.MinDate = Me.dt1.MinDate

        If Me.ck오늘.Checked = True Then
            Me.dt1.Value = Today()
            Me.dt2.Value = Today()
        Else
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(Me.dtInit, False, 0), 8) + "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(Me.dtInit, False, 0)))
        End If

    End Sub

    '----날짜선택 
    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' A single-day range on the current date.
        Me.dt1.Value = Today()
        Me.dt2.Value = Today()
    End Sub
    ''' <summary>
    ''' Month of dtInit: the first eight characters of util.DTOC's text plus "01" give the start, and
    ''' util.ENDDAY of the same text gives the end. The Try keeps a failed conversion from stopping
    ''' Load, which calls this.
    ''' </summary>
    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(Me.dtInit, False, 0), 8) + "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(Me.dtInit, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Steps back from the current dt1, not from dtInit, so repeated clicks walk back month by
    ''' month. dt2 is derived from the new dt1, so the two lines must stay in this order.
    ''' </summary>
    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) + "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        ' DayOfWeek counts Sunday as 0, so moving back dow + 7 days lands on the Sunday of the
        ' previous week, and dt2 is the Saturday after it. Example: dt1 on a Wednesday (dow 3)
        ' goes back 10 days.
        Dim dow As Integer = CInt(dt1.Value.DayOfWeek)
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1 * dow - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        ' One day before the current dt1, used for both ends, so repeated clicks walk back day by
        ' day.
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        ' Sunday-to-Saturday week around dtInit. On a Thursday (dow 4), the range runs from 4 days
        ' back to 2 days ahead.
        Dim dow As Integer = CInt(dtInit.DayOfWeek)

        Try
            dt1.Value = util.CTOD(util.DTOC(dtInit.AddDays(-1 * dow), False, 0))
            dt2.Value = util.CTOD(util.DTOC(dtInit.AddDays(6 - dow), False, 0))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' Year range of dtInit, built from the first four characters of util.DTOC's text plus
            ' "-01-01" and "-12-31". AddYears(0) leaves the date unchanged.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dtInit.AddYears(0), False, 0), 4) + "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dtInit.AddYears(0), False, 0), 4) + "-12-31")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' Steps one year back from the current dt1, and dt2 is built from the new dt1, so
            ' repeated clicks walk back year by year.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1), False, 0), 4) + "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value, False, 0), 4) + "-12-31")

        Catch ex As Exception

        End Try
    End Sub
End Class
