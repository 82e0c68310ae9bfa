Imports System.Data.OleDb
Imports System.Threading

''' <summary>
''' Closes the books for a run of days. A list of day strings comes either from the month range
''' chosen on screen or, for a forced close, from the caller. The list is walked one day at a time
''' on a worker thread: each day's voucher rows are sorted by voucher type into fixed-index Decimal
''' arrays, and the derived totals are written into that day's row of the 월계 table. ILMAGANG loads
''' the joined voucher rows and the year's 월계 rows into ds once, calls ILMAGAMF for each day, marks
''' the vouchers' 입력상태, then runs F거래처잔액이월변환 to carry 금월매출입금 forward and save. The arrays, the M
''' totals, dv전표 and dv월계 are shared state, so ILMAGAMF and F거래처집계 need those views filled and the
''' arrays sized first. A timer polls nPER to move the progress bar while the thread runs.
''' </summary>
Public Class ILMAGAM

    ''' <summary>
    ''' Index constants into EAARR. Values start at 1, so slot 0 is never summed, and the array must
    ''' be sized to at least 16 before ILMAGAMF runs because no method here ReDims it.
    ''' </summary>
    Public Enum eEAARR As Byte
        현출 = 1 '매출액(판매금액)
        외출 = 2 '판매+입금
        장출 = 3
        반입 = 4 '반입
        장입 = 5 '매입
        현입 = 6 '매입
        외입 = 7 '매입+출금
        반출 = 8 '반입
        지출 = 9 '매입,판매전표의 지출관리비용
        지입 = 10
        본조 = 11
        하조 = 12
        재고플 = 13
        재고마 = 14
        지점외출 = 15
        지점외환 = 16
    End Enum

    ''' <summary>
    ''' Slots of GMARR: cash received, cash paid, and the transfer-in and transfer-out totals filled
    ''' by types 11 and 12.
    ''' </summary>
    Public Enum eGMARR As Byte
        입금 = 1 '매출금,상환
        대체입금 = 2 '추가입금
        출금 = 3 '매입금,지급
        대체출금 = 4 '추가출금
    End Enum

    ''' <summary>
    ''' Slots of IBGOARR for purchase-side money; MIBGOGUM adds 현입, 외입 and 지구 and subtracts 반출.
    ''' </summary>
    Public Enum eIBGOARR As Byte '입고등 상향단위기준배열
        현입 = 1
        외입 = 2
        반출 = 3
        매입부가세 = 4
        지구 = 5
    End Enum
    ''' <summary>
    ''' Slots of SONIG, filled only when svFSUNIK is 2; 이익 is 매출 minus (기초 + 매입 - 기말).
    ''' </summary>
    Public Enum eSONIG As Byte
        기초 = 1
        매입 = 2
        기말 = 3
        매출 = 4
        이익 = 5
    End Enum
    ''' <summary>
    ''' Slots of IOARR for voucher types 17, 18, 15 and 16, in that order.
    ''' </summary>
    Public Enum eIOARR As Byte
        지출 = 1
        지입 = 2
        본조 = 3
        하조 = 4
    End Enum

    ''' <summary>
    ''' Slots of GYARR; the 플/마 pairs keep positive and negative amounts apart so that each sum
    ''' stays non-negative.
    ''' </summary>
    Public Enum eGYARR As Byte
        대체경비 = 1
        현금경비 = 2
        대체수수료 = 3
        거래처플 = 4
        거래처마 = 5
        재고손익플 = 6
        재고손익마 = 7
    End Enum

    ''' <summary>
    ''' Slots of PANARR. The sale slots hold 총금액, the return slots hold its absolute value, and
    ''' 매출부가세 collects the 이익 column with sign.
    ''' </summary>
    Public Enum ePANARR As Byte '판매금액관련 배열상수
        현출 = 1
        외출 = 2
        장출 = 3
        반입 = 4
        장입 = 5
        매출부가세 = 6
        지점외출 = 7
        지점외상반품 = 8
    End Enum

    ''' <summary>
    ''' Slots of 견적발수주ARR for voucher types 14, 21 and 13.
    ''' </summary>
    Public Enum e견적발수주ARR As Byte
        견적 = 1
        수주 = 2
        발주 = 3
    End Enum

    ''' <summary>
    ''' Sums the row's 금액 column per eEAARR slot, using the absolute value for return types; MPANEA
    ''' and MIBGOEA are derived from it.
    ''' </summary>
    Public EAARR() As Decimal '소모품 판매/매입,입출고,지출입관련 수량배열
    ''' <summary>
    ''' Margin sums from MainUt.ITEMMARG, filled only while NO_IYARR is False; they feed MBONSA_IG
    ''' and MJISA_IG.
    ''' </summary>
    Public IYARR() As Decimal  '실재고금액 상향갹차손익배열(상품단위로부터)

    ''' <summary>
    ''' Slots of IYARR. 판매수수료 is subtracted in MJISA_IG, while the other 윤 slots add or subtract per
    ''' sale or return.
    ''' </summary>
    Public Enum eIYARR As Byte
        '배열,상품단위
        현출윤 = 1
        외출윤 = 2
        장판매윤 = 3
        반입윤 = 4
        장반품윤 = 5
        판매수수료 = 6
    End Enum

    ''' <summary>
    ''' Sales-side money sums per ePANARR slot, combined into MPANGUM after the day's rows are read.
    ''' </summary>
    Public PANARR() As Decimal
    '판매금액배열

    Public IBGOARR() As Decimal
    '입고,반출금액배열
    Public GMARR() As Decimal '금전배열
    ''' <summary>
    ''' Expense and gain/loss sums per eGYARR slot; several of them go straight into 월계 columns.
    ''' </summary>
    Public GYARR() As Decimal
    '경비,제,수수료,손익계비,본소 기타 보통경비관련배열
    Public IOARR() As Decimal  '입,출고,본,하조관련 금액배열
    ''' <summary>
    ''' Per-day FIFO profit figures, cleared and refilled on every day when svFSUNIK is 2.
    ''' </summary>
    Public SONIG() As Decimal
    ''' <summary>
    ''' Sums 총금액 for quote, order and purchase-order rows.
    ''' </summary>
    Public 견적발수주ARR() As Decimal '견적,수주,발주배열

    ''' <summary>
    ''' Per-day results. MJAN is the day's net cash (cash sales and receipts minus cash purchases,
    ''' expenses and payments), and MIWOL1/MIWOL2 are read from the day's 월계 row.
    ''' </summary>
    Public MIWOL1, MIWOL2, MJAN, MPANGUM, MIBGOGUM, MPANEA, MIBGOEA, MBONSA_IG, MJISA_IG As Decimal
    ''' <summary>
    ''' M경상손익계 is the client gain minus loss plus the stock gain minus loss. MGUMIN and MGUMOUT are
    ''' gross cash in and out, both including the 이익 part.
    ''' </summary>
    Public M경상손익계, MGUMIN, MGUMOUT As Decimal
    ''' <summary>
    ''' Month-to-date sums, recomputed only when ILMAGAMF is called with is일계표용 True.
    ''' </summary>
    Public M금월매출누계, M금월매입누계, M금월이익누계, M금월경비누계, M금월경상손익누계, M금월수주누계, M금월발주누계 As Decimal

    ''' <summary>
    ''' Set by callers. is강제총결산 starts the close on activation and ends it with a DialogResult;
    ''' is고속_전표용 skips margins and marks vouchers with 입력상태 1; is기간외부설정 stops Load from resetting
    ''' the period controls.
    ''' </summary>
    Public is거래처집계, is고속_전표용, is강제총결산, is기간외부설정 As Boolean
    ''' <summary>
    ''' WORKDATE is the day ILMAGAMF works on; MDAY1 and MDAY2 bound the CDatePrice lookup.
    ''' </summary>
    Public WORKDATE, MDAY1, MDAY2 As String

    ''' <summary>
    ''' When True, no cost lookup or margin sum is done and oDatePrice is not created.
    ''' </summary>
    Public NO_IYARR As Boolean
    ''' <summary>
    ''' Ordered day strings to close; the first entry also supplies the year/month prefixes and the
    ''' start date for carrying balances forward.
    ''' </summary>
    Public aDateStat() As String
    Public oDatePrice As CDatePrice

    Public ds As DataSet
    Public ap As OleDbDataAdapter
    ''' <summary>
    ''' Paired with cmd1 so that Update writes edited dv월계 rows back to 월계.
    ''' </summary>
    Public ap월계 As OleDbDataAdapter
    ''' <summary>
    ''' View over the joined voucher rows; its RowFilter is reassigned per day by ILMAGAMF and
    ''' F거래처집계.
    ''' </summary>
    Public dv전표 As DataView
    ''' <summary>
    ''' Sorted on 월계일자 so that Find can locate a day's row by its key.
    ''' </summary>
    Public dv월계 As DataView

    ''' <summary>
    ''' Result rows of F거래처집계, each a 15-element Object array, in display order.
    ''' </summary>
    Public al거래처집계 As ArrayList

    ''' <summary>
    ''' ILMAGAMF clears the arrays itself unless ARRAYALLZERO has run since its previous call, which
    ''' leaves this True; that earlier clear is then reused.
    ''' </summary>
    Dim bChanged As Boolean '이 변수를 통해 필요한 경우 한번만 초기화 시킴

    ''' <summary>
    ''' Set when saving 월계 in F거래처잔액이월변환 throws, so ILMAGANG does not report completion.
    ''' </summary>
    Dim b월계저장실패 As Boolean

    ''' <summary>
    ''' Worker running ILMAGANG; the cancel button aborts it.
    ''' </summary>
    Dim thSTOCK As Thread
    ''' <summary>
    ''' Count of voucher rows processed so far, written by the worker and read by the progress
    ''' timer.
    ''' </summary>
    Dim nPER As Integer
    ''' <summary>
    ''' Generates the insert, update and delete commands that ap월계.Update needs from its SELECT.
    ''' </summary>
    Dim cmd1 As OleDbCommandBuilder
    Dim cmdUpdate As OleDbCommand
    Dim drArr As OleDbDataReader

    ''' <summary>
    ''' Picks how daily profit is written: 2 runs the FIFO dialog and SONIG, and 1 or less writes
    ''' the margin sums.
    ''' </summary>
    Dim svFSUNIK As Integer
    Dim strQUERY As String
    ''' <summary>
    ''' First and last month of the period, each made of the year and month spinner values joined by
    ''' "-".
    ''' </summary>
    Dim MDATEPR, MDATESU As String
    Dim rDATE As String
    ''' <summary>
    ''' First two characters of the period, matched against left(판매.작성일,2) in the voucher query.
    ''' </summary>
    Dim li년월 As String

    ''' <summary>
    ''' KeyPreview routes Escape to the form's KeyDown before any child control handles it.
    ''' </summary>
    Private Sub ILMAGAM_Load(ByVal 가X As Object, ByVal 나X As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            Call util.F버튼색상처리(Me.BackColor, bt실행, bt취소)
        End If

        ' The default period is the virtual clock's current month, with years limited to 2000
        ' through the clock's year.
        If is기간외부설정 = False Then
            Me.tbYear1.Minimum = 2000
            Me.tbYear2.Minimum = 2000

            ' Maximum is set before Value so the assignment stays in range. Setting tbYear1.Value
            ' also fires its ValueChanged, which syncs tbYear2.
            Me.tbYear1.Maximum = config.x가상시계.Year
            Me.tbYear2.Maximum = config.x가상시계.Year

            Me.tbYear1.Value = config.x가상시계.Year
            Me.tbMonth1.Value = config.x가상시계.Month

            Me.tbYear2.Value = tbYear1.Value
            Me.tbMonth2.Value = tbMonth1.Value
        End If

    End Sub

    ''' <summary>
    ''' A forced close starts without a click as soon as the form is shown.
    ''' </summary>
    Private Sub ILMAGAM_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If is강제총결산 AndAlso (thSTOCK Is Nothing OrElse Not thSTOCK.IsAlive) Then
            Call F장부마감()
        End If
    End Sub

    ''' <summary>
    ''' Fires every 300 ms while enabled to repaint progress from nPER.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles Timer1.Tick
        Call F진행표시()
    End Sub

    ''' <summary>
    ''' Progress as a percentage of voucher rows, for example nPER 45 of Maximum 180 shows 25 %. The
    ''' Maximum guard avoids dividing by zero when no rows were loaded.
    ''' </summary>
    Private Sub F진행표시()
        If PBar1.Maximum <= 0 Then Exit Sub

        '수행완료점수
        PBar1.Value = nPER
        '진행율
        lbPer.Text = util.ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & " %"

    End Sub

    '완료시에도 Enable 을 True로 해준다. 쓰레드가 종료되면
    Private Sub Enable변환(ByVal isUse As Boolean)
        ' True locks the run button and starts progress polling, False unlocks the button; both
        ' reset nPER and redraw the bar.
        If isUse Then
            Me.bt실행.Enabled = False
            Timer1.Enabled = True
        Else
            Me.bt실행.Enabled = True
        End If
        nPER = 0
        Call F진행표시()

    End Sub

    ''' <summary>
    ''' Runs the whole close on a separate thread so the form keeps painting and the cancel button
    ''' stays usable.
    ''' </summary>
    Private Sub F장부마감()
        Enable변환(True)

        thSTOCK = New Thread(AddressOf ILMAGANG)
        thSTOCK.Start()
    End Sub

    ''' <summary>
    ''' Loads the period's vouchers and the year's 월계 rows into ds, totals each day, marks the
    ''' vouchers' 입력상태, and then carries the balance forward and saves.
    ''' </summary>
    Public Sub ILMAGANG()
        Me.Cursor = Cursors.WaitCursor

        Dim ParamConn As OleDbConnection
        Dim MDate1, MDate2 As String
        Dim s조회1, s조회2 As String
        Dim i As Integer

        ' For a forced close the period comes from aDateStat itself, and the query bounds are its
        ' first and last day strings.
        If is강제총결산 Then
            li년월 = util.drLEFT(aDateStat(0), 2)

            MDATEPR = util.drLEFT(aDateStat(0), 5)
            MDATESU = util.drLEFT(aDateStat(aDateStat.Length - 1), 5)

            MDAY1 = aDateStat(0)
            MDAY2 = aDateStat(aDateStat.Length - 1)

            MDate1 = MDATEPR & "01"
            MDate2 = util.ENDDAY(MDATESU & "01")

            ' The ? markers are positional in OLE DB, so the parameters must be added as li년월,
            ' lower bound, upper bound; both bounds are inclusive.
            strQUERY = "SELECT * FROM 판매 INNER JOIN 전표장부 ON 판매.판매코드=전표장부.일자과거전표번호 " & _
                        "WHERE left(판매.작성일,2)=? " & _
                        "AND ( (판매.판매일 >= ? AND 판매.판매일 <= ?) )"
            s조회1 = MDAY1
            s조회2 = MDAY2
        Else
            ' For an on-screen close the query runs from the month string MDATEPR through day 31 of
            ' MDATESU, and MDAY1/MDAY2 are the first days of MDATEPR and MDATESU.
            li년월 = util.drLEFT(MDATEPR, 2)

            MDate1 = MDATEPR & "01"
            MDate2 = util.ENDDAY(MDATESU & "01")

            MDAY1 = MDATEPR & "01"
            MDAY2 = MDATESU & "01"

            strQUERY = "SELECT * FROM 판매 INNER JOIN 전표장부 ON 판매.판매코드=전표장부.일자과거전표번호 " & _
                        "WHERE left(판매.작성일,2)=? " & _
                        "AND ( (판매.판매일 >= ? AND 판매.판매일 <= ?) )"
            s조회1 = MDATEPR
            s조회2 = MDATESU & "-31"
        End If


        '2004-07-11 F진행률판정() 을 제하면서
        '아래 1줄을 추가함
        ParamConn = New OleDb.OleDbConnection(config.ConnStr)
        ' One connection stays open for the whole run; the adapters, CDatePrice and cmdUpdate all
        ' share it until it is closed at the end.
        ParamConn.Open()
        Try

        ' NO_IYARR here still holds what a caller or an earlier ILMAGAMF call left, because
        ' ILMAGAMF recomputes it per day only later.
        If NO_IYARR = False Then oDatePrice = New CDatePrice(ParamConn, MDAY1, MDAY2)

        ds = New DataSet
        ap = New OleDbDataAdapter(strQUERY, ParamConn)
        ap.SelectCommand.Parameters.AddWithValue("@p1", li년월)
        ap.SelectCommand.Parameters.AddWithValue("@p2", s조회1)
        ap.SelectCommand.Parameters.AddWithValue("@p3", s조회2)
        ap.Fill(ds, "전표")

        ' CurrentRows keeps edited rows visible; the sort orders rows by voucher type, then by
        ' 과거일자.
        dv전표 = New DataView(ds.Tables("전표")) : dv전표.RowStateFilter = DataViewRowState.CurrentRows
        dv전표.Sort = "일자과거전표번호 ASC,과거일자 ASC"

        ' Loads every 월계 row of the period's year, so one fill covers all the days processed.
        strQUERY = "SELECT * FROM 월계 WHERE left(월계일자,4) = ?"
        ap월계 = New OleDbDataAdapter(strQUERY, ParamConn)
        ap월계.SelectCommand.Parameters.AddWithValue("@p1", util.YEAR4(MDATEPR))
        ' The builder must be attached before Update is called; later edits to dv월계 rows become
        ' UPDATE statements.
        cmd1 = New OleDbCommandBuilder(ap월계)
        ap월계.Fill(ds, "월계")
        dv월계 = New DataView(ds.Tables("월계")) : dv월계.RowStateFilter = DataViewRowState.CurrentRows
        ' Find on dv월계 searches this sort key, so ILMAGAMF locates a day by its 월계일자.
        dv월계.Sort = "월계일자 DESC"

        Me.Cursor = Cursors.Arrow

        ' The bar reaches its maximum only if every loaded row falls on a processed day with 전표구분
        ' other than 0.
        Me.PBar1.Maximum = dv전표.Count
        Me.PBar1.Value = 0

        ' Each day is totalled in order. A False result returns before the 입력상태 updates and before
        ' F거래처잔액이월변환 saves, so edits made for earlier days stay only in ds.
        For i = 0 To aDateStat.Length - 1
            WORKDATE = aDateStat(i)
            If ILMAGAMF(False) = False Then

                Me.Cursor = Cursors.Arrow
                Enable변환(False)

                ' A forced close reports failure to its caller through DialogResult Cancel instead
                ' of a message.
                If is강제총결산 Then
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                Else
                    MsgBox("월계LOCK", MsgBoxStyle.Critical, "장부마감")
                    Exit Sub
                End If

            End If
        Next

        '2006-08-02 전표 updateing
        cmdUpdate = ParamConn.CreateCommand

        ' Marks every processed day's vouchers, with 1 in high-speed mode and 0 otherwise;
        ' Parameters is cleared each pass so that exactly one value binds to the ?.
        For i = 0 To aDateStat.Length - 1
            cmdUpdate.Parameters.Clear()
            If is고속_전표용 Then
                cmdUpdate.CommandText = "UPDATE [전표] SET [입력상태]=1 WHERE [일자]=?"
            Else
                cmdUpdate.CommandText = "UPDATE [전표] SET [입력상태]=0 WHERE [일자]=?"
            End If
            cmdUpdate.Parameters.AddWithValue("@p1", aDateStat(i))

            cmdUpdate.ExecuteNonQuery()
        Next

        ' Carries balances forward from the first processed day and saves dv월계; cmdUpdate is
        ' reused for that step's SQL.
        b월계저장실패 = False
        If aDateStat.Length > 0 Then Call F거래처잔액이월변환(ParamConn, cmdUpdate, aDateStat(0), is고속_전표용)

        Finally
            ParamConn.Close()
        End Try

        Me.Cursor = Cursors.Arrow

        Enable변환(False)

        ' A forced close reports success through DialogResult OK, or Cancel when 월계 was not saved,
        ' and closes itself.
        If is강제총결산 Then
            If b월계저장실패 Then
                Me.DialogResult = DialogResult.Cancel
            Else
                Me.DialogResult = DialogResult.OK
            End If
            Me.Close()
        ElseIf Not b월계저장실패 Then
            MsgBox("장부마감 완료", MsgBoxStyle.Information, "장부마감")
        End If

    End Sub

    ''' <summary>
    ''' Zeroes every sum array except SONIG, along with the cash totals, and sets bChanged so that
    ''' the next ILMAGAMF call skips its own clear.
    ''' </summary>
    Private Sub ARRAYALLZERO()
        util.AFILL(PANARR, 0)
        util.AFILL(IBGOARR, 0)
        util.AFILL(GYARR, 0)
        util.AFILL(GMARR, 0)
        util.AFILL(IOARR, 0)
        util.AFILL(EAARR, 0)
        util.AFILL(IYARR, 0)
        util.AFILL(견적발수주ARR, 0)
        MJAN = 0
        MGUMIN = 0
        MGUMOUT = 0
        bChanged = True
    End Sub

    '2004-08-04 c거래처잔액이월 부분 업데이트 query 쪽으로 물려보냄
    '           필요 부분 삭제
    Public Function ILMAGAMF(Optional ByVal is일계표용 As Boolean = False) As Boolean
        'm금액,m이익손실, : 수량은 기본 SIGN 부
        Dim i, j, k, l, rTYPE2, rTYPE3, nFPANVAT, 전표번호순번 As Integer, rDate2 As String, read년월 As Integer
        Dim m금액, m수량, m원가 As Decimal
        ' FIFO amounts indexed (1..5, 1..2); only (1,1) as opening stock and (1,2) as closing
        ' stock are read back.
        Dim s선입선출금액(5, 2) As Decimal
        Dim m이익, m손실 As Decimal

        ' Totals the WORKDATE rows into the arrays, derives the day's figures, and writes them
        ' into that day's dv월계 row. It returns False only when the FIFO dialog is cancelled or, in
        ' daily-report mode, the save throws.
        If bChanged = False Then ARRAYALLZERO()

        bChanged = False

        ' Margins are skipped for an ILGE setting of 1 or more, high-speed vouchers, and customer
        ' summaries.
        If config.svILGE_IG >= 1 Or is고속_전표용 Or is거래처집계 Then
            NO_IYARR = True
        Else
            NO_IYARR = False
        End If

        ' Rows with 전표구분 0 are left out; the filter stays on dv전표 until the next day or F거래처집계
        ' replaces it.
        dv전표.RowFilter = "일자 = '" & WORKDATE & "' AND 전표구분 <> 0"

        For i = 0 To dv전표.Count - 1
            If is일계표용 = False Then
                ' Progress is counted only during a close, not when a daily report calls this.
                nPER = nPER + 1
            End If

            ' Throughout, m이익 carries the 총금액 column and m손실 the 이익 column, read년월 holds 판매처 and
            ' 전표번호순번 holds 실재고.
            nFPANVAT = dv전표.Item(i).Item("FPANVAT")
            rDate2 = dv전표.Item(i).Item("과거일자")
            rTYPE2 = dv전표.Item(i).Item("과거전표번호")
            rTYPE3 = dv전표.Item(i).Item("미수발행")
            read년월 = dv전표.Item(i).Item("판매처")
            k = dv전표.Item(i).Item("품명번호")
            m금액 = dv전표.Item(i).Item("금액")
            m수량 = dv전표.Item(i).Item("수량")
            m이익 = dv전표.Item(i).Item("총금액")
            m손실 = dv전표.Item(i).Item("이익")
            전표번호순번 = dv전표.Item(i).Item("실재고")

            ' Sales-side types 1, 3, 19 and 22. For 3, 19 and 22 the sign of 금액 separates a sale
            ' from a return, while type 1 always takes the sale path.
            If util.ASCAN(New Integer() {1, 3, 19, 22}, rTYPE2) > -1 Then

                If rTYPE2 = 1 Then
                    PANARR(ePANARR.현출) = PANARR(ePANARR.현출) + m이익
                    PANARR(ePANARR.매출부가세) = PANARR(ePANARR.매출부가세) + m손실

                    ' The cost comes from oDatePrice for the row's past date, and ITEMMARG turns
                    ' quantity, cost and amount into a margin.
                    If NO_IYARR = False Then
                        '상품금액정리
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        ' A type 1 row with 금액 of zero or less has its margin subtracted instead
                        ' of added.
                        If m금액 > 0 Then
                            IYARR(eIYARR.현출윤) = IYARR(eIYARR.현출윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                        Else
                            IYARR(eIYARR.현출윤) = IYARR(eIYARR.현출윤) - MainUt.ITEMMARG(k, m수량, m원가, m금액)
                        End If

                    End If

                    ' Items listed in config.x특수목적_비품목코드 are left out of the EAARR sums only;
                    ' their money is still counted.
                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.현출) = EAARR(eEAARR.현출) + m금액
                    End If

                    '현금미수금액(통장입금) 정리
                    MJAN = MJAN + (m이익 + m손실)
                    MGUMIN = MGUMIN + (m이익 + m손실)

                ElseIf (rTYPE2 = 3) And (m금액 >= 0) Then
                    PANARR(ePANARR.외출) = PANARR(ePANARR.외출) + m이익
                    PANARR(ePANARR.매출부가세) = PANARR(ePANARR.매출부가세) + m손실

                    If NO_IYARR = False Then
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        IYARR(eIYARR.외출윤) = IYARR(eIYARR.외출윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                    End If

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.외출) = EAARR(eEAARR.외출) + m금액
                    End If
                ElseIf (rTYPE2 = 22) And (m금액 >= 0) Then '면세 관련정리
                    PANARR(ePANARR.지점외출) = PANARR(ePANARR.지점외출) + m이익
                    PANARR(ePANARR.매출부가세) = PANARR(ePANARR.매출부가세) + m손실

                    If NO_IYARR = False Then
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        IYARR(eIYARR.장판매윤) = IYARR(eIYARR.장판매윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                    End If

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.지점외출) = EAARR(eEAARR.지점외출) + m금액
                    End If

                ElseIf (rTYPE2 = 19) And (m금액 >= 0) Then
                    ' For type 19 the 이익 column goes into 판매수수료 instead of sales VAT, and only
                    ' while margins are computed.
                    PANARR(ePANARR.장출) = PANARR(ePANARR.장출) + m이익

                    If NO_IYARR = False Then
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        IYARR(eIYARR.장판매윤) = IYARR(eIYARR.장판매윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                        IYARR(eIYARR.판매수수료) = IYARR(eIYARR.판매수수료) + m손실
                    End If

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.장출) = EAARR(eEAARR.장출) + m금액
                    End If

                ElseIf (rTYPE2 = 3) And (m금액 < 0) Then '직매출(-)
                    ' Returns store positive amounts, for example 총금액 -5000 and 이익 -500 add 5000
                    ' to 반입 and take 500 off 매출부가세.
                    PANARR(ePANARR.반입) = PANARR(ePANARR.반입) + util.ABS(m이익)
                    PANARR(ePANARR.매출부가세) = PANARR(ePANARR.매출부가세) - util.ABS(m손실)

                    ' Return margins are computed only when config.svBANIB_SUN is 0.
                    If NO_IYARR = False And config.svBANIB_SUN = 0 Then
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        IYARR(eIYARR.반입윤) = IYARR(eIYARR.반입윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                    End If

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.반입) = EAARR(eEAARR.반입) + util.ABS(m금액)
                    End If

                ElseIf (rTYPE2 = 19) And (m금액 < 0) Then
                    PANARR(ePANARR.장입) = PANARR(ePANARR.장입) + util.ABS(m이익)

                    If NO_IYARR = False And config.svBANIB_SUN = 0 Then
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        IYARR(eIYARR.장반품윤) = IYARR(eIYARR.장반품윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                        IYARR(eIYARR.판매수수료) = IYARR(eIYARR.판매수수료) - util.ABS(m손실)
                    End If

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.장입) = EAARR(eEAARR.장입) + util.ABS(m금액)
                    End If

                ElseIf (rTYPE2 = 22) And (m금액 < 0) Then '면세환입(-)
                    PANARR(ePANARR.지점외상반품) = PANARR(ePANARR.지점외상반품) + util.ABS(m이익)
                    PANARR(ePANARR.매출부가세) = PANARR(ePANARR.매출부가세) - util.ABS(m손실)

                    If NO_IYARR = False And config.svBANIB_SUN = 0 Then
                        m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rTYPE2, k, m금액, m수량, nFPANVAT, -1, "")
                        IYARR(eIYARR.장반품윤) = IYARR(eIYARR.장반품윤) + MainUt.ITEMMARG(k, m수량, m원가, m금액)
                    End If

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.지점외환) = EAARR(eEAARR.지점외환) + util.ABS(m금액)
                    End If
                End If

            ElseIf rTYPE2 = 2 Or rTYPE2 = 4 Or rTYPE2 = 23 Then
                ' Purchase-side types 2, 4 and 23; type 4 is split by the sign of 금액.
                If rTYPE2 = 2 Then
                    IBGOARR(eIBGOARR.현입) = IBGOARR(eIBGOARR.현입) + m이익
                    IBGOARR(eIBGOARR.매입부가세) = IBGOARR(eIBGOARR.매입부가세) + m손실

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.현입) = EAARR(eEAARR.현입) + m금액
                    End If

                    ' A cash purchase lowers MJAN and raises MGUMOUT by the amount plus its 이익
                    ' part.
                    MJAN = MJAN - (m이익 + m손실)
                    MGUMOUT = MGUMOUT + (m이익 + m손실)

                ElseIf (rTYPE2 = 4) And (m금액 >= 0) Then
                    '입고
                    IBGOARR(eIBGOARR.외입) = IBGOARR(eIBGOARR.외입) + m이익
                    IBGOARR(eIBGOARR.매입부가세) = IBGOARR(eIBGOARR.매입부가세) + m손실

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.외입) = EAARR(eEAARR.외입) + m금액
                    End If

                ElseIf (rTYPE2 = 4) And (m금액 < 0) Then '매입환출(-)
                    IBGOARR(eIBGOARR.반출) = IBGOARR(eIBGOARR.반출) + util.ABS(m이익)
                    ' Purchase VAT takes the 이익 column with its own sign, so a negative value
                    ' lowers 매입부가세.
                    IBGOARR(eIBGOARR.매입부가세) = IBGOARR(eIBGOARR.매입부가세) + m손실

                    If Array.IndexOf(config.x특수목적_비품목코드, k) = -1 Then
                        EAARR(eEAARR.반출) = EAARR(eEAARR.반출) + util.ABS(m금액)
                    End If

                ElseIf (rTYPE2 = 23) Then
                    '미수발행분
                    IBGOARR(eIBGOARR.지구) = IBGOARR(eIBGOARR.지구) + m이익
                End If

            ElseIf rTYPE2 = 17 Or rTYPE2 = 18 Or rTYPE2 = 15 Or rTYPE2 = 16 Then
                ' Types 17, 18, 15 and 16 put 총금액 into IOARR and 금액 into EAARR, without any item
                ' exclusion.
                If rTYPE2 = 17 Then
                    IOARR(eIOARR.지출) = IOARR(eIOARR.지출) + m이익
                    EAARR(eEAARR.지출) = EAARR(eEAARR.지출) + m금액
                ElseIf rTYPE2 = 18 Then
                    IOARR(eIOARR.지입) = IOARR(eIOARR.지입) + m이익
                    EAARR(eEAARR.지입) = EAARR(eEAARR.지입) + m금액
                ElseIf rTYPE2 = 15 Then
                    IOARR(eIOARR.본조) = IOARR(eIOARR.본조) + m이익
                    EAARR(eEAARR.본조) = EAARR(eEAARR.본조) + m금액
                ElseIf rTYPE2 = 16 Then
                    IOARR(eIOARR.하조) = IOARR(eIOARR.하조) + m이익
                    EAARR(eEAARR.하조) = EAARR(eEAARR.하조) + m금액
                End If

            ElseIf (rTYPE2 = 7) Then

                ' A cash expense lowers MJAN and raises MGUMOUT, in the same way as a cash
                ' purchase.
                GYARR(eGYARR.현금경비) = GYARR(eGYARR.현금경비) + m이익
                MJAN = MJAN - (m이익 + m손실)
                MGUMOUT = MGUMOUT + (m이익 + m손실)

            ElseIf (rTYPE2 = 8) Then
                GYARR(eGYARR.대체경비) = GYARR(eGYARR.대체경비) + m이익

            ElseIf (rTYPE2 = 9) Then   '거래처,재고 손익계산관련
                ' Type 9 keeps positive and negative amounts in separate slots.
                If m이익 >= 0 Then
                    GYARR(eGYARR.거래처플) = GYARR(eGYARR.거래처플) + m이익
                Else
                    GYARR(eGYARR.거래처마) = GYARR(eGYARR.거래처마) + util.ABS(m이익)
                End If

            ElseIf (rTYPE2 = 10) Or (rTYPE2 = 27) Then

                ' Types 10 and 27 pick a slot by the sign of 금액 and add |금액| × 수량 to GYARR, for
                ' example 금액 -3 with 수량 2000 adds 3 to 재고마 and 6000 to 재고손익마.
                If m금액 > 0 Then
                    EAARR(eEAARR.재고플) = EAARR(eEAARR.재고플) + m금액
                    GYARR(eGYARR.재고손익플) = GYARR(eGYARR.재고손익플) + (m금액 * m수량)
                Else
                    EAARR(eEAARR.재고마) = EAARR(eEAARR.재고마) + util.ABS(m금액)
                    GYARR(eGYARR.재고손익마) = GYARR(eGYARR.재고손익마) + (util.ABS(m금액) * m수량)
                End If

            ElseIf (rTYPE2 = 5) Or (((rTYPE2 = 12) Or (rTYPE2 = 29)) And (m금액 = 10)) Then
                '입금,매출금
                GMARR(eGMARR.입금) = GMARR(eGMARR.입금) + m이익

                ' Types 12 and 29 reach this branch only when 금액 is exactly 10, and type 12 is
                ' tested here before its own branches. The order of these ElseIf tests therefore
                ' decides where each row is counted.
                MJAN = MJAN + m이익
                MGUMIN = MGUMIN + m이익

            ElseIf (rTYPE2 = 6) Or (((rTYPE2 = 12) Or (rTYPE2 = 30)) And (m수량 = 10)) Then
                '출금
                GMARR(eGMARR.출금) = GMARR(eGMARR.출금) + m이익
                ' A payment lowers MJAN. When ILUTIL.BI계정변환 of 금액 is positive, it is also counted
                ' as a cash expense.
                MJAN = MJAN - m이익
                MGUMOUT = MGUMOUT + m이익

                If ILUTIL.BI계정변환(CInt(m금액), True) > 0 Then
                    GYARR(eGYARR.현금경비) = GYARR(eGYARR.현금경비) + m이익
                End If

            ElseIf ((rTYPE2 = 11) Or (rTYPE2 = 12)) And (read년월 = 전표번호순번) And (read년월 > 0) Then

                ' A type 11 or 12 row whose 판매처 equals its 실재고 (and is positive) counts as both a
                ' transfer in and a transfer out.
                GMARR(eGMARR.대체입금) = GMARR(eGMARR.대체입금) + m이익
                GYARR(eGYARR.대체수수료) = GYARR(eGYARR.대체수수료) + m손실
                GMARR(eGMARR.대체출금) = GMARR(eGMARR.대체출금) + m이익

            ElseIf (rTYPE2 = 11) Then
                GMARR(eGMARR.대체입금) = GMARR(eGMARR.대체입금) + m이익
                GYARR(eGYARR.대체수수료) = GYARR(eGYARR.대체수수료) + m손실

            ElseIf (rTYPE2 = 12) Then
                GMARR(eGMARR.대체출금) = GMARR(eGMARR.대체출금) + m이익
                GYARR(eGYARR.대체수수료) = GYARR(eGYARR.대체수수료) + m손실

                ' The account is checked on 금액 first and on 수량 second; the second match adds the
                ' amount negated.
                If ILUTIL.BI계정변환(CInt(m금액), True) > 0 Then
                    GYARR(eGYARR.대체경비) = GYARR(eGYARR.대체경비) + m이익
                ElseIf ILUTIL.BI계정변환(CInt(m수량), True) > 0 Then
                    GYARR(eGYARR.대체경비) = GYARR(eGYARR.대체경비) + (m이익 * -1)
                End If

            ElseIf (rTYPE2 = 14) Or (rTYPE2 = 21) Or (rTYPE2 = 13) Then
                If rTYPE2 = 14 Then
                    '견적
                    견적발수주ARR(e견적발수주ARR.견적) = 견적발수주ARR(e견적발수주ARR.견적) + m이익
                ElseIf rTYPE2 = 21 Then
                    '수주
                    견적발수주ARR(e견적발수주ARR.수주) = 견적발수주ARR(e견적발수주ARR.수주) + m이익
                ElseIf rTYPE2 = 13 Then
                    '발주
                    견적발수주ARR(e견적발수주ARR.발주) = 견적발수주ARR(e견적발수주ARR.발주) + m이익
                End If

            ElseIf rTYPE2 = 29 Then
                ' Type 29 only reaches here when 금액 is not 10, and it touches no cash total.
                If ILUTIL.BI계정변환(CInt(m금액), True) > 0 Then
                    GYARR(eGYARR.대체경비) = GYARR(eGYARR.대체경비) + m이익
                End If
            ElseIf rTYPE2 = 30 Then
                If ILUTIL.BI계정변환(CInt(m수량), True) > 0 Then
                    GYARR(eGYARR.대체경비) = GYARR(eGYARR.대체경비) + (m이익 * -1)
                End If

            End If
        Next

        '손익계산후 손익잔액 cUPDATE
        MPANGUM = PANARR(ePANARR.현출) + PANARR(ePANARR.외출) + PANARR(ePANARR.장출) _
        - PANARR(ePANARR.반입) - PANARR(ePANARR.장입) + PANARR(ePANARR.지점외출) - PANARR(ePANARR.지점외상반품)

        ' MPANGUM nets sales minus returns across all channels. MIBGOGUM does the same for
        ' purchases, for example 100 + 50 + 10 - 20 = 140.
        MIBGOGUM = IBGOARR(eIBGOARR.현입) + IBGOARR(eIBGOARR.외입) + IBGOARR(eIBGOARR.지구) _
        - IBGOARR(eIBGOARR.반출)

        ' The 금액-column totals follow the same sale-minus-return pattern as the money totals.
        MPANEA = EAARR(eEAARR.현출) + EAARR(eEAARR.외출) - EAARR(eEAARR.반입) + EAARR(eEAARR.장출) _
            - EAARR(eEAARR.장입) + EAARR(eEAARR.지점외출) - EAARR(eEAARR.지점외환)

        MIBGOEA = EAARR(eEAARR.현입) + EAARR(eEAARR.외입) - EAARR(eEAARR.반출)
        '손익잔액 계산
        MBONSA_IG = IYARR(eIYARR.현출윤) + IYARR(eIYARR.외출윤) - IYARR(eIYARR.반입윤)
        ' MBONSA_IG adds the cash and credit sale margins and subtracts the return margin.
        ' MJISA_IG also subtracts 판매수수료.
        MJISA_IG = IYARR(eIYARR.장판매윤) - IYARR(eIYARR.장반품윤) - IYARR(eIYARR.판매수수료)

        '경상손익계
        M경상손익계 = GYARR(eGYARR.거래처플) - GYARR(eGYARR.거래처마) _
            + GYARR(eGYARR.재고손익플) - GYARR(eGYARR.재고손익마)

        ' FIFO mode recomputes SONIG from opening and closing stock entered in a dialog for the
        ' single day.
        If svFSUNIK = 2 Then
            Call util.AFILL(SONIG, 0)
            For i = 1 To 5
                For l = 1 To 2
                    s선입선출금액(i, l) = 0
                Next
            Next

            Dim pConn As OleDbConnection
            pConn = New OleDbConnection(config.ConnStr)
            pConn.Open()

            Dim frm As frm선입선출
            ' The dialog gets its own connection; cancelling it makes ILMAGAMF return False, which
            ' stops the run.
            frm = New frm선입선출(pConn, WORKDATE, WORKDATE, s선입선출금액, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                s선입선출금액 = frm.GIARR
            Else
                pConn.Close()
                Return False
            End If
            pConn.Close()

            SONIG(eSONIG.기초) = s선입선출금액(1, 1)
            SONIG(eSONIG.매입) = IBGOARR(eIBGOARR.현입) + IBGOARR(eIBGOARR.외입)
            SONIG(eSONIG.기말) = s선입선출금액(1, 2)
            SONIG(eSONIG.매출) = PANARR(ePANARR.현출) + PANARR(ePANARR.외출)
            ' For example, 기초 1000, 매입 500, 기말 800 and 매출 900 give 900 - (1000 + 500 - 800) = 200.
            SONIG(eSONIG.이익) = SONIG(eSONIG.매출) - (SONIG(eSONIG.기초) + SONIG(eSONIG.매입) - SONIG(eSONIG.기말))

        End If


        ' The day's 월계 row must already exist. If it does not, a message is shown and End
        ' terminates the whole application.
        j = dv월계.Find(util.YEAR4(WORKDATE))
        If j = -1 Then
            MsgBox("월합계 테이블에 해당내역이 없어요! " & WORKDATE, MsgBoxStyle.Critical, "자료 오류")
            End
        End If

        MIWOL1 = dv월계.Item(j).Item("전월잔고")
        dv월계.Item(j).Item("금월미수금") = MJAN
        ' 금월미입금 becomes the day's net cash plus the row's stored 금월미입.
        dv월계.Item(j).Item("금월미입금") = MJAN + dv월계.Item(j).Item("금월미입")
        MIWOL2 = dv월계.Item(j).Item("당월잔고")

        ' Margins at or below -10000000000 or above 999999999999 are stored as 0.
        If MBONSA_IG <= -10000000000D Or MBONSA_IG > 999999999999D Then MBONSA_IG = 0
        If MJISA_IG <= -10000000000D Or MJISA_IG > 999999999999D Then MJISA_IG = 0

        ' F거래처잔액이월변환 and the month-to-date loop below read these columns back (for example
        ' 금월판매수입판매 holds MPANGUM and 금월매출 holds MGUMOUT), so changing this mapping changes those
        ' sums.
        dv월계.Item(j).Item("금월판매수입판매") = MPANGUM '금월판매수입판매(일계사용변수),판매개수
        dv월계.Item(j).Item("금월반품") = MIBGOGUM
        dv월계.Item(j).Item("금월매입") = IBGOARR(eIBGOARR.반출)
        dv월계.Item(j).Item("금월불입출금") = GYARR(eGYARR.현금경비)
        dv월계.Item(j).Item("금월반품수수료") = GYARR(eGYARR.대체경비) + GYARR(eGYARR.대체수수료)
        dv월계.Item(j).Item("금월입금") = GYARR(eGYARR.거래처플) - GYARR(eGYARR.거래처마)
        dv월계.Item(j).Item("금월출금") = GYARR(eGYARR.재고손익플) - GYARR(eGYARR.재고손익마)

        ' High-speed mode leaves the profit columns as they were.
        If is고속_전표용 = False Then
            If svFSUNIK <= 1 Then
                ' Margins are rounded to 2 places before storing; in FIFO mode the profit goes
                ' into 금월실재고 and 금월실출고 is zeroed.
                dv월계.Item(j).Item("금월실재고") = util.ROUND(MBONSA_IG, 2)
                dv월계.Item(j).Item("금월실출고") = util.ROUND(MJISA_IG, 2)
            Else
                dv월계.Item(j).Item("금월실재고") = util.ROUND(SONIG(eSONIG.이익), 2)

                dv월계.Item(j).Item("금월실출고") = 0
            End If

        End If

        dv월계.Item(j).Item("금월개수반품수수료") = PANARR(ePANARR.현출)
        dv월계.Item(j).Item("금월개수입금") = IBGOARR(eIBGOARR.현입)
        dv월계.Item(j).Item("금월개수반품") = PANARR(ePANARR.외출)
        dv월계.Item(j).Item("금월개수입금") = IBGOARR(eIBGOARR.외입) + IBGOARR(eIBGOARR.지구)
        dv월계.Item(j).Item("금월개수출금") = PANARR(ePANARR.반입)
        dv월계.Item(j).Item("금월개수판매") = PANARR(ePANARR.장출) + PANARR(ePANARR.지점외출)

        dv월계.Item(j).Item("금월입고") = PANARR(ePANARR.장입) + PANARR(ePANARR.지점외상반품)
        dv월계.Item(j).Item("금월출고") = IOARR(eIOARR.지입)
        dv월계.Item(j).Item("금월입금가수금") = IOARR(eIOARR.지출)
        dv월계.Item(j).Item("금월대체입금") = GMARR(eGMARR.대체입금)
        dv월계.Item(j).Item("금월출금가지급금") = GMARR(eGMARR.대체출금)
        ' Gross cash in and out are stored as-is, independent of MJAN.
        dv월계.Item(j).Item("금월대체출금") = MGUMIN
        dv월계.Item(j).Item("금월매출") = MGUMOUT
        dv월계.Item(j).Item("금월매입") = IOARR(eIOARR.본조)

        dv월계.Item(j).Item("금월경비") = IOARR(eIOARR.하조)

        ' Daily-report mode saves at once and then sums the month so far; a close saves later, in
        ' F거래처잔액이월변환.
        If is일계표용 Then
            Try
                i = ap월계.Update(ds, "월계")
            Catch e As Exception
                Return False
            End Try

            ' Keeps the rows whose 월계일자 shares the first seven characters of the day's key and
            ' sorts at or before it.
            dv월계.RowFilter = "월계일자 Like '" & util.drLEFT(util.YEAR4(WORKDATE), 7) & "%' AND 월계일자 <= '" & util.YEAR4(WORKDATE) & "'"

            M금월매출누계 = 0
            M금월매입누계 = 0
            M금월이익누계 = 0
            M금월경비누계 = 0
            M금월경상손익누계 = 0
            M금월수주누계 = 0
            M금월발주누계 = 0

            For i = 0 To dv월계.Count - 1
                With dv월계(i)
                    M금월매출누계 = M금월매출누계 + .Item("금월매출")
                    M금월매입누계 = M금월매입누계 + .Item("금월매입")
                    ' M금월이익누계 is the sum of the two stored net totals, and 금월경상손익 is added once
                    ' per row.
                    M금월이익누계 = M금월이익누계 + (.Item("금월판매수입판매") + .Item("금월반품"))
                    M금월경비누계 = M금월경비누계 + (.Item("금월불입출금") + .Item("금월경비"))
                    M금월경상손익누계 = M금월경상손익누계 + .Item("금월경상손익")
                End With
            Next
            ' The filter must be cleared, because Find on the next day searches only the rows
            ' visible in the view.
            dv월계.RowFilter = Nothing
        End If

        Return True
    End Function

    Private Sub F거래처잔액이월변환(ByVal ParamConn As OleDbConnection, ByVal cmdUpdate As OleDbCommand, ByVal WORKDATE As String, ByVal is빠른스크롤용 As Boolean)

        Dim 작업일자 As String = ""
        Dim strDATE2 As String
        ' 작업일자 starts as the first four characters of the virtual clock's date plus "01". It
        ' becomes the date 99 days after the clock when that string sorts later, and only 월계 rows
        ' at or after it are recomputed.
        Dim strDATE As String = util.drLEFT(util.DTOC4(config.x가상시계), 4) & "01"
        strDATE2 = util.DTOC4(config.x가상시계.AddDays(99))

        Dim strDATE3 As String = util.DTOC4(config.x가상시계.AddDays(config.svDAY_OVER + 5))

        작업일자 = strDATE

        is빠른스크롤용 = False

        If is빠른스크롤용 AndAlso strDATE3 < strDATE Then
            작업일자 = strDATE3
        ElseIf strDATE2 > strDATE Then
            작업일자 = strDATE2
        End If

        Dim i, j As Integer
        Dim m판매처 As Decimal

        ' For Access the running total is built in memory over dv월계 and then saved; other
        ' databases get a single SQL UPDATE instead.
        If config.XDB = "MSACCESS" Then
            dv월계.RowFilter = "월계일자 LIKE '" & util.YEAR4(WORKDATE) & "%' AND 월계일자 >= '" & 작업일자 & "'"

            If dv월계.Count = 0 Then Exit Sub

            ' Seeded with the first visible row's stored value. Since dv월계 is sorted newest first,
            ' the total runs from the latest row back toward earlier ones.
            m판매처 = dv월계.Item(0).Item("금월매출입금")

            For i = 0 To dv월계.Count - 1
                If dv월계.Item(i).Item("금월매출입금") <> m판매처 Then
                    dv월계.Item(i).Item("금월매출입금") = m판매처
                End If

                ' Each row ends up holding the running total plus its own 금월판매수입판매, for example a
                ' seed of 100 with sales 20 and then 30 gives 120 and then 150.
                m판매처 = m판매처 + dv월계.Item(i).Item("금월판매수입판매")

                If dv월계.Item(i).Item("금월매출입금") <> m판매처 Then
                    dv월계.Item(i).Item("금월매출입금") = m판매처
                End If

            Next

            ' A failed save is reported to the user and marks the close as not completed.
            Try
                j = ap월계.Update(ds, "월계")
            Catch e As Exception
                b월계저장실패 = True
                MsgBox(e.Message, MsgBoxStyle.Critical, "장부마감")
            End Try

        Else
            Dim strQUERY As String

            ' Pending dv월계 edits are saved first so the UPDATE's subquery reads the new 금월판매수입판매
            ' values.
            Try
                j = ap월계.Update(ds, "월계")
            Catch e As Exception
                b월계저장실패 = True
                MsgBox(e.Message, MsgBoxStyle.Critical, "장부마감")
            End Try

            '전표내역이 있는 바로 다음 결산자료부터 총금액을 재계산한다.
            strQUERY = "UPDATE 월계 SET " & _
                "금월매출입금=(SELECT b.금월판매수입판매 FROM 월계 b WHERE left(b.월계일자,4)=? " & _
                "AND b.월계일자=월계.월계일자) WHERE 월계일자 >= ?"

            cmdUpdate.CommandText = strQUERY
            cmdUpdate.Parameters.Clear()
            ' Parameter order follows the ? markers: the year key for the subquery, then 작업일자 for
            ' the outer WHERE.
            cmdUpdate.Parameters.AddWithValue("@p1", util.YEAR4(WORKDATE))
            cmdUpdate.Parameters.AddWithValue("@p2", 작업일자)
            Try
                cmdUpdate.ExecuteNonQuery()
            Catch e As Exception
                MsgBox(e.Message & vbCrLf & strQUERY, MsgBoxStyle.Critical, "월계화일이상없음")
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Builds aDateStat with one entry per calendar day of months tbMonth1..tbMonth2 in the shared
    ''' year. For example, February to March of a non-leap year gives 28 + 31 = 59 days.
    ''' </summary>
    Private Sub bt실행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt실행.Click
        Me.Cursor = Cursors.WaitCursor

        ' Starts from an empty array so that arrStrADD appends from index 0.
        ReDim aDateStat(-1)

        MDATEPR = util.STRZERO(Me.tbYear1.Value, 2) & "-" & util.STRZERO(Me.tbMonth1.Value, 2)
        MDATESU = util.STRZERO(Me.tbYear2.Value, 2) & "-" & util.STRZERO(Me.tbMonth2.Value, 2)

        Dim i As Integer
        Dim n As Integer

        For i = System.Convert.ToInt32(Me.tbMonth1.Value) To System.Convert.ToInt32(Me.tbMonth2.Value)
            rDATE = util.STRZERO(Me.tbYear1.Value, 2) & "-" & util.STRZERO(i, 2)

            For n = 1 To util.LASTDAY(util.CTOD(util.YEAR4(rDATE & "-01")))
                util.arrStrADD(aDateStat, rDATE & "-" & util.STRZERO(n, 2))
            Next

        Next

        Dim ParamConn As OleDbConnection
        ParamConn = New OleDb.OleDbConnection(config.ConnStr)
        ParamConn.Open()
        ' Logs the requested period on a short-lived connection before the worker opens its own.
        Call MainUt.F작업로그기록(ParamConn, "장부마감 " & MDATEPR & " ~ " & MDATESU, "마감", False, "", 0, "Windows")
        ParamConn.Close()

        Call F장부마감()

    End Sub

    ''' <summary>
    ''' The two year spinners are kept equal. NumericUpDown raises ValueChanged only when the value
    ''' actually changes, so the pair does not loop.
    ''' </summary>
    Private Sub tbYear1_ValueChanged(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles tbYear1.ValueChanged
        Me.tbYear2.Value = Me.tbYear1.Value
    End Sub

    Private Sub tbYear2_ValueChanged(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles tbYear2.ValueChanged
        Me.tbYear1.Value = Me.tbYear2.Value
    End Sub

    ''' <summary>
    ''' Keeps the start month no later than the end month by pushing the end month up.
    ''' </summary>
    Private Sub tbMonth1_ValueChanged(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles tbMonth1.ValueChanged
        If tbMonth1.Value > tbMonth2.Value Then
            tbMonth2.Value = tbMonth1.Value
        End If
    End Sub

    ''' <summary>
    ''' The reverse rule: lowering the end month below the start pulls the start month down.
    ''' </summary>
    Private Sub tbMonth2_ValueChanged(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles tbMonth2.ValueChanged
        If tbMonth2.Value < tbMonth1.Value Then
            tbMonth1.Value = tbMonth2.Value
        End If
    End Sub

    ''' <summary>
    ''' Works from any control because KeyPreview is set in Load.
    ''' </summary>
    Private Sub ILMAGAM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Stops a running close by aborting its thread; in forced mode the caller sees Cancel.
    ''' </summary>
    Private Sub bt취소_Click(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles bt취소.Click
        If thSTOCK IsNot Nothing Then
            thSTOCK.Abort()
        End If

        If is강제총결산 Then
            Me.DialogResult = DialogResult.Cancel
        End If

        Me.Close()
    End Sub

    Public Sub F거래처집계(ByVal o일계표메인 As ILGEPR, ByVal ParamConn As OleDbConnection, ByVal WORKDATE As String, ByVal is상호순 As Boolean)
        ' Builds per-customer daily totals for the daily report. Voucher rows are copied into
        ' al전표집계, summed into parallel per-customer arrays, paired with carried-forward balances,
        ' then optionally sorted by name into al거래처집계.
        Dim al전표집계, al거래처배열, al집계내역, al거래처집계순서, 거래처별이월금액 As ArrayList
        Dim nFPANVAT, read년월 As Integer
        Dim 거래처배열() As Integer
        Dim m안될일 As Decimal
        Dim 재고손익(), 거배입(), 거복입(), 경비(), 조정금액(), 거복출(), 판출(), 판입(), 복입(), m인수금(), 복출(), 거배출() As Decimal
        Dim 전표번호순번 As Integer
        Dim rDate2 As String
        Dim rTYPE3, j As Integer
        Dim m금액, m이익 As Decimal
        Dim i, k1, k, rTYPE2 As Integer
        Dim m금월입금, m원가 As Decimal
        Dim l月, om거래처배열순번 As Integer
        Dim rCODE As Integer
        Dim m수량, 조정금액_Price, m손실 As Decimal

        ' Parallel arrays indexed by a customer's position in 거래처배열; all of them grow together so
        ' the indices stay aligned.
        ReDim 거래처배열(-1)
        ReDim 조정금액(-1)

        ' Also clears IYARR, which this method fills while margins are on, and sets bChanged.
        Call ARRAYALLZERO() '다른 루틴 배열에 넣어준다.

        If config.svILGE_IG >= 1 Then
            NO_IYARR = True
        Else
            NO_IYARR = False
        End If

        al전표집계 = New ArrayList

        dv전표.RowFilter = "일자 = '" & WORKDATE & "' AND 전표구분 <> 0"

        For i = 0 To dv전표.Count - 1
            nFPANVAT = dv전표.Item(i).Item("FPANVAT")
            rDate2 = dv전표.Item(i).Item("과거일자")
            rTYPE2 = dv전표.Item(i).Item("과거전표번호")
            rTYPE3 = dv전표.Item(i).Item("미수발행")
            read년월 = dv전표.Item(i).Item("판매처")
            k = dv전표.Item(i).Item("품명번호")
            m금액 = dv전표.Item(i).Item("금액")
            m수량 = dv전표.Item(i).Item("수량")
            m이익 = dv전표.Item(i).Item("총금액")
            m손실 = dv전표.Item(i).Item("이익")
            전표번호순번 = dv전표.Item(i).Item("실재고")

            ' Types 11, 12, 22 and 23 get a second entry with types 20, 21, 25 and 38, with 판매처
            ' and 실재고 swapped, so the other customer is counted too; for 11 and 12, 금액 and 수량 are
            ' also swapped.
            al전표집계.Add(New Object() {nFPANVAT, rDate2, util.F옛날계정(rTYPE2), rTYPE3, read년월, k, m금액, m수량, m이익, m손실, 전표번호순번})

            Select Case rTYPE2
                Case 11
                    al전표집계.Add(New Object() {nFPANVAT, rDate2, 20, rTYPE3, 전표번호순번, k, m수량, m금액, m이익, m손실, read년월})

                Case 12
                    al전표집계.Add(New Object() {nFPANVAT, rDate2, 21, rTYPE3, 전표번호순번, k, m수량, m금액, m이익, m손실, read년월})

                Case 22
                    al전표집계.Add(New Object() {nFPANVAT, rDate2, 25, rTYPE3, 전표번호순번, k, m금액, m수량, m이익, m손실, read년월})

                Case 23
                    al전표집계.Add(New Object() {nFPANVAT, rDate2, 38, rTYPE3, 전표번호순번, k, m금액, m수량, m이익, m손실, read년월})
            End Select
        Next

        For i = 0 To al전표집계.Count - 1
            nFPANVAT = al전표집계(i)(0)
            rDate2 = al전표집계(i)(1)
            rTYPE2 = al전표집계(i)(2)
            rTYPE3 = al전표집계(i)(3)
            read년월 = al전표집계(i)(4)
            k = al전표집계(i)(5)
            m금액 = al전표집계(i)(6)
            m수량 = al전표집계(i)(7)
            m이익 = al전표집계(i)(8)
            m손실 = al전표집계(i)(9)
            전표번호순번 = al전표집계(i)(10)

            ' rCODE maps the added types back to their source type for the Q원가 lookup: 20→11,
            ' 21→12, 25→22, 38→23.
            Select Case rTYPE2
                Case 20
                    rCODE = 11
                Case 21
                    rCODE = 12
                Case 23
                    rCODE = 21
                Case 25
                    rCODE = 22
                Case 38
                    rCODE = 23
                Case Else
                    rCODE = rTYPE2
            End Select

            ' Entries without a positive customer code are skipped entirely.
            If read년월 > 0 Then
                ' A customer is looked up, or appended to every parallel array, and l月 becomes its
                ' index.
                l月 = util.ASCAN(거래처배열, read년월) '이월금액 배열 산출

                If l月 = -1 Then
                    util.AADD(거래처배열, read년월)
                    util.arrDecADD(조정금액, 0)
                    util.arrDecADD(거배출, 0)
                    util.arrDecADD(판출, 0)
                    util.arrDecADD(판입, 0)
                    util.arrDecADD(경비, 0)
                    util.arrDecADD(복출, 0)
                    util.arrDecADD(거복출, 0)
                    util.arrDecADD(복입, 0)
                    util.arrDecADD(m인수금, 0)
                    util.arrDecADD(거복입, 0)
                    util.arrDecADD(거배입, 0)
                    util.arrDecADD(재고손익, 0)

                    l月 = 거래처배열.GetUpperBound(0)
                End If

                'm이익, m손실 : 거래처 지급금
                If Not NO_IYARR Then
                    ' Margins are computed for sale types 1, 3, 19 and 25; 복입 collects each
                    ' customer's share.
                    If util.ASCAN(New Integer() {1, 3, 19, 25}, rTYPE2) > -1 Then
                        If util.ASCAN(New Integer() {1, 3, 19, 25}, rTYPE2) > -1 And m금액 >= 0 Then
                            m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rCODE, k, m금액, m수량, nFPANVAT, -1, "")
                            조정금액_Price = MainUt.ITEMMARG(k, m수량, m원가, m금액)

                            복입(l月) = 복입(l月) + 조정금액_Price

                            If rTYPE2 = 1 Then '현출윤
                                IYARR(eIYARR.현출윤) = IYARR(eIYARR.현출윤) + 조정금액_Price
                            ElseIf rTYPE2 = 3 Then
                                IYARR(eIYARR.외출윤) = IYARR(eIYARR.외출윤) + 조정금액_Price
                            ElseIf rTYPE2 = 19 Then
                                IYARR(eIYARR.장판매윤) = IYARR(eIYARR.장판매윤) + 조정금액_Price
                                IYARR(eIYARR.판매수수료) = IYARR(eIYARR.판매수수료) + m손실
                                복입(l月) = 복입(l月) - m손실
                            ElseIf rTYPE2 = 25 Then
                                IYARR(eIYARR.장판매윤) = IYARR(eIYARR.장판매윤) + 조정금액_Price
                            End If
                        ElseIf util.ASCAN(New Integer() {1, 3, 19, 25}, rTYPE2) > -1 And m금액 < 0 And config.svBANIB_SUN = 0 Then
                            ' Return margins, only when config.svBANIB_SUN is 0; 복입 is reduced by
                            ' the margin.
                            m원가 = MainUt.Q원가(oDatePrice, rDate2, rTYPE3, rCODE, k, m금액, m수량, nFPANVAT, -1, "")
                            조정금액_Price = MainUt.ITEMMARG(k, m수량, m원가, m금액)

                            복입(l月) = 복입(l月) - 조정금액_Price
                            If rTYPE2 = 10 Then
                                IYARR(eIYARR.반입윤) = IYARR(eIYARR.반입윤) + 조정금액_Price
                            ElseIf rTYPE2 = 19 Then
                                IYARR(eIYARR.장반품윤) = IYARR(eIYARR.장반품윤) + 조정금액_Price
                                IYARR(eIYARR.판매수수료) = IYARR(eIYARR.판매수수료) - util.ABS(m손실)
                                복입(l月) = 복입(l月) + util.ABS(m손실)
                            ElseIf rTYPE2 = 25 Then
                                IYARR(eIYARR.장반품윤) = IYARR(eIYARR.장반품윤) + 조정금액_Price
                            Else
                                IYARR(eIYARR.반입윤) = IYARR(eIYARR.반입윤) + 조정금액_Price
                            End If
                        End If
                    End If
                End If

                'm이익, m손실 : 거래처 실수금액
                If (rTYPE2 = 1 Or rTYPE2 = 3 Or rTYPE2 = 25) And m금액 >= 0 Then
                    판출(l月) = 판출(l月) + m이익
                    ' With config.svFPANVAT 2 the 이익 column is added to the customer's sales as
                    ' well.
                    If config.svFPANVAT = 2 Then 판출(l月) = 판출(l月) + m손실
                    If rTYPE2 = 1 Then
                        복출(l月) = 복출(l月) + (m이익 + m손실)
                    End If
                ElseIf (rTYPE2 = 1 Or rTYPE2 = 3 Or rTYPE2 = 25) And m금액 < 0 Then
                    ' Returns are stored as absolute values, in the same way as in ILMAGAMF.
                    If rTYPE2 = 1 Or rTYPE2 = 3 Or rTYPE2 = 25 Then
                        판입(l月) = 판입(l月) + util.ABS(m이익)
                        If config.svFPANVAT = 2 Then 판입(l月) = 판입(l月) + util.ABS(m손실)
                    Else
                        판입(l月) = 판입(l月) + m이익
                        If config.svFPANVAT = 2 Then 판입(l月) = 판입(l月) + m손실
                    End If
                    If rTYPE2 = 1 Then
                        복출(l月) = 복출(l月) + (m이익 + m손실)
                    End If

                ElseIf rTYPE2 = 2 Or rTYPE2 = 4 Or rTYPE2 = 38 Then
                    '2004-06-24 - 반입을 직입으로 수정
                    거복출(l月) = 거복출(l月) + m이익
                    ' Purchases are summed the same way, with the 이익 column added only when
                    ' config.svFPANVAT is 2.
                    If config.svFPANVAT = 2 Then 거복출(l月) = 거복출(l月) + m손실

                    ' A cash purchase is also counted in 거배출 with its 이익 part included.
                    If rTYPE2 = 2 Then
                        거배출(l月) = 거배출(l月) + (m이익 + m손실)
                    End If

                ElseIf rTYPE2 = 5 Then
                    복출(l月) = 복출(l月) + (m이익 + m손실)
                ElseIf rTYPE2 = 6 Then
                    거배출(l月) = 거배출(l月) + (m이익 + m손실)
                ElseIf rTYPE2 = 19 And m금액 >= 0 Then
                    판출(l月) = 판출(l月) + (m이익 - m손실)
                ElseIf rTYPE2 = 19 And m금액 < 0 Then
                    판입(l月) = 판입(l月) + util.ABS(m이익 - m손실)

                ElseIf rTYPE2 = 16 Or rTYPE2 = 11 Or rTYPE2 = 21 Or rTYPE2 = 8 Or rTYPE2 = 22 Then
                    ' Type 22 subtracts the 이익 column; the other expense types add it.
                    If rTYPE2 = 8 Then
                        경비(l月) = 경비(l月) + (m이익 + m손실)
                    ElseIf rTYPE2 = 22 Then
                        경비(l月) = 경비(l月) + (m이익 - m손실)
                    Else
                        경비(l月) = 경비(l月) + (m이익 + m손실)
                    End If

                ElseIf rTYPE2 = 9 Or rTYPE2 = 19 Or rTYPE2 = 12 Or rTYPE2 = 20 Then
                    ' Type 9 goes to 조정금액 when positive and to 경비 negated otherwise.
                    If rTYPE2 = 9 Then
                        If m이익 + m손실 > 0 Then
                            조정금액(l月) = 조정금액(l月) + (m이익 + m손실)
                        Else
                            경비(l月) = 경비(l月) + ((m이익 + m손실) * -1)
                        End If

                    ElseIf rTYPE2 = 12 Or rTYPE2 = 20 Then
                        조정금액(l月) = 조정금액(l月) + m이익

                    ElseIf rTYPE2 = 19 Then
                        조정금액(l月) = 조정금액(l月) + (m이익 - m손실)

                    Else
                        조정금액(l月) = 조정금액(l月) + (m이익 + m손실)

                    End If

                ElseIf rCODE = 21 Then
                    ' Only entries with rTYPE2 23 get here, because 21 is already taken by the
                    ' expense branch above.
                    m인수금(l月) = m인수금(l月) + m이익
                    If config.svFPANVAT = 2 Then m인수금(l月) = m인수금(l月) + m손실

                End If

            End If

        Next

        '총금액 수금액
        '반입은 실금액에 포함시킴
        '2004-12-09 현입,외입 구분없이 pro_수수료 변환 - 상호명으로 변환시에는 조건 false

        al거래처집계 = New ArrayList
        al거래처집계순서 = New ArrayList
        al집계내역 = New ArrayList
        al거래처배열 = New ArrayList
        거래처별이월금액 = New ArrayList

        '일계표에서 거래처 상호순일 경우에도 상호별로 순서를 바꾸어 주는 것이 아니라 거래처별로
        '분리 집계만 해준다. 순서바꾸기는 해줄필요가 없을 것으로 생각된다.
        For i = 0 To 조정금액.GetUpperBound(0)
            ' Copies the customer codes into an ArrayList for the balance lookup.
            al거래처배열.Add(거래처배열(i))
        Next

        거래처별이월금액 = MainUt.CUSTJAN_DATE_DV(o일계표메인.dv전표번호순, o일계표메인.dv거래처이월, WORKDATE, al거래처배열, -1, Nothing, Nothing, False)

        ' 거래처별이월금액 is read at index i, so CUSTJAN_DATE_DV has to return one value per customer in
        ' al거래처배열 order.
        For i = 0 To 조정금액.GetUpperBound(0)
            m안될일 = 거래처별이월금액(i)

            ' For example, 판출 500 + 거배출 0 + 조정금액 100 - (거복출 0 + 복출 200 + 경비 50) = 350.
            m금월입금 = (판출(i) + 거배출(i) + 조정금액(i)) - (거복출(i) + 복출(i) + 경비(i))

            ' Setting 38 rescans dv전표 per customer by 복수전표번호, which replaces the day filter on
            ' dv전표.
            If config.cfgFWORK = 38 Then
                '상호별 복마금액 집계
                dv전표.RowFilter = "과거전표번호=4 AND 복수전표번호=" & 거래처배열(i)
                For j = 0 To dv전표.Count - 1
                    rTYPE2 = dv전표.Item(j).Item("과거전표번호")
                    m이익 = dv전표.Item(j).Item("총금액")
                    m손실 = dv전표.Item(j).Item("이익")

                    If rTYPE2 = 1 Or rTYPE2 = 3 Or rTYPE2 = 25 Then
                        거배입(i) = 거배입(i) + m이익
                        If config.svFPANVAT = 2 Then 거배입(i) = 거배입(i) + m손실
                    ElseIf rTYPE2 = 2 Or rTYPE2 = 4 Or rTYPE2 = 38 Then
                        재고손익(i) = 재고손익(i) + m이익
                        If config.svFPANVAT = 2 Then 재고손익(i) = 재고손익(i) + m손실
                    ElseIf rTYPE2 = 21 Then
                        거복입(i) = 거복입(i) + m이익
                        If config.svFPANVAT = 2 Then 거복입(i) = 거복입(i) + m손실
                    End If

                Next

            End If

            ' Row layout: name, sales, returns, net, then the remaining per-customer sums, the
            ' carried balance, and the margin and extra sums.
            al집계내역.Add(New Object() {o일계표메인.F거래처명(거래처배열(i), -1), 판출(i), 판입(i), 판출(i) - 판입(i), _
                복출(i), 경비(i), 거복출(i), 거배출(i), 조정금액(i), m안될일, 복입(i) _
                , 거배입(i), m인수금(i), 거복입(i), 재고손익(i)})

            o일계표메인.F거래처명(거래처배열(i), om거래처배열순번)

            ' Sort key: the name padded to 20 characters, then the order number from characters 21
            ' to 25, and the original index in the last 5 characters.
            al거래처집계순서.Add(util.ASPACE(o일계표메인.F거래처명(거래처배열(i), -1), 20) & util.drSTR(om거래처배열순번, 5) & util.drSTR(i, 5))

        Next

        ' Without name order, the rows keep the order in which customers first appeared that day.
        If is상호순 Then
            '2005-02-08 index idx 함수 부운영상 정렬대상 text 를 20 characters 의 legnth 로 제한한다.
            al거래처집계순서.Sort()
        End If

        '정렬 상호순대상내역을 배열에 add
        For i = 0 To al거래처집계순서.Count - 1
            ' The index back into al집계내역 is parsed from the key's last five characters, and the
            ' order number from characters 21 to 25.
            k1 = CInt(util.drVAL(util.drRIGHT(al거래처집계순서.Item(i), 5), True))
            om거래처배열순번 = CInt(util.drVAL(util.SUBS(al거래처집계순서.Item(i), 21, 5), True))

            ' With ck회계구분제외 checked, customers whose order number falls outside 1..9 are left out.
            If o일계표메인.ck회계구분제외.Checked AndAlso (om거래처배열순번 < 1 Or om거래처배열순번 > 9) Then
                Continue For
            End If

            al거래처집계.Add(New Object() {al집계내역(k1)(0), al집계내역(k1)(1) _
                , al집계내역(k1)(2), al집계내역(k1)(3) _
                , al집계내역(k1)(4), al집계내역(k1)(5) _
                , al집계내역(k1)(6), al집계내역(k1)(7) _
                , al집계내역(k1)(8), al집계내역(k1)(9) _
                , al집계내역(k1)(10), al집계내역(k1)(11) _
                , al집계내역(k1)(12), al집계내역(k1)(13) _
                , al집계내역(k1)(14)})
        Next

    End Sub

    ''' <summary>
    ''' tmFocus fires once after the form opens, disables itself and then focuses the form.
    ''' </summary>
    Private Sub Timer1_Tick_1(ByVal 가X As System.Object, ByVal 나X As System.EventArgs) Handles tmFocus.Tick
        Me.tmFocus.Enabled = False
        Me.Focus()
    End Sub

    ''' <summary>
    ''' After confirmation, zeroes the listed columns in every 월계 row, since the UPDATE has no WHERE
    ''' clause.
    ''' </summary>
    Private Sub bt초기화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt초기화.Click
        If MsgBox("장부 전체 기록을 초기화 합니다. 개수,수량단위는 반드시 유지하십시요", MsgBoxStyle.YesNo, "장부 초기화") = MsgBoxResult.Yes Then
            Dim pCmd As OleDbCommand
            Dim pConn As OleDbConnection = New OleDbConnection(config.ConnStr)
            pConn.Open()

            pCmd = pConn.CreateCommand()

            pCmd.CommandText = "UPDATE [월계] SET [당월잔고]=0,[금월수당] = 0,[금월손익]=0,[금월경상손익]=0,[금월매입]=0,[금월매출]=0 "
            pCmd.ExecuteNonQuery()

            pConn.Close()
            MsgBox("초기화완료됨")
        End If
    End Sub

End Class
