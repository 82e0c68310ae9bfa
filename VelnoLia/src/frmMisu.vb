Imports System.Data.OleDb
Imports VelnoLia.ILUTIL

''' <summary>
''' frmMisu gets a month range from the user and then runs the month-end work on a background
''' thread. 미수미지급 loads the shared balance tables once per run. 월별미수미지급 then runs once for each
''' entry of aMisuStat, in order. 전표집계 reads that month's posting rows, copies each row into the
''' shared M* fields, and calls 계정집계, 거래처집계, 총계정집계 and 품목집계 in that fixed order. Their sums land in
''' arrays that are written into the tables and saved through command-builder adapters. svFACC2 = 2
''' turns on the customer tables and svFJEGO = 1 turns on the item tables.
''' </summary>
Public Class frmMisu
    ''' <summary>
    ''' Set by the caller before showing the form. is강제총결산 makes ListBOX_SETTING list the caller's
    ''' aMisuStat and start at once. is응급SOS puts the start month on the first item at load.
    ''' isMakeAll, which each run copies from ctmALL or clears, writes every row even when it shows
    ''' no activity.
    ''' </summary>
    Public is강제총결산 As Boolean, is응급SOS As Boolean, isMakeAll As Boolean
    ''' <summary>
    ''' Month keys to process, in order; only the last one gets the "LAST" pass that also rolls the
    ''' twelve month columns into totals. bt실행_Click rebuilds it, while in is강제총결산 mode the caller
    ''' fills it. The leading two characters of its first entry pick the table names for the whole
    ''' run.
    ''' </summary>
    Public aMisuStat() As String
    Dim drNEW_mi As DataRow
    Dim Thread계산 As System.Threading.Thread
    Dim msgTITLE As String, isDACC As Boolean, isMiNEW As Boolean
    ''' <summary>
    ''' Per-month accumulators, reallocated and so zeroed at the start of each 월별미수미지급 call. ITAMT
    ''' is indexed by account code 0..MINDEX, ITAMT별거래처 by customer code 0..MIBASE, and ITAMT차 and
    ''' ITAMT대 by total-account index 0..x계정최대인덱스. Ma_displayACC maps an account code to its
    ''' total-account index.
    ''' </summary>
    Dim ITAMT() As Decimal, ITAMTF() As Decimal, Ma_displayACC() As Decimal, ITAMT별거래처() As Decimal, ITAMT차() As Decimal, ITAMT대() As Decimal
    ''' <summary>
    ''' Marker arrays in which -1 means "write this code". itEMctr1 and itEMctr2 are allocated once
    ''' per run in 미수미지급, so a code marked in one month stays marked for the later months of the
    ''' same run. ITEMctr2별거래처 holds the item markers when isITEMover is False.
    ''' </summary>
    Dim itEMctr1(), itEMctr2() As Integer, itEMctr2Ma() As Integer, isITEMover As Boolean, ITEMctr2별거래처() As Integer
    ''' <summary>
    ''' Table-mode stores used when isITEMover is True: dt계정 holds item markers and dt계정H holds item
    ''' quantities. Both are CODE/MIAMT rows behind a view sorted by CODE, so Find(code) returns the
    ''' row index or -1.
    ''' </summary>
    Dim dv계정 As DataView, dt계정 As DataTable, ITAMTF별거래처() As Decimal, dv계정H As DataView, dt계정H As DataTable
    Dim dt계정합, dt거래처, td월계, dt총계정 As DataTable
    Dim str계정입력위치, str발생입력위치, strDZCODEF, strCTITLEF As String
    ''' <summary>
    ''' MINDEX and MIBASE are read from the server at the start of each run and bound the account
    ''' and customer arrays. fMISU변환 bounds the item arrays and also decides isITEMover.
    ''' </summary>
    Dim MINDEX, MIBASE, fMISU변환 As Integer
    Dim myDS As DataSet, cmBLD As OleDbCommandBuilder, cmBLD2 As OleDbCommandBuilder, cmBLD3 As OleDbCommandBuilder
    Dim myCMD As OleDbCommand, myDR As OleDbDataReader
    ''' <summary>
    ''' Each adapter is paired with an OleDbCommandBuilder, so a later Update can send the added,
    ''' changed and deleted rows of the table it filled back to the same source.
    ''' </summary>
    Dim daACC As OleDbDataAdapter, dvACC As DataView, daDZCODE As OleDbDataAdapter, dvDZCODE As DataView, daMiTOT As OleDbDataAdapter, dvMiTOT As DataView
    Dim daCUST As OleDbDataAdapter, dvCUST As DataView, daTOTAL As OleDbDataAdapter, dvTOTAL As DataView
    Dim daItem월계 As OleDbDataAdapter, dvItem월계 As DataView, daITEM As OleDbDataAdapter, dvITEM As DataView
    Dim mROWKEY As String
    ''' <summary>
    ''' Fields of the posting row currently being summed. 전표집계 assigns them before each 집계 call, and
    ''' the routines read them instead of taking parameters, so every field a routine reads must be
    ''' set before it is called.
    ''' </summary>
    Dim mITEM, mSUBCODE, MINIT, MACD, MACD2, MCUST, MITEMGBN, MSUBGBN As Integer
    Dim MNUM1, MNUM2, M차금액, M차금액2 As Decimal
    ''' <summary>
    ''' MI시작TIME is the ToSECOND(x가상시계) value taken when a run starts; tmBar_Tick, BAR_진행 and BAR_완료
    ''' subtract it to show the elapsed time.
    ''' </summary>
    Dim MI시작TIME As Integer, MYACMT As Decimal

    Private Sub frmMisu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True '//키이벤트 사용

        ' cfgFCOLOR 0 keeps the system control colour; any other value applies cfg메뉴바탕색 to the
        ' form, its buttons and the lists and combos below.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt실행, bt취소)
        End If
        ListBox1.BackColor = Me.BackColor
        ListBox2.BackColor = Me.BackColor
        lb대쉬.BackColor = Me.BackColor
        cb시작년.BackColor = Me.BackColor
        cb끝년.BackColor = Me.BackColor
        cb시작월.BackColor = Me.BackColor
        cb끝월.BackColor = Me.BackColor

        ctm무거래압축.Enabled = False
        ctmALL.Checked = False
        lbTIME.Visible = False : pb시디.Visible = False

        Dim n As Integer
        ' Month items are the twelve STRZERO(n, 2) texts, and year items run from svSTARTYEAR to
        ' one past the year of x가상시계. Both pairs of combos therefore hold identical lists, and an
        ' index taken from one is valid in the other.
        For n = 1 To 12
            cb시작월.Items.Add(STRZERO(n, 2))
            cb끝월.Items.Add(STRZERO(n, 2))
        Next
        For n = svSTARTYEAR To x가상시계.Year + 1
            cb시작년.Items.Add(STRZERO(n, 4))
            cb끝년.Items.Add(STRZERO(n, 4))
        Next
        cb시작년.SelectedIndex = cb시작년.Items.IndexOf(STRZERO(x가상시계.Year, 4))
        ' In is응급SOS mode the range starts at the first month item, so the default range covers
        ' every month up to the current one.
        If is응급SOS Then
            cb시작월.SelectedIndex = 0
        Else
            cb시작월.SelectedIndex = cb시작월.Items.IndexOf(STRZERO(x가상시계.Month, 2))
        End If
        ' The end combos are positioned with indexes looked up in the start combos, which works
        ' only because both lists were filled identically above.
        cb끝년.SelectedIndex = cb시작년.Items.IndexOf(STRZERO(x가상시계.Year, 4))
        cb끝월.SelectedIndex = cb시작월.Items.IndexOf(STRZERO(x가상시계.Month, 2))

        ListBOX_SETTING()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with the months already processed, followed by a count line. In is강제총결산 mode
    ''' it lists the caller's months, locks the period input and starts the run with no button
    ''' press.
    ''' </summary>
    Private Sub ListBOX_SETTING()
        Dim am As Integer, oDB As OleDb.OleDbDataAdapter

        ListBox1.Items.Clear()
        '//SERVER에서 마이그로우전의 년,월을 읽어 온다
        If is강제총결산 Then
            gb기간입력.Enabled = False
            For am = 0 To aMisuStat.GetUpperBound(0)
                ' Only the first five characters of each stored key are passed to YEAR4, and
                ' ListBox1_Click later reads the year from characters 1-4 and the month from
                ' characters 6-7 of the shown text.
                ListBox1.Items.Add(YEAR4(drLEFT(aMisuStat(am), 5)))
            Next
            ListBox1.Items.Add("") : ListBox1.Items.Add("총" & ListBox1.Items.Count & "건의 미수미지급 내역 확인")

            Call OutSideExe()
        Else
            Dim oConn As New OleDb.OleDbConnection(ConnStr)
            Dim strSQL As String = "
SELECT MISUSTAT FROM (
SELECT MISUSTAT FROM JANGBU3 UNION 
SELECT MISUSTAT FROM SOK3 UNION 
SELECT MISUSTAT FROM B4120 UNION 
SELECT MISUSTAT FROM B5120
) AS ZZZ
ORDER BY MISUSTAT
" '//마이그로우한 년월까지

            Dim myTABLE As DataTable

            Try
                ' UNION drops a month value that appears in more than one of the four tables, and
                ' ORDER BY lists the months in ascending order.
                oDB = New OleDb.OleDbDataAdapter(strSQL, oConn)
                myTABLE = New DataTable
                oDB.Fill(myTABLE) '//마이그로우전년월 있으면
            Catch ex As Exception
                ' A failed read shows the message and then ends the whole application, not just
                ' this dialog.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "마이그로우기록 읽기(SQL)")
                End
            End Try

            For am = 0 To myTABLE.Rows.Count - 1
                ListBox1.Items.Add(YEAR4(drLEFT(myTABLE.Rows(am).Item("MISUSTAT"), 5)))
            Next

            If ListBox1.Items.Count = 0 Then
                ListBox1.Items.Add("현재까지 미수미지급작업 이력없음")
            Else
                ' The blank item has just been added, so Count - 1 equals the number of month rows
                ' listed above it.
                ListBox1.Items.Add("") : ListBox1.Items.Add("현재까지 미수미지급처리 " & ListBox1.Items.Count - 1 & "건임")
            End If
            ListBox1.Items.Add("") : ListBox1.Items.Add("아래기간 입력후 실행요망")
        End If
    End Sub

    ''' <summary>
    ''' Builds aMisuStat from the chosen range, writes a work-log line, and starts 미수미지급 on a new
    ''' thread. The run buttons stay disabled until the thread re-enables them.
    ''' </summary>
    Private Sub bt실행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt실행.Click
        Dim i년변환 As Integer, sACT As String

        isMakeAll = ctmALL.Checked
        ReDim aMisuStat(-1)
        ' The month texts convert to integers for the loop; with months 03 to 05 it adds three
        ' keys ending in -03, -04 and -05, all built from the start year. The combo handlers keep
        ' both years equal and the start month no later than the end month.
        For i년변환 = cb시작월.Text To cb끝월.Text
            arrStrADD(aMisuStat, STRZERO(cb시작년.Text, 2) & "-" & STRZERO(i년변환, 2))
        Next

        sACT = "미수미지급진행"
        If ctmALL.Checked Then sACT += " ALL"
        If ctm무거래압축.Checked Then sACT += " 무거래압축"
        Dim oCon As New OleDb.OleDbConnection(ConnStr) : oCon.Open()
        ' The log line records the period and the option flags held in sACT, on its own short
        ' connection, before any data is touched.
        F작업로그기록(oCon, "[작업진행] 기간:" & STRZERO(cb시작년.Text, 2) & "/" & STRZERO(cb시작월.Text, 2) & _
                        " ~ " & STRZERO(cb끝년.Text, 2) & "/" & STRZERO(cb끝월.Text, 2) & sACT, "", False, "", 0, "")
        oCon.Close()

        ' The work runs off the UI thread, so the form keeps repainting while tmBar, every 500 ms,
        ' shows the elapsed time.
        Thread계산 = New System.Threading.Thread(AddressOf Me.미수미지급)
        Thread계산.Start()

        bt실행.Enabled = False
        ctmALL.Enabled = False
        tmBar.Enabled = True
    End Sub

    ''' <summary>
    ''' Entry point for is강제총결산 mode: isMakeAll is forced off and the run uses whatever aMisuStat
    ''' the caller set.
    ''' </summary>
    Public Sub OutSideExe()
        isMakeAll = False
        Thread계산 = New System.Threading.Thread(AddressOf Me.미수미지급)
        Thread계산.Start()

        bt실행.Enabled = False
        ctmALL.Enabled = False
        tmBar.Enabled = True
    End Sub

    ''' <summary>
    ''' Forces the bar to full and appends the total elapsed time, for the case where fewer steps
    ''' ran than PBar1.Maximum allowed.
    ''' </summary>
    Private Sub BAR_완료()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf BAR_완료))
            Exit Sub
        End If
        lbPer.Text = "미수미지급 진행 완료"
        PBar1.Value = PBar1.Maximum
        ListBox2.Items.Add("")
        ListBox2.Items.Add("실행되는데 총 걸린시간: " & ToTIME(ToSECOND(x가상시계) - MI시작TIME, False))
        ListBox2.SelectedIndex = ListBox2.Items.Count - 1
    End Sub

    Private Sub BAR_진행(ByVal msg As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf BAR_진행), msg)
            Exit Sub
        End If
        ' ProgressBar rejects a Value above Maximum, so the bar grows its Maximum first whenever a
        ' step would overshoot it.
        If PBar1.Maximum < PBar1.Value + 1 Then
            PBar1.Maximum = PBar1.Value + 1
        End If
        PBar1.Value += 1 '//1칸 증가

        ListBox2.Items.Add(PSTR(PBar1.Value) & ":" & msg)
        ListBox2.SelectedIndex = ListBox2.Items.Count - 1
        ' Example: Value 21 of Maximum 42 shows 50% 완료. The elapsed-time line is added once Value
        ' reaches Maximum.
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 0) & "% 완료"

        '//작업완료
        If PBar1.Value = PBar1.Maximum Then
            ListBox2.Items.Add("")
            ListBox2.Items.Add("실행되는데 총 걸린시간: " & ToTIME(ToSECOND(x가상시계) - MI시작TIME, False))
            ListBox2.SelectedIndex = ListBox2.Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' One run. It opens one connection used for every month, reads the code bounds, loads the
    ''' account, customer, total and item tables once, and builds Ma_displayACC. Next it calls
    ''' 월별미수미지급 for each month, stopping at the first failure, and runs the per-month record command
    ''' only when every month succeeded. Last, it closes the dialog in is강제총결산 mode or refreshes the
    ''' lists otherwise.
    ''' </summary>
    Private Sub 미수미지급()
        ' An empty month list, such as one whose start month lies after its end month, ends the
        ' run before any connection is opened.
        If aMisuStat.Length = 0 Then Exit Sub

        Dim oConn1 As OleDbConnection
        ' The first two characters of the first key name the balance tables for the whole run, so
        ' every key in one run must share them.
        Dim sYYMM As String : sYYMM = drLEFT(aMisuStat(0), 2)
        MI시작TIME = ToSECOND(x가상시계)
        Me.Invoke(New MethodInvoker(Sub()
                                        lbTIME.Text = "0분 0초" : lbTIME.Visible = True : pb시디.Visible = True
                                    End Sub))

        str계정입력위치 = "SELECT CTITLE FROM B3120 WHERE YYMM LIKE '" & sYYMM
        str발생입력위치 = "SELECT CTITLE FROM B4120 WHERE YYMM LIKE '" & sYYMM
        strDZCODEF = "SELECT CTITLE FROM B3120 WHERE YYMM LIKE '" & sYYMM
        strCTITLEF = "SELECT CTITLE FROM B5120 WHERE YYMM LIKE '" & sYYMM

        ' Planned steps: 9 fixed BAR_진행 calls before the month loop, plus 6 per month, plus 2 per
        ' month with customers and 3 per month with items. Example: svFACC2 = 2, svFJEGO = 1 and 3
        ' months give 9 + (4 + 2 + 2 + 3) * 3 = 42.
        Me.Invoke(New MethodInvoker(Sub()
                                        PBar1.Maximum = 9 + ((4 + IIf(True, 2, 2) + IIf(svFACC2 = 2, 2, 0) + IIf(svFJEGO = 1, 3, 0)) * aMisuStat.Length)
                                        PBar1.Value = 0 : ListBox2.Items.Clear()
                                    End Sub))

        BAR_진행("계산프로그램 미수미지급처리")
        Dim iTR1 As Integer, isOK As Boolean, sMISUSTAT As String, iCA As Integer
        Dim MREC잡이익차이s As Integer = fMISU변환
        oConn1 = New OleDbConnection(ConnStr)
        Try
        oConn1.Open()

        BAR_진행("서버 계정과목분류 MaxIndex 읽기")
        myCMD = oConn1.CreateCommand()
        myCMD.CommandText = ""
        MINDEX = myCMD.ExecuteScalar()
        myCMD = oConn1.CreateCommand()
        myCMD.CommandText = ""
        MIBASE = myCMD.ExecuteScalar()
        myCMD = oConn1.CreateCommand()

        ' Array sizes follow the server values, so index MINDEX and index MIBASE are the highest
        ' codes the aggregation can mark.
        ReDim itEMctr1(MINDEX) : ReDim itEMctr2(MIBASE) : ReDim itEMctr2Ma(x계정최대인덱스)

        If svFJEGO = 1 Then
            myCMD.CommandText = ""
            fMISU변환 = myCMD.ExecuteScalar()
            MREC잡이익차이s = fMISU변환

            ' Above 2,000,000 item codes, or when ctm가상테이블처리 is checked, item markers and
            ' quantities move from arrays indexed by code into the sorted dt계정 and dt계정H tables.
            If ctm가상테이블처리.Checked OrElse MREC잡이익차이s > 2000000 Then
                isITEMover = True
            End If
            If isITEMover = False Then
                ReDim ITEMctr2별거래처(fMISU변환)
            Else
                dt계정 = New DataTable
                dt계정.Columns.Add(New DataColumn("CODE", System.Type.GetType("System.Int32")))
                dt계정.Columns.Add(New DataColumn("MIAMT", System.Type.GetType("System.Int64")))

                dv계정 = New DataView(dt계정)
                dv계정.RowStateFilter = DataViewRowState.CurrentRows : dv계정.Sort = "CODE"
            End If
        End If

        myDS = New DataSet
        BAR_진행("서버 " & sYYMM)
        daACC = New OleDbDataAdapter("SELECT * FROM " & sYYMM, oConn1)
        cmBLD = New OleDbCommandBuilder(daACC)
        Try
            dt계정합 = New DataTable
            daACC.Fill(dt계정합)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            oConn1.Close()
            Me.Invoke(New MethodInvoker(AddressOf Me.Close))
        End Try
        dvACC = New DataView(dt계정합)
        ' Only GBN=2 rows are visible through dvACC, and the CODE sort lets Find(code) locate an
        ' account row by its code.
        dvACC.RowStateFilter = DataViewRowState.CurrentRows : dvACC.Sort = "CODE" : dvACC.RowFilter = "GBN=2"

        BAR_진행("서버 거래처 미수금 읽기 " & sYYMM)
        If svFACC2 = 2 Then
            daMiTOT = New OleDbDataAdapter("SELECT * FROM B4120 WHERE YYMM=" & sYYMM, oConn1)
            cmBLD2 = New OleDbCommandBuilder(daMiTOT)
            dt거래처 = New DataTable
            daMiTOT.Fill(dt거래처)
            dvMiTOT = New DataView(dt거래처)
            ' Customer rows are keyed by C3, which the per-month loops use as the customer code
            ' for Find.
            dvMiTOT.RowStateFilter = DataViewRowState.CurrentRows : dvMiTOT.Sort = "C3" : dvMiTOT.RowFilter = ""
        End If

        BAR_진행("" & sYYMM)
        daTOTAL = New OleDbDataAdapter("" & sYYMM, oConn1)
        cmBLD2 = New OleDbCommandBuilder(daTOTAL)
        dt총계정 = New DataTable
        daTOTAL.Fill(dt총계정)
        dvTOTAL = New DataView(dt총계정)
        dvTOTAL.RowStateFilter = DataViewRowState.CurrentRows : dvTOTAL.Sort = "" : dvTOTAL.RowFilter = ""

        If isITEMover Then
            BAR_진행("" & TRA(MREC잡이익차이s, "", "", -1, -1).Trim & "" & sYYMM)
        Else
            BAR_진행("" & TRA(MREC잡이익차이s, "", "", -1, -1).Trim & "" & sYYMM)
        End If

        If svFJEGO = 1 Then
            daItem월계 = New OleDbDataAdapter("" & sYYMM, oConn1)
            cmBLD3 = New OleDbCommandBuilder(daItem월계)
            td월계 = New DataTable
            daItem월계.Fill(td월계)
            dvItem월계 = New DataView(td월계)
            dvItem월계.RowStateFilter = DataViewRowState.CurrentRows : dvItem월계.Sort = ""
        End If

        BAR_진행("")
        If svFJEGO = 1 Then
            daITEM = New OleDbDataAdapter("", oConn1)
            cmBLD2 = New OleDbCommandBuilder(daITEM)
            daITEM.Fill(myDS, "")
            dvITEM = New DataView(myDS.Tables(""))
            dvITEM.RowStateFilter = DataViewRowState.CurrentRows : dvITEM.Sort = "" : dvITEM.RowFilter = ""
        End If

        BAR_진행("")
        daDZCODE = New OleDbDataAdapter("", oConn1)
        cmBLD2 = New OleDbCommandBuilder(daDZCODE)
        daDZCODE.Fill(myDS, "")
        dvDZCODE = New DataView(myDS.Tables(""))
        dvDZCODE.RowStateFilter = DataViewRowState.CurrentRows : dvDZCODE.Sort = "" : dvDZCODE.RowFilter = ""

        ReDim Ma_displayACC(MINDEX)
        ' Builds the account-to-total-account map from the dvDZCODE rows. 총계정집계 uses it for
        ' postings that name no explicit total account.
        For iTR1 = 0 To dvDZCODE.Count - 1
            iCA = dvDZCODE(iTR1)("")
            Ma_displayACC(iCA) = dvDZCODE(iTR1)("")
        Next iTR1

        BAR_진행("")
        If svFACC2 = 2 Then
            daCUST = New OleDbDataAdapter("", oConn1)
            cmBLD2 = New OleDbCommandBuilder(daCUST)
            daCUST.Fill(myDS, "")
            dvCUST = New DataView(myDS.Tables(""))
            dvCUST.RowStateFilter = DataViewRowState.CurrentRows : dvCUST.Sort = "" : dvCUST.RowFilter = ""
        End If

        isOK = True
        For iTR1 = 0 To aMisuStat.Length - 1
            sMISUSTAT = aMisuStat(iTR1)
            ' Every month but the last gets "NEXT", so the yearly roll-ups in 월별미수미지급 run only
            ' once, on the final month.
            If Not 월별미수미지급(oConn1, sMISUSTAT, StrIF(iTR1 = aMisuStat.Length - 1, "LAST", "NEXT")) Then
                isOK = False
                Exit For
            End If
        Next iTR1

        ' The per-month commands run only after every month returned True, so an aborted range
        ' records none of its months.
        If isOK Then
            Dim oCmd As OleDbCommand = oConn1.CreateCommand()
            For iTR1 = 0 To aMisuStat.Length - 1
                oCmd.CommandText = "" & aMisuStat(iTR1) & ""
                oCmd.ExecuteNonQuery()
            Next iTR1
        End If

        Finally
            oConn1.Close()
        End Try
        Me.Invoke(New MethodInvoker(Sub()
                                        pb시디.Visible = False : lbTIME.Visible = False
                                        tmBar.Enabled = False
                                    End Sub))

        ' In is강제총결산 mode the caller learns the outcome through DialogResult; otherwise the
        ' history list is refreshed and the buttons are enabled again.
        If is강제총결산 Then
            Me.Invoke(New MethodInvoker(Sub()
                                            If isOK Then
                                                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                                            Else
                                                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                                            End If
                                            Me.Close()
                                        End Sub))
        Else
            Me.Invoke(New MethodInvoker(Sub()
                                            ListBOX_SETTING()
                                            bt실행.Enabled = True : ctmALL.Enabled = True
                                        End Sub))
            BAR_완료()

            MsgBox("미수미지급 완료", MsgBoxStyle.Information, "확인")
        End If
    End Sub

    ''' <summary>
    ''' Processes one month. It zeroes the accumulators, sums the month's postings through 전표집계,
    ''' marks the codes to write, writes the month column of each marked account, total, customer
    ''' and item row, and on the LAST pass also rolls up the yearly totals. Then it saves every
    ''' table in a fixed order. It returns False when a read or a save fails.
    ''' </summary>
    Private Function 월별미수미지급(ByVal oConn As OleDbConnection, ByVal sMISUSTAT As String, Optional ByVal sLAST As String = "") As Boolean
        Dim nSUM As Decimal
        Dim sMM, sM2 As String
        Dim dvERR As DataView
        Dim MYERR, mSTR As String
        Dim iROW As Integer
        Dim isFILTER, deltag As Boolean
        Dim m As Integer
        Dim iCODE, iTR2, iREC As Integer
        Dim aSUM(5) As Decimal
        Dim sCOL차, sCOL대 As String
        Dim n차, n대 As Decimal
        Dim aKEY(), aKEY2() As DataColumn
        Dim drITEM, drBASE As DataRow

        ' An omitted sLAST counts as "LAST" for msgTITLE, but the yearly roll-ups test sLAST
        ' itself, so they need "LAST" to be passed explicitly.
        If sLAST = "" Then
            msgTITLE = "LAST"
        Else
            msgTITLE = sLAST
        End If
        isMiNEW = False
        If msgTITLE = "LAST" Then
            isDACC = True
            ' isMiNEW is set when the month key compares as a string at or after the first five
            ' characters of DTOC(x가상시계), which enables the item base-table updates below.
            If sMISUSTAT >= drLEFT(DTOC(x가상시계, False, 0), 5) Then
                isMiNEW = True
            End If
        End If

        ' Reallocating these arrays zeroes them, so each month's column receives only that month's
        ' postings.
        ReDim ITAMT(MINDEX)
        ReDim ITAMT별거래처(MIBASE)
        If svFJEGO = 1 Then
            If isITEMover = False Then
                ReDim ITAMTF별거래처(fMISU변환)
            Else
                dt계정H = New DataTable
                dt계정H.Columns.Add(New DataColumn("CODE", System.Type.GetType("System.Int32")))
                dt계정H.Columns.Add(New DataColumn("MIAMT", System.Type.GetType("System.Int64")))

                dv계정H = New DataView(dt계정H)
                dv계정H.RowStateFilter = DataViewRowState.CurrentRows : dv계정H.Sort = "CODE"
            End If
        End If
        ReDim ITAMT차(x계정최대인덱스)
        ReDim ITAMT대(x계정최대인덱스)

        BAR_진행("" & sMISUSTAT)
        If Not 전표집계(oConn, sMISUSTAT) Then Return False

        ' Characters 4-5 of a key such as "xx-05" give sMM = "05", which selects month columns
        ' such as YJAN05.
        sMM = SUBS(sMISUSTAT, 4, 2)
        BAR_진행("" & sMISUSTAT & "" & dvACC.Count & "")
        ' Marks every account row that already has activity in this month or the other checked
        ' columns, so it is rewritten even if this month has no postings for it.
        For iROW = dvACC.Count - 1 To 0 Step -1
            With dvACC(iROW)
                iCODE = CInt(NullToNum(.Item("CODE")))
                If isMakeAll OrElse .Item("YJAN" & sMM) <> 0 OrElse .Item("YJAN4") <> 0 OrElse .Item("") <> 0 Then
                    If iCODE > 0 AndAlso iCODE < itEMctr1.Length Then itEMctr1(iCODE) = -1
                End If
                If ctm무거래압축.Checked Then
                    ' In compression mode, an account row whose code is missing from dvDZCODE is
                    ' deleted before the write pass.
                    iREC = dvDZCODE.Find(iCODE)
                    If iREC = -1 Then .Delete()
                End If
            End With
        Next

        ' In safe mode, dvACC is rebuilt from a fresh fill of the table, so this month's writes
        ' start from what the server holds instead of the rows kept in memory since the previous
        ' month's Update.
        If ctm안전모드.Checked Then
            daACC = New OleDbDataAdapter("" & drLEFT(sMISUSTAT, 2), oConn)
            cmBLD = New OleDbCommandBuilder(daACC)
            Try
                dt계정합 = New DataTable
                daACC.Fill(dt계정합)
            Catch ex As Exception
                MsgBox("DB구조손상 " & ex.Message, MsgBoxStyle.Critical, " B4120 " & sMISUSTAT)
                Return False
            End Try

            dvACC = New DataView(dt계정합)
            dvACC.RowStateFilter = DataViewRowState.CurrentRows : dvACC.Sort = "CODE" : dvACC.RowFilter = "GBN=2"
        End If

        ' For each marked code, the month column gets ITAMT of that code; a missing row is created
        ' with every other column set to 0 and GBN set to 2 before the write.
        For iTR2 = 1 To MINDEX
            iREC = -1
            If itEMctr1(iTR2) = -1 Then
                iREC = dvACC.Find(iTR2)
                If iREC = -1 Then
                    drNEW_mi = dt계정합.NewRow
                    For m = 0 To dt계정합.Columns.Count - 1
                        drNEW_mi(m) = 0
                    Next
                    drNEW_mi("CODE") = iTR2
                    drNEW_mi("GBN") = 2
                    dt계정합.Rows.Add(drNEW_mi)
                    ' The new row enters the CODE-sorted view and shifts positions, so the index
                    ' is looked up again rather than reused.
                    iREC = dvACC.Find(iTR2)
                End If

                dvACC(iREC)("YJAN" & sMM) = ITAMT(iTR2)
                If sLAST = "LAST" AndAlso isDACC Then
                    ReDim aSUM(5)
                    For m = 1 To 12
                        sM2 = STRZERO(m, 2)
                        ' Example: YJAN01 = 100, YJAN12 = 50 and all other months 0 give aSUM(5) =
                        ' 150, which is added to the row's carried value and stored back.
                        aSUM(5) += dvACC(iREC)("YJAN" & sM2)
                    Next
                    aSUM(0) = dvACC(iREC)("") + aSUM(5)
                    dvACC(iREC)("") = aSUM(0)
                End If
            End If

            If ctm무거래압축.Checked Then
                If iREC = -1 Then iREC = dvACC.Find(iTR2)
                If iREC > -1 Then
                    With dvACC(iREC)
                        ' A row whose two checked columns and all twelve month columns are zero is
                        ' deleted, so tables stay free of empty rows.
                        deltag = IIf(.Item("") = 0 AndAlso .Item("") = 0, True, False)
                        For m = 1 To 12
                            deltag = IIf(deltag AndAlso .Item("YJAN" & STRZERO(m, 2)) = 0, True, False)
                        Next
                        If deltag Then .Delete()
                    End With
                End If
            End If
        Next iTR2

        BAR_진행("" & sMISUSTAT)
        If ctm안전모드.Checked Then
            daTOTAL = New OleDbDataAdapter("" & drLEFT(sMISUSTAT, 2), oConn)
            cmBLD2 = New OleDbCommandBuilder(daTOTAL)
            dt총계정 = New DataTable
            Try
                daTOTAL.Fill(dt총계정)
            Catch ex As Exception
                MsgBox("DB구조손상 " & ex.Message, MsgBoxStyle.Critical, " B5120 " & sMISUSTAT)
                Return False
            End Try

            dvTOTAL = New DataView(dt총계정)
            dvTOTAL.RowStateFilter = DataViewRowState.CurrentRows : dvTOTAL.Sort = "" : dvTOTAL.RowFilter = ""
        End If

        sCOL차 = "" & sMM
        sCOL대 = "" & sMM
        For iTR2 = 1 To x계정최대인덱스
            iREC = dvTOTAL.Find(iTR2)
            If iREC > -1 Then
                With dvTOTAL(iREC)
                    ' A total account is marked the first time its row shows activity in this
                    ' month or the other checked columns; once marked, it stays marked for later
                    ' months of the run.
                    isFILTER = (isMakeAll = False AndAlso itEMctr2Ma(iTR2) = 0)
                    isFILTER = isFILTER AndAlso (.Item(sCOL차) + .Item(sCOL대) <> 0 OrElse .Item("") <> 0 OrElse .Item("") <> 0)
                End With
                If isFILTER Then itEMctr2Ma(iTR2) = -1

                If isMakeAll Or itEMctr2Ma(iTR2) = -1 Then
                    dvTOTAL(iREC)(sCOL차) = ITAMT차(iTR2)
                    dvTOTAL(iREC)(sCOL대) = ITAMT대(iTR2)
                    If sLAST = "LAST" AndAlso isDACC Then
                        n차 = 0
                        n대 = 0
                        For m = 1 To 12
                            n차 += dvTOTAL(iREC)("" & STRZERO(m, 2))
                            n대 += dvTOTAL(iREC)("" & STRZERO(m, 2))
                        Next
                        ' With n차 = 300 and n대 = 100, an account for which isCHA is true grows by
                        ' 200, and any other account shrinks by 200.
                        If isCHA(iTR2) Then
                            dvTOTAL(iREC)("") = dvTOTAL(iREC)("") + n차 - n대
                        Else
                            dvTOTAL(iREC)("") = dvTOTAL(iREC)("") + n대 - n차
                        End If
                    End If
                End If
            End If
        Next iTR2

        If svFACC2 = 2 Then
            BAR_진행("" & sMISUSTAT & "" & dvMiTOT.Count & "")
            If ctm안전모드.Checked Then
                daMiTOT = New OleDbDataAdapter("" & drLEFT(sMISUSTAT, 2), oConn)
                cmBLD2 = New OleDbCommandBuilder(daMiTOT)
                dt거래처 = New DataTable
                Try
                    daMiTOT.Fill(dt거래처)
                Catch ex As Exception
                    MsgBox("DB구조손상 " & ex.Message, MsgBoxStyle.Critical, "" & sMISUSTAT)
                    Return False
                End Try

                dvMiTOT = New DataView(dt거래처)
                dvMiTOT.RowStateFilter = DataViewRowState.CurrentRows : dvMiTOT.Sort = "C3" : dvMiTOT.RowFilter = ""
            End If

            ' Customer pass, the same as the account pass: mark active rows, write ITAMT별거래처 into
            ' the month column, roll up on LAST, and delete empty rows when compressing.
            For iROW = dvMiTOT.Count - 1 To 0 Step -1
                With dvMiTOT(iROW)
                    iCODE = .Item("C3")
                    If isMakeAll OrElse .Item("YJAN" & sMM) <> 0 OrElse .Item("YJAN4") <> 0 OrElse .Item("") <> 0 Then
                        If iCODE < itEMctr2.Length Then itEMctr2(iCODE) = -1
                    End If
                    If ctm무거래압축.Checked Then
                        iREC = dvCUST.Find(iCODE)
                        If iREC = -1 Then .Delete()
                    End If
                End With
            Next

            For iTR2 = 1 To MIBASE
                iREC = -1
                If itEMctr2(iTR2) = -1 Then
                    iREC = dvMiTOT.Find(iTR2)
                    If iREC = -1 Then
                        drNEW_mi = dt거래처.NewRow
                        ' The key column C3 is set before the zero fill, and that fill starts at
                        ' column 1.
                        drNEW_mi("C3") = iTR2
                        For m = 1 To dt거래처.Columns.Count - 1
                            drNEW_mi(m) = 0
                        Next
                        dt거래처.Rows.Add(drNEW_mi)
                        iREC = dvMiTOT.Find(iTR2)
                    End If

                    dvMiTOT(iREC)("YJAN" & sMM) = ITAMT별거래처(iTR2)
                    If sLAST = "LAST" AndAlso isDACC Then
                        ReDim aSUM(5)
                        For m = 1 To 12
                            sM2 = STRZERO(m, 2)
                            aSUM(5) += dvMiTOT(iREC)("YJAN" & sM2)
                        Next
                        aSUM(0) = dvMiTOT(iREC)("") + aSUM(5)
                        dvMiTOT(iREC)("") = aSUM(0)
                    End If
                End If

                If ctm무거래압축.Checked Then
                    If iREC = -1 Then iREC = dvMiTOT.Find(iTR2)
                    If iREC > -1 Then
                        With dvMiTOT(iREC)
                            deltag = IIf(.Item("") = 0 AndAlso .Item("") = 0, True, False)
                            For m = 1 To 12
                                deltag = IIf(deltag AndAlso .Item("YJAN" & STRZERO(m, 2)) = 0, True, False)
                            Next
                            If deltag Then .Delete()
                        End With
                    End If
                End If
            Next iTR2
        End If

        If svFJEGO = 1 Then
            BAR_진행("" & sMISUSTAT & "" & dvItem월계.Count & "" & dvITEM.Count & "")
            ' The loop runs backwards because Delete removes a row from this CurrentRows view;
            ' counting down keeps the positions still to be visited valid.
            For iROW = dvItem월계.Count - 1 To 0 Step -1
                With dvItem월계(iROW)
                    iCODE = CInt(NullToNum(.Item("")))
                    If iCODE > 0 Then
                        If isMakeAll OrElse NullToNum(.Item("" & sMM)) <> 0 OrElse .Item("") <> 0 OrElse NullToNum(.Item("")) <> 0 Then
                            isEditITEM변환(iCODE, -1)
                        End If
                    Else
                        ' A row whose item code is zero or below is reported through F에러리포트 and is
                        ' never marked.
                        F에러리포트("" & drLEFT(sMISUSTAT, 2) & "" & iCODE, "", False)
                    End If
                    If ctm무거래압축.Checked Then
                        iREC = dvITEM.Find(iCODE)
                        If iREC = -1 Then .Delete()
                    End If
                End With
            Next

            ' Primary keys are set so that Rows.Find(code) works on both item tables in the loop
            ' below.
            ReDim aKEY(0)
            ReDim aKEY2(0)
            aKEY(0) = myDS.Tables("").Columns("")
            aKEY2(0) = td월계.Columns("")
            myDS.Tables("").PrimaryKey = aKEY
            td월계.PrimaryKey = aKEY2

            For iTR2 = 0 To dvITEM.Count - 1
                iCODE = dvITEM(iTR2)("")
                iREC = -1
                ' From the current month on, an item with a nonzero checked value is marked even
                ' when it had no postings this month.
                If isMiNEW AndAlso dvITEM(iTR2)("") <> 0 Then
                    isEditITEM변환(iCODE, -1)
                End If
                ' Only marked items are written: a missing monthly row is created zero-filled with
                ' the month column set to the item's summed quantity, and an existing row is
                ' written only when its value differs.
                If iCODE > 0 AndAlso isEditITEM읽기(iCODE) = -1 Then
                    drITEM = td월계.Rows.Find(iCODE)
                    If drITEM Is Nothing Then
                        drNEW_mi = td월계.NewRow
                        drNEW_mi("") = iCODE
                        For m = 1 To td월계.Columns.Count - 1
                            drNEW_mi(m) = 0
                        Next
                        drNEW_mi("" & sMM) = ItemMARR읽기(iCODE)
                        td월계.Rows.Add(drNEW_mi)
                        drITEM = td월계.Rows.Find(iCODE)
                    Else
                        MYACMT = ItemMARR읽기(iCODE)
                        If drITEM("" & sMM) <> MYACMT Then
                            drITEM("" & sMM) = MYACMT
                        End If
                    End If

                    If sLAST = "LAST" AndAlso isDACC Then
                        ' An item whose checked column is 99 has its total and month values
                        ' cleared; any other item's total becomes the carried value plus the
                        ' twelve month columns.
                        If dvITEM(iTR2)("") = 99 Then
                            If drITEM("") <> 0 OrElse drITEM("" & sMM) <> 0 Then
                                drITEM("") = 0
                                drITEM("" & sMM) = 0
                            End If
                        Else
                            nSUM = drITEM("")
                            For m = 1 To 12
                                nSUM += NullToNum(drITEM("" & STRZERO(m, 2)))
                            Next
                            If drITEM("") <> nSUM Then
                                drITEM("") = nSUM
                            End If
                        End If

                        ' When isMiNEW is set, a base row that differs from the new total is
                        ' updated with a direct command per item, outside the adapter Update.
                        If isMiNEW Then
                            drBASE = myDS.Tables("").Rows.Find(iCODE)
                            If drBASE("") <> drITEM("") Then
                                myCMD = oConn.CreateCommand()
                                myCMD.CommandText = "" & drITEM("") & "" & iCODE
                                myCMD.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If

                If ctm무거래압축.Checked Then
                    If iREC = -1 Then iREC = dvItem월계.Find(iCODE)
                    If iREC > -1 Then
                        With dvItem월계(iREC)
                            deltag = IIf(.Item("") = 0 AndAlso .Item("") = 0, True, False)
                            For m = 1 To 12
                                deltag = IIf(deltag AndAlso .Item("" & STRZERO(m, 2)) = 0, True, False)
                            Next
                            If deltag Then .Delete()
                        End With
                    End If
                End If
            Next iTR2
        End If

        ' Tables are saved in a fixed order: accounts, customers, totals, monthly items, then
        ' items. mSTR and dvERR track the stage currently being saved so the error report can name
        ' it.
        mSTR = "" : MYERR = ""
        Try
            mSTR = "" & drLEFT(sMISUSTAT, 2)
            dvERR = dvACC
            BAR_진행("" & sMISUSTAT)
            daACC.Update(dt계정합)

            mSTR = "" & drLEFT(sMISUSTAT, 2)
            dvERR = dvMiTOT
            If svFACC2 = 2 Then
                BAR_진행("서버 거래처미수장 Update " & sMISUSTAT)
                daMiTOT.Update(dt거래처)
            End If

            mSTR = "" & drLEFT(sMISUSTAT, 2)
            dvERR = dvTOTAL
            BAR_진행("" & sMISUSTAT)
            daTOTAL.Update(dt총계정)

            mSTR = "" & drLEFT(sMISUSTAT, 2)
            dvERR = dvItem월계
            If svFJEGO = 1 Then
                BAR_진행("" & sMISUSTAT)
                daItem월계.Update(td월계)
            End If

            mSTR = ""
            dvERR = Nothing
            If svFJEGO = 1 Then
                BAR_진행("" & sMISUSTAT)
                daITEM.Update(myDS, "")
            End If

            BAR_진행("" & sMISUSTAT)
        Catch ex As Exception
            ' An Update failure is reported and ends the save block, and the function returns
            ' False, so the caller stops before the next month.
            F에러리포트("" & mSTR & "" & sMISUSTAT & "" & ex.Message, "", False)
            MYERR = mSTR
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' After a Yes/No prompt, runs a command on sTABLE, fills dtBAK from the same table, and adds a
    ''' copy of every row in dvSRC. Columns are copied by position, so dvSRC needs at least as many
    ''' columns as sTABLE, in the same order.
    ''' </summary>
    Private Sub Server백업(ByVal sTABLE As String, ByVal dvSRC As DataView)
        If MsgBox(sTABLE & "", MsgBoxStyle.YesNo, "" & sTABLE) = MsgBoxResult.No Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim daBAK As OleDbDataAdapter
        Dim oCMD As OleDbCommand
        Dim cmBAK As OleDbCommandBuilder
        Dim oCon As New OleDbConnection(ConnStr)
        oCon.Open()
        oCMD = oCon.CreateCommand()
        oCMD.CommandText = "" & sTABLE
        oCMD.ExecuteNonQuery()

        daBAK = New OleDbDataAdapter("" & sTABLE, oCon)
        cmBAK = New OleDbCommandBuilder(daBAK)
        Dim dtBAK As New DataTable
        daBAK.Fill(dtBAK)
        oCon.Close()

        Dim iR, iC As Integer
        Dim drBAK As DataRow
        For iR = 0 To dvSRC.Count - 1
            drBAK = dtBAK.NewRow
            For iC = 0 To dtBAK.Columns.Count - 1
                drBAK(iC) = dvSRC(iR)(iC)
            Next
            dtBAK.Rows.Add(drBAK)
        Next

        Try
            daBAK.Update(dtBAK)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("", MsgBoxStyle.OkOnly)
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "" & sTABLE)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the month's posting rows with one query and feeds each row through the 집계 routines. It
    ''' returns False, after showing the error, only if the read fails; codes out of range are
    ''' skipped instead of raising errors.
    ''' </summary>
    Private Function 전표집계(ByVal oConn As OleDbConnection, ByVal sMISUSTAT As String) As Boolean
        Dim daJUN As OleDbDataAdapter
        ' The year part comes from the first month key, like sYYMM in 미수미지급, rather than from
        ' sMISUSTAT.
        Dim sYY As String = drLEFT(aMisuStat(0), 2)
        Dim dtJUN As DataTable
        Dim dvJUN As DataView
        Dim iROW As Integer
        Dim sSQL As String
        Dim sCUST As String = ""
        Dim sITEM As String = ""

        If svFACC2 = 2 Then
            sCUST = ""
        End If
        sITEM = ""
        sSQL = "" & sYY & ""
        sSQL = "" & sCUST & "" & sITEM & "" & sSQL & "" & sMISUSTAT & ""

        dtJUN = New DataTable
        daJUN = New OleDbDataAdapter(sSQL, oConn)
        Try
            daJUN.Fill(dtJUN)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Critical, "" & sMISUSTAT)
            Return False
        End Try

        dvJUN = New DataView(dtJUN)
        dvJUN.RowStateFilter = DataViewRowState.CurrentRows
        dvJUN.Sort = ""
        ' Each row first loads the shared fields and then calls the routines; MCUST, MNUM2 and
        ' MSUBGBN are loaded later in the sequence, just before the routines that read them.
        For iROW = 0 To dvJUN.Count - 1
            mROWKEY = dvJUN(iROW)("")
            MINIT = dvJUN(iROW)("")
            MACD = dvJUN(iROW)("")
            mITEM = dvJUN(iROW)("")
            MNUM1 = dvJUN(iROW)("")
            M차금액 = dvJUN(iROW)("")
            M차금액2 = dvJUN(iROW)("")
            MACD2 = dvJUN(iROW)("")
            If mITEM >= 1 Then
                MITEMGBN = CInt(NullToNum(dvJUN(iROW)("")))
            Else
                MITEMGBN = 0
            End If

            ' Codes above MINDEX would fall outside ITAMT and itEMctr1, so such rows are left out
            ' of the account sums but still reach the total-account and item sums.
            If MACD <= MINDEX Then
                계정집계()
            End If
            If svFACC2 = 2 Then
                MCUST = dvJUN(iROW)("")
                ' Customer codes outside 1..MIBASE are not summed, which keeps 거래처집계 inside the
                ' bounds of ITAMT별거래처 and itEMctr2.
                If MCUST >= 1 AndAlso MCUST <= MIBASE Then
                    거래처집계()
                End If
            Else
                MCUST = 0
            End If

            ' MNUM2 must be loaded before 총계정집계, which chooses the total account from it for
            ' several MINIT values.
            MNUM2 = dvJUN(iROW)("")
            If mITEM >= 1 Then
                MSUBGBN = CInt(NullToNum(dvJUN(iROW)("")))
            Else
                MSUBGBN = 0
            End If
            총계정집계()

            ' Items beyond fMISU변환 are skipped, which keeps array-mode indexes inside ITAMTF별거래처
            ' and ITEMctr2별거래처.
            If svFJEGO = 1 And mITEM <= fMISU변환 Then
                품목집계()
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds the posting to account MACD through DAECHAF and, when present, to the second account
    ''' MACD2 through DAECHAF2, marking each code it touches.
    ''' </summary>
    Private Sub 계정집계()
        ' For MINIT 3, 15, 16, 98 and 99 the second account is dropped. MACD2 is a shared field,
        ' so this also changes the MACD2 that 거래처집계 passes to DAECHAF for the same posting.
        If MINIT = 3 Or MINIT = 15 Or MINIT = 16 Or MINIT = 99 Or MINIT = 98 Then
            MACD2 = 0
        End If
        If MACD > 0 Then
            itEMctr1(MACD) = -1
            ITAMT(MACD) += DAECHAF(MINIT, MACD2, M차금액, M차금액2)
        End If
        ' MACD2 is checked against the array bound, since, unlike MACD, it was not tested by the
        ' caller.
        If MACD2 > 0 AndAlso MACD2 <= itEMctr1.GetUpperBound(0) Then
            itEMctr1(MACD2) = -1
            ITAMT(MACD2) += DAECHAF2(MINIT, M차금액, M차금액2)
        End If
    End Sub

    ''' <summary>
    ''' Marks the customer and adds the DAECHAF amount, plus an extra term for some MINIT values;
    ''' MINIT 8 postings leave the sum untouched but still mark the customer.
    ''' </summary>
    Private Sub 거래처집계()
        itEMctr2(MCUST) = -1
        If MINIT <> 8 Then
            ITAMT별거래처(MCUST) += DAECHAF(MINIT, MACD2, M차금액, M차금액2)
            ' Example: MINIT 23 with amounts 1000 and 100 adds a further -1100 to the customer's
            ' sum; MINIT 28 subtracts only the first amount and MINIT 31 adds only the first.
            Select Case MINIT
                Case 22
                    ITAMT별거래처(MCUST) += M차금액 + M차금액2
                Case 23
                    ITAMT별거래처(MCUST) += -(M차금액 + M차금액2)
                Case 28
                    ITAMT별거래처(MCUST) += -M차금액
                Case 31
                    ITAMT별거래처(MCUST) += M차금액
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Splits one posting into the ITAMT차 and ITAMT대 total-account sums and marks every index it
    ''' touches in itEMctr2Ma. First it picks iACC, the posting's own total account; then fixed
    ''' index pairs are chosen by MINIT, with iACC filling the side that depends on the posting.
    ''' </summary>
    Private Sub 총계정집계()
        Dim iACC, iBI As Integer
        Dim nAMT, nRATE, nQTY, nVAT As Decimal

        ' An account code beyond the map only shows a message with MINIT, MACD and the row key;
        ' with iACC = 0 the iACC-based block below is skipped for that posting.
        If MACD > Ma_displayACC.GetUpperBound(0) Then
            MsgBox("" & PSTR(MINIT) & "" & PSTR(MACD) & "" & mROWKEY, MsgBoxStyle.Information, "")
            iACC = 0
        Else
            ' And binds tighter than Or here, so this reads as three separate cases: MNUM1 in
            ' 10..max for MINIT 6, 12 or 29; MNUM2 in 10..max for MINIT 5, 7, 8, 11 or 30; or
            ' MINIT 7 or 8 with any positive MNUM2.
            If MNUM1 >= 10 And MNUM1 <= x계정최대인덱스 And ASCAN(New Integer() {6, 12, 29}, MINIT) > -1 Or _
               MNUM2 >= 10 And MNUM2 <= x계정최대인덱스 And ASCAN(New Integer() {5, 7, 8, 11, 30}, MINIT) > -1 Or _
               (MINIT = 7 Or MINIT = 8) And MNUM2 > 0 Then
                If ASCAN(New Integer() {5, 7, 8, 11, 30}, MINIT) > -1 Then
                    iACC = CInt(MNUM2)
                Else
                    iACC = CInt(MNUM1)
                End If
                ' Values outside 10..x계정최대인덱스 collapse to 1. Example: MINIT 8 with MNUM2 = 5 gives
                ' iACC = 1, which the branches below treat as the iACC <= 9 case.
                iACC = IIf(iACC < 10 Or iACC > x계정최대인덱스, 1, iACC)
            ElseIf MACD <= 0 Then
                iACC = 0
            Else
                ' Postings with no explicit total account use the map built from dvDZCODE.
                iACC = CInt(Ma_displayACC(MACD))
            End If
        End If

        If MINIT = 7 Or MINIT = 8 Then
            ITAMT차(56) += M차금액2
            itEMctr2Ma(56) = -1
            iBI = CInt(MNUM1)
            ' MNUM1 values outside 1 to BIARR's upper bound fall back to 98 before BI계정변환 maps
            ' them.
            If iBI < 1 Or iBI > BIARR.GetUpperBound(0) Then
                iBI = 98
            End If
            ITAMT차(BI계정변환(iBI, False)) += M차금액
            itEMctr2Ma(BI계정변환(iBI, False)) = -1
            If MINIT = 7 Then
                ITAMT대(10) += M차금액 + M차금액2
                itEMctr2Ma(10) = -1
            ElseIf iACC <= 9 Then
                ITAMT대(132) += M차금액 + M차금액2
                itEMctr2Ma(132) = -1
            Else
                ITAMT대(iACC) += M차금액 + M차금액2
                itEMctr2Ma(iACC) = -1
            End If
        ElseIf MINIT = 9 Then
            ' Example: M차금액 = -500 adds 500 to ITAMT차(330) and 500 to ITAMT대(16); a positive
            ' amount uses the 186/126 pair instead.
            If M차금액 > 0 Then
                ITAMT대(186) += M차금액
                ITAMT차(126) += M차금액
                itEMctr2Ma(186) = -1
                itEMctr2Ma(126) = -1
            Else
                ITAMT차(330) += M차금액 * -1
                ITAMT대(16) += M차금액 * -1
                itEMctr2Ma(330) = -1
                itEMctr2Ma(16) = -1
            End If
        ElseIf (MINIT = 10 Or MINIT = 27) AndAlso svFACC_JEGO <> 3 Then
            If M차금액 > 0 Then
                ITAMT대(209) += M차금액
                ITAMT차(51) += M차금액
            Else
                ITAMT차(209) += M차금액 * -1
                ITAMT대(51) += M차금액 * -1
            End If
            itEMctr2Ma(209) = -1
            itEMctr2Ma(51) = -1
        End If

        ' Everything below needs a usable iACC, so postings mapped to 0, or to an index beyond
        ' x계정최대인덱스, get only the fixed-index entries above.
        If iACC >= 1 AndAlso iACC <= x계정최대인덱스 Then
            If MINIT = 5 Or MINIT = 30 Then
                ' iACC of 9 or less means no real total account, so index 16 takes the amount, on
                ' a side chosen by its sign.
                If iACC <= 9 Then
                    If M차금액 > 0 Then
                        ITAMT대(16) += M차금액
                    Else
                        ITAMT차(16) += M차금액 * -1
                    End If
                    itEMctr2Ma(16) = -1
                Else
                    ITAMT대(iACC) += M차금액
                    itEMctr2Ma(iACC) = -1
                End If
                If MINIT = 5 Then
                    ITAMT차(10) += M차금액
                    itEMctr2Ma(10) = -1
                End If
            ElseIf MINIT = 6 Or MINIT = 29 Then
                If iACC <= 9 Then
                    If M차금액 > 0 Then
                        ITAMT차(126) += M차금액
                    Else
                        ITAMT대(126) += M차금액 * -1
                    End If
                    itEMctr2Ma(126) = -1
                Else
                    ITAMT차(iACC) += M차금액
                    itEMctr2Ma(iACC) = -1
                End If
                If MINIT = 6 Then
                    ITAMT대(10) += M차금액
                    itEMctr2Ma(10) = -1
                End If
            End If

            ' Index transfers post both sides. MINIT 11 takes its 대 account from MNUM2 and its 차
            ' account from MNUM1, and MINIT 12 the reverse, each clamped as above; M차금액2 goes to
            ' ITAMT차(253).
            If MINIT = 11 Or MINIT = 12 Then
                If MINIT = 11 Then
                    iACC = CInt(MNUM2)
                Else
                    iACC = CInt(MNUM1)
                End If
                iACC = IIf(iACC < 10 Or iACC > x계정최대인덱스, 1, iACC)
                If MINIT = 11 Then
                    If iACC <= 9 Then
                        If M차금액 > 0 Then
                            ITAMT대(16) += M차금액
                        Else
                            ITAMT차(16) += M차금액 * -1
                        End If
                        If M차금액 > 0 Then
                            ITAMT대(16) += M차금액2
                        Else
                            ITAMT차(16) += M차금액2 * -1
                        End If
                        itEMctr2Ma(16) = -1
                    Else
                        ITAMT대(iACC) += M차금액 + M차금액2
                        itEMctr2Ma(iACC) = -1
                    End If
                    ITAMT차(253) += M차금액2
                    itEMctr2Ma(253) = -1
                ElseIf iACC <= 9 Then
                    If M차금액 > 0 Then
                        ITAMT차(126) += M차금액
                    Else
                        ITAMT대(126) += M차금액 * -1
                    End If
                    itEMctr2Ma(126) = -1
                ElseIf MNUM1 <> 400 AndAlso MNUM2 <> 400 Then
                    ITAMT차(iACC) += M차금액
                    itEMctr2Ma(iACC) = -1
                End If

                If MINIT = 12 Then
                    iACC = CInt(MNUM2)
                Else
                    iACC = CInt(MNUM1)
                End If
                iACC = IIf(iACC < 10 Or iACC > x계정최대인덱스, 1, iACC)
                If MINIT = 12 Then
                    If iACC <= 9 Then
                        If M차금액 > 0 Then
                            ITAMT대(16) += M차금액
                        Else
                            ITAMT차(16) += M차금액 * -1
                        End If
                        If M차금액 > 0 Then
                            ITAMT대(16) += M차금액2
                        Else
                            ITAMT차(16) += M차금액2 * -1
                        End If
                        itEMctr2Ma(16) = -1
                    ElseIf MNUM1 <> 400 AndAlso MNUM2 <> 400 Then
                        ITAMT대(iACC) += M차금액 + M차금액2
                        itEMctr2Ma(iACC) = -1
                    End If
                    ITAMT차(253) += M차금액2
                    itEMctr2Ma(253) = -1
                ElseIf iACC <= 9 Then
                    If M차금액 > 0 Then
                        ITAMT차(126) += M차금액
                    Else
                        ITAMT대(126) += M차금액 * -1
                    End If
                    itEMctr2Ma(126) = -1
                Else
                    ITAMT차(iACC) += M차금액
                    itEMctr2Ma(iACC) = -1
                End If
            End If

            ' MINIT 1, 3 and 22 post the second amount to ITAMT대(138) and the first to 175 or 172;
            ' with svFJEJO = 1, MSUBGBN = 1 selects 175. The balancing total goes to 차 10 for
            ' MINIT 1 and to 차 16 for MINIT 3 and 22.
            If (MINIT = 1 Or MINIT = 3 Or MINIT = 22) And M차금액 >= 0 Then
                ITAMT대(138) += M차금액2
                itEMctr2Ma(138) = -1
                If svFJEJO = 1 Then
                    If MSUBGBN = 1 Then
                        ITAMT대(175) += M차금액
                        itEMctr2Ma(175) = -1
                    Else
                        ITAMT대(172) += M차금액
                        itEMctr2Ma(172) = -1
                    End If
                Else
                    ITAMT대(172) += M차금액
                    itEMctr2Ma(172) = -1
                End If
                If MINIT = 1 Then
                    ITAMT차(10) += M차금액 + M차금액2
                    itEMctr2Ma(10) = -1
                End If
                If MINIT = 3 Or MINIT = 22 Then
                    ITAMT차(16) += M차금액 + M차금액2
                    itEMctr2Ma(16) = -1
                End If
            ElseIf (MINIT = 1 Or MINIT = 3 Or MINIT = 22) And M차금액 < 0 Then
                ITAMT대(138) += M차금액2
                itEMctr2Ma(138) = -1
                If svFJEJO = 1 Then
                    If MSUBGBN = 1 Then
                        ITAMT대(175) += M차금액
                        itEMctr2Ma(175) = -1
                    Else
                        ITAMT대(172) += M차금액
                        itEMctr2Ma(172) = -1
                    End If
                Else
                    ITAMT대(172) += M차금액
                    itEMctr2Ma(172) = -1
                End If
                If MINIT = 1 Then
                    ITAMT차(10) += M차금액 + M차금액2
                    itEMctr2Ma(10) = -1
                End If
                If MINIT = 3 Or MINIT = 22 Then
                    ITAMT차(16) += M차금액 + M차금액2
                    itEMctr2Ma(16) = -1
                End If
            ElseIf (MINIT = 2 Or MINIT = 4 Or MINIT = 23) And M차금액 >= 0 Then
                ITAMT차(56) += M차금액2
                itEMctr2Ma(56) = -1
                ' With svFJEJO = 1 and svFACC_JEGO other than 3, MSUBGBN 2 to 5 shifts the amount
                ' to index MSUBGBN + 40; for example, 3 posts to 43. Every other case uses 193.
                If Not svFACC_JEGO = 3 And svFJEJO = 1 Then
                    If MSUBGBN >= 2 AndAlso MSUBGBN <= 5 Then
                        ITAMT차(MSUBGBN + 40) += M차금액
                        itEMctr2Ma(MSUBGBN + 40) = -1
                    Else
                        ITAMT차(193) += M차금액
                        itEMctr2Ma(193) = -1
                    End If
                Else
                    ITAMT차(193) += M차금액
                    itEMctr2Ma(193) = -1
                End If
                If MINIT = 2 Then
                    ITAMT대(10) += M차금액 + M차금액2
                    itEMctr2Ma(10) = -1
                End If
                If MINIT = 4 Or MINIT = 23 Then
                    ITAMT대(126) += M차금액 + M차금액2
                    itEMctr2Ma(126) = -1
                End If
            ElseIf (MINIT = 2 Or MINIT = 4 Or MINIT = 23) And M차금액 < 0 Then
                ITAMT차(56) += M차금액2
                itEMctr2Ma(56) = -1
                If Not svFACC_JEGO = 3 And svFJEJO = 1 Then
                    If MSUBGBN >= 2 AndAlso MSUBGBN <= 5 Then
                        ' For negative amounts, MSUBGBN 2 and 3 keep the 차 side, while 4 and 5
                        ' move the negated amount to the 대 side.
                        If MSUBGBN = 2 OrElse MSUBGBN = 3 Then
                            ITAMT차(MSUBGBN + 40) += M차금액
                        Else
                            ITAMT대(MSUBGBN + 40) += -M차금액
                        End If
                        itEMctr2Ma(MSUBGBN + 40) = -1
                    Else
                        ITAMT대(193) += -M차금액
                        itEMctr2Ma(193) = -1
                    End If
                Else
                    ITAMT차(193) += M차금액
                    itEMctr2Ma(193) = -1
                End If
                If MINIT = 2 Then
                    ITAMT대(10) += M차금액 + M차금액2
                    itEMctr2Ma(10) = -1
                End If
                If MINIT = 4 Or MINIT = 23 Then
                    ITAMT대(126) += M차금액 + M차금액2
                    itEMctr2Ma(126) = -1
                End If
            End If

            If svFSONMAE = 1 AndAlso (MINIT = 17 Or MINIT = 18 Or MINIT = 26) Then
                ' Example: M차금액 1000 and M차금액2 100 give nRATE 0.1; MNUM2 220 gives 220 / 1.1 * 0.9
                ' = 180 units, and MNUM1 5 gives nAMT 900 and nVAT 90. MINIT 17 then adds 900 to 대
                ' 172, 90 to 대 138 and 990 to 차 16.
                If M차금액2 = 0 Then
                    nAMT = M차금액
                    nVAT = 0
                Else
                    If M차금액 = 0 Then
                        nRATE = 0
                    Else
                        nRATE = ROUND(M차금액2 / M차금액, 2)
                    End If
                    nQTY = ROUND(MNUM2 / 1.1 * (1 - nRATE), 4)
                    nQTY = Int(nQTY)
                    nAMT = nQTY * MNUM1
                    nVAT = nAMT * 0.1
                End If
                If MINIT = 17 Or MINIT = 26 Then
                    ITAMT대(172) += nAMT
                    ITAMT대(138) += nVAT
                    ITAMT차(16) += nAMT + nVAT
                Else
                    ITAMT차(172) += nAMT
                    ITAMT차(138) += nVAT
                    ITAMT대(16) += nAMT + nVAT
                End If
                itEMctr2Ma(172) = -1
                itEMctr2Ma(138) = -1
                itEMctr2Ma(16) = -1
            ElseIf svFSONMAE <> 1 AndAlso MINIT = 19 Then
                ' Without svFSONMAE, MINIT 19 posts the difference of the two amounts to 대 172 and
                ' 차 16.
                nAMT = M차금액 - M차금액2
                If MINIT = 19 Then
                    ITAMT대(172) += nAMT
                    ITAMT차(16) += nAMT
                Else
                    ITAMT차(172) += nAMT
                    ITAMT대(16) += nAMT
                End If
                itEMctr2Ma(172) = -1
                itEMctr2Ma(16) = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns an item's marker, -1 when the item is to be written, from the array or from dt계정
    ''' depending on isITEMover; codes beyond the array, and codes with no row, read as 0.
    ''' </summary>
    Public Function isEditITEM읽기(ByVal nCode As Integer) As Decimal
        If isITEMover = False Then
            If nCode <= ITEMctr2별거래처.GetUpperBound(0) Then
                Return ITEMctr2별거래처(nCode)
            End If
            Return 0
        End If
        Dim iREC As Integer = dv계정.Find(nCode)
        If iREC > -1 Then
            Return dv계정(iREC)("MIAMT")
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Sets an item's marker. In array mode, codes beyond the array are ignored; in table mode, a
    ''' missing code gets a new row.
    ''' </summary>
    Private Sub isEditITEM변환(ByVal nCode As Integer, ByVal nVAL As Decimal)
        If isITEMover = False Then
            If nCode <= ITEMctr2별거래처.GetUpperBound(0) Then
                ITEMctr2별거래처(nCode) = CInt(nVAL)
            End If
        Else
            Dim iREC As Integer = dv계정.Find(nCode)
            If iREC = -1 Then
                Dim drNEW As DataRow = dt계정.NewRow
                drNEW("CODE") = nCode
                drNEW("MIAMT") = nVAL
                dt계정.Rows.Add(drNEW)
            Else
                dv계정(iREC)("MIAMT") = nVAL
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the quantity summed this month for an item, or 0 when nothing was summed; dt계정H is
    ''' rebuilt each month, like the array.
    ''' </summary>
    Public Function ItemMARR읽기(ByVal nCode As Integer) As Decimal
        If isITEMover = False Then
            If nCode <= ITAMTF별거래처.GetUpperBound(0) Then
                Return ITAMTF별거래처(nCode)
            End If
            Return 0
        End If
        Dim iREC As Integer = dv계정H.Find(nCode)
        If iREC > -1 Then
            Return dv계정H(iREC)("MIAMT")
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Adds nAMT to an item's monthly quantity, creating the dt계정H row on first use in table mode.
    ''' </summary>
    Private Sub F항목증가Mi(ByVal nCode As Integer, ByVal nAMT As Decimal)
        Dim iREC As Integer
        Dim drNEW As DataRow
        If isITEMover = False Then
            If nCode <= ITAMTF별거래처.GetUpperBound(0) Then
                ITAMTF별거래처(nCode) += nAMT
            End If
        Else
            iREC = dv계정H.Find(nCode)
            If iREC = -1 Then
                drNEW = dt계정H.NewRow
                drNEW("CODE") = nCode
                drNEW("MIAMT") = nAMT
                dt계정H.Rows.Add(drNEW)
            Else
                dv계정H(iREC)("MIAMT") += nAMT
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns a posting into an item quantity change and marks the item. MINIT values outside the
    ''' listed ones, and postings with no item or with MITEMGBN 99, neither mark nor change
    ''' anything.
    ''' </summary>
    Private Sub 품목집계()
        Dim nQTY As Decimal = 0
        Dim nQTY2, nQTY3 As Decimal

        If mITEM = 0 Or MITEMGBN = 99 Then Exit Sub

        If MINIT = 1 Or MINIT = 3 Then
            ' With svBANIB = 1, a negative MNUM1 on MINIT 1 or 3 is left out. Otherwise, example:
            ' MINIT 1 with MNUM1 = 10 subtracts 10 from the item, and MINIT 2 with 10 adds 10.
            If MNUM1 < 0 AndAlso svBANIB = 1 Then Exit Sub
            nQTY = -MNUM1
        ElseIf MINIT = 99 Then
            nQTY = -MNUM1
        ElseIf MINIT = 2 Or MINIT = 4 Or MINIT = 10 Or MINIT = 15 Or MINIT = 16 Then
            nQTY = MNUM1
        ElseIf MINIT = 17 Then
            nQTY = -MNUM1
            nQTY2 = MNUM1
        ElseIf MINIT = 18 Then
            nQTY = MNUM1
            nQTY2 = -MNUM1
        ElseIf MINIT = 20 Then
            nQTY3 = MNUM1
        ElseIf MINIT = 19 Or MINIT = 22 Or MINIT = 98 Then
            nQTY2 = -MNUM1
        ElseIf MINIT = 23 Or MINIT = 27 Then
            nQTY2 = MNUM1
        ElseIf MINIT = 26 Then
            nQTY2 = -MNUM1
            nQTY3 = MNUM1
        Else
            Exit Sub
        End If

        isEditITEM변환(mITEM, -1)
        F항목증가Mi(mITEM, nQTY)
    End Sub

    Private Sub frmMisu_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing while the worker thread runs aborts it, so months not yet saved, and the final
        ' record commands, are not carried out.
        If Thread계산 IsNot Nothing Then
            Thread계산.Abort()
        End If
        ' pb시디 is shown only while 미수미지급 is running, so closing mid-run reports Cancel.
        If pb시디.Visible Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ElseIf Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmMisu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' KeyPreview, set at load, lets the form see Escape even when a list or combo has
            ' focus.
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub tmBar_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmBar.Tick
        Dim iSEC As Integer = CInt(ToSECOND(x가상시계) - MI시작TIME)
        ' Elapsed seconds of zero or less leave the label at the text set when the run started.
        If iSEC > 0 Then
            lbTIME.Text = ToTIME(iSEC, False)
        End If
    End Sub

    Private Sub ctm가상테이블처리_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm가상테이블처리.Click
        ' A MenuItem does not toggle itself, so each option handler flips Checked; 미수미지급 and
        ' 월별미수미지급 read the Checked values on every run.
        ctm가상테이블처리.Checked = Not ctm가상테이블처리.Checked
    End Sub

    Private Sub ctmALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmALL.Click
        ctmALL.Checked = Not ctmALL.Checked
    End Sub

    Private Sub ctm무거래압축_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm무거래압축.Click
        ctm무거래압축.Checked = Not ctm무거래압축.Checked
    End Sub

    Private Sub ctm안전모드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm안전모드.Click
        ctm안전모드.Checked = Not ctm안전모드.Checked
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ' Val returns 0 for the text lines, so only month rows move the combos, and selecting one
        ' sets a single-month range.
        If Val(ListBox1.SelectedItem) > 0 Then
            cb시작년.SelectedIndex = cb시작년.Items.IndexOf(SUBS(ListBox1.SelectedItem, 1, 4))
            cb시작월.SelectedIndex = cb시작월.Items.IndexOf(SUBS(ListBox1.SelectedItem, 6, 2))
            cb끝년.SelectedIndex = cb시작년.SelectedIndex
            cb끝월.SelectedIndex = cb시작월.SelectedIndex
        End If
    End Sub

    Private Sub cb시작년_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb시작년.SelectedIndexChanged
        ' The two year combos mirror each other; setting an index a combo already holds raises no
        ' further event, so the pair does not loop.
        cb끝년.SelectedIndex = cb시작년.SelectedIndex
    End Sub

    Private Sub cb끝년_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb끝년.SelectedIndexChanged
        cb시작년.SelectedIndex = cb끝년.SelectedIndex
    End Sub

    Private Sub cb시작월_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb시작월.SelectedIndexChanged
        ' The month handlers keep the start month no later than the end month by pulling the other
        ' combo along.
        If cb시작월.SelectedIndex > cb끝월.SelectedIndex Then
            cb끝월.SelectedIndex = cb시작월.SelectedIndex
        End If
    End Sub

    Private Sub cb끝월_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb끝월.SelectedIndexChanged
        If cb끝월.SelectedIndex < cb시작월.SelectedIndex Then
            cb시작월.SelectedIndex = cb끝월.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' After a Yes answer, runs one command on its own connection and reloads the history list.
    ''' </summary>
    Private Sub bt초기화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt초기화.Click
        If MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            Dim oCMD As OleDbCommand
            Dim oCon As New OleDbConnection(ConnStr)
            oCon.Open()
            oCMD = oCon.CreateCommand()
            oCMD.CommandText = ""
            oCMD.ExecuteNonQuery()
            oCon.Close()
            ListBOX_SETTING()
        End If
    End Sub

    Private Sub tmFocus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        ' tmFocus starts enabled and turns itself off on the first tick, so the form takes focus
        ' once, shortly after it opens.
        tmFocus.Enabled = False
        Me.Focus()
    End Sub
End Class
