Public Class InGum

#Region "INPUT/OUTPUT"
    ''' <summary>
    ''' When True, the fax and mail menu items can be enabled even if the receipt-print setting does
    ''' not ask for mail; fax still needs the fax prerequisites checked in Load.
    ''' </summary>
    Public is팩스메일처리 As Boolean

    ''' <summary>
    ''' Set to True only by the print, fax and mail menu handler, just before it commits through
    ''' bt입출금입력_Click.
    ''' </summary>
    Public is입금전표 As Boolean
    ''' <summary>
    ''' Slip date; 어음저장 takes its year with YEAR4, and it is forwarded to both card dialogs.
    ''' </summary>
    Public mDate As String
    ''' <summary>
    ''' Slip number, forwarded unchanged to XCARD and InGumCard.
    ''' </summary>
    Public mJunNo As Integer
    ''' <summary>
    ''' Work kind set by the caller. Load treats 3 and 22 as receipt kinds and 4 and 23 as payment
    ''' kinds, and 22 and 23 also show the branch checkbox; any other value leaves the title and the
    ''' approval flag untouched.
    ''' </summary>
    Public InWorkKind As Integer
    Public InWork As String
    ''' <summary>
    ''' Customer code. For kinds 22 and 23 with the branch box unticked it is overwritten with mJi
    ''' before saving or approval, so the caller reads back the branch as the customer.
    ''' </summary>
    Public mCust As Integer
    Public mCustName As String
    ''' <summary>
    ''' Branch code; it becomes DAECHE for branch entries and mCust for non-branch ones.
    ''' </summary>
    Public mJi As Integer
    Public mJiName As String
    ''' <summary>
    ''' Default amount, used only when GUM and VAT both arrive as zero.
    ''' </summary>
    Public m결재예정 As Decimal
    ''' <summary>
    ''' Memo in and out. On input it may carry a note number and due date or an approval suffix,
    ''' which Load splits into the boxes; on output bt입출금입력_Click rebuilds it in the same layouts.
    ''' </summary>
    Public BIGO As String
    ''' <summary>
    ''' Entry kind. On input any positive value relabels the commit button, and 28 or 31 ticks the
    ''' branch box; on output it holds the value bt입출금입력_Click chose from the mode and work kind.
    ''' </summary>
    Public KIND As Integer
    ''' <summary>
    ''' Counterparty code in and out; kept equal to wkPMTXNO by the counterparty search and the
    ''' note-kind handler, and zero for plain cash.
    ''' </summary>
    Public DAECHE As Integer
    ''' <summary>
    ''' itemcode, EA and PRICE are zeroed on every commit; 계정저장 then fills EA and/or PRICE from
    ''' account values, depending on KIND.
    ''' </summary>
    Public itemcode As Integer
    Public EA As Decimal
    Public PRICE As Decimal
    ''' <summary>
    ''' Amount and fee parsed from the boxes on commit; VAT is forced to zero for cash.
    ''' </summary>
    Public GUM As Decimal
    Public VAT As Decimal
    Public POINT As Decimal
    ''' <summary>
    ''' Snapshot of GUM and VAT taken in Load before any edit and handed to both card dialogs.
    ''' </summary>
    Public gum수정전 As Decimal
    Public vat수정전 As Decimal
    Public itemname As String
    Public gyu As String
    Public danwi As String
    ''' <summary>
    ''' Mini-printer data from the caller, passed through to the card dialogs and not read here.
    ''' </summary>
    Public al미니프린터_인쇄정보 As ArrayList

    ''' <summary>
    ''' Slip helper and grid from the caller. 카드승인처리 reads every grid row through them, so both must
    ''' be set before any card or cash-receipt approval.
    ''' </summary>
    Public f전표 As fp유틸
    Public Fps전표 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Raised when a note was saved or an approval suffix was written into BIGO, so the caller
    ''' knows the slip needs saving.
    ''' </summary>
    Public is전표저장요청 As Boolean = False

    '계정저장폼에서 실행된 후 전표저장 전에 입금창에서 미니프린터인쇄를 하였는지 확인하기위한 변수
    Public is입금창_미니프린터인쇄요청 As Boolean = False

    '계정저장폼에서 실행된 후 이부포인트페이, 헥토페이 승인취소성공 후 바로 입금창에서 취소할경우
    '전표에 저장된 카드입력정보를 지워주어야함.
    Public 승인취소_성공_전표삭제요청 As Boolean = False

#End Region

    ''' <summary>
    ''' True once a terminal approval finished, either through InGumCard or through XCARD under the
    ''' integrated-list setting.
    ''' </summary>
    Dim wkKICC단말기 As Boolean
    ''' <summary>
    ''' False until the very end of Load; handlers that persist settings or react to combo changes
    ''' check it, so the changes Load makes itself are ignored.
    ''' </summary>
    Dim wkREADY As Boolean
    ''' <summary>
    ''' Passed to G_EDIT. Enter in the counterparty box forces False; every search then sets it
    ''' True, so later button clicks pass True.
    ''' </summary>
    Dim wkEDIT거래처선택 As Boolean
    ''' <summary>
    ''' Name of the text box last clicked or left; TextBox_Click compares against it to decide
    ''' whether to select all.
    ''' </summary>
    Dim wkFLD As String
    ''' <summary>
    ''' Key and default for the three-character mode string saved on close and read on load.
    ''' </summary>
    Dim CFGname As String
    Dim CFGdefault As String
    ''' <summary>
    ''' Mode string as read in Load; Closing writes only when the new string differs.
    ''' </summary>
    Dim CFGstr As String

    '※계정계열 결재현황>수금전표 처리시 알아야함.
    '   1)ROSTER>CUST(선)처리후 존재하저않을경우 거래처 TB에 저장, 저장후 번호확인
    '   2)TB>거래처계정코드 처리시 25,5,1 이고 선택된 거래처가 2,3,4,
    '   5.거래처번호,거래처명
    '   
    Dim wkPMTXNO As Integer
    ''' <summary>
    ''' Name, key and rate of the chosen counterparty. They are loaded together with wkPMTXNO and
    ''' reset together to empty and zero; a key of 33 makes 수수료계산 fall back to the configured card
    ''' fee rate.
    ''' </summary>
    Dim wkPMTXNAME As String
    Dim wkPMTXKEY As Integer
    Dim wkPMTXRATE As Decimal

    '2012.03.30 카드승인을 의료보험입력창 입금에서 처리하면서 추가 , 입금에서 승인시 true
    '승인번호가 카드승인에 의해 입력된것인지 확인하는 변수.
    Dim wk입금창_카드승인 As Boolean

    ''' <summary>
    ''' Set after InGumCard returns OK; it stops bt입출금입력_Click from opening XCARD again in card
    ''' mode.
    ''' </summary>
    Dim wkKICC정보취소 As Boolean
    ''' <summary>
    ''' Chooses the memo suffix: True writes 승인:, False writes 인증:. Load sets it from whichever
    ''' marker it finds, and it is handed to InGumCard as go승인취소.
    ''' </summary>
    Dim wk승인 As Boolean

    ''' <summary>
    ''' Parallel to cb카드 and cb통장: entry i is {counterparty code, NullToNum of its fee rate} for combo item
    ''' i, so a combo's SelectedIndex indexes straight into its array. Both are rebuilt together
    ''' with the combos.
    ''' </summary>
    Dim wkCARD As ArrayList
    Dim wkCARD계좌 As ArrayList
    ''' <summary>
    ''' Source list for cbKICC; Load binds it as it is.
    ''' </summary>
    Dim wkKICC전체 As String()


    ''' <summary>
    ''' Saves a three-character mode string: payment mode (0 cash, 1 note, 2 card, 3 bank, 4 other),
    ''' then the remember flag and the rounding flag as 1 or 0. Card mode with remember on and
    ''' rounding off gives 210, which Load reads back character by character.
    ''' </summary>
    Private Sub InGum_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim W As String = ""

        If rd어음.Checked Then
            W = "1"
        ElseIf rd카드.Checked Then
            W = "2"
        ElseIf rd통장.Checked Then
            W = "3"
        ElseIf rd카드통장기타.Checked Then
            W = "4"
        Else
            W = "0"
        End If
        W = W & StrIF(ck최근선택항목기억.Checked, "1", "0")
        W = W & StrIF(ck수수료소수반올림.Checked, "1", "0")
        If CFGstr <> W Then cfg(CFGname, W)

        ' Window geometry as fixed-width fields: height 4, width 4, top 5, left 5. Load slices at
        ' offsets 1, 5, 9 and 14, so each drSTR piece must fill exactly its width or every later
        ' field shifts.
        W = ""
        W = W & drSTR(Me.Height, 4) '   4
        W = W & drSTR(Me.Width, 4) '    8
        W = W & drSTR(Me.Top, 5) '     13
        W = W & drSTR(Me.Left, 5) '    18
        cfg(CFG창위치, W)
    End Sub

    Private Sub InGum_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see Escape before the focused control does, for InGum_KeyDown.
        Me.KeyPreview = True

        ' An empty read falls back to CFGdefault, so the SUBS calls further down have characters
        ' to slice.
        CFGstr = cfgRead(CFGname, CFGdefault, "")
        If CFGstr = "" Then CFGstr = CFGdefault

        Dim XB As String
        XB = cfgRead(CFG창위치, "", "")
        If XB.Length > 0 Then
            With Me
                ' Arguments go in the order top, left, width, height, sliced from the string
                ' InGum_Closing writes.
                F폼조정_독립(Me, CInt(drVAL(SUBS(XB, 9, 5), True)), CInt(drVAL(SUBS(XB, 14, 5), True)), CInt(drVAL(SUBS(XB, 5, 4), True)), CInt(drVAL(SUBS(XB, 1, 4), True)), False)
            End With
        End If

        ' With colour setting 0 the system colour is kept; otherwise the menu colour is applied
        ' and the listed buttons are recoloured to match.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, Me.bt도움말, Me.bt입출금입력, Me.bt현금영수증, Me.bt입출금취소)
        End If

        ' SelectedIndex is set while wkREADY is still False, so cbkicc_SelectedIndexChanged
        ' returns early instead of saving it back or sending the terminal command. A stored value
        ' outside the list's range makes this assignment throw.
        Me.cbKICC.DataSource = wkKICC전체
        Me.cbKICC.SelectedIndex = CInt(cfg숫자(CFGname, CFGKICC, ""))
        Me.ck지점수금지급.Visible = False
        ' The work kind fixes the title and wk입금창_카드승인, which must be set before 카드통장목록로드 and
        ' 승인버튼표시 run below, because both read it.
        Select Case InWorkKind
            Case 3
                Me.Text = "입금창-수금처리"
                wk입금창_카드승인 = True
            Case 4
                Me.Text = "입금창-지급처리"
                wk입금창_카드승인 = False
            Case 22
                Me.Text = "입금창-지점수금처리"
                Me.ck지점수금지급.Text = "지점수금지급"
                wk입금창_카드승인 = True
                Me.ck지점수금지급.Visible = True
            Case 23
                Me.Text = "입금창-지점지급처리"
                Me.ck지점수금지급.Text = "지점지급지급"
                wk입금창_카드승인 = False
                Me.ck지점수금지급.Visible = True
        End Select
        ' The receipt-print button appears only for receipt kinds; whether it can be pressed
        ' depends on the print permission.
        Me.bt입금표인쇄.Visible = wk입금창_카드승인
        Me.bt입금표인쇄.Enabled = ChkPass(CKENABLEDPRINT, 80, "")

        Dim MSGcomm As String = F이지팩스실행폴더()
        ' Fax needs the fax setting on, the fax/mail switch not at 1, the paid check and
        ' js_fax.exe in the fax folder; mail needs only the paid check. Both also need is팩스메일처리 or
        ' the mail setting.
        Dim ENABLEDFAX As Boolean = (cfg숫자(config.cfg이지팩스처리, CKCFG이지팩스처리, "") = 1 _
           AndAlso cfg숫자(CFGfax메일, _CFGfax메일FALSE, "") <> 1 _
           AndAlso VIP유료(False) AndAlso IO.File.Exists(MSGcomm & "\js_fax.exe"))


        With 팩스ToolStripMenuItem
            .Enabled = ENABLEDFAX AndAlso (is팩스메일처리 OrElse cfg숫자(config.cfg입금표인쇄, ckEMAIL메일, "") = 1)
        End With

        With 메일ToolStripMenuItem
            .Enabled = VIP유료(False) AndAlso (is팩스메일처리 OrElse cfg숫자(config.cfg입금표인쇄, ckEMAIL메일, "") = 1)
        End With


        Dim I, J As Integer
        Dim Mconn As System.Data.OleDb.OleDbConnection


        ' The setting is stored inverted, 0 meaning linked. Assigning Checked fires
        ' ck카드대장연결_CheckedChanged, which writes the same value back.
        ck카드대장연결.Checked = BooIF(cfg숫자(CFG카드대장, CFG카드대장DEF, "") = 0, True, False)


        ' The terminal picker and its label show only for receipt kinds with F특수업종(5).
        Me.cbKICC.Visible = (Me.wk입금창_카드승인 AndAlso F특수업종(5) = True)
        Me.lb신용카드단말기.Visible = Me.cbKICC.Visible
        Call 승인버튼표시()
        If Me.KIND > 0 Then
            Me.bt입출금입력.Text = "거래처등록"
            Me.bt입출금입력.ForeColor = Color.Red
        End If

        ' The card and bank lists must exist before the DAECHE lookup below matches against them.
        Call 카드통장목록로드()
        wkPMTXNO = Me.DAECHE

        ' Name, key and rate come from one connection; with no DAECHE all three are reset, so the
        ' fee and commit logic see an empty counterparty.
        If wkPMTXNO > 0 Then
            Mconn = New OleDb.OleDbConnection(ConnStr)
            Mconn.Open()
            wkPMTXNAME = CType(GuraeReadFast(Mconn, PMTXNAME, wkPMTXNO, False, False), String)
            wkPMTXKEY = CType(GuraeReadFast(Mconn, PMTXKEY, wkPMTXNO, False, False), Integer)
            wkPMTXRATE = NullToNum(GuraeReadFast(Mconn, PMTXRATE, wkPMTXNO, False, False))
            Mconn.Close()
        Else
            wkPMTXNAME = ""
            wkPMTXKEY = 0
            wkPMTXRATE = 0
        End If

        ' Taken before any edit, so the card dialogs get the values the caller passed in.
        gum수정전 = Me.GUM
        vat수정전 = Me.VAT
        Me.tb입금대체거래처.Text = wkPMTXNAME
        Me.tb입금금액.Text = TRG(Me.GUM, xxPICGUM)
        Me.tb수수료.Text = TRG(Me.VAT, xxPICGUM)
        Me.tb입금비고.Text = Me.BIGO

        ' The planned amount becomes the default only when amount and fee are both zero; a nonzero
        ' fee alone keeps the amount box at GUM.
        If Me.GUM = 0 And Me.VAT = 0 And Me.m결재예정 > 0 Then
            Me.tb입금금액.Text = TRG(Me.m결재예정, xxPICGUM)
        End If

        ' A memo is read for note data only when the customer or counterparty name contains 어음. If
        ' units 13-16 hold the marker, the number is units 1-12, the due date 17-24 and the memo
        ' from 25; otherwise the number is 1-20, the date 25-32 and the memo from 33, the layout
        ' bt입출금입력_Click writes.
        If drAT("어음", Me.mCustName, False) > 0 Or drAT("어음", wkPMTXNAME, False) > 0 Then

            If prtSUBS(Me.BIGO, 13, 4) = "어음" Then
                Me.tb입금비고.Text = prtSUBS(Me.BIGO, 25, 1000)
                Me.dt만기.Value = CTOD(prtSUBS(Me.BIGO, 17, 8))
                Me.tb어음번호.Text = prtSUBS(Me.BIGO, 1, 12).Trim
            Else
                Me.tb입금비고.Text = prtSUBS(Me.BIGO, 33, 1000)
                Me.dt만기.Value = CTOD(prtSUBS(Me.BIGO, 25, 8))
                Me.tb어음번호.Text = prtSUBS(Me.BIGO, 1, 20).Trim
            End If
        End If

        Me.rd현금.Enabled = True
        Me.rd어음.Enabled = True
        Me.rd카드통장기타.Enabled = True

        ' Order of precedence: a returned branch kind ticks the branch box, whose handler forces
        ' cash. A note counterparty selects note mode, and any other counterparty is looked up in
        ' the bank list, then the card list, falling back to other mode. With no counterparty the
        ' remembered mode is used.
        If Me.KIND = 28 Or Me.KIND = 31 Then
            '지점수금 지점지금
            Me.ck지점수금지급.Checked = True
        ElseIf drAT("어음", wkPMTXNAME, False) > 0 Then
            Me.rd어음.Checked = True
        ElseIf wkPMTXNO > 0 Then
            '입금대체에 값이 있을경우 카드와 통장에서 찾아본다.
            J = -1 : For I = 0 To wkCARD계좌.Count - 1
                If wkCARD계좌(I)(0) = wkPMTXNO Then
                    J = I
                    Me.cb통장.SelectedIndex = I
                    Me.rd통장.Checked = True
                    Exit For
                End If
            Next
            If J = -1 Then
                For I = 0 To wkCARD.Count - 1
                    If wkCARD(I)(0) = wkPMTXNO Then
                        J = I
                        Me.cb카드.SelectedIndex = I
                        Me.rd카드.Checked = True
                        Exit For
                    End If
                Next


            End If
            If J = -1 Then
                Me.rd카드통장기타.Checked = True
            End If
        Else

            ' The remember and rounding boxes are restored only on this branch; on the others they
            ' stay unchecked and Closing saves what they show. A remembered mode whose radio is
            ' disabled, such as card with an empty card list, falls back to cash.
            J = CInt(drVAL(SUBS(CFGstr, 1, 1), True))

            Me.ck최근선택항목기억.Checked = BooIF(SUBS(CFGstr, 2, 1) <> "1", False, True)
            Me.ck수수료소수반올림.Checked = BooIF(SUBS(CFGstr, 3, 1) <> "1", False, True)

            If Me.ck최근선택항목기억.Checked Then
                If J = 1 AndAlso Me.rd어음.Enabled Then
                    Me.rd어음.Checked = True
                ElseIf J = 2 AndAlso Me.rd카드.Enabled Then
                    Me.rd카드.Checked = True
                ElseIf J = 3 AndAlso Me.rd통장.Enabled Then
                    Me.rd통장.Checked = True
                ElseIf J = 4 AndAlso Me.rd카드통장기타.Enabled Then
                    Me.rd카드통장기타.Checked = True
                Else
                    Me.rd현금.Checked = True
                End If
            Else
                Me.rd현금.Checked = True
            End If
        End If

        ' For branch kinds the saved 지점거래처지급 value re-ticks the box, unless the incoming KIND
        ' already did.
        If Me.KIND = 28 Or Me.KIND = 31 Then
            '지점수금 지점지금
        ElseIf (Me.InWorkKind = 22 Or Me.InWorkKind = 23) AndAlso cfgRead("지점거래처지급") = 1 Then
            Me.ck지점수금지급.Checked = True
        End If

        ' Splits an approval suffix off the memo. drAT gives the 1-based position of the marker;
        ' the memo keeps what precedes it and the number is the 17 characters after the
        ' three-character marker. For abc승인:12345678 the marker is at 4, the memo is abc, the
        ' number is 12345678 and wk승인 is True; an 인증: marker sets it False.
        If Me.rd현금.Checked Or Me.rd통장.Checked Or Me.rd카드.Checked Then
            I = drAT("승인:", Me.BIGO, False)
            If I > 0 Then
                Me.tb입금비고.Text = SUBS(Me.BIGO, 1, I - 1)
                Me.tb승인번호.Text = SUBS(Me.BIGO, I + 3, 17).Trim
                Me.wk승인 = True
            Else
                I = drAT("인증:", Me.BIGO, False)
                If I > 0 Then
                    Me.tb입금비고.Text = SUBS(Me.BIGO, 1, I - 1)
                    Me.tb승인번호.Text = SUBS(Me.BIGO, I + 3, 17).Trim
                    Me.wk승인 = False
                End If
            End If
        End If

        ' wkREADY is raised last, so every handler fired by the assignments above stays quiet.
        Me.tb입금금액.Focus()
        Me.wkREADY = True

    End Sub

    ''' <summary>
    ''' Fills the card and bank pickers. Without edit permission, or unless the third character of
    ''' the lookup setting is 1, the narrow query is used; otherwise the full table joined to
    ''' ROSTER.
    ''' </summary>
    Private Sub 카드통장목록로드()
        Dim DA As System.Data.OleDb.OleDbDataAdapter
        Dim Mconn As New OleDb.OleDbConnection(ConnStr)
        Dim DT As System.Data.DataTable
        Dim I As Integer
        Dim WkSQL As String
        Dim W1 As String = ""


        If Me.wk입금창_카드승인 Then
            W1 = "수금"
        Else
            W1 = "지급"
        End If

        '권한실행
        If Not ChkPass(CKENABLED계정편집가능, 79, "") _
            Or SUBS(config.cfg거래처조회환경, 3, 1) <> "1" Then
            WkSQL = "SELECT 거래처코드, 거래처명, 계좌번호, 계정코드, 거래처구분 FROM 거래처TBL " _
                & "WHERE 계정코드 = 25 AND 거래처구분 IN (2, 3) " _
                & "ORDER BY 3 DESC, 4 DESC, 거래처명"

        Else
            WkSQL = "SELECT TBL.*,ROSTER.구분, ROSTER.지점, ROSTER.사원 FROM 거래처TBL TBL LEFT OUTER JOIN ROSTER ON TBL.거래처코드 = ROSTER.CUST " _
                & "WHERE 거래처구분 IN (2, 3)"

        End If

        DA = New OleDb.OleDbDataAdapter(WkSQL, Mconn)
        DT = New DataTable

        DA.Fill(DT)
        wkCARD = New ArrayList
        wkCARD계좌 = New ArrayList
        cb카드.Items.Clear()
        cb통장.Items.Clear()

        ' Fixed-branch and fixed-employee settings narrow both lists through the view filter; the
        ' employee filter applies only when the VAT setting is 0.
        Dim FILTER As String = ""
        If config.x지점고정 <> 0 Then
            FILTER &= " AND 지점 = " & config.x지점고정 & ""
        End If

        If config.x사원고정 <> 0 And cfg숫자(CFGvat, CFGvatDifVATMinus, "") = 0 Then
            FILTER &= " AND 사원 = " & config.x사원고정 & ""
        End If


        ' Both lists come from the same table through two view filters on 계정코드 25: 거래처구분 3 feeds
        ' the bank list and 2 the card list.
        DT.DefaultView.RowFilter = "계정코드=25 AND 거래처구분=3" & FILTER
        For I = 0 To DT.DefaultView.Count - 1
            With DT.DefaultView
                wkCARD계좌.Add(New Object() {.Item(I).Item("거래처코드"), NullToNum(GuraeRead(PMTXRATE, CInt(.Item(I).Item("거래처코드")), False, False))})
                cb통장.Items.Add(.Item(I).Item("거래처명"))
            End With
        Next


        DT.DefaultView.RowFilter = "계정코드=25 AND 거래처구분=2" & FILTER
        For I = 0 To DT.DefaultView.Count - 1
            With DT.DefaultView
                wkCARD.Add(New Object() {.Item(I).Item("거래처코드"), NullToNum(GuraeRead(PMTXRATE, CInt(.Item(I).Item("거래처코드")), False, False))})
                cb카드.Items.Add(.Item(I).Item("거래처명"))
            End With
        Next


        ' An empty list disables its radio and combo, so RqIO and the Load match never index into
        ' an empty array; otherwise the first item is preselected.
        If cb카드.Items.Count = 0 Then
            Me.rd카드.Enabled = False
            Me.cb카드.Enabled = False
        Else
            Me.cb카드.SelectedIndex = 0
        End If

        If Me.cb통장.Items.Count = 0 Then
            Me.rd통장.Enabled = False
            Me.cb통장.Enabled = False
        Else
            Me.cb통장.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Commits the dialog. It fills the public fields from the boxes and sets KIND and DAECHE from
    ''' the payment mode and work kind, then derives account values. Next it saves the note or
    ''' starts card approval, appends the approval suffix to BIGO and closes with OK. Several
    ''' handlers call it to finish after their own step.
    ''' </summary>
    Private Sub bt입출금입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입출금입력.Click
        ' Zeroing first matters because 계정저장 sets only the fields its KIND uses and leaves the
        ' rest as they are.
        itemcode = 0 : EA = 0 : PRICE = 0
        DAECHE = Me.wkPMTXNO
        GUM = drVAL(Me.tb입금금액.Text, True)
        BIGO = Me.tb입금비고.Text
        VAT = drVAL(tb수수료.Text, True)
        danwi = ""

        ' Cash: kinds 3 and 4 become 5 and 6 with no counterparty. For 22 and 23 a ticked branch
        ' box gives 28 or 31 with the branch as counterparty; otherwise the branch replaces the
        ' customer and the entry is a plain 5 or 6. Other work kinds keep the incoming KIND.
        If Me.rd현금.Checked Then
            Select Case InWorkKind
                Case 3 : KIND = 5 : DAECHE = 0
                Case 4 : KIND = 6 : DAECHE = 0
                Case 22
                    If ck지점수금지급.Checked Then
                        KIND = 28 : DAECHE = mJi
                    Else
                        mCust = mJi
                        KIND = 5 : DAECHE = 0
                    End If
                Case 23
                    If ck지점수금지급.Checked Then
                        KIND = 31 : DAECHE = mJi
                    Else
                        mCust = mJi
                        KIND = 6 : DAECHE = 0
                    End If

                Case Else : DAECHE = 0
            End Select
            itemname = "현금거래(" & KSTR2(KIND, 0) & ")"
            gyu = ""
            ' Cash carries no fee, so any value in the fee box is dropped.
            VAT = 0
            Call 계정저장()
        Else

            ' DAECHE came from wkPMTXNO; zero means no counterparty was chosen in any mode, and a
            ' non-cash entry is refused without one.
            If DAECHE = 0 Then
                MsgBox("입금대체거래처가 없으면 거래처를 등록할 수 없습니다.")
                tb입금대체거래처.Focus()
                Exit Sub
            End If

            ' Transfers use 11 for receipts and 12 for payments; branch kinds keep the customer
            ' only when the branch box is ticked. mCust must be final before 계정저장 reads it.
            Select Case InWorkKind
                Case 3 : KIND = 11
                Case 4 : KIND = 12
                Case 22
                    KIND = 11
                    If Not ck지점수금지급.Checked Then
                        mCust = mJi
                    End If
                Case 23
                    KIND = 12
                    If Not ck지점수금지급.Checked Then
                        mCust = mJi
                    End If
            End Select

            Call 계정저장()
            itemname = "입금대체(" & KSTR2(KIND, 0) & ")"

            If DAECHE > 0 Then gyu = GuraeRead(거래처규격, DAECHE, False, False)

            ' Note memo layout: number padded to 20, then the marker, the DTOC due date and the
            ' memo. Load's 20-wide branch reads exactly this back, and 어음저장 returns at once when
            ' the number box is empty.
            If rd어음.Checked Then
                BIGO = prtASPACE(tb어음번호.Text.Trim, 20, "") & "어음" & DTOC(dt만기.Value, False, 0) & tb입금비고.Text
                Me.is전표저장요청 = True
                Call 어음저장()
            ElseIf rd카드.Checked Then
                ' Card mode opens XCARD only when the card-ledger link is ticked, no mini-print
                ' was requested and InGumCard has not already finished, and then only for payment
                ' kinds or with the card-POS setting at 0.
                If Not wk입금창_카드승인 OrElse cfg숫자(CFG입금표인쇄, CKEMCARD_POS, "") = 0 Then
                    If Not is입금창_미니프린터인쇄요청 AndAlso Not Me.wkKICC정보취소 _
                    AndAlso Me.ck카드대장연결.Checked Then
                        '카드정산대장사용조건확인 printMINI_CARD 카드대장에서실행되므로 프린터연결필요.
                        Call 카드승인처리()
                    End If
                End If
            End If
        End If

        ' The suffix is written for cash, bank and card modes only, so a note memo is never
        ' overwritten; its form matches what Load parses back.
        If tb승인번호.Text.Trim <> "" AndAlso (rd현금.Checked Or rd통장.Checked Or rd카드.Checked) Then
            If Me.wkKICC단말기 Then
                If Me.wk승인 Then
                    BIGO = tb입금비고.Text.Trim & "승인:" & Me.tb승인번호.Text
                Else
                    BIGO = tb입금비고.Text.Trim & "인증:" & Me.tb승인번호.Text
                End If
                Me.is전표저장요청 = True
            Else
                If Me.wk승인 Then
                    BIGO = tb입금비고.Text.Trim & "승인:" & Me.tb승인번호.Text
                Else
                    BIGO = tb입금비고.Text.Trim & "인증:" & Me.tb승인번호.Text
                End If
                Me.is전표저장요청 = True
            End If
        End If

        ' Setting DialogResult on a modal form closes it and returns OK to the caller, which then
        ' reads the public fields.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Looks up the typed note number. With no matching row, focus goes back to the box. With one,
    ''' XEM is shown modally to confirm or pick a number, and that row's due date, face amount, memo
    ''' and kind fill the form.
    ''' </summary>
    Private Sub bt어음번호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt어음번호.Click
        Dim conn As System.Data.OleDb.OleDbConnection
        Dim Cmd As System.Data.OleDb.OleDbCommand
        Dim Mres As System.Data.OleDb.OleDbDataReader = Nothing
        Dim MSGS As Object
        MSGS = Me.tb어음번호.Text.Trim

        conn = New OleDb.OleDbConnection(ConnStr)
        conn.Open()
        Cmd = conn.CreateCommand
        Cmd.CommandText = "SELECT COUNT(*) FROM eumTBL WHERE 번호=? "
        Cmd.Parameters.AddWithValue("@번호", MSGS)
        ' The count only decides whether the picker opens; an unknown number stays in the box for
        ' 어음저장 to insert on commit.
        Dim I As Integer = Cmd.ExecuteScalar()
        conn.Close()

        Try
            If I > 0 Then
                Dim frm As New XEM
                frm.p메인메뉴실행 = False
                frm.p검색어음번호 = CStr(Me.tb어음번호.Text.Trim)

                frm.ShowDialog()
                MSGS = frm.p검색어음번호
                Me.tb어음번호.Text = CStr(MSGS)
            Else
                Me.tb어음번호.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If MSGS <> "" Then
            conn.Open()
            Cmd = conn.CreateCommand
            Cmd.CommandText = "SELECT * FROM eumTBL WHERE 번호=? "
            Cmd.Parameters.AddWithValue("@번호", MSGS)
            Try
                Mres = Cmd.ExecuteReader
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            If Mres.Read Then
                ' The due date is taken as 8 units starting at unit 3 of the stored value.
                Me.dt만기.Value = CTOD(prtSUBS(CStr(Mres.Item(C0어음TXD만기)), 3, 8))
                Me.tb입금금액.Text = TRG(CType(Mres.Item(C0어음액면), Decimal), xxPICGUM)
                Me.tb입금비고.Text = NullToStr(Mres.Item(C0어음적요))
                ' Stored kind 1 selects the receivable-note radio and anything else the payable
                ' one; either change runs rd지급어음_CheckedChanged, which reselects the note
                ' counterparty.
                If Mres.Item(C0어음종류) = 1 Then '0이지급 1수금
                    Me.rd받을어음.Checked = True
                Else
                    Me.rd지급어음.Checked = True
                End If
            End If
            Mres.Close()
            conn.Close()
            Me.tb입금금액.Focus()
        Else
            Me.tb어음번호.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the same lookup as the button.
    ''' </summary>
    Private Sub tb어음번호_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb어음번호.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt어음번호_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter searches with wkEDIT거래처선택 False; the button passes whatever the last search left, True
    ''' after the first search.
    ''' </summary>
    Private Sub tb입금대체거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb입금대체거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            wkEDIT거래처선택 = False
            bt입금대체거래처_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs the counterparty search on the typed text. A positive code from G_EDIT loads its name,
    ''' key and rate and puts the rate in the rate box; otherwise all four fields are cleared.
    ''' DAECHE follows wkPMTXNO either way, and in other mode the commit button is disabled while
    ''' there is no counterparty.
    ''' </summary>
    Private Sub bt입금대체거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입금대체거래처.Click
        Me.Cursor = Cursors.WaitCursor
        Me.tb입금금액.Focus()

        Dim WMSG As String()
        '※계정계열 결재현황>수금전표 처리시 알아야함.
        '   1)ROSTER>CUST(선)처리후 존재하저않을경우 거래처 TB에 저장, 저장후 번호확인
        '   2)TB>거래처계정코드 처리시 25,5,1 이고 선택된 거래처가 2,3,4,
        WMSG = G_EDIT(0, Me.tb입금대체거래처.Text, False, wkEDIT거래처선택, False, False)
        wkEDIT거래처선택 = True
        If CType(WMSG(0), Double) > 0 Then
            wkPMTXNO = CType(WMSG(0), Integer)
            wkPMTXNAME = WMSG(1)
            wkPMTXKEY = CType(GuraeRead(PMTXKEY, wkPMTXNO, False, False), Integer)
            wkPMTXRATE = NullToNum(GuraeRead(PMTXRATE, wkPMTXNO, False, False))

            Me.tb입금대체거래처.Text = wkPMTXNAME
            Me.tb수수료율.Text = wkPMTXRATE

            Me.tb입금금액.Focus()
        Else
            wkPMTXNO = 0
            wkPMTXNAME = ""
            wkPMTXKEY = 0
            wkPMTXRATE = 0
        End If
        Me.DAECHE = Me.wkPMTXNO

        If Me.wkPMTXNO = 0 And Me.rd카드통장기타.Checked Then
            bt입출금입력.Enabled = False
        Else
            bt입출금입력.Enabled = True
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Turns the amount box from gross to net. VB gives And priority over Or, so this runs for note
    ''' mode always and for other non-cash modes only on receipt kinds 3 and 22. The fee is amount
    ''' times rate over 100, and amount minus fee is written back; 100,000 at 2.5 gives fee 2,500
    ''' and amount 97,500. Each run treats the current box as gross, so a second run deducts again
    ''' from 97,500.
    ''' </summary>
    Private Sub 수수료계산()
        Dim BB As Decimal

        If Me.rd어음.Checked Or Not rd현금.Checked And (Me.InWorkKind = 3 Or Me.InWorkKind = 22) Then

            BB = drVAL(Me.tb입금금액.Text, True)

            ' A key-33 counterparty with no rate typed uses the configured card fee rate. Other
            ' counterparties with no rate leave the fee box as it was, and that value is still
            ' subtracted below.
            If Me.wkPMTXNO > 0 AndAlso Me.wkPMTXKEY = 33 Then
                If drVAL(Me.tb수수료율.Text, True) > 0 Then
                    If ck수수료소수반올림.Checked Then
                        Me.tb수수료.Text = ROUND(BB * drVAL(Me.tb수수료율.Text, True) / 100, 0)
                    Else
                        Me.tb수수료.Text = drINT(BB * drVAL(Me.tb수수료율.Text, True) / 100)
                    End If
                Else
                    If ck수수료소수반올림.Checked Then
                        Me.tb수수료.Text = ROUND(BB * CType(cfgRead(CFG카드수수료, CFG카드수수료DEF, ""), Double) / 100, 0)
                    Else
                        Me.tb수수료.Text = drINT(BB * CType(cfgRead(CFG카드수수료, CFG카드수수료DEF, ""), Double) / 100)
                    End If
                End If
            Else

                If drVAL(Me.tb수수료율.Text, True) > 0 Then
                    If ck수수료소수반올림.Checked Then
                        Me.tb수수료.Text = ROUND(BB * drVAL(Me.tb수수료율.Text, True) / 100, 0)
                    Else
                        Me.tb수수료.Text = drINT(BB * drVAL(Me.tb수수료율.Text, True) / 100)
                    End If
                End If

            End If

            ' With the rounding box ticked, 10,050 at 3 percent gives 301.5, written as 302 by
            ' ROUND; without it the drINT value is written.
            Me.tb수수료.Text = TRG(CType(drVAL(Me.tb수수료.Text, True), Decimal), xxPICGUM)
            Me.tb입금금액.Text = TRG(CType(BB - drVAL(Me.tb수수료.Text, True), Decimal), xxPICGUM)
        Else
            ' Modes without a fee only reformat the amount.
            Me.tb입금금액.Text = TRG(CType(drVAL(Me.tb입금금액.Text, True), Decimal), xxPICGUM)
        End If

    End Sub

    ''' <summary>
    ''' Enter or Tab computes the fee and moves to the memo; this is the only path that runs 수수료계산.
    ''' </summary>
    Private Sub tb입금금액_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb입금금액.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            e.Handled = True
            Call 수수료계산()
            Me.tb입금비고.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Ignored during Load; afterwards it records this box as the last one left, as
    ''' TextBox_LostFocus does for the others.
    ''' </summary>
    Private Sub tb입금금액_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb입금금액.LostFocus
        If Not Me.wkREADY Then Exit Sub
        wkFLD = sender.Name
    End Sub

    ''' <summary>
    ''' Enter or Tab in the memo commits the whole dialog.
    ''' </summary>
    Private Sub tb입금비고_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb입금비고.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            e.Handled = True
            Call bt입출금입력_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Applies a typed rate directly, without the card-rate fallback of 수수료계산. For receipt kinds 3
    ''' and 22 the fee is taken off the amount; for other kinds it is only computed and shown.
    ''' </summary>
    Private Sub tb수수료율_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb수수료율.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            e.Handled = True
            Dim wk금액 As Decimal

            If Me.InWorkKind = 3 Or Me.InWorkKind = 22 Then
                wk금액 = drVAL(Me.tb입금금액.Text, True)
            Else
                wk금액 = CType(TRG(drVAL(Me.tb입금금액.Text, True), xxPICGUM), Decimal)
            End If

            ' Rewrites the rate box as its parsed number before the next lines read it again.
            Me.tb수수료율.Text = drVAL(Me.tb수수료율.Text, True)
            If ck수수료소수반올림.Checked Then
                Me.tb수수료.Text = ROUND(wk금액 * drVAL(Me.tb수수료율.Text, True) / 100, 0)
            Else
                Me.tb수수료.Text = drINT(wk금액 * drVAL(Me.tb수수료율.Text, True) / 100)
            End If

            Me.tb수수료.Text = TRG(CType(drVAL(Me.tb수수료.Text, True), Decimal), xxPICGUM)

            If Me.InWorkKind = 3 Or Me.InWorkKind = 22 Then
                Me.tb입금금액.Text = TRG(CType(drVAL(Me.tb입금금액.Text, True) - drVAL(Me.tb수수료.Text, True), Decimal), xxPICGUM)
            End If


            Me.tb입금비고.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A fee typed by hand is subtracted from the amount for receipt kinds only; the fee box is
    ''' then reformatted.
    ''' </summary>
    Private Sub tb수수료_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb수수료.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            e.Handled = True
            If Me.InWorkKind = 3 Or Me.InWorkKind = 22 Then
                Me.tb입금금액.Text = TRG(CType(drVAL(Me.tb입금금액.Text, True) - drVAL(Me.tb수수료.Text, True), Decimal), xxPICGUM)
            End If
            Me.tb수수료.Text = TRG(CType(drVAL(Me.tb수수료.Text, True), Decimal), xxPICGUM)

            Me.tb입금비고.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the controls in step with the payment mode. Note mode enables the note group and picks
    ''' the note radio for the work kind, card and bank take the counterparty and rate box from the
    ''' selected combo entry, and other mode unlocks the counterparty search. The approval buttons
    ''' are refreshed at the end.
    ''' </summary>
    Private Sub RqIO(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd현금.CheckedChanged, rd어음.CheckedChanged, rd카드.CheckedChanged, rd통장.CheckedChanged, rd카드통장기타.CheckedChanged, rd카드통장기타.CheckedChanged
        If Me.rd현금.Checked Then
            Me.gb어음.Enabled = False
            Me.cb통장.Enabled = False
            Me.cb카드.Enabled = False
            Me.bt현금영수증.Enabled = False
            Me.bt입금대체거래처.Enabled = False
            Me.tb입금대체거래처.Enabled = False

            Me.tb승인번호.Enabled = False
            Me.tb수수료율.Enabled = False
            Me.tb수수료.Enabled = False

            Me.bt현금영수증.Enabled = True
            Me.tb승인번호.Enabled = True

            Me.tb입금금액.Focus()
        ElseIf Me.rd어음.Checked Then
            Me.gb어음.Enabled = True
            Me.cb통장.Enabled = False
            Me.cb카드.Enabled = False
            Me.bt현금영수증.Enabled = False
            Me.bt입금대체거래처.Enabled = False
            Me.tb입금대체거래처.Enabled = False

            Me.tb승인번호.Enabled = False
            ' Receipt kinds 3 and 22 pick receivable notes; every other kind picks payable.
            ' The change runs rd지급어음_CheckedChanged, which sets the note counterparty.
            If InWorkKind = 3 Or InWorkKind = 22 Then
                Me.rd받을어음.Checked = True
            Else
                Me.rd지급어음.Checked = True
            End If

            Me.tb수수료율.Enabled = True
            Me.tb수수료.Enabled = True

            Me.tb어음번호.Focus()

        ElseIf Me.rd카드.Checked Then
            Me.gb어음.Enabled = False
            Me.cb통장.Enabled = False
            Me.cb카드.Enabled = True
            Me.bt현금영수증.Enabled = False
            Me.bt입금대체거래처.Enabled = False
            Me.tb입금대체거래처.Enabled = False

            Me.tb승인번호.Enabled = True
            Me.tb수수료율.Enabled = True
            Me.tb수수료.Enabled = True

            Me.tb입금대체거래처.Text = Me.cb카드.Text
            ' The card radio is disabled when its list is empty, so reaching here means a first
            ' item was preselected and SelectedIndex is a valid index into wkCARD.
            Me.wkPMTXNO = wkCARD(Me.cb카드.SelectedIndex)(0)
            Me.tb수수료율.Text = wkCARD(Me.cb카드.SelectedIndex)(1)

            Me.tb입금금액.Focus()
        ElseIf Me.rd통장.Checked Then
            Me.gb어음.Enabled = False
            Me.cb통장.Enabled = True
            Me.cb카드.Enabled = False
            Me.bt현금영수증.Enabled = True
            Me.bt입금대체거래처.Enabled = False
            Me.tb입금대체거래처.Enabled = False

            Me.tb승인번호.Enabled = False
            Me.tb수수료율.Enabled = True
            Me.tb수수료.Enabled = True

            Me.tb입금대체거래처.Text = Me.cb통장.Text
            Me.wkPMTXNO = wkCARD계좌(Me.cb통장.SelectedIndex)(0)
            Me.tb수수료율.Text = wkCARD계좌(Me.cb통장.SelectedIndex)(1)

            Me.tb입금금액.Focus()
        Else
            Me.gb어음.Enabled = False
            Me.cb통장.Enabled = False
            Me.cb카드.Enabled = False
            Me.bt현금영수증.Enabled = False
            Me.bt입금대체거래처.Enabled = True
            Me.tb입금대체거래처.Enabled = True

            Me.tb승인번호.Enabled = False
            Me.tb수수료율.Enabled = True
            Me.tb수수료.Enabled = True

            Me.tb입금대체거래처.Focus()

        End If

        ' In other mode the commit button stays disabled until a counterparty is chosen.
        If Me.wkPMTXNO = 0 And Me.rd카드통장기타.Checked Then
            bt입출금입력.Enabled = False
        Else
            bt입출금입력.Enabled = True
        End If

        Call 승인버튼표시()

    End Sub

    ''' <summary>
    ''' Finds the placeholder counterparty for receivable or payable notes by its 거래처구분 and makes it
    ''' the counterparty. If none exists, a row is inserted with 계정코드 18 for receivable or 127 for
    ''' payable and then read back for its code. Changes on either radio run this, and each call
    ''' reads rd받을어음 as it stands at that moment.
    ''' </summary>
    Private Sub rd지급어음_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd지급어음.CheckedChanged, rd받을어음.CheckedChanged
        Dim conn As OleDb.OleDbConnection
        Dim Cmd As OleDb.OleDbCommand
        Dim WHERE As String

        conn = New OleDb.OleDbConnection(ConnStr)
        WHERE = StrIF(Me.rd받을어음.Checked, C거래처구분수금받을어음, C거래처구분수금지급어음)

        Dim Y As Boolean = False
        conn.Open()

        Cmd = conn.CreateCommand
        Cmd.CommandText = "SELECT 거래처코드, 거래처명 FROM 거래처TBL WHERE 거래처구분 = " & WHERE & " "

        Dim Mres As OleDb.OleDbDataReader = Cmd.ExecuteReader()
        If Mres.Read Then
            Y = True
            Me.wkPMTXNAME = Mres.Item(1)
            Me.wkPMTXNO = Mres.Item(0)
        End If
        Mres.Close()

        If Not Y Then
            Cmd.CommandText = "INSERT INTO 거래처TBL (거래처구분, 계정코드) VALUES (" & WHERE _
                & ", " & IIf(WHERE = C거래처구분수금받을어음, 18, 127) & ")"

            Try
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Cmd.CommandText = "SELECT 거래처코드, 거래처명 FROM 거래처TBL WHERE 거래처구분 = " & WHERE & " "

            Mres = Cmd.ExecuteReader()
            If Mres.Read Then
                Me.wkPMTXNAME = Mres.Item(1)
                Me.wkPMTXNO = Mres.Item(0)
            End If
            Mres.Close()

        End If

        conn.Close()

        Me.tb입금대체거래처.Text = Me.wkPMTXNAME
        Me.DAECHE = Me.wkPMTXNO
    End Sub

    ''' <summary>
    ''' Writes the note record for a committed note entry. It resolves account values for both
    ''' parties by KIND, then updates the row with the same number or inserts a new one, and finally
    ''' opens the note editor on that record if the user may modify notes.
    ''' </summary>
    Private Sub 어음저장()
        Dim vkJUNDATE, vk전표작성 As String
        Dim KEY계정 As Integer
        Dim YO As String
        Dim JUN, OLDJUN, WDA1 As Integer
        Dim BBB, vk전표일자, vkEMDATE As String
        Dim CMD As OleDb.OleDbCommand
        Dim CONN As OleDb.OleDbConnection
        Dim VGUM As Decimal
        Dim Yet As Boolean
        Dim MRES As OleDb.OleDbDataReader
        Dim vPMTXkey, VAL3, VAL4, VPMTXcust As Integer

        CONN = New OleDb.OleDbConnection(ConnStr)

        'tb어음번호.text 값이 널 혹은 0 일 시 실행X
        If EMPTY(Me.tb어음번호.Text.Trim) Then Exit Sub

        ' Receipt kinds put the customer's values in VPMTXcust and vPMTXkey and the counterparty's
        ' in VAL4 and VAL3; payment kinds swap the roles. Any other KIND leaves all four at zero.
        Select Case KIND
            Case 5 'KIND:1수금현금 - 
                VPMTXcust = GuraeRead(거래처거래처코드, Me.mCust, False, False)
                vPMTXkey = GuraeRead(거래처거래처구분, Me.mCust, False, False)
                VAL4 = 0
                VAL3 = 0
            Case 11 'KIND:3수금대체
                VPMTXcust = GuraeRead(거래처거래처코드, Me.mCust, False, False)
                vPMTXkey = GuraeRead(거래처거래처구분, Me.mCust, False, False)
                VAL4 = GuraeRead(거래처거래처코드, Me.DAECHE, False, False)
                VAL3 = GuraeRead(거래처거래처구분, Me.DAECHE, False, False)
            Case 6 'KIND:2지급현금 - 
                VAL4 = GuraeRead(거래처거래처코드, Me.mCust, False, False)
                VAL3 = GuraeRead(거래처거래처구분, Me.mCust, False, False)
                VPMTXcust = 0
                vPMTXkey = 0
            Case 12 'KIND:4지급대체
                VAL4 = GuraeRead(거래처거래처코드, Me.mCust, False, False)
                VAL3 = GuraeRead(거래처거래처구분, Me.mCust, False, False)
                VPMTXcust = GuraeRead(거래처거래처코드, Me.DAECHE, False, False)
                vPMTXkey = GuraeRead(거래처거래처구분, Me.DAECHE, False, False)
        End Select

        CONN.Open()
        CMD = CONN.CreateCommand
        CMD.CommandText = "SELECT * FROM eumTBL WHERE 번호=?"
        CMD.Parameters.AddWithValue("@번호", Me.tb어음번호.Text.Trim)

        MRES = CMD.ExecuteReader
        vkEMDATE = ""
        YO = ""
        vk전표작성 = ""
        vk전표일자 = ""
        vkJUNDATE = ""
        BBB = Me.tb어음번호.Text.Trim

        vkEMDATE = DTOC4(Me.dt만기.Value, False)
        VGUM = drVAL(Me.tb입금금액.Text, True)


        If MRES.Read Then

            Yet = False

            OLDJUN = CInt(MRES.Item(C0어음TXD전표번호))
            JUN = CInt(MRES.Item(C0어음TXD일자))
            YO = NullToStr(MRES.Item(C0어음TXD작성월日))

            MRES.Close()

            If Me.rd받을어음.Checked = True Then
                WDA1 = 1
            Else
                WDA1 = 2
            End If

            ' JUN starts as the stored C0어음TXD일자 value and YO as the stored month; the first
            ' matching pair of account values replaces JUN and sets YO to the year of mDate.
            If VAL4 = 0 And VPMTXcust = 18 Then
                JUN = 1 : YO = YEAR4(mDate)
            ElseIf VAL4 = 127 And VPMTXcust = 0 Then
                JUN = 1 : YO = YEAR4(mDate)
            ElseIf VAL4 >= 10 And VAL4 <= 14 And VPMTXcust = 18 Then
                JUN = 1
                YO = YEAR4(mDate)
            ElseIf VAL4 <= 9 And VPMTXcust = 18 Then
                JUN = 4
                vkJUNDATE = GuraeRead(거래처거래처코드, VAL3, False, False)
                YO = YEAR4(mDate)
            ElseIf VPMTXcust >= 10 And VPMTXcust <= 14 And VAL4 = 127 Then
                JUN = 1 : YO = YEAR4(mDate)
            End If

            ' JUN selects the update shape: 4 also rewrites 거래처키계정, 5 leaves the amount alone, and
            ' any other value also writes the current amount to 입금액. The row is matched on the old
            ' 전표번호 read above.
            Select Case JUN
                Case 4
                    CMD.CommandText = "UPDATE eumTBL set 전표번호=" & JUN & ", 종류=" & WDA1 _
                        & ", 전표작성=?, 번호=?, 만기일=?, 적요=?" _
                        & ", 거래처키계정=" & vkJUNDATE _
                        & " WHERE 전표번호=" & OLDJUN

                Case 5
                    CMD.CommandText = "UPDATE eumTBL set 전표번호=" & JUN & ", 종류=" & WDA1 _
                        & ", 전표작성=?, 번호=?, 만기일=?, 적요=?" _
                        & " WHERE 전표번호=" & OLDJUN
                Case Else
                    CMD.CommandText = "UPDATE eumTBL set 전표번호=" & JUN & ", 종류=" & WDA1 _
                        & ", 전표작성=?, 번호=?, 만기일=?" _
                        & ", 입금액=" & VGUM _
                        & ", 적요=?" _
                        & " WHERE 전표번호=" & OLDJUN
            End Select
            ' Placeholders are filled in SQL order, 전표작성, 번호, 만기일, 적요, because OLE DB binds
            ' parameters by position, not by name.
            CMD.Parameters.Clear()
            CMD.Parameters.AddWithValue("@전표작성", YO)
            CMD.Parameters.AddWithValue("@번호", BBB)
            CMD.Parameters.AddWithValue("@만기일", vkEMDATE)
            CMD.Parameters.AddWithValue("@적요", Me.tb입금비고.Text)
            Try
                CMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            ' New record: VAL4 18 gives kind 1, VPMTXcust 127 gives kind 2, and neither leaves the
            ' kind at 0; both date fields default to the year of mDate.
            Yet = True
            MRES.Close()

            If VAL4 = 18 Then
                WDA1 = 1
                vk전표일자 = YEAR4(mDate)
                If EMPTY(vk전표작성) Then vk전표작성 = YEAR4(mDate)
                KEY계정 = vPMTXkey
            ElseIf VPMTXcust = 127 Then
                WDA1 = 2
                If EMPTY(vk전표일자) Then vk전표일자 = YEAR4(mDate)
                vk전표작성 = YEAR4(mDate)
                KEY계정 = VAL3
            End If

            ' The INSERT writes mCust into 거래처키계정 and the amount box into 액면금; the text values go
            ' through parameters in the listed order.
            CMD.CommandText = "INSERT INTO eumTBL(종류, 전표일자, 전표작성, 액면금, 번호, 만기일, 거래처키계정, 적요) " _
                & "values(" & WDA1 _
                & ",?,?," & VGUM _
                & ",?,?," & mCust & ",?)"
            CMD.Parameters.Clear()
            CMD.Parameters.AddWithValue("@전표일자", vk전표일자)
            CMD.Parameters.AddWithValue("@전표작성", vk전표작성)
            CMD.Parameters.AddWithValue("@번호", BBB)
            CMD.Parameters.AddWithValue("@만기일", vkEMDATE)
            CMD.Parameters.AddWithValue("@적요", Me.tb입금비고.Text)

            Try
                CMD.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Reads the row back so OLDJUN holds the new record's 전표번호 for the editor below.
            CMD.CommandText = "SELECT * FROM eumTBL WHERE 번호=?"
            CMD.Parameters.Clear()
            CMD.Parameters.AddWithValue("@번호", Me.tb어음번호.Text.Trim)
            MRES = CMD.ExecuteReader
            If MRES.Read Then
                OLDJUN = CInt(MRES.Item(C0어음TXD전표번호))
            End If
            MRES.Close()

        End If

        CONN.Close()

        ' The editor opens only with note-modify permission and a positive record number.
        If ChkPass(CKMODIFY어음조작, 1, "") _
            AndAlso OLDJUN > 0 Then
            Dim frm As New XEM
            frm.p메인메뉴실행 = False
            frm.p수정코드 = OLDJUN
            frm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Derives EA and PRICE from the values GuraeRead returns for the customer (A1) and the
    ''' counterparty (A2). Values from 10 or 11 up to x계정최대인덱스 pass through; values below 10 become
    ''' 16 on the PRICE side or 126 on the EA side. Values above the maximum, or exactly 10 for
    ''' kinds 5 and 6, leave the field at 0. KIND 11 with A1 3 and A2 25, and a maximum of at least
    ''' 25, gives PRICE 16 and EA 25.
    ''' </summary>
    Private Sub 계정저장()
        '계정저장
        Dim A1, A2 As Integer

        A1 = 0 : A2 = 0

        A1 = GuraeRead(거래처거래처코드, mCust, False, False)

        If Me.DAECHE > 0 Then
            A2 = GuraeRead(거래처거래처코드, Me.DAECHE, False, False)
        End If

        If KIND = 5 Then
            If A1 >= 11 And A1 <= config.x계정최대인덱스 Then
                PRICE = A1
            ElseIf A1 < 10 Then
                PRICE = 16
            End If

        ElseIf KIND = 6 Then
            If A1 >= 11 And A1 <= config.x계정최대인덱스 Then
                EA = A1
            ElseIf A1 < 10 Then
                EA = 126
            End If

        ElseIf KIND = 29 Then
            If A1 >= 10 And A1 <= config.x계정최대인덱스 Then
                EA = A1
            ElseIf A1 < 10 Then
                EA = 126
            End If

        ElseIf KIND = 30 Or KIND = 7 And mCust > 0 Then
            If A1 >= 10 And A1 <= config.x계정최대인덱스 Then
                PRICE = A1
            ElseIf A1 < 10 Then
                PRICE = 16
            End If

        ElseIf KIND = 11 Then
            If A2 >= 10 And A2 <= config.x계정최대인덱스 Then
                EA = A2
            ElseIf A2 < 10 Then
                EA = 126
            End If
            If A1 >= 10 And A1 <= config.x계정최대인덱스 Then
                PRICE = A1
            ElseIf A1 < 10 Then
                PRICE = 16
            End If
        ElseIf KIND = 12 Then
            If A1 >= 10 And A1 <= config.x계정최대인덱스 Then
                EA = A1
            ElseIf A1 < 10 Then
                EA = 126
            End If

            If A2 >= 10 And A2 <= config.x계정최대인덱스 Then
                PRICE = A2
            ElseIf A2 < 10 Then
                PRICE = 16
            End If
        End If


    End Sub

    ''' <summary>
    ''' Cancel closes the modal dialog; public fields already changed by other handlers, such as
    ''' mCust, stay changed.
    ''' </summary>
    Private Sub bt입출금취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입출금취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Escape anywhere acts as cancel, because Load turns on KeyPreview.
    ''' </summary>
    Private Sub InGum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt입출금취소_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Ticking the branch box forces cash and locks every other mode and the note fields; unticking
    ''' re-enables them with cash still selected. The choice is saved only after Load, so Load's own
    ''' ticking does not rewrite the setting it came from.
    ''' </summary>
    Private Sub ck지점수금지급_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck지점수금지급.CheckedChanged
        Me.rd현금.Checked = True
        Me.rd현금.Enabled = Not Me.ck지점수금지급.Checked
        Me.rd어음.Enabled = Not Me.ck지점수금지급.Checked
        Me.rd통장.Enabled = Not Me.ck지점수금지급.Checked
        Me.rd카드.Enabled = Not Me.ck지점수금지급.Checked
        Me.rd카드통장기타.Enabled = Not Me.ck지점수금지급.Checked
        Me.dt만기.Enabled = Not Me.ck지점수금지급.Checked
        Me.tb어음번호.Enabled = Not Me.ck지점수금지급.Checked

        If wkREADY Then
            If Me.ck지점수금지급.Checked Then
                cfg("지점거래처지급", 1)
            Else
                cfg("지점거래처지급", 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignored during Load; afterwards the chosen bank entry becomes the counterparty and fills the
    ''' rate box from the parallel array.
    ''' </summary>
    Private Sub cb통장_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb통장.SelectedIndexChanged
        If Not wkREADY Then Exit Sub

        Me.tb입금대체거래처.Text = Me.cb통장.Text
        Me.wkPMTXNO = wkCARD계좌(Me.cb통장.SelectedIndex)(0)
        Me.tb수수료율.Text = wkCARD계좌(Me.cb통장.SelectedIndex)(1)

        Me.tb입금금액.Focus()

    End Sub

    ''' <summary>
    ''' Same as the bank handler, reading the card array instead.
    ''' </summary>
    Private Sub cb카드_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb카드.SelectedIndexChanged
        If Not wkREADY Then Exit Sub

        Me.tb입금대체거래처.Text = Me.cb카드.Text
        Me.wkPMTXNO = wkCARD(Me.cb카드.SelectedIndex)(0)
        Me.tb수수료율.Text = wkCARD(Me.cb카드.SelectedIndex)(1)

        Me.tb입금금액.Focus()
    End Sub

    ''' <summary>
    ''' Selects all only when the clicked box differs from wkFLD. Since LostFocus also writes wkFLD,
    ''' clicking back into the box just left keeps the caret rather than selecting everything.
    ''' </summary>
    Private Sub TextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수수료.Click, tb수수료율.Click, tb입금대체거래처.Click, tb어음번호.Click, tb입금비고.Click, tb입금금액.Click
        If wkFLD = sender.Name Then Exit Sub

        wkFLD = sender.Name

        Dim wkNAME As String = sender.Name.ToString()
        Select Case wkNAME
            Case Me.tb입금금액.Name : Me.tb입금금액.SelectAll()
            Case Me.tb수수료.Name : Me.tb수수료.SelectAll()
            Case Me.tb수수료율.Name : Me.tb수수료율.SelectAll()
            Case Me.tb어음번호.Name : Me.tb어음번호.SelectAll()
            Case Me.tb입금대체거래처.Name : Me.tb입금대체거래처.SelectAll()
            Case Me.tb입금비고.Name : Me.tb입금비고.SelectAll()
        End Select
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수수료.LostFocus, tb수수료.LostFocus, tb수수료율.LostFocus, tb수수료율.LostFocus, tb입금대체거래처.LostFocus, tb입금대체거래처.LostFocus, tb어음번호.LostFocus, tb어음번호.LostFocus, tb입금비고.LostFocus, tb입금비고.LostFocus
        wkFLD = sender.Name
    End Sub

    ''' <summary>
    ''' One-shot: the timer starts enabled, and the first tick pulls focus to the form and then
    ''' stops it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Focus()
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Help opens modeless, so the dialog stays usable behind it.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim fm As New QNAhelp
        fm.url = url_Help(28)
        fm.Show()
    End Sub

    ''' <summary>
    ''' A zero amount opens nothing; otherwise the preview, fax and mail menu drops at the button's
    ''' top-left corner.
    ''' </summary>
    Private Sub bt입금표인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입금표인쇄.Click
        If drVAL(Me.tb입금금액.Text, True) = 0 Then Exit Sub

        Me.ctm입금표인쇄.Show(Me.bt입금표인쇄, New System.Drawing.Point(0, 0))
    End Sub

    ''' <summary>
    ''' For branch kinds with the branch box unticked, the branch becomes the customer first,
    ''' matching what the commit stores, and then approval runs.
    ''' </summary>
    Private Sub bt현금영수증_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt현금영수증.Click
        If (Me.InWorkKind = 22 Or Me.InWorkKind = 23) And Not ck지점수금지급.Checked Then
            Me.mCust = Me.mJi
        End If

        Call 카드승인처리()
    End Sub

    ''' <summary>
    ''' Opens XCARD with the slip context and the gross amount, amount plus fee, then reads the
    ''' approval number back and sets the approval flags. Cash and bank modes commit straight
    ''' afterwards. Card mode is reached from bt입출금입력_Click, and the commit here is limited to cash
    ''' and bank, so the two never call each other in a loop.
    ''' </summary>
    Private Sub 카드승인처리()
        If drVAL(Me.tb입금금액.Text, True) = 0 Then
            SIGN(MsgCODEmust거래처금액확인, 2, 1, True, False, True)
            Exit Sub
        End If

        Dim XC As New XCARD()

        XC.mDate = Me.mDate
        XC.mJunNo = Me.mJunNo
        XC.InWorkKind = Me.InWorkKind

        XC.p승인번호 = Me.tb승인번호.Text.Trim '결재번호 본인인증시 스트링길이20 - 7 = 13 ex) 결재번호:……20130219100800
        XC.p거래처코드 = Me.mCust '카드승인시 카드정산대장Table에 거래처코드로UPDATE
        XC.p카드금액 = drVAL(Me.tb입금금액.Text, True) + drVAL(Me.tb수수료.Text, True) '수수료 더한금액으로 승인취소나 DB입력처리
        XC.p비고 = Me.tb입금비고.Text

        XC.is현금영수증 = Me.rd현금.Checked Or Me.rd통장.Checked
        '인쇄정보
        XC.al미니프린터_인쇄정보 = Me.al미니프린터_인쇄정보
        '전표참조
        XC.f전표 = Me.f전표
        XC.Fps전표 = Me.Fps전표
        XC.gum수정전 = gum수정전
        XC.vat수정전 = vat수정전
        '전표의 면세금액을 가져옴.
        For a As Integer = 0 To Me.Fps전표.RowCount - 1
            Dim 코드 As Integer = CType(Fps전표.Cells.Item(a, Me.f전표.pos(FP0코드, True, True)).Value, Integer)
            Dim 면세금액 As Decimal = CType(Fps전표.Cells.Item(a, Me.f전표.pos(FP0면세금액, True, True)).Value, Decimal)
            Dim 첨삭 As Integer = CType(Fps전표.Cells.Item(a, Me.f전표.pos(FP0첨삭, True, True)).Value, Integer)
            ' A row counts only with a positive code and 첨삭 exactly 1; the loop reads Fps전표 and
            ' f전표 without checking them, so the caller must have set both.
            If 코드 > 0 AndAlso 첨삭 <> 0 AndAlso 첨삭 = 1 Then
                XC.p면세금액 += 면세금액
            End If
        Next


        ' Card mode passes the company name; payment kinds 4 and 23 also look up the card number
        ' stored on the counterparty.
        If Me.rd카드.Checked Then
            XC.p카드회사 = Me.cb카드.Text
            If InWorkKind = 4 Or Me.InWorkKind = 23 Then
                '매입정산대장일경우 카드번호 바로읽을수있게
                XC.p카드번호 = GuraeRead(거래처카드번호, wkPMTXNO, False, False)
            End If
        End If

        XC.ShowDialog()

        ' Whatever XCARD leaves, even an empty string, replaces the approval number.
        Me.tb승인번호.Text = XC.p승인번호

        ' With the integrated-list setting at 0, XCARD's radios decide: cancel sets the terminal
        ' flag, approve selects 승인 and anything else 인증. From 1 up, the terminal flag copies
        ' XCARD's completion flag. Both cases need a non-empty number.
        If cfg숫자(CFG통합리스트, CFG통합리스트DEF, "") = 0 _
            AndAlso Me.tb승인번호.Text.Trim <> "" Then
            If XC.rd승인취소.Checked Then
                '승인취소
                Me.wkKICC단말기 = True
            ElseIf XC.rd승인.Checked Then
                '승인
                Me.wk승인 = True
            Else
                '인증
                Me.wk승인 = False
            End If
        End If

        If cfg숫자(CFG통합리스트, CFG통합리스트DEF, "") >= 1 AndAlso Me.tb승인번호.Text.Trim <> "" Then
            Me.wkKICC단말기 = XC.is카드승인_승인취소_완료      '승인 >> true
        End If

        If Me.rd현금.Checked Or Me.rd통장.Checked Then
            Call bt입출금입력_Click(New Object, New System.EventArgs)
        End If
    End Sub

    Private Sub ck카드대장연결_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck카드대장연결.CheckedChanged
        cfg(CFG카드대장, IntIF(Me.ck카드대장연결.Checked, 0, 1))
    End Sub

    ''' <summary>
    ''' Both terminal buttons share this handler and are told apart by control name. After InGumCard
    ''' returns OK, the approval number is copied and the terminal flags are set so the commit will
    ''' not reopen XCARD; the drawer then opens and the entry commits. Any other result leaves the
    ''' form as it was.
    ''' </summary>
    Private Sub bt신용카드승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt신용카드승인.Click, bt현금영수증승인.Click
        If Not Me.rd현금.Checked And Not Me.rd카드.Checked _
            And Not Me.rd통장.Checked And Not Me.rd카드통장기타.Checked Then
            SIGN(MsgCODEmust승인거래처, 2, 1, True, False, True)
            Exit Sub
        End If


        Dim cardClass As New InGumCard()

        cardClass.isDR_POS = False ' 카드 매출전표용유무 >> 해당값없이 사용하는 폼 카드>신용카드매출전표 출력의 경우 빼주어야함.
        cardClass.mDate = Me.mDate
        cardClass.mJunNo = Me.mJunNo
        cardClass.mCust = Me.mCust '매출에서 수금등록. 거래처번호 없어서 나중에등록.
        cardClass.mJi = Me.mJi
        cardClass.InWorkKind = Me.InWorkKind



        cardClass.p승인번호 = Me.tb승인번호.Text.Trim '결재번호 본인인증시 스트링길이20 - 7 = 13 ex) 결재번호:……20130219100800
        cardClass.p카드금액 = drVAL(Me.tb입금금액.Text, True) + drVAL(Me.tb수수료.Text, True) '수수료 더한금액으로 승인취소나 DB입력처리
        cardClass.p비고 = Me.tb입금비고.Text

        '인쇄정보
        cardClass.al미니프린터_인쇄정보 = Me.al미니프린터_인쇄정보
        '전표참조
        cardClass.f전표 = Me.f전표
        cardClass.Fps전표 = Me.Fps전표

        cardClass.gum수정전 = gum수정전
        cardClass.vat수정전 = vat수정전

        Dim a As Object = sender.Name
        If a = "bt신용카드승인" Then
            cardClass.is현금영수증 = False
        ElseIf a = "bt현금영수증승인" Then
            cardClass.is현금영수증 = True
        End If


        ' The current 승인 or 인증 state is handed over as go승인취소.
        cardClass.go승인취소 = Me.wk승인
        If cardClass.ShowDialog() = Windows.Forms.DialogResult.OK Then
            승인취소_성공_전표삭제요청 = cardClass.승인취소_성공_전표삭제요청
            Me.tb승인번호.Text = cardClass.tb승인번호.Text
            wkKICC단말기 = True

            Me.wkKICC정보취소 = True
            Call 금전함열기()

            Call bt입출금입력_Click(New Object, New System.EventArgs)

        End If
    End Sub

    ''' <summary>
    ''' Drawer setting 1 or 2 uses POS_OpenDrawer and 3 means no drawer. Any other value opens it
    ''' through the mini printer, and only when the port is not USB, a drawer is configured and
    ''' direct printing is off.
    ''' </summary>
    Private Sub 금전함열기()
        Dim POSprinter As clsMiniPrinter
        Dim wk서랍 As Decimal = cfg숫자(CFG서랍, CFG서랍DEF, "")
        If wk서랍 = 1 OrElse wk서랍 = 2 Then
            'OPOS 드로워
            POS_OpenDrawer(False)
        ElseIf wk서랍 = 3 Then
            Exit Sub
        Else
            If SetInfo.PrtPort <> "USB" And SetInfo.UseDrawer And Not SetInfo.PrtDirect Then
                POSprinter = New clsMiniPrinter
                POSprinter.OpenPrt()
                POSprinter.OpenDrawer()
                POSprinter.PrtClose()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignored during Load. Afterwards it saves the chosen index and refreshes the approval
    ''' buttons; index 3 also sends an empty command through FirstData.
    ''' </summary>
    Private Sub cbkicc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKICC.SelectedIndexChanged
        If Not wkREADY Then Exit Sub

        cfg(CFGname, Me.cbKICC.SelectedIndex)

        Call 승인버튼표시()

        If Me.cbKICC.SelectedIndex = 3 Then
            Dim fd As FirstData
            Dim ar결과, ar명령 As String()
            Dim wkMSG As String
            ar명령 = New String() {""}
            ar결과 = New String() {""}
            wkMSG = ""
            fd = New FirstData
            fd.카드단말기명령실행(ar명령, ar결과, wkMSG, False)
        End If

    End Sub

    ''' <summary>
    ''' With a receipt kind and the CFGSMS setting at 1 or more, terminal approval replaces the
    ''' plain cash-receipt button. Card approval shows in card mode and cash-receipt approval in
    ''' cash, bank or other mode, both only with F특수업종(5). Otherwise the plain button shows for cash
    ''' and bank.
    ''' </summary>
    Private Sub 승인버튼표시()
        If wk입금창_카드승인 AndAlso cfg숫자(CFGname, CFGSMS, "") >= 1 Then
            Me.bt신용카드승인.Visible = (Me.rd카드.Checked AndAlso F특수업종(5))
            Me.bt현금영수증승인.Visible = ((Me.rd현금.Checked Or Me.rd통장.Checked Or Me.rd카드통장기타.Checked) AndAlso F특수업종(5))
            Me.bt미니영수증인쇄.Visible = True
            Me.bt현금영수증.Visible = False
            Me.ck카드대장연결.Visible = False
        Else
            Me.bt현금영수증.Visible = Me.rd현금.Checked Or Me.rd통장.Checked
            Me.ck카드대장연결.Visible = True

            Me.bt신용카드승인.Visible = False
            Me.bt현금영수증승인.Visible = False
            Me.bt미니영수증인쇄.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The flag stays set for the caller, and it stops bt입출금입력_Click from opening XCARD in card
    ''' mode.
    ''' </summary>
    Private Sub bt미니영수증인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt미니영수증인쇄.Click
        Me.is입금창_미니프린터인쇄요청 = True

        Call bt입출금입력_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared by the amount and fee boxes. When the text contains 현대 or 카드, simulated keys jump to
    ''' the start, select and delete the first three characters, then jump to the end and press
    ''' Delete.
    ''' </summary>
    Private Sub tb입금금액_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb입금금액.TextChanged, tb수수료.TextChanged

        Dim tb As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim gTEXT As String = tb.Text

        If drAT("현대", gTEXT, False) > 0 OrElse drAT("카드", gTEXT, False) > 0 Then
            SendKey("^{HOME}") : SendKey("+{RIGHT 3}") : SendKey("{DEL}")
            SendKey("^{END}") : SendKey("{DEL}")
        End If

    End Sub

    ''' <summary>
    ''' The three menu items share this handler. sender.ToString gives the item text, which picks
    ''' the print mode saved under CFG입금표인쇄: 1 preview, 2 fax, 3 mail. If clearing the old image
    ''' files fails, nothing is committed; otherwise is입금전표 is raised and the entry commits.
    ''' </summary>
    Private Sub 팩스ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 메일ToolStripMenuItem.Click, 팩스ToolStripMenuItem.Click, 미리보기ToolStripMenuItem.Click
        Dim WKNAME As String
        WKNAME = sender.ToString()
        If WKNAME = "미리보기" Then
            Call cfg(CFG입금표인쇄, 1)
        ElseIf WKNAME = "팩스" Then
            Call cfg(CFG입금표인쇄, 2)
        ElseIf WKNAME = "메일" Then
            Call cfg(CFG입금표인쇄, 3)
        End If

        If Not frmEMAIL.F이미지파일삭제() Then Exit Sub
        Me.is입금전표 = True
        Call bt입출금입력_Click(sender, e)

    End Sub


End Class
