Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic

Imports System.Threading
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class frmMisuJego

    ''' <summary>
    ''' Rolls the transactions of the selected months into the customer, employee, ledger-account
    ''' and head-office stock balance tables on a worker thread, then flags those months as closed.
    ''' Load starts F미수처리 on ts. It loads each enabled balance table into ds or a DataTable and
    ''' sizes the marker arrays, then calls FmisuNextDay once per entry of aMisuStat, in order.
    ''' FmisuNextDay zeroes the month accumulators, has SQLGET read the month's rows into the shared
    ''' *_set fields and feed them, then writes the totals into the loaded rows and saves them
    ''' through the command-builder adapters. BARSTEP and tmBar_Tick report progress and elapsed
    ''' time.
    ''' </summary>
    Public oDr As Dr_Web

    ''' <summary>
    ''' Each is* flag switches one balance family on: customers (is거래처결산), head-office stock
    ''' (is본사재고결산), employees (is사원결산) and ledger accounts (is회계결산). Both the loading steps and
    ''' FmisuNextDay read them, so they must be set before the form loads and must stay unchanged
    ''' for the whole run.
    ''' </summary>
    Public is거래처결산 As Boolean
    Public is본사재고결산 As Boolean
    Public is사원결산 As Boolean
    Public is회계결산 As Boolean
    ''' <summary>
    ''' When True, every loaded row is rewritten for the month even without activity. Customer and
    ''' employee rows are all marked, and in the ledger and stock passes the activity test is
    ''' bypassed.
    ''' </summary>
    Public isMakeAll As Boolean


    ''' <summary>
    ''' Months to process, in order. Each entry is passed as SDATE to FmisuNextDay and later used to
    ''' select the rows that are flagged closed. Entry 0 also supplies, through util.drLEFT(..., 2),
    ''' the suffix of the yearly table names, so all entries must share that prefix. An empty array
    ''' raises an index error at the first aMisuStat(0).
    ''' </summary>
    Public aMisuStat() As String
    ''' <summary>
    ''' Optional restriction to item codes. Empty means all items, and it is the only case in which
    ''' the months are flagged closed afterwards. With 1 to 2000 entries the codes become a filter
    ''' in the item query. With more than 2000 the filter stays empty, so every item is loaded, but
    ''' the stock pass still skips items not in the list.
    ''' </summary>
    Public al처리품목 As ArrayList
    ''' <summary>
    ''' Scratch row reused whenever a missing customer, employee or item balance row is created. It
    ''' carries no state from one use to the next.
    ''' </summary>
    Private Row_sABC As DataRow


    ''' <summary>
    ''' Worker thread that runs F미수처리. frmMisuJego_Closing aborts it whenever it has been created.
    ''' </summary>
    Private ts As Thread
    Private SqlCOM As String
    ''' <summary>
    ''' Both flags are set inside FmisuNextDay and never cleared in this class, so once a month
    ''' turns them on they stay on for every later month and call. isTrueCon1 enables the
    ''' yearly-total rebuild. isTrueCon2 also requires the month to be at or after the current-clock
    ''' prefix, and it drives the extra stock marking and copying.
    ''' </summary>
    Private isTrueCon1 As Boolean
    Private isTrueCon2 As Boolean

    ''' <summary>
    ''' Customer accumulators indexed by customer code 0..nJunMax and zeroed at the start of every
    ''' month. arr1 takes the DAECHAF/DAECHAF2 results, arr2 and arr3 the PANVAT amounts, and arr4
    ''' and arr5 the gross amounts, following the tax-code tables in EttADDtmp. They are written to
    ''' the month columns of dv_Ett in the order arr2, arr3, arr4, arr5, arr1.
    ''' </summary>
    Private arr1() As Decimal
    Private arr2() As Decimal
    Private arr3() As Decimal
    Private arr4() As Decimal
    Private arr5() As Decimal
    Private arr6() As Decimal
    ''' <summary>
    ''' Maps a customer code to its default ledger account. It is filled once from dv_EttBal before
    ''' the month loop, and AccCDarr falls back to it when the transaction's own account numbers do
    ''' not qualify.
    ''' </summary>
    Private arr7() As Decimal
    ''' <summary>
    ''' Employee accumulators indexed by employee code 0..nSAMax, zeroed every month and filled by
    ''' qjADDtmp. They are written to dv_EmpiC in the order arr9, arr10, arr11, arr12, arr8.
    ''' </summary>
    Private arr8() As Decimal
    Private arr9() As Decimal
    Private arr10() As Decimal
    Private arr11() As Decimal
    Private arr12() As Decimal
    ''' <summary>
    ''' Per-account totals for the two sides posted by AccCDarr. They are indexed
    ''' 0..config.x계정최대인덱스, zeroed every month, and become the month columns strBAN1 and strBAN2 of
    ''' dv_Acc2.
    ''' </summary>
    Private arr13() As Decimal
    Private arr14() As Decimal

    ''' <summary>
    ''' Chooses the storage for per-item markers and amounts. False uses aEtt and aEtt_Arr indexed
    ''' directly by item code; True uses the sorted tables m_dt_Ett and m_dt_item. It turns True
    ''' when the highest item code exceeds 2,000,000: a maximum of 1,500,000 allocates arrays of
    ''' 1,500,001 slots, while 2,500,000 switches to tables holding only the items touched. It is
    ''' never reset to False.
    ''' </summary>
    Private isMulti As Boolean
    ''' <summary>
    ''' Per-item marker in array mode, where -1 means the item had activity. qWRT_set writes it and
    ''' isEditITEM읽기 reads it. It is sized once per run, so marks carry over from month to month.
    ''' </summary>
    Private aEtt() As Integer
    ''' <summary>
    ''' Table-mode counterpart of aEtt, with one row per marked item code. Lookups go through
    ''' dv_Ettdr, whose sort on the code column makes Find work.
    ''' </summary>
    Private dv_Ettdr As DataView
    Private m_dt_Ett As DataTable
    ''' <summary>
    ''' Signed quantity per item for the current month in array mode. Ett_ADD_set sums into it and
    ''' ItemMARR읽기 reads it. FmisuNextDay re-creates it, or m_dt_item in table mode, empty at the
    ''' start of each month.
    ''' </summary>
    Private aEtt_Arr() As Decimal

    Private dv_itemdr As DataView
    Private m_dt_item As DataTable

    ''' <summary>
    ''' Customer and employee activity markers sized by the highest code, where -1 means the balance
    ''' row must be written. They are sized once per run and not cleared between months, so a code
    ''' marked in an earlier month is rewritten in later months with that month's totals.
    ''' </summary>
    Private aETTARR() As Integer
    Private aSANARR() As Integer
    ''' <summary>
    ''' Account activity markers indexed by account code. A value of -1 makes FmisuNextDay write
    ''' arr13/arr14 into that account's month columns.
    ''' </summary>
    Private aEMPI() As Integer
    Private sCHUL As String
    Private sWIT As String
    Private sYOIP As String
    Private sMISUJEGO As String
    ''' <summary>
    ''' Highest customer and employee codes read from the database. They size aETTARR, aSANARR and
    ''' the matching accumulators, and the first pass in FmisuNextDay skips any code that is not
    ''' below the array length.
    ''' </summary>
    Private nJunMax As Integer
    Private nSAMax As Integer
    ''' <summary>
    ''' Highest item code. It sizes aEtt and aEtt_Arr and decides isMulti, and SQLGET skips stock
    ''' updates for item codes above it.
    ''' </summary>
    Private EttItemMax As Integer

    ''' <summary>
    ''' Shared DataSet for the customer, employee, ledger and customer-account tables. Each adapter
    ''' fills a named table and later updates the same name, so the fill and update names must
    ''' match.
    ''' </summary>
    Private ds As DataSet
    ''' <summary>
    ''' Reassigned for each adapter. Each builder stays attached to the adapter it was built on, and
    ''' that is what gives each later Update its generated commands.
    ''' </summary>
    Private myCB As OleDbCommandBuilder
    Private ett_dac_계정 As OleDbCommandBuilder

    ''' <summary>
    ''' Customer balance adapter. dv_Ett is sorted for Find by customer code and filtered by
    ''' RowFilter, so a row added in FmisuNextDay must pass that filter for the following Find to
    ''' see it.
    ''' </summary>
    Private e_dat As OleDbDataAdapter
    Private dv_Ett As DataView
    ''' <summary>
    ''' Customer-to-account table. It is used only to fill arr7.
    ''' </summary>
    Private ETTDAPT As OleDbDataAdapter
    Private dv_EttBal As DataView

    ''' <summary>
    ''' Employee balance adapter and view, loaded only when config.svFACC2 = 2. Like dv_Ett, the
    ''' view is sorted for Find by employee code.
    ''' </summary>
    Private empi_dap_거래처 As OleDbDataAdapter
    Private dv_EmpiC As DataView
    Private ett_dat_계정 As OleDbDataAdapter
    Private dv_EmpiAcc As DataView
    ''' <summary>
    ''' Ledger balance adapter and view. dv_Acc2 is sorted so FmisuNextDay can Find each account
    ''' code from 1 to config.x계정최대인덱스.
    ''' </summary>
    Private acc_dap_계정 As OleDbDataAdapter
    Private dv_Acc2 As DataView

    ''' <summary>
    ''' Item balance rows for the year, restricted by sItemMaerch. The DefaultView is sorted by code
    ''' for Find. FmisuNextDay replaces the adapter and the table when it has to insert missing
    ''' items.
    ''' </summary>
    Private itemdr1_Adapt As OleDbDataAdapter
    Private dt_item As DataTable

    ''' <summary>
    ''' Head-office stock rows. They decide which items get their month column written, and they
    ''' receive copied values when isTrueCon2 is on.
    ''' </summary>
    Private etcdr_Adapt As OleDbDataAdapter
    Private dt_Etc As DataTable

    ''' <summary>
    ''' SQLGET copies each transaction row into sts, iTaxcd_set, iCdInx_set, iItemCode_set, nDR,
    ''' iCdInx_set2 and iCDNO_set. The accumulator methods read these fields instead of taking
    ''' parameters, so each one must run after a row is loaded and before the next row overwrites
    ''' them.
    ''' </summary>
    Private sts As String

    Private iItemCode_set As Integer
    Private SABYUN As Integer
    Private iTaxcd_set As Integer
    Private iCdInx_set As Integer
    Private iCdInx_set2 As Integer
    Private iCodeII_set As Integer
    Private iCDNO_set As Integer
    Private iJejo_set As Integer
    Private nDR As Decimal
    Private nCR As Decimal
    Private iWon_set As Decimal
    Private ivat_set As Decimal
    ''' <summary>
    ''' Start time of the run in milliseconds of config.x가상시계, taken when F미수처리 begins. tmBar_Tick
    ''' subtracts it to get the elapsed time.
    ''' </summary>
    Private jsCNT As Long
    ''' <summary>
    ''' Result of the item-list filter for the current stock row in FmisuNextDay.
    ''' </summary>
    Private isPanToanOK As Boolean
    ''' <summary>
    ''' Item filter text. It is empty for no restriction; otherwise it is the joined codes wrapped
    ''' in literals. The item query, the stock query, SQLGET and the item reload in FmisuNextDay all
    ''' reuse it, so it must be built before any of them runs.
    ''' </summary>
    Private sItemMaerch As String
    Private sItemMaerch_set As String
    ''' <summary>
    ''' This month's computed quantity for the current item. It is compared with the stored month
    ''' column, which is written only when the two differ.
    ''' </summary>
    Private mcur As Decimal
    ''' <summary>
    ''' Title prefix holding the month count. BARSTEP appends the current step text to it.
    ''' </summary>
    Private sMessage As String

    ''' <summary>
    ''' Closing then aborts the worker and returns Cancel while lbTIME is still visible.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The worker is aborted whenever one was created. lbTIME then decides the result: it is
    ''' visible only while F미수처리 runs, so a close during the run gives Cancel and a close after it
    ''' gives OK unless the run has already set Cancel.
    ''' </summary>
    Private Sub frmMisuJego_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If ts Is Nothing = False Then
            ts.Abort()
        End If

        If lbTIME.Visible Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ElseIf Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub frmMisuJego_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marks the key as handled before closing, so the focused control does not process
                ' it. KeyPreview, set in Load, is what routes the key to the form first.
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub frmMisuJego_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see Escape before the focused control does, for frmMisuJego_KeyDown.
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If

        ' Title prefix: a literal, the number of months, and a second literal.
        sMessage = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318670) & CStr(aMisuStat.Length) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318686)

        ' F미수처리 shows it again as its first visible step, so frmMisuJego_Closing can tell a
        ' running job from a finished one.
        lbTIME.Visible = False


        ' The whole carry-forward runs on this thread. Load returns at once, so the window stays
        ' responsive to Escape and bt취소.
        ts = New Thread(AddressOf Me.F미수처리)
        ts.Start()

        ' Starts the elapsed-time display, ticking every 300 ms as set in InitializeComponent.
        ' F미수처리 disables it when it finishes.
        tmBar.Enabled = True

    End Sub
    ''' <summary>
    ''' Second entry point, taking its connection string and item setting from oDr instead of
    ''' config. It sizes the item storage and loads the item and head-office stock tables the same
    ''' way F미수처리 does, but it loads no customer, employee or ledger tables. It then runs the same
    ''' month loop and closing marks, and returns True only when every month succeeded.
    ''' </summary>
    Public Function F무화면실행(ByVal oDr As Dr_Web) As Boolean
        Dim oCon1 As OleDbConnection
        Dim rsCom As OleDbCommand
        Dim sSTR As String
        Dim CNT As Integer
        Dim sCDNO As Integer
        Dim TEMP As Boolean
        Dim sDate As String
        Dim sCOM As String
        Dim adUp As OleDbDataAdapter
        Dim dtUp As DataTable
        Dim dvUp As DataView

        ' The body sits in the Else branch, so it runs only when this call returns False.
        ' Otherwise the function returns its default False.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7180) Then

        Else
            ' Sets the shared config.svFSONMAE from oDr's numeric setting, with 0 as the default.
            ' AccCDarr branches on it for tax codes 17, 18, 26 and 19.
            config.svFSONMAE = CInt(oDr.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318698), CStr(0), ""))
            sSTR = util.drLEFT(aMisuStat(0), 2)
            sCHUL = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318716) + sSTR
            sWIT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318724) + sSTR
            sYOIP = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318736) + sSTR
            sMISUJEGO = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318744) + sSTR

            ds = New DataSet

            oCon1 = New OleDbConnection(oDr.ConnStr)
            Try
            oCon1.Open()

            ' svFJEGO = 1 turns item tracking on. Without it, no item storage, item table or stock
            ' table is prepared.
            If oDr.svFJEGO = 1 Then
                rsCom = oCon1.CreateCommand
                rsCom.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318754)
                ' Highest item code. The threshold below picks table storage instead of arrays.
                EttItemMax = CInt(rsCom.ExecuteScalar)

                Select Case EttItemMax
                    Case Is > 2000000
                        isMulti = True
                End Select

                If Not isMulti Then
                    ' Array storage has slots 0..EttItemMax, so any item code up to the maximum
                    ' indexes directly.
                    ReDim aEtt(EttItemMax)

                Else
                    m_dt_Ett = New DataTable
                    m_dt_Ett.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318850), System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318862))))
                    m_dt_Ett.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318890), System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318898))))
                    dv_Ettdr = New DataView(m_dt_Ett)
                    dv_Ettdr.RowStateFilter = DataViewRowState.CurrentRows
                    ' Sorting on the code column is what lets isEditITEM읽기 and qWRT_set use Find.
                    dv_Ettdr.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318930)
                End If
            End If

            sItemMaerch = ""
            sItemMaerch_set = ""

            If oDr.svFJEGO = 1 Then
                ' Empty list or more than 2000 codes: no filter. Otherwise the codes are joined
                ' with a separator literal.
                If al처리품목.Count = 0 Then
                    sItemMaerch = ""
                ElseIf al처리품목.Count > 2000 Then
                    sItemMaerch = ""
                Else
                    For CNT = 0 To al처리품목.Count - 1
                        sItemMaerch = sItemMaerch & al처리품목.Item(CNT) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318942)
                    Next
                    ' util.SUBS keeps all but the last character of the joined text before it is
                    ' wrapped in the two literals.
                    sItemMaerch = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318948) & util.SUBS(sItemMaerch, 1, sItemMaerch.Length - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318992)
                End If
                ' Query for the item balance rows of the year suffix sSTR, narrowed by sItemMaerch
                ' when that is not empty.
                sCOM = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319000) & sSTR & sItemMaerch & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319036)
                itemdr1_Adapt = New OleDbDataAdapter(sCOM, oCon1)

                ' Supplies the insert and update commands that itemdr1_Adapt.Update needs later in
                ' FmisuNextDay.
                ett_dac_계정 = New OleDbCommandBuilder(itemdr1_Adapt)
                dt_item = New DataTable
                itemdr1_Adapt.Fill(dt_item)

                ' The sorted DefaultView lets FmisuNextDay Find item rows by code.
                dt_item.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319076)
            End If

            '본사재고
            If is본사재고결산 Then
                If oDr.svFJEGO = 1 Then
                    ' The stock query reuses the item filter text, so both tables follow the same
                    ' item restriction.
                    sCOM = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319096) & util.STRT(sItemMaerch, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319170), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319190))

                    etcdr_Adapt = New OleDbDataAdapter(sCOM, oCon1)
                    myCB = New OleDbCommandBuilder(etcdr_Adapt)

                    dt_Etc = New DataTable
                    etcdr_Adapt.Fill(dt_Etc)

                    dt_Etc.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319202)
                End If
            End If

            ' Months run in order, and the loop stops at the first failure, leaving later months
            ' untouched. The last month gets the first flag literal and the earlier months the
            ' second; FmisuNextDay compares the flag to decide on the yearly-total rebuild.
            TEMP = True
            For CNT = 0 To aMisuStat.Length - 1
                sDate = aMisuStat(CNT)
                If Not FmisuNextDay(oCon1, sDate, util.StrIF(CNT = aMisuStat.Length - 1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319214), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319222))) Then
                    TEMP = False
                    Exit For
                End If
            Next

            ' Months are flagged closed only after a full run (no item restriction) in which every
            ' month succeeded.
            If al처리품목.Count = 0 Then
                If TEMP Then


                    For CNT = 0 To aMisuStat.Length - 1
                        ' Each month's rows come from a query built around its entry. The flag
                        ' column is set to 1 on every row, and the command builder turns those
                        ' edits into updates.
                        adUp = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319232) & aMisuStat(CNT) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319324), oCon1)
                        dtUp = New DataTable
                        adUp.Fill(dtUp)


                        myCB = New OleDbCommandBuilder(adUp)
                        dvUp = New DataView(dtUp)
                        dvUp.RowStateFilter = DataViewRowState.CurrentRows
                        For sCDNO = 0 To dvUp.Count - 1
                            dvUp.Item(sCDNO).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319330)) = 1
                        Next

                        adUp.Update(dtUp)
                    Next
                End If
            End If

            Finally
                oCon1.Close()
            End Try

            ' True only when every month returned True.
            F무화면실행 = TEMP
        End If

    End Function
    Public Sub F무화면실행()
        ' Runs F미수처리 synchronously on the caller's thread instead of on ts.
        F미수처리()
    End Sub


    ''' <summary>
    ''' Adds one step to the progress bar and shows the percentage and the step text. If the planned
    ''' maximum is too small, the maximum grows so Value never exceeds it: at Value 50 of Maximum
    ''' 50, the next call makes it 51 of 51 and shows 100.
    ''' </summary>
    Private Sub BARSTEP(ByVal xSTR As String)

        ' Progress is shown on the thread that owns the form.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf BARSTEP), xSTR)
            Exit Sub
        End If

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7184) Then

        Else
            If PBar1.Maximum < PBar1.Value + 1 Then
                PBar1.Maximum = PBar1.Value + 1
            End If

            PBar1.Value += 1

            ' Whole-number percentage: Value 17 of Maximum 51 gives 33.33, shown as 33 followed by
            ' the unit literal.
            lbPer.Text = util.ROUND(CDec(PBar1.Value / PBar1.Maximum * 100), 0) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319342)
            Me.Text = sMessage + xSTR
        End If


    End Sub

    ''' <summary>
    ''' Shows lbTIME with the given text, on the thread that owns the form.
    ''' </summary>
    Private Sub 시간표시(ByVal sText As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf 시간표시), sText)
            Exit Sub
        End If
        lbTIME.Text = sText
        lbTIME.Visible = True
    End Sub

    ''' <summary>
    ''' Sets the planned step count and empties the bar, on the thread that owns the form.
    ''' </summary>
    Private Sub 진행초기화(ByVal nMax As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf 진행초기화), nMax)
            Exit Sub
        End If
        PBar1.Maximum = nMax
        PBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Ends the run on the thread that owns the form and closes it with OK or Cancel.
    ''' </summary>
    Private Sub 작업종료(ByVal isOK As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Boolean)(AddressOf 작업종료), isOK)
            Exit Sub
        End If
        ' Hidden before closing, so frmMisuJego_Closing treats the run as finished. The timer
        ' stops so the elapsed time freezes.
        lbTIME.Visible = False
        tmBar.Enabled = False

        If isOK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Main run on the worker thread. It loads every enabled table once, builds arr7, runs
    ''' FmisuNextDay month by month and flags the months closed, then hides lbTIME, stops the timer
    ''' and closes the window with OK or Cancel. The work runs only when the call below returns
    ''' False.
    ''' </summary>
    Private Sub F미수처리()

        Dim myCom As OleDbCommand
        Dim oCon1 As OleDbConnection
        Dim sSTR As String
        Dim CNT As Integer
        Dim sCDNO As Integer
        Dim TEMP As Boolean
        Dim sDate As String
        Dim SANO As Integer
        Dim itemMax As Integer
        Dim sCOM As String
        Dim adUp As OleDbDataAdapter
        Dim dtUp As DataTable
        Dim dvUp As DataView

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7188) Then

        Else

            sSTR = util.drLEFT(aMisuStat(0), 2)
            ' Start time for the elapsed display in tmBar_Tick.
            jsCNT = util.ToMiliSECOND(config.x가상시계)
            ' Stays visible for the whole run; frmMisuJego_Closing reads it to tell an interrupted
            ' run from a finished one.
            시간표시(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319348))

            sCHUL = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319370) & sSTR
            sWIT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319378) & sSTR
            sYOIP = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319390) & sSTR
            sMISUJEGO = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319398) & sSTR
            ds = New DataSet
            ' Planned step count: 9 setup steps, plus 12 steps per month and one more each for the
            ' employee and item extras that FmisuNextDay can add. With 3 months, svFACC2 = 2 and
            ' svFJEGO = 1 this gives 9 + 14 × 3 = 51. BARSTEP raises the maximum if a run takes
            ' more steps.
            진행초기화(9 + (12 + IIf(config.svFACC2 = 2, 1, 0) + IIf(config.svFJEGO = 1, 1, 0)) * aMisuStat.Length)


            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319408))

            oCon1 = New OleDbConnection(config.ConnStr)
            Try
            oCon1.Open()

            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319424))

            ' Highest customer code. It sizes aETTARR here and the customer accumulators in every
            ' month.
            If is거래처결산 OrElse is회계결산 Then
                myCom = oCon1.CreateCommand
                myCom.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319442)
                nJunMax = CInt(myCom.ExecuteScalar)
                ReDim aETTARR(nJunMax)
            End If

            ' Highest employee code. It sizes aSANARR and the employee accumulators.
            If is사원결산 Then
                myCom = oCon1.CreateCommand
                myCom.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319540)
                nSAMax = CInt(myCom.ExecuteScalar)
                ReDim aSANARR(nSAMax)
            End If

            If config.svFJEGO = 1 Then
                myCom = oCon1.CreateCommand
                myCom.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319632)
                EttItemMax = CInt(myCom.ExecuteScalar)
                itemMax = EttItemMax

                ' More than 2,000,000 item codes switches to table storage; see isMulti.
                If itemMax > 2000000 Then
                    isMulti = True
                End If

                If Not isMulti Then
                    ReDim aEtt(EttItemMax)

                Else
                    m_dt_Ett = New DataTable
                    m_dt_Ett.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319728), System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319740))))
                    m_dt_Ett.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319768), System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319776))))
                    dv_Ettdr = New DataView(m_dt_Ett)
                    dv_Ettdr.RowStateFilter = DataViewRowState.CurrentRows
                    dv_Ettdr.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319808)
                End If
            End If

            '거래처
            If is거래처결산 Then
                ' Each of the nine setup branches calls BARSTEP exactly once, whether its part is
                ' enabled or not, so the 9 in the planned maximum always holds.
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319820) & sSTR)
                e_dat = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319840) & sSTR, oCon1)
                myCB = New OleDbCommandBuilder(e_dat)
                e_dat.Fill(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319880))
                dv_Ett = New DataView(ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319892)))
                dv_Ett.RowStateFilter = DataViewRowState.CurrentRows
                dv_Ett.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319904)
                ' The filtered, code-sorted view is what FmisuNextDay walks and searches with
                ' Find.
                dv_Ett.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319916)

            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319932))
            End If

            '사원
            If is사원결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319938) & sSTR)
                ' Employee balances load only when svFACC2 = 2. With any other setting the
                ' employee passes in FmisuNextDay are skipped as well.
                If config.svFACC2 = 2 Then
                    empi_dap_거래처 = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319958) & sSTR, oCon1)
                    myCB = New OleDbCommandBuilder(empi_dap_거래처)
                    empi_dap_거래처.Fill(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1319994))
                    dv_EmpiC = New DataView(ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320010)))
                    dv_EmpiC.RowStateFilter = DataViewRowState.CurrentRows
                    dv_EmpiC.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320026)
                    dv_EmpiC.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320038)

                End If
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320054))
            End If


            '회계
            If is회계결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320060) & sSTR)
                ' Ledger balances of the year. dv_Acc2 is searched by account code in
                ' FmisuNextDay.
                acc_dap_계정 = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320080) & sSTR, oCon1)
                myCB = New OleDbCommandBuilder(acc_dap_계정)

                acc_dap_계정.Fill(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320118))
                dv_Acc2 = New DataView(ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320128)))
                dv_Acc2.RowStateFilter = DataViewRowState.CurrentRows
                dv_Acc2.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320138)
                dv_Acc2.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320150)

            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320166))
            End If


            '품목
            sItemMaerch = ""
            sItemMaerch_set = ""
            If config.svFJEGO = 1 Then

                If isMulti Then
                    ' Step text shows the highest item code, formatted by util.TRA, and the year
                    ' suffix; the two branches differ only in their literals.
                    BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320172) & util.TRA(itemMax, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320200), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320226), -1, -1).Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320232) & sSTR)
                Else
                    BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320240) & util.TRA(itemMax, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320266), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320292), -1, -1).Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320298) & sSTR)
                End If
                ' Same filter rules as in F무화면실행: an empty list or more than 2000 codes means no
                ' filter.
                If al처리품목.Count = 0 Then
                    sItemMaerch = ""
                ElseIf al처리품목.Count > 2000 Then
                    sItemMaerch = ""
                Else
                    For CNT = 0 To al처리품목.Count - 1
                        sItemMaerch = sItemMaerch & al처리품목.Item(CNT) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320306)
                    Next
                    sItemMaerch = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320312) & util.SUBS(sItemMaerch, 1, sItemMaerch.Length - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320356)
                End If
                ' Item balance query for the year suffix, narrowed by the filter. FmisuNextDay
                ' reloads it with the same text after inserting rows.
                sCOM = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320364) & sSTR & sItemMaerch & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320400)
                itemdr1_Adapt = New OleDbDataAdapter(sCOM, oCon1)
                ett_dac_계정 = New OleDbCommandBuilder(itemdr1_Adapt)

                dt_item = New DataTable
                itemdr1_Adapt.Fill(dt_item)

                dt_item.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320440)
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320460))
            End If

            '본사재고
            If is본사재고결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320466))
                If config.svFJEGO = 1 Then
                    ' The stock query reuses the item filter text, so both tables cover the same
                    ' items.
                    sCOM = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320486) & util.STRT(sItemMaerch, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320560), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320580))
                    etcdr_Adapt = New OleDbDataAdapter(sCOM, oCon1)
                    myCB = New OleDbCommandBuilder(etcdr_Adapt)
                    dt_Etc = New DataTable
                    etcdr_Adapt.Fill(dt_Etc)
                    dt_Etc.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320592)
                End If
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320604))
            End If


            If is거래처결산 OrElse is회계결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320610))
                ' The customer-to-account map is loaded only here, and the arr7 loop below reads
                ' dv_EttBal, so the ledger step depends on this one having run.
                ETTDAPT = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320638), oCon1)
                myCB = New OleDbCommandBuilder(ETTDAPT)
                ETTDAPT.Fill(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320696))
                dv_EttBal = New DataView(ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320710)))
                dv_EttBal.RowStateFilter = DataViewRowState.CurrentRows
                dv_EttBal.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320724)
                dv_EttBal.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320736)
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320752))
            End If

            If is회계결산 Then
                ' arr7 is sized by nJunMax, so every customer code in dv_EttBal must lie within
                ' 0..nJunMax.
                ReDim arr7(nJunMax)
                ReDim aEMPI(config.x계정최대인덱스)
                For CNT = 0 To dv_EttBal.Count - 1
                    SANO = CInt(dv_EttBal(CNT).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320758)))
                    arr7(SANO) = CDec(dv_EttBal(CNT).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320770)))
                Next
            End If

            If is사원결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320782))
                If config.svFACC2 = 2 Then
                    ' Loads the employee account rows into ds when svFACC2 = 2.
                    ett_dat_계정 = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320804), oCon1)
                    myCB = New OleDbCommandBuilder(ett_dat_계정)
                    ett_dat_계정.Fill(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320854))
                    dv_EmpiAcc = New DataView(ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320868)))
                    dv_EmpiAcc.RowStateFilter = DataViewRowState.CurrentRows
                    dv_EmpiAcc.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320882)
                    dv_EmpiAcc.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320894)
                End If
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320910))
            End If


            TEMP = True
            ' Months run in order and the loop stops at the first failure. Only the last month
            ' gets the first flag literal.
            For CNT = 0 To aMisuStat.Length - 1
                sDate = aMisuStat(CNT)
                If Not FmisuNextDay(oCon1, sDate, util.StrIF(CNT = aMisuStat.Length - 1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320916), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320924))) Then
                    TEMP = False
                    Exit For
                End If
            Next

            ' Months are flagged closed only for a full run (no item list) in which every month
            ' succeeded. Each month's rows get the flag column set to 1 and are saved through the
            ' builder.
            If al처리품목.Count = 0 Then
                If TEMP Then

                    For CNT = 0 To aMisuStat.Length - 1
                        adUp = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1320934) & aMisuStat(CNT) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321026), oCon1)
                        dtUp = New DataTable
                        adUp.Fill(dtUp)


                        myCB = New OleDbCommandBuilder(adUp)
                        dvUp = New DataView(dtUp)
                        dvUp.RowStateFilter = DataViewRowState.CurrentRows
                        For sCDNO = 0 To dvUp.Count - 1
                            dvUp.Item(sCDNO).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321032)) = 1
                        Next

                        adUp.Update(dtUp)
                    Next
                End If
            End If

            Finally
                oCon1.Close()
            End Try
            작업종료(TEMP)
        End If

    End Sub
    ''' <summary>
    ''' Processes one month. It zeroes the accumulators, has SQLGET feed them, writes the month
    ''' columns of the customer, ledger, employee and item rows (optionally rebuilding the yearly
    ''' totals), then saves each table in turn. It returns False when SQLGET fails or a save
    ''' fails. Save failures are caught and recorded in sErr.
    ''' </summary>
    Private Function FmisuNextDay(ByVal Con As OleDbConnection, ByVal SDATE As String, Optional ByVal sFlag As String = "") As Boolean
        Dim sArr As ArrayList
        Dim sMonth As String
        Dim sMM As String
        Dim dvLog As DataView
        Dim sErr As String
        Dim sStep As String
        Dim CDNO As Integer
        Dim isEdit As Boolean
        Dim nMonth As Integer
        Dim nSANO As Integer
        Dim nCode As Integer
        Dim irow As Integer
        Dim arrBAL(5) As Decimal
        Dim strBAN1 As String
        Dim strBAN2 As String
        Dim sWork As String
        Dim isAdded As Boolean
        Dim sLog As String
        Dim drv As DataRowView
        Dim dr As DataRow

        sArr = New ArrayList()
        ' Without a flag, a default literal is used. The yearly rebuild below runs only when the
        ' flag equals the literals compared there.
        If sFlag = "" Then
            SqlCOM = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321044)
        Else
            SqlCOM = sFlag
        End If

        If SqlCOM = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321052) Then
            isTrueCon1 = True
            ' The comparison is a string comparison, so SDATE and the clock prefix must use the
            ' same fixed-width format for it to order correctly.
            If SDATE >= util.drLEFT(util.DTOC(config.x가상시계, False, 0), 5) Then
                isTrueCon2 = True
            End If
        End If

        ' ReDim without Preserve gives new zero-filled arrays, so each month's totals start from
        ' zero. The marker arrays aETTARR, aSANARR, aEMPI and aEtt are not re-created here and
        ' keep their marks.
        ReDim arr1(nJunMax)
        ReDim arr2(nJunMax)
        ReDim arr3(nJunMax)
        ReDim arr4(nJunMax)
        ReDim arr5(nJunMax)
        ReDim arr8(nSAMax)
        ReDim arr9(nSAMax)
        ReDim arr10(nSAMax)
        ReDim arr11(nSAMax)
        ReDim arr12(nSAMax)

        If config.svFJEGO = 1 Then
            If Not isMulti Then
                ' Item amounts restart every month; the item markers in aEtt or m_dt_Ett do not.
                ReDim aEtt_Arr(EttItemMax)
            Else
                m_dt_item = New DataTable
                m_dt_item.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321060), System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321072))))
                m_dt_item.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321100), System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321110))))

                dv_itemdr = New DataView(m_dt_item)
                dv_itemdr.RowStateFilter = DataViewRowState.CurrentRows
                dv_itemdr.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321142)
            End If
        End If
        ReDim arr13(config.x계정최대인덱스)
        ReDim arr14(config.x계정최대인덱스)

        BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321154) & SDATE)

        ' Reads and accumulates the month's transactions. False ends this month before anything is
        ' written and stops the caller's loop.
        If Not SQLGET(Con, SDATE) Then Return False

        ' Two characters that util.SUBS takes from SDATE. They are appended to the column prefixes
        ' the same way util.STRZERO(nMonth, 2) is in the yearly totals.
        sMonth = util.SUBS(SDATE, 4, 2)

        If is거래처결산 Then
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321168) & SDATE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321186) & CStr(dv_Ett.Count) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321194))
            ' First pass: marks every customer row that has any non-zero month column or either of
            ' the two extra columns, or every row when isMakeAll is set. Codes not below the array
            ' length are skipped.
            For CDNO = 0 To dv_Ett.Count - 1
                drv = dv_Ett(CDNO)

                nSANO = CInt(util.NullToNum(drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321202))))

                If isMakeAll OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321214) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321220) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321226) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321234) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321242) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321248)) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321262)) <> 0) Then
                    If nSANO < aETTARR.Length Then
                        aETTARR(nSANO) = -1
                    End If
                End If
                drv = Nothing
            Next

            ' Second pass over every marked code from 1 to nJunMax, whether it was marked by
            ' activity in the table or earlier from the transactions.
            For nCode = 1 To nJunMax
                irow = -1
                If aETTARR(nCode) = -1 Then
                    irow = dv_Ett.Find(nCode)
                    If irow = -1 Then
                        Row_sABC = ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321276)).NewRow
                        Row_sABC(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321288)) = nCode

                        ' The code column must be column 0, because this loop zeros columns 1
                        ' onward. The new row then has zero balances and no DBNull values for the
                        ' sums below.
                        For nMonth = 1 To ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321300)).Columns.Count - 1
                            Row_sABC(nMonth) = 0
                        Next

                        ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321312)).Rows.Add(Row_sABC)
                        ' Find runs again because the sorted view now holds the new row, and its
                        ' position is needed for the writes below.
                        irow = dv_Ett.Find(nCode)
                    End If

                    ' The month columns are overwritten, not added to, so running the same month
                    ' twice gives the same result.
                    dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321324) & sMonth) = arr2(nCode)
                    dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321330) & sMonth) = arr3(nCode)
                    dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321336) & sMonth) = arr4(nCode)
                    dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321344) & sMonth) = arr5(nCode)
                    dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321352) & sMonth) = arr1(nCode)

                    ' Yearly rebuild: each of the five total columns becomes the sum of its twelve
                    ' month columns. If month 01 holds 100 and month 03 holds 50 in one family,
                    ' that total becomes 150. The last column is then the sum of two other
                    ' columns.
                    If sFlag = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321358) AndAlso isTrueCon1 Then
                        ReDim arrBAL(5)
                        For nMonth = 1 To 12
                            sMM = util.STRZERO(nMonth, 2)
                            arrBAL(1) += dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321366) & sMM)
                            arrBAL(2) += dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321372) & sMM)
                            arrBAL(3) += dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321378) & sMM)
                            arrBAL(4) += dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321386) & sMM)
                            arrBAL(5) += dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321394) & sMM)
                        Next
                        dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321400)) = arrBAL(1)
                        dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321410)) = arrBAL(2)
                        dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321420)) = arrBAL(3)
                        dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321432)) = arrBAL(4)
                        dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321444)) = arrBAL(5)
                        arrBAL(0) = dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321454)) + dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321468))
                        dv_Ett(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321478)) = arrBAL(0)
                    End If
                End If
            Next
        Else
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321492))
        End If

        If is회계결산 Then
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321498) & SDATE)
            strBAN1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321512) & sMonth
            strBAN2 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321518) & sMonth

            ' Walks every account code. Codes with no row in dv_Acc2 are skipped, so no ledger row
            ' is ever created here.
            For nCode = 1 To config.x계정최대인덱스
                irow = dv_Acc2.Find(nCode)
                If irow > -1 Then
                    drv = dv_Acc2(irow)
                    ' Marks an account when it is not yet marked, isMakeAll is off, and the row
                    ' has non-zero month columns or either extra column. This clears stale month
                    ' values on accounts with no new postings this month.
                    isEdit = Not isMakeAll AndAlso (aEMPI(nCode) = 0)
                    isEdit = isEdit AndAlso ((drv(strBAN1) + drv(strBAN2) <> 0) OrElse (drv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321524)) <> 0) OrElse (drv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321538)) <> 0))

                    drv = Nothing

                    If isEdit Then aEMPI(nCode) = -1

                    If isMakeAll Or (aEMPI(nCode) = -1) Then
                        ' Overwrites both month columns with this month's totals, which are 0 for
                        ' accounts that were only marked.
                        dv_Acc2(irow)(strBAN1) = arr13(nCode)
                        dv_Acc2(irow)(strBAN2) = arr14(nCode)
                        If sFlag = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321552) AndAlso isTrueCon1 Then
                            Dim sumZZ As Decimal = 0
                            Dim sumZD As Decimal = 0

                            For nMonth = 1 To 12
                                sumZZ += dv_Acc2(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321560) & util.STRZERO(nMonth, 2))
                                sumZD += dv_Acc2(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321566) & util.STRZERO(nMonth, 2))
                            Next

                            ' MainUt.isCHA decides the direction. With base 1000, sumZZ 300 and
                            ' sumZD 100, the result is 1200 when it returns True and 800
                            ' otherwise.
                            If MainUt.isCHA(nCode) Then
                                dv_Acc2(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321572)) = dv_Acc2(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321586)) + sumZZ - sumZD
                            Else
                                dv_Acc2(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321600)) = dv_Acc2(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321614)) + sumZD - sumZZ
                            End If
                        End If
                    End If
                End If
            Next
        Else
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321628))
        End If

        If is사원결산 Then
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321634) & SDATE)
            If config.svFACC2 = 2 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321648) & SDATE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321662) & CStr(dv_EmpiC.Count) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321670))
                ' Same two-pass scheme as for customers: mark rows with activity or all rows with
                ' isMakeAll, then write or create every marked employee code from 1 to nSAMax.
                For CDNO = 0 To dv_EmpiC.Count - 1
                    drv = dv_EmpiC(CDNO)
                    nSANO = CInt(drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321678)))

                    If isMakeAll OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321690) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321696) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321702) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321710) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321718) & sMonth) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321724)) <> 0) OrElse (drv.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321738)) <> 0) Then
                        If nSANO < aSANARR.Length Then
                            aSANARR(nSANO) = -1
                        End If
                    End If
                    drv = Nothing
                Next

                For nCode = 1 To nSAMax
                    irow = -1
                    If aSANARR(nCode) = -1 Then
                        irow = dv_EmpiC.Find(nCode)
                        If irow = -1 Then
                            ' Creates a zero row for a marked employee with no balance row. Its
                            ' code column must be column 0 for the zeroing loop to leave it
                            ' intact.
                            Row_sABC = ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321752)).NewRow
                            Row_sABC(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321768)) = nCode
                            For nMonth = 1 To ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321780)).Columns.Count - 1
                                Row_sABC(nMonth) = 0
                            Next
                            ds.Tables(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321796)).Rows.Add(Row_sABC)
                            irow = dv_EmpiC.Find(nCode)
                        End If

                        ' Month columns are overwritten from arr9, arr10, arr11, arr12 and arr8.
                        dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321812) & sMonth) = arr9(nCode)
                        dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321818) & sMonth) = arr10(nCode)
                        dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321824) & sMonth) = arr11(nCode)
                        dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321832) & sMonth) = arr12(nCode)
                        dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321840) & sMonth) = arr8(nCode)


                        ' Same yearly rebuild as for customers: five twelve-month sums, then one
                        ' column as the sum of two others.
                        If sFlag = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321846) AndAlso isTrueCon1 Then
                            ReDim arrBAL(5)
                            For nMonth = 1 To 12
                                sMM = util.STRZERO(nMonth, 2)
                                arrBAL(1) += dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321854) & sMM)
                                arrBAL(2) += dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321860) & sMM)
                                arrBAL(3) += dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321866) & sMM)
                                arrBAL(4) += dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321874) & sMM)
                                arrBAL(5) += dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321882) & sMM)
                            Next
                            dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321888)) = arrBAL(1)
                            dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321898)) = arrBAL(2)
                            dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321908)) = arrBAL(3)
                            dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321920)) = arrBAL(4)
                            dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321932)) = arrBAL(5)
                            arrBAL(0) = dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321942)) + dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321956))
                            dv_EmpiC(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321966)) = arrBAL(0)

                        End If
                    End If
                Next
            End If
        Else
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321980))
        End If

        '본사재고
        If is본사재고결산 Then
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1321986) & SDATE)
            If config.svFJEGO = 1 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322000) & SDATE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322018) & CStr(dt_item.Rows.Count) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322026) & CStr(dt_Etc.Rows.Count) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322032))
                ' Marks every item row with a non-zero month column or either extra column, or
                ' every row with isMakeAll. This makes items whose quantity dropped to zero this
                ' month get rewritten.
                For CDNO = dt_item.Rows.Count - 1 To 0 Step -1
                    dr = dt_item.Rows(CDNO)
                    nSANO = CInt(util.NullToNum(dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322042))))
                    If nSANO > 0 Then
                        If isMakeAll OrElse (dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322062) & sMonth) <> 0) OrElse (dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322068)) <> 0) OrElse (dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322082)) <> 0) Then
                            qWRT_set(nSANO, -1)
                        End If
                    End If
                    dr = Nothing
                Next

                ' Year suffix for the reload query below, taken from the first month as in F미수처리.
                sWork = util.drLEFT(aMisuStat(0), 2)
                isAdded = False
                For nCode = 0 To dt_Etc.Rows.Count - 1
                    nSANO = CInt(dt_Etc.Rows(nCode).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322096)))

                    ' With isTrueCon2, a non-zero value in this stock column also marks the item.
                    If isTrueCon2 AndAlso dt_Etc.Rows(nCode).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322108)) <> 0 Then
                        qWRT_set(nSANO, -1)
                    End If
                    ' Marked items that exist in the stock table but have no item balance row get
                    ' a zero row.
                    If nSANO > 0 AndAlso isEditITEM읽기(nSANO) = -1 Then
                        irow = dt_item.DefaultView.Find(nSANO)
                        If irow = -1 Then
                            Row_sABC = dt_item.NewRow
                            Row_sABC(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322120)) = nSANO
                            For nMonth = 1 To dt_item.Columns.Count - 1
                                Row_sABC(nMonth) = 0
                            Next
                            dt_item.Rows.Add(Row_sABC)
                            isAdded = True
                        End If
                    End If
                Next

                ' The new rows are inserted at once, and the table is reloaded with its sort, so
                ' the pass below finds them as stored rows and the final Update only has to send
                ' changes.
                If isAdded Then
                    itemdr1_Adapt.Update(dt_item)
                    itemdr1_Adapt = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322140) & sWork & sItemMaerch & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322176), Con)
                    ett_dac_계정 = New OleDbCommandBuilder(itemdr1_Adapt)
                    dt_item = New DataTable
                    itemdr1_Adapt.Fill(dt_item)
                    dt_item.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322216)
                End If

                For nCode = 0 To dt_Etc.Rows.Count - 1
                    nSANO = CInt(dt_Etc.Rows(nCode).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322236)))
                    irow = -1
                    isPanToanOK = True
                    ' With an item list, only listed items are written; codes outside it are left
                    ' untouched.
                    If al처리품목.Count > 0 AndAlso al처리품목.IndexOf(nSANO) = -1 Then
                        isPanToanOK = False
                    End If

                    If isPanToanOK AndAlso nSANO > 0 AndAlso isEditITEM읽기(nSANO) = -1 Then

                        irow = dt_item.DefaultView.Find(nSANO)
                        ' Find returns a position in the sorted DefaultView, and the row is then
                        ' taken from Rows at that position.
                        If irow > -1 Then dr = dt_item.Rows(irow)

                        ' When nothing is found, or the row at that position carries a different
                        ' code, the item is recorded in sArr and not written.
                        If (irow = -1) OrElse (nSANO <> dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322248))) Then
                            sArr.Add(New Object() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322268), nSANO})
                        Else
                            ' Month quantity from the accumulators. It is written only when it
                            ' differs from the stored value.
                            mcur = ItemMARR읽기(nSANO)
                            If dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322280) & sMonth) <> mcur Then
                                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322286) & sMonth) = mcur
                            End If
                            If sFlag = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322292) AndAlso isTrueCon1 Then
                                ' Stock rows whose column holds 99 get two item columns zeroed.
                                ' All other rows get their total recomputed as the base column
                                ' plus the twelve month columns.
                                If dt_Etc.Rows(nCode).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322300)) = 99 Then
                                    If (dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322320)) <> 0) OrElse (dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322334) & sMonth) <> 0) Then
                                        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322340)) = 0
                                        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322354) & sMonth) = 0
                                    End If
                                Else
                                    Dim sumZZ As Decimal = dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322360))
                                    For nMonth = 1 To 12
                                        sumZZ = sumZZ + dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322374) & util.STRZERO(nMonth, 2))
                                    Next
                                    If dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322380)) <> sumZZ Then
                                        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322394)) = sumZZ
                                    End If
                                End If
                                ' With isTrueCon2, the item's value is copied into the stock row
                                ' whenever the two differ.
                                If isTrueCon2 AndAlso dt_Etc.Rows(nCode).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322408)) <> dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322420)) Then
                                    dt_Etc.Rows(nCode).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322434)) = dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322446))
                                End If
                            End If
                        End If
                        dr = Nothing
                    End If
                Next
            End If
        Else
            BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322460))
        End If

        sStep = ""
        sErr = ""

        ' Saves run in a fixed order: customer, employee, ledger, items, stock. sStep names the
        ' stage in progress, so an exception skips the remaining saves and leaves that stage's
        ' name in sErr.
        Try
            If is거래처결산 Then
                sStep = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322466) & util.drLEFT(SDATE, 2)
                dvLog = dv_Ett
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322478) & SDATE)
                e_dat.Update(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322498))
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322510))
            End If

            If is사원결산 Then
                sStep = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322516) & util.drLEFT(SDATE, 2)
                dvLog = dv_EmpiC
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322524) & SDATE)
                If config.svFACC2 = 2 Then
                    empi_dap_거래처.Update(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322544))
                End If
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322560))
            End If

            If is회계결산 Then
                sStep = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322566) & util.drLEFT(SDATE, 2)
                dvLog = dv_Acc2
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322576) & SDATE)
                acc_dap_계정.Update(ds, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322592))
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322602))
            End If

            If is본사재고결산 Then
                sStep = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322608) & util.drLEFT(SDATE, 2)
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322616) & SDATE)
                If config.svFJEGO = 1 Then
                    ' Saves the item balance changes made above, through the command builder
                    ' created at load or reload time.
                    itemdr1_Adapt.Update(dt_item)
                End If
                sStep = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322636)

                dvLog = Nothing
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322660) & SDATE)
                If config.svFJEGO = 1 Then
                    ' Saves the stock rows changed by the isTrueCon2 copy.
                    etcdr_Adapt.Update(dt_Etc)
                End If
            Else
                ' Two steps here keep the per-month count equal to the enabled branch, which also
                ' calls BARSTEP twice.
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322682))
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322688))
            End If

            ' Progress only: these two steps complete the 12 planned per month.
            If is거래처결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322694) & SDATE)
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322716))
            End If

            If is사원결산 Then
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322722) & SDATE)
            Else
                BARSTEP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322744))
            End If

        Catch ex As Exception
            ' A failed save makes this month return False; the stage name is kept in sErr.
            sErr = sStep
            Return False
        End Try

        ' Builds one text line per skipped item from its literal and code.
        If sArr.Count > 0 Then
            sLog = ""
            For CDNO = 0 To sArr.Count - 1
                sLog = sLog & sArr.Item(CDNO)(0) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322774) & sArr.Item(CDNO)(1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322780)
            Next
        End If

        ' Reached only when every save in the Try block succeeded.
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds table sTableNAME from the rows of dv after a Yes to the prompt. It runs a command
    ''' built from the table name, loads the table's schema and rows through a builder, writes a log
    ''' entry, then copies every row of dv into new rows and inserts them. The work runs only when
    ''' the call below returns True.
    ''' </summary>
    Private Sub ADD작업로그(ByVal sTableNAME As String, ByVal dv As DataView)
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7192) Then
            If MsgBox(sTableNAME & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322788), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322888) & sTableNAME) = MsgBoxResult.No Then Exit Sub

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim DA As OleDbDataAdapter
            Dim myCom As OleDbCommand
            Dim CB As OleDbCommandBuilder
            Dim Con As OleDbConnection = New OleDbConnection(config.ConnStr)

            Con.Open()

            myCom = Con.CreateCommand
            myCom.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322910) & sTableNAME
            ' Runs the command built from the table name before the table is loaded, so dt holds
            ' whatever rows remain after it.
            myCom.ExecuteNonQuery()

            DA = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322938) & sTableNAME, Con)
            CB = New OleDbCommandBuilder(DA)

            Dim dt As DataTable = New DataTable
            DA.Fill(dt)

            MainUt.F작업로그기록(Con, sTableNAME, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322970), False, "", 0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322988))

            ' Closed before the copy. OleDbDataAdapter.Update opens a closed connection itself and
            ' closes it again.
            Con.Close()

            Dim i, j As Integer
            Dim DR As DataRow

            For i = 0 To dv.Count - 1

                DR = dt.NewRow

                ' Columns are copied by position, so dv must have at least as many columns as dt,
                ' in the same order.
                For j = 0 To dt.Columns.Count - 1
                    DR(j) = dv.Item(i).Item(j)
                Next
                dt.Rows.Add(DR)
            Next

            Try
                ' Inserts the copied rows through the generated commands. Any error is shown with
                ' the table name instead of being raised.
                DA.Update(dt)

                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1322994), MsgBoxStyle.OkOnly)

            Catch ex As Exception

                Me.Cursor = System.Windows.Forms.Cursors.Arrow

                MsgBox(ex.Message, MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323038) & sTableNAME)
            End Try


        End If


    End Sub
    ''' <summary>
    ''' Loads the month's transactions and hands each row to the stock accumulator through the
    ''' shared *_set fields. It returns True after all rows, or the default False when the call
    ''' below returns True.
    ''' </summary>
    Private Function SQLGET(ByVal Con As OleDbConnection, ByVal sSDATE As String) As Boolean
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7196) Then
        Else

            Dim ADDR As DataRow
            Dim adp As OleDbDataAdapter
            Dim con2 As OleDbConnection
            Dim sWhere As String
            Dim sSTR As String = util.drLEFT(aMisuStat(0), 2)
            Dim sCom As String
            Dim dt As DataTable
            Dim i As Integer

            ' Filter: this month's entry, then the item filter text. The year suffix from the
            ' first month selects the table.
            sWhere = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323100) & sSDATE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323184) & sItemMaerch_set & util.STRT(sItemMaerch, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323190), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323204))
            sCom = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323214) & sSTR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323224)
            sCom = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323334) & sCom & sWhere


            ' A separate connection is used; Fill opens and closes it itself.
            con2 = New OleDbConnection(config.ConnStr)
            dt = New DataTable

            adp = New OleDbDataAdapter(sCom, con2)
            adp.Fill(dt)




            For i = 0 To dt.Rows.Count - 1
                ADDR = dt.Rows(i)
                sts = CStr(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323468)))
                iTaxcd_set = CInt(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323482)))
                iCdInx_set = CInt(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323494)))
                iItemCode_set = CInt(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323506)))
                nDR = CDec(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323526)))
                iCdInx_set2 = CInt(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323534)))

                ' The extra column is read only for rows with an item code; for other rows
                ' iCDNO_set is 0.
                If iItemCode_set >= 1 Then
                    iCDNO_set = CInt(util.NullToNum(ADDR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323550))))
                Else
                    iCDNO_set = 0
                End If

                ADDR = Nothing
                ' Stock quantities accumulate only when stock processing and item tracking are
                ' both on, and only for item codes within the sized range.
                If (is본사재고결산 AndAlso config.svFJEGO = 1) And (iItemCode_set <= EttItemMax) Then sJanGO_set()


            Next

            ' Reached only after every row was processed; an exception in Fill or in a conversion
            ' propagates instead.
            SQLGET = True


        End If
    End Function
    ''' <summary>
    ''' Adds the current transaction to the customer accumulators, first for the main customer
    ''' iCdInx_set and then for the counterparty iCdInx_set2. Each side marks aETTARR and adds to
    ''' arr1 through arr5 by tax code.
    ''' </summary>
    Private Sub EttADDtmp()

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7200) Then


        Else
            ' These tax codes never post to a counterparty.
            If (iTaxcd_set = 3) Or (iTaxcd_set = 15) Or (iTaxcd_set = 16) Or (iTaxcd_set = 99) Or (iTaxcd_set = 98) Then iCdInx_set2 = 0

            If iCdInx_set > 0 Then
                aETTARR(iCdInx_set) = -1
                arr1(iCdInx_set) += MainUt.DAECHAF(iTaxcd_set, iCdInx_set2, iWon_set, ivat_set)

                ' Gross amounts by tax code. With tax code 1, won 1000 and vat 100, arr4 gains
                ' 1100; with tax code 12 and won 500, arr5 gains 500.
                Select Case iTaxcd_set
                    Case 1, 5
                        arr4(iCdInx_set) += (iWon_set + ivat_set)
                    Case 2, 6, 7
                        arr5(iCdInx_set) += (iWon_set + ivat_set)
                    Case 11
                        arr4(iCdInx_set) += (iWon_set + ivat_set)
                    Case 12
                        arr5(iCdInx_set) += iWon_set
                    Case 28
                        arr5(iCdInx_set) += iWon_set
                    Case 31
                        arr4(iCdInx_set) += iWon_set
                    Case 29
                        arr5(iCdInx_set) += iWon_set
                    Case 30
                        arr4(iCdInx_set) += iWon_set
                End Select
                ' PANVAT amounts go to arr3 or arr2. Codes 16 and 20 count only when
                ' config.svHAJO_JAN = 1.
                Select Case iTaxcd_set
                    Case 1, 3
                        arr3(iCdInx_set) += MainUt.PANVAT(iWon_set, ivat_set)
                    Case 2, 4, 7
                        arr2(iCdInx_set) += MainUt.PANVAT(iWon_set, ivat_set)
                    Case 19
                        arr3(iCdInx_set) += iWon_set
                    Case 16, 20
                        If config.svHAJO_JAN = 1 Then
                            arr2(iCdInx_set) += MainUt.PANVAT(iWon_set, ivat_set)
                        End If
                End Select

            End If


            If iCdInx_set2 > 0 Then
                aETTARR(iCdInx_set2) = -1
                ' The counterparty side uses DAECHAF2, and its gross amounts go to the opposite
                ' array from the main side. Code 11 adds won to arr5 here after adding won + vat
                ' to arr4 above.
                arr1(iCdInx_set2) += MainUt.DAECHAF2(iTaxcd_set, iWon_set, ivat_set)
                Select Case iTaxcd_set
                    Case 11
                        arr5(iCdInx_set2) += iWon_set
                    Case 12
                        arr4(iCdInx_set2) += (iWon_set + ivat_set)
                    Case 28
                        arr4(iCdInx_set2) += iWon_set
                    Case 31
                        arr5(iCdInx_set2) += iWon_set
                End Select

                Select Case iTaxcd_set
                    Case 22
                        arr3(iCdInx_set2) += MainUt.PANVAT(iWon_set, ivat_set)
                    Case 23
                        arr2(iCdInx_set2) += MainUt.PANVAT(iWon_set, ivat_set)
                End Select
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds the current transaction to the employee accumulators for iCodeII_set and marks that
    ''' code.
    ''' </summary>
    Private Sub qjADDtmp()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7204) Then

        Else

            aSANARR(iCodeII_set) = -1
            ' Tax code 8 still marks the employee and feeds arr12, but it adds nothing to arr8.
            If iTaxcd_set <> 8 Then
                arr8(iCodeII_set) += MainUt.DAECHAF(iTaxcd_set, iCdInx_set2, iWon_set, ivat_set)

                Select Case iTaxcd_set
                    Case 22
                        arr8(iCodeII_set) += (iWon_set + ivat_set)
                    Case 23
                        arr8(iCodeII_set) += -(iWon_set + ivat_set)
                    Case 28
                        arr8(iCodeII_set) += -iWon_set
                    Case 31
                        arr8(iCodeII_set) += iWon_set
                End Select
            End If

            ' Gross won + vat goes to arr11 for codes 1, 5 and 11, and to arr12 for codes 7, 8 and
            ' 12.
            If iTaxcd_set = 1 Or iTaxcd_set = 5 Or iTaxcd_set = 11 Then
                arr11(iCodeII_set) += (iWon_set + ivat_set)
            ElseIf iTaxcd_set = 7 Or iTaxcd_set = 8 Or iTaxcd_set = 12 Then
                arr12(iCodeII_set) += (iWon_set + ivat_set)
            End If

            If iTaxcd_set = 1 Or iTaxcd_set = 3 Or iTaxcd_set = 19 Or iTaxcd_set = 22 Then
                arr10(iCodeII_set) += MainUt.PANVAT(iWon_set, ivat_set)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Posts the current transaction to arr13/arr14 by account index and marks each touched account
    ''' in aEMPI. It first works out the counter account CodeInteger, then posts by tax code. The
    ''' body runs only when the call below returns True.
    ''' </summary>
    Public Sub AccCDarr()

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7208) Then
            Dim CodeInteger As Integer
            Dim nFuno As Integer
            Dim lAmt As Decimal
            Dim lNano As Decimal
            Dim lPano As Decimal
            Dim uAmt As Decimal

            ' A customer index beyond arr7 shows the tax code, index and sts in a message and
            ' leaves CodeInteger at 0, which skips the postings that need an account.
            If iCdInx_set > arr7.GetUpperBound(0) Then
                MsgBox(util.PSTR(iTaxcd_set) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323570) & util.PSTR(iCdInx_set) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323576) & sts, CType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323582), MsgBoxStyle))
                CodeInteger = 0
            Else

                Dim pzrZZ As Boolean
                Dim pzrZD As Boolean

                ' Uses the transaction's own account only when it lies between 10 and the highest
                ' account index and the tax code belongs to the debit list (6, 12, 29) or the
                ' credit list (5, 7, 8, 11, 30).
                pzrZZ = ((nDR >= 10) And (nDR <= config.x계정최대인덱스)) And (util.ASCAN(New Integer() {6, 12, 29}, iTaxcd_set) > -1)
                pzrZD = ((nCR >= 10) And (nCR <= config.x계정최대인덱스)) And (util.ASCAN(New Integer() {5, 7, 8, 11, 30}, iTaxcd_set) > -1)

                ' And binds tighter than Or here, so nCR > 0 applies only to codes 7 and 8.
                If pzrZZ Or pzrZD Or ((iTaxcd_set = 7) Or (iTaxcd_set = 8)) And (nCR > 0) Then
                    If util.ASCAN(New Integer() {5, 7, 8, 11, 30}, iTaxcd_set) > -1 Then
                        CodeInteger = CInt(nCR)
                    Else
                        CodeInteger = CInt(nDR)
                    End If
                    ' Out-of-range accounts become 1: an nCR of 5 with tax code 11 gives
                    ' CodeInteger 1, which the postings below treat as 9 or less.
                    CodeInteger = IIf((CodeInteger < 10) Or (CodeInteger > config.x계정최대인덱스), 1, CodeInteger)
                ElseIf iCdInx_set = 0 Then
                    CodeInteger = 0
                Else
                    ' Otherwise the customer's default account from arr7 is used, or 0 when there
                    ' is no customer.
                    CodeInteger = CInt(arr7(iCdInx_set))
                End If
            End If


            ' Codes 7 and 8: VAT to account 56 and the net amount to the account that
            ' ILUTIL.BI계정변환 maps from nDR, on one side. The gross amount goes to account 10, 132
            ' or CodeInteger on the other side.
            If (iTaxcd_set = 7) Or (iTaxcd_set = 8) Then
                arr13(56) += ivat_set

                aEMPI(56) = -1

                nFuno = CInt(nDR)
                ' An nDR outside 1 to 100 is replaced by 98 before the mapping.
                If nFuno < 1 Or nFuno > 100 Then
                    nFuno = 98
                End If

                arr13(ILUTIL.BI계정변환(nFuno, False)) += iWon_set

                aEMPI(ILUTIL.BI계정변환(nFuno, False)) = -1

                If (iTaxcd_set = 7) Then
                    arr14(10) += (iWon_set + ivat_set)
                    aEMPI(10) = -1
                ElseIf (CodeInteger <= 9) Then
                    arr14(132) += (iWon_set + ivat_set)
                    aEMPI(132) = -1
                Else
                    arr14(CodeInteger) += (iWon_set + ivat_set)
                    aEMPI(CodeInteger) = -1
                End If

            ElseIf iTaxcd_set = 9 Then
                ' The sign picks the pair of accounts. A negative amount is negated and posted to
                ' the other pair, so both sides only receive positive amounts.
                If iWon_set > 0 Then
                    arr14(186) += iWon_set
                    arr13(126) += iWon_set
                    aEMPI(186) = -1
                    aEMPI(126) = -1
                Else
                    arr13(330) += (iWon_set * -1)
                    arr14(16) += (iWon_set * -1)
                    aEMPI(330) = -1
                    aEMPI(16) = -1
                End If
            ElseIf (iTaxcd_set = 10) Or (iTaxcd_set = 27) Then
                ' Same sign rule, with accounts 209 and 51 swapping sides.
                If iWon_set > 0 Then
                    arr14(209) += iWon_set
                    arr13(51) += iWon_set
                Else
                    arr13(209) += (iWon_set * -1)
                    arr14(51) += (iWon_set * -1)
                End If
                aEMPI(209) = -1
                aEMPI(51) = -1

            End If

            If (CodeInteger >= 1) AndAlso (CodeInteger <= config.x계정최대인덱스) Then

                ' Codes 5, 11 and 30 post won to CodeInteger, or to account 16 when CodeInteger is
                ' 9 or less. Code 5 also posts won to account 10 on the other side.
                If iTaxcd_set = 5 Or iTaxcd_set = 11 Or iTaxcd_set = 30 Then
                    If CodeInteger <= 9 Then
                        If iWon_set > 0 Then
                            arr14(16) += iWon_set
                        Else
                            arr13(16) += (iWon_set * -1)
                        End If
                        aEMPI(16) = -1
                    Else
                        arr14(CodeInteger) += iWon_set
                        aEMPI(CodeInteger) = -1
                    End If
                    If iTaxcd_set = 5 Then
                        arr13(10) += iWon_set
                        aEMPI(10) = -1
                    End If
                ElseIf iTaxcd_set = 6 Or iTaxcd_set = 12 Or iTaxcd_set = 29 Then

                    ' Mirror of the block above for codes 6, 12 and 29, using account 126. Code 6
                    ' also posts to account 10.
                    If CodeInteger <= 9 Then
                        If iWon_set > 0 Then
                            arr13(126) += iWon_set
                        Else
                            arr14(126) += (iWon_set * -1)
                        End If
                        aEMPI(126) = -1
                    Else
                        arr13(CodeInteger) += iWon_set
                        aEMPI(CodeInteger) = -1
                    End If
                    If iTaxcd_set = 6 Then
                        arr14(10) += iWon_set
                        aEMPI(10) = -1
                    End If
                End If

                ' Codes 11 and 12 get a second leg whose account is taken from the other amount
                ' field: nCR for 12 and nDR for 11, clamped as above.
                If iTaxcd_set = 11 Or iTaxcd_set = 12 Then
                    If iTaxcd_set = 12 Then
                        CodeInteger = CInt(nCR)
                    Else
                        CodeInteger = CInt(nDR)
                    End If
                    CodeInteger = IIf((CodeInteger < 10) Or (CodeInteger > config.x계정최대인덱스), 1, CodeInteger)
                    If iTaxcd_set = 12 Then
                        If CodeInteger <= 9 Then
                            If iWon_set > 0 Then
                                arr14(16) += iWon_set
                            Else
                                arr13(16) += (iWon_set * -1)
                            End If
                            aEMPI(16) = -1
                        Else
                            arr14(CodeInteger) += iWon_set
                            aEMPI(CodeInteger) = -1
                        End If
                        If iTaxcd_set = 5 Then
                            arr13(10) += iWon_set
                            aEMPI(10) = -1
                        End If
                    Else
                        If CodeInteger <= 9 Then
                            If iWon_set > 0 Then
                                arr13(126) += iWon_set
                            Else
                                arr14(126) += (iWon_set * -1)
                            End If
                            aEMPI(126) = -1
                        Else
                            arr13(CodeInteger) += iWon_set
                            aEMPI(CodeInteger) = -1
                        End If
                        If iTaxcd_set = 6 Then
                            arr14(10) += iWon_set
                            aEMPI(10) = -1
                        End If
                    End If
                End If

                '부가세
                If ((iTaxcd_set = 1) Or (iTaxcd_set = 3) Or (iTaxcd_set = 22)) And (iWon_set >= 0) Then
                    ' VAT sales with a non-negative amount. With code 1, won 1000, vat 100 and
                    ' svFJEJO not 1: arr14(138) gains 100 and arr14(172) gains 1000, while
                    ' arr13(10) gains 1100, so both sides carry 1100.
                    arr14(138) += ivat_set
                    aEMPI(138) = -1

                    ' With svFJEJO = 1, iJejo_set = 1 sends the amount to account 175 instead of
                    ' 172.
                    If config.svFJEJO = 1 Then
                        If iJejo_set = 1 Then
                            arr14(175) += iWon_set
                            aEMPI(175) = -1
                        Else
                            arr14(172) += iWon_set
                            aEMPI(172) = -1
                        End If
                    Else
                        arr14(172) += iWon_set
                        aEMPI(172) = -1
                    End If

                    If iTaxcd_set = 1 Then
                        arr13(10) += (iWon_set + ivat_set)
                        aEMPI(10) = -1
                    End If

                    If iTaxcd_set = 3 Or iTaxcd_set = 22 Then
                        arr13(16) += (iWon_set + ivat_set)
                        aEMPI(16) = -1
                    End If

                ElseIf ((iTaxcd_set = 1) Or (iTaxcd_set = 3) Or (iTaxcd_set = 22)) And (iWon_set < 0) Then
                    ' Negative amount: won is negated and moves to arr13, and won + vat is negated
                    ' into arr14(16). The VAT is added as it is.
                    arr14(138) += ivat_set
                    aEMPI(138) = -1
                    If config.svFJEJO = 1 Then
                        If iJejo_set = 1 Then
                            arr13(175) += -iWon_set
                            aEMPI(175) = -1
                        Else
                            arr13(172) += -iWon_set
                            aEMPI(172) = -1
                        End If
                    Else
                        arr13(172) += -iWon_set
                        aEMPI(172) = -1
                    End If

                    arr14(16) += -(iWon_set + ivat_set)
                    aEMPI(16) = -1

                ElseIf ((iTaxcd_set = 2) Or (iTaxcd_set = 4) Or (iTaxcd_set = 23)) And (iWon_set >= 0) Then
                    ' VAT purchases. With code 4, won 2000, vat 200 and svFJEJO not 1: arr13(56)
                    ' gains 200, arr13(193) gains 2000 and arr14(126) gains 2200.
                    arr13(56) += ivat_set
                    aEMPI(56) = -1
                    If config.svFJEJO = 1 Then
                        If (iJejo_set >= 2) AndAlso (iJejo_set <= 5) Then
                            ' With svFJEJO = 1, iJejo_set values 2 to 5 select accounts 42 to 45.
                            arr13(iJejo_set + 40) += iWon_set
                            aEMPI(iJejo_set + 40) = -1
                        Else
                            arr13(193) += iWon_set
                            aEMPI(193) = -1
                        End If
                    Else
                        arr13(193) += iWon_set
                        aEMPI(193) = -1
                    End If
                    If iTaxcd_set = 2 Then
                        arr14(10) += (iWon_set + ivat_set)
                        aEMPI(10) = -1
                    End If
                    If iTaxcd_set = 4 Then
                        arr14(126) += (iWon_set + ivat_set)
                        aEMPI(126) = -1
                    End If
                ElseIf ((iTaxcd_set = 2) Or (iTaxcd_set = 4) Or (iTaxcd_set = 23)) And (iWon_set < 0) Then
                    arr13(56) += ivat_set
                    aEMPI(56) = -1

                    If config.svFJEJO = 1 Then
                        If (iJejo_set >= 2) AndAlso (iJejo_set <= 5) Then
                            arr14(iJejo_set + 40) += -iWon_set
                            aEMPI(iJejo_set + 40) = -1
                        Else
                            arr14(193) += -iWon_set
                            aEMPI(193) = -1
                        End If
                    Else
                        arr14(193) += -iWon_set
                        aEMPI(193) = -1
                    End If

                    arr13(126) += -(iWon_set + ivat_set)
                    aEMPI(126) = -1
                End If

                ' Codes 17, 18 and 26 when svFSONMAE is 1 or less. Without VAT the whole won
                ' amount is used; otherwise net and VAT amounts are derived from nCR and nDR.
                If config.svFSONMAE <= 1 AndAlso ((iTaxcd_set = 17) Or (iTaxcd_set = 18) Or (iTaxcd_set = 26)) Then
                    If ivat_set = 0 Then
                        lAmt = iWon_set
                        uAmt = 0
                    Else
                        If iWon_set = 0 Then
                            lNano = 0
                        Else
                            ' VAT ratio to two places, set to 0 when won is 0 to avoid dividing by
                            ' zero.
                            lNano = util.ROUND(ivat_set / iWon_set, 2)
                        End If

                        ' Worked example: won 1000 and vat 100 give a ratio of 0.10. With nCR
                        ' 1100, 1100 / 1.1 × 0.9 = 900, so lPano is 900; with nDR 3, lAmt is 2700
                        ' and uAmt is 270.
                        lPano = util.ROUND(CDec(nCR / 1.1 * (1 - lNano)), 4)

                        lPano = Int(lPano)

                        lAmt = lPano * nDR
                        uAmt = CDec(lAmt * 0.1)
                    End If
                    ' Codes 17 and 26 post lAmt and uAmt to arr14 and their sum to arr13(16); code
                    ' 18 posts the mirror image.
                    If iTaxcd_set = 17 Or iTaxcd_set = 26 Then
                        arr14(172) += lAmt
                        arr14(138) += uAmt
                        arr13(16) += lAmt + uAmt
                    Else
                        arr13(172) += lAmt
                        arr13(138) += uAmt
                        arr14(16) += lAmt + uAmt
                    End If

                    aEMPI(172) = -1
                    aEMPI(138) = -1
                    aEMPI(16) = -1

                ElseIf config.svFSONMAE = 2 AndAlso iTaxcd_set = 19 Then
                    ' svFSONMAE = 2 with code 19: won minus VAT goes to account 172 on one side
                    ' and account 16 on the other.
                    lAmt = iWon_set - ivat_set
                    If iTaxcd_set = 19 Then
                        arr14(172) += lAmt
                        arr13(16) += lAmt
                    Else
                        arr13(172) += lAmt
                        arr14(16) += lAmt
                    End If
                    aEMPI(172) = -1
                    aEMPI(16) = -1

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns the item's marker: -1 when marked, 0 when unmarked or out of range. Array mode reads
    ''' aEtt; table mode searches dv_Ettdr.
    ''' </summary>
    Public Function isEditITEM읽기(ByVal nCode As Integer) As Decimal
        If Not isMulti Then
            If nCode <= aEtt.GetUpperBound(0) Then
                isEditITEM읽기 = aEtt(nCode)
            Else

                isEditITEM읽기 = 0
            End If
        Else

            Dim irow As Integer

            irow = dv_Ettdr.Find(nCode)
            If irow > -1 Then
                isEditITEM읽기 = CDec(dv_Ettdr(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323624)))
            Else
                isEditITEM읽기 = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Sets an item's marker. Array mode ignores codes above the array; table mode adds a row for a
    ''' new code or overwrites the existing value. The write happens only when the call below
    ''' returns True.
    ''' </summary>
    Private Sub qWRT_set(ByVal nCode As Integer, ByVal nAT As Decimal)

        Dim dr1 As DataRow

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7212) Then

            Dim irow As Integer

            If Not isMulti Then
                If nCode <= aEtt.GetUpperBound(0) Then
                    aEtt(nCode) = CInt(nAT)
                End If
            Else
                irow = dv_Ettdr.Find(nCode)
                If irow = -1 Then
                    dr1 = m_dt_Ett.NewRow
                    dr1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323632)) = nCode
                    dr1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323644)) = nAT
                    m_dt_Ett.Rows.Add(dr1)
                Else
                    dv_Ettdr(irow).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323652)) = nAT
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the item's accumulated month quantity, or 0 when it is out of range or absent, from
    ''' aEtt_Arr or dv_itemdr.
    ''' </summary>
    Public Function ItemMARR읽기(ByVal nCode As Integer) As Decimal
        If Not isMulti Then
            If nCode <= aEtt_Arr.GetUpperBound(0) Then
                ItemMARR읽기 = aEtt_Arr(nCode)
            Else

                ItemMARR읽기 = 0
            End If
        Else
            Dim irow As Integer

            irow = dv_itemdr.Find(nCode)
            If irow > -1 Then
                ItemMARR읽기 = CDec(dv_itemdr(irow)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323660)))
            Else
                ItemMARR읽기 = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Adds nAT to the item's month quantity. Table mode creates the row on first use with nAT as
    ''' its value. Array mode drops codes above the array.
    ''' </summary>
    Private Sub Ett_ADD_set(ByVal nCode As Integer, ByVal nAT As Decimal)

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7216) Then

        Else
            Dim irow As Integer
            Dim dr1 As DataRow
            If Not isMulti Then
                If nCode <= aEtt_Arr.GetUpperBound(0) Then
                    aEtt_Arr(nCode) += nAT
                End If
            Else
                irow = dv_itemdr.Find(nCode)
                If irow = -1 Then
                    dr1 = m_dt_item.NewRow
                    dr1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323670)) = nCode
                    dr1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323682)) = nAT
                    m_dt_item.Rows.Add(dr1)
                Else
                    dv_itemdr(irow).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1323692)) += nAT
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the current transaction into a signed item quantity and adds it to that item's month
    ''' total. Codes 1, 3, 99 and 17 subtract nDR; codes 2, 4, 10, 15, 16 and 18 add it. Codes 19,
    ''' 20, 22, 23, 26, 27 and 98 mark the item but add 0, and any other code is ignored.
    ''' </summary>
    Private Sub sJanGO_set()

        Dim sDr As Decimal
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7220) Then

        Else
            ' Rows without an item code, and rows whose extra column is 99, never touch stock.
            If (iItemCode_set = 0) Or (iCDNO_set = 99) Then Exit Sub
            If (iTaxcd_set = 1) Or (iTaxcd_set = 3) Then
                If nDR < 0 Then
                    ' With config.svBANIB = 1, negative sales of codes 1 and 3 are skipped
                    ' entirely, so the item is not even marked.
                    If config.svBANIB = 1 Then
                        Exit Sub
                    End If
                End If
                sDr = -nDR
            ElseIf iTaxcd_set = 99 Then  '이월금
                sDr = -nDR
            ElseIf (iTaxcd_set = 2) Or (iTaxcd_set = 4) Or (iTaxcd_set = 10) Or (iTaxcd_set = 15) Or (iTaxcd_set = 16) Then
                sDr = nDR
            Else
                Dim sCr As Decimal
                If iTaxcd_set = 17 Then  '//출고
                    sDr = -nDR
                    sCr = nDR
                ElseIf iTaxcd_set = 18 Then '//입고
                    sDr = nDR
                    sCr = -nDR
                Else
                    Dim sCt As Decimal
                    If iTaxcd_set = 20 Then
                        sCt = nDR
                    ElseIf (iTaxcd_set = 19) Or (iTaxcd_set = 22) Or (iTaxcd_set = 98) Then
                        sCr = -nDR
                    ElseIf iTaxcd_set = 23 Or iTaxcd_set = 27 Then
                        sCr = nDR
                    ElseIf iTaxcd_set = 26 Then
                        sCr = -nDR
                        sCt = nDR
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' Marking comes before the amount, so FmisuNextDay rewrites this item's month column
            ' even when the amount added is 0.
            qWRT_set(iItemCode_set, -1)
            Call Ett_ADD_set(iItemCode_set, sDr)
        End If
    End Sub

    Private Sub tmBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBar.Tick
        Dim passedTIME As Long
        ' Elapsed milliseconds since jsCNT. Nothing is shown unless the value is positive.
        passedTIME = util.ToMiliSECOND(config.x가상시계) - jsCNT
        If passedTIME > 0 Then
            lbTIME.Text = util.ToMiliTIME(passedTIME, False)
        End If

    End Sub

End Class
