Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Runtime.InteropServices

Public Class BIWON
    '20090623-2 유연하게 처리 

    Dim dateT1 As String '종류가 변했는지 조사
    Dim dateT2 As String '종류가 변했는지 조사
    Dim LASTYEAR As Integer '변동후 당기 시작년도
    Dim LASTMONTH As Integer '변동후 당기 시작 월
    Dim AL As ArrayList

    Dim LastTOT As Decimal
    Dim bLoad As Boolean = False

    Dim SELSA As Integer
    Dim bSA As Boolean = False

    Dim SELEMPSNAME As String = ""

    Dim DT As DataTable
    Dim F정렬 As String()
    Dim stMemo As String
    Dim dtpCNT, dtpY, dtpM As Integer
    Dim stry As String = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 5)

    Private iCon_DB As OleDbConnection
    Private iCmd_DB As OleDbCommand
    Private iDR_DB As OleDbDataReader
    Private iDA_DB As OleDbDataAdapter

    Dim enFLAG As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128036)
    Dim X환경저장 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128056)
    Dim enWS As String
    Dim frmPrint As frmPRINT '변경   
    Private Shared sc_SHOW As Form '열려 있는 BIWON

    Sub New()
        '    'This call is required by the Windows Form Designer.
        InitializeComponent()

        '20080113 추가 
        If sc_SHOW Is Nothing = False Then
            If sc_SHOW.Name = "BIWON" Then
                sc_SHOW.Activate() '가장 마지막에 연 것만 만들어준다.
                Me.Dispose()
            End If
        End If
        If Not Me.IsDisposed Then sc_SHOW = Me

        '    'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub BIWON_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim enWSB As String = ""
        If sc_SHOW Is Me Then sc_SHOW = Nothing

        enWSB = (enWSB & util.StrIF(ck오늘.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129166), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129172)))
        enWSB = (enWSB & util.StrIF(ck과목가나다순.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129178), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129184)))
        If enWS <> enWSB Then
            util.cfg(enFLAG, enWSB)
        End If
    End Sub

    Private Sub BIWON_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(&H2B0) Then
            Exit Sub
        End If
        KeyPreview = True

        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129190))
        dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129206))
        dt2.MinDate = dt1.MinDate
        dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129214)
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129248)
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, bt경비, bt인쇄, bt취소)
        End If

        cb사원정렬.DataSource = MainUt.NTXSEL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129282), -1, "", "")
        cb사원정렬.MaxDropDownItems = 20
        Me.gb사원출력범위.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129290)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129298)
        bt사원.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129312)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129320)
        ck개별사원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129332) + config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129342))
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129350) Then
            gb사원출력범위.Enabled = False
            rd연별.Enabled = False
            rd월별.Enabled = False
            rd일별.Enabled = False
        Else
            bt거래처구분변경.Visible = False
            bt경비.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129356), 4, "")
        End If

        enWS = util.cfgRead(enFLAG, X환경저장, "")

        If enWS = "" Then
            enWS = X환경저장
        End If
        Me.ck오늘.Checked = util.BooIF(util.SUBS(enWS, 1, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129364), True, False)
        Me.ck과목가나다순.Checked = util.BooIF(util.SUBS(enWS, 2, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129370), False, True)

        bLoad = True
        ck오늘_CheckedChanged(sender, e)
    End Sub

    Private Sub tb사원_TEXTCHANGE(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사원끝범위.TextChanged, tb사원시작범위.TextChanged
        If tb사원시작범위.Text.Trim = "" And tb사원끝범위.Text.Trim = "" Then
            lb사원전체출력.Visible = True
        Else
            lb사원전체출력.Visible = False
        End If
    End Sub

    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        SELSA = 0
        Dim topic As String()
        topic = MAINUT3.S_EDIT(0, tb사원시작범위.Text, False, False)
        If topic(0) > 0 Then
            tb사원시작범위.Text = topic(1)
            tb사원끝범위.Text = topic(1)
            SELSA = topic(0)
        End If
    End Sub

    Private Sub tb사원시작범위_KEYDOWN(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원시작범위.KeyDown
        ' 사원
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            bt사원_Click(sender, e)
        End If
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim arr1(), arr2(), D1SUM(), D2SUM() As Decimal
        Dim D1T_SUM, D2T_SUM, D1T_CNT, D2T_CNT, A_TEMP, B_TEMP As Decimal
        Dim CunCNT As Integer
        Dim qq As Integer

        Dim save부서, CCODE As String
        Dim SaNum As Integer
        Dim prjINT As Integer
        Dim accCODE As Integer
        Dim nam As Decimal
        Dim accINT, accNUM, pjNUM As Integer
        Dim accMATCH As Boolean
        Dim accVALUE, PRNVAL, PRNVAT, accVAT, nVAT As Decimal

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(&H2B4) Then
            Me.Cursor = Cursors.WaitCursor
            DT = New DataTable

            bSA = False
            SELEMPSNAME = ""


            If tb사원시작범위.Text = "" And tb사원끝범위.Text = "" Then
                bSA = True
            End If

            '정렬
            Dim ARY() As String = MainUt.NTXSEL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129376), cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)
            Dim SORTINT As String = ARY(0)
            Dim SELEMPS As String = ARY(1) : Dim SORTSTR As String = ARY(2)
            SELEMPSNAME = MainUt.P정렬범위(SORTSTR, tb사원시작범위.Text, tb사원끝범위.Text, False, False)
            Dim SELECT_LIST As String

            If bSA = True Then
                SELECT_LIST = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129384)
            ElseIf ck개별사원.Checked = True And SELSA > 0 Then
                SELECT_LIST = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129426) & SELSA
            Else
                SELECT_LIST = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129492) + SORTINT
            End If

            iCon_DB = New OleDbConnection(config.ConnStr)
            iDA_DB = New OleDbDataAdapter(SELECT_LIST, iCon_DB)
            iDA_DB.Fill(DT)
            DT.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129548)

            If bSA = False And DT.DefaultView.Count = 0 Then
                iCon_DB.Close()
                Me.Cursor = Cursors.Arrow
                util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129560), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129590), True, False, True)
                Exit Sub
            End If


            dateT1 = util.DTOC(dt1.Value, False, 0)
            dateT2 = util.DTOC(dt2.Value, False, 0)
            If config.DemoCheck(dateT1, dateT2, LASTYEAR, LASTMONTH, True) = False Then Exit Sub

            iCon_DB = New OleDbConnection(config.ConnStr)
            iCon_DB.Open()
            iCmd_DB = iCon_DB.CreateCommand
            AL = New ArrayList

            For I As Integer = LASTYEAR To LASTMONTH '파라메타에 따라서 자료 DB로 부터 READ
                iCmd_DB.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129602) + util.cYY(I) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129720) + dateT1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129836) + dateT2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129868)
                Try
                    iDR_DB = iCmd_DB.ExecuteReader()
                Catch ex As Exception
                    iCon_DB.Close()
                    Me.Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

                Do While iDR_DB.Read
                    save부서 = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129874))
                    accINT = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129888))
                    pjNUM = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129900))
                    SaNum = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129912))
                    accNUM = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129920))
                    accVALUE = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129936))
                    accVAT = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129944))
                    PRNVAL = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129958))
                    PRNVAT = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129968))


                    ' 사원

                    accMATCH = True

                    If accMATCH = True Then
                        If config.x사원고정 > 0 AndAlso util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129978), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129998), "") = 0 Then
                            If config.x사원고정 <> SaNum Then
                                accMATCH = False
                            End If
                        End If
                    End If

                    If accMATCH = True Then
                        If SaNum = 0 AndAlso bSA = False Then
                            accMATCH = False
                        End If
                    End If

                    Dim rowINDEX As Integer = -1
                    If accMATCH = True Then
                        If SaNum > 0 Then
                            rowINDEX = DT.DefaultView.Find(SaNum)
                            If bSA = False AndAlso rowINDEX = -1 Then
                                accMATCH = False
                            End If
                        End If
                    End If

                    If accMATCH = True Then
                        AL.Add(New Object() {save부서, accINT, pjNUM, accNUM, accVALUE, accVAT, PRNVAL, PRNVAT})
                        Select Case accINT
                            Case 11 '매출
                                AL.Add(New Object() {save부서, 20, accNUM, pjNUM, accVAT, accVALUE, PRNVAL, PRNVAT})
                                If PRNVAT = 0 Then Continue Do
                                AL.Add(New Object() {save부서, 8, pjNUM, accNUM, 23, 0, PRNVAT, 0})
                            Case 12 '매입
                                AL.Add(New Object() {save부서, 21, accNUM, pjNUM, accVAT, accVALUE, PRNVAL, PRNVAT})
                                If PRNVAT <> 0 Then
                                    AL.Add(New Object() {save부서, 8, pjNUM, accNUM, 23, 0, PRNVAT, 0})
                                End If
                        End Select
                    End If

                Loop
                iDR_DB.Close()
            Next
            iCon_DB.Close()

            '9월 11일. 전체수정 --- lineBEGIN ---
            '
            If rd기본.Checked = False Then
                '변경
                포맷()
                Exit Sub
            Else
                '--- lineEND ---

                frmPrint = New frmPRINT

                config.al독립폼.Add(New Object() {frmPrint, ""})

                With frmPrint
                    .spFIELD = New String(,) _
                                {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130004), "", ""}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130016), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130032)}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130042), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130054), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130072)}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130082), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130098)}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130108), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130120), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130138)}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130148), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130158)}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130168), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130176), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130194)}, _
                                 {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130204), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130214), ""}}

                    .spEXTEND = New String(-1, -1) {}
                    .Text = Me.Text
                    .Title = .Text
                    .c환경폭디폴트 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130232)
                    .c환경폰트디폴트 = util.ASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130284), 20) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130302)
                    .fp정의(True, True)

                    .SubTitle = New String() {util.YEAR4(dateT1) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130312) + util.YEAR4(dateT2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130322) + SELEMPSNAME}

                End With

                '9월 11일. 전체수정 --- lineBEGIN ---
            End If
            '--- lineEND ---

            ReDim arr1(config.BIARR.GetUpperBound(0)), arr2(config.BIARR.GetUpperBound(0)), D1SUM(config.BIARR.GetUpperBound(0)), D2SUM(config.BIARR.GetUpperBound(0))

            For I As Integer = 0 To AL.Count - 1
                CCODE = AL(I)(0)
                accINT = AL(I)(1)
                prjINT = AL(I)(2)
                accCODE = AL(I)(3)
                PRNVAL = AL(I)(4)
                PRNVAT = AL(I)(5)
                accVALUE = AL(I)(6)
                accVAT = AL(I)(7)

                If accINT = 7 Or accINT = 8 Then
                    nam = PRNVAL : nVAT = accVAT
                ElseIf accINT = 30 Then
                    nam = ILUTIL.BI계정변환(PRNVAT, True)
                    nVAT = 0
                Else
                    nam = ILUTIL.BI계정변환(PRNVAL, True)
                    nVAT = 0
                End If

                If nam < 1 Or nam > arr1.GetUpperBound(0) Then
                    If accINT = 7 Or accINT = 8 Then
                        util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130328) + CCODE, 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130358), True, False, True)
                    End If
                    Continue For
                End If

                Select Case accINT
                    Case 5
                        arr1(nam) -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        D1T_SUM -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))

                        arr2(nam) -= 1
                        D1T_CNT -= 1

                        A_TEMP -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        B_TEMP -= 1
                    Case 6, 7
                        arr1(nam) += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        D1T_SUM += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))

                        arr2(nam) += 1
                        D1T_CNT += 1

                        A_TEMP += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        B_TEMP += 1
                    Case 20, 21, 30
                        D1SUM(nam) -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        D2T_SUM -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))

                        D2SUM(nam) -= 1
                        D2T_CNT -= 1

                        A_TEMP -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        B_TEMP -= 1
                    Case Else '8 
                        D1SUM(nam) += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        D2T_SUM += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))

                        D2SUM(nam) += 1
                        D2T_CNT += 1

                        A_TEMP += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                        B_TEMP += 1
                End Select
            Next

            For I As Integer = 1 To config.BIARR.GetUpperBound(0)
                If (arr1(I) + arr2(I) <> 0 Or Not util.EMPTY(MainUt.BISTR(I, 5, 0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130370)))) And _
                        util.BooIF(ck금액없는항목출력.Checked, True, (arr1(I) <> 0 Or D1SUM(I) <> 0)) Then
                    CunCNT += 1
                End If
            Next

            frmPrint.fpS.RowCount = 0

            For I As Integer = 1 To config.BIARR.GetUpperBound(0)
                If (arr1(I) + D1SUM(I) <> 0 Or Not util.EMPTY(MainUt.BISTR(I, 5, 0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130380)))) AndAlso _
                        util.BooIF(ck금액없는항목출력.Checked, True, (arr1(I) <> 0 Or D1SUM(I) <> 0)) Then
                    qq += 1
                    frmPrint.fpS.RowCount += 1 : LastTOT = frmPrint.fpS.RowCount - 1
                    If ck과목가나다순.Checked Then
                        frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130390), True)).Text = MainUt.BISTR(I, 5, 20, "")
                    Else
                        frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130402), True)).Text = MainUt.BISTR(I, 1, 20, "")
                    End If
                    frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130414), True)).Text = util.TRG(arr1(I), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130430))
                    frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130436), True)).Text = util.TRA(arr2(I), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130448), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130466), -1, -1)
                    frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130472), True)).Text = util.TRG(D1SUM(I), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130488))
                    frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130494), True)).Text = util.TRA(D2SUM(I), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130506), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130524), -1, -1)
                    frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130530), True)).Text = util.TRG(arr1(I) + D1SUM(I), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130540))
                    frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130546), True)).Text = util.TRA(arr2(I) + D2SUM(I), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130554), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130572), -1, -1)
                    If D1T_SUM + D2T_SUM <> 0 Then
                        frmPrint.fpS.Cells(LastTOT, frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130578), True)).Text = util.TRA((arr1(I) + D1SUM(I)) / (D1T_SUM + D2T_SUM) * 100, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130588), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130606), -1, -1)
                    End If
                    If qq = CunCNT Then Exit For

                End If
            Next

            If frmPrint.fpS.RowCount = 0 Then
                Me.Cursor = Cursors.Arrow

                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130612))
                frmPrint.Dispose() : Exit Sub
            End If

            If ck과목가나다순.Checked Then
                Dim sorts(0) As FarPoint.Win.Spread.SortInfo
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130624), True), True, System.Collections.Comparer.Default)
                frmPrint.converter정렬(sorts)
            End If

            frmPrint.P합계표시(False, False, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130636), 0, False, 1, False)

            Me.Cursor = Cursors.Arrow
            If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130644), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130660), "") = 0 Then
                frmPrint.MdiParent = config.n메인폼
            End If
            frmPrint.Show()
        End If


    End Sub

    '변경 
    Private Sub 포맷()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(&H2B8) Then
            Exit Sub
        End If
        Dim arrD1SUM(,) As Decimal
        Dim I, K, L As Integer
        Dim save부서, CCODE As String
        Dim SaNum As Integer
        Dim prjINT As Integer
        Dim accCODE As Integer
        Dim nam As Decimal
        Dim accINT, accNUM, pjNUM As Integer
        Dim accMATCH As Boolean
        Dim accVALUE, PRNVAL, PRNVAT, accVAT, nVAT As Decimal
        Dim D1SUM As Decimal
        Dim FF As String = ""

        Dim nowDATE As DateTime

        frmPrint = New frmPRINT

        config.al독립폼.Add(New Object() {frmPrint, ""})

        ReDim F정렬(-1)

        If rd월별.Checked = True Then '월별
            dateT1 = util.FIRSTDAY(dateT1)
            dateT2 = util.ENDDAY(dateT2)
            dtpY = util.nYY4(dateT1)
            dtpM = Val(util.SUBS(dateT1, 4, 2))

            Do
                stry = util.cYY4(dtpY) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130666) & util.STRZERO(dtpM, 2)
                If stry > util.drLEFT(dateT2, 5) Then Exit Do
                util.arrStrADD(F정렬, stry)
                dtpM += 1
                If dtpM > 12 Then
                    dtpY += 1 : dtpM = 1
                End If
            Loop
            dtpCNT = 5
            stMemo = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130672)

            frmPrint.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130686)
        ElseIf rd일별.Checked = True Then '일별

            nowDATE = dt1.Value
            Do
                FF = util.DTOC(nowDATE, False, 0)
                If util.YEAR4(FF) > util.YEAR4(dateT2) Then Exit Do
                util.arrStrADD(F정렬, FF)
                nowDATE = nowDATE.AddDays(1)
            Loop
            dtpCNT = 8
            stMemo = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130712)


            frmPrint.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130726)
        ElseIf rd연별.Checked = True Then '연별
            dateT1 = util.FIRSTDAY(dateT1)
            dateT2 = util.ENDDAY(dateT2)
            For I = LASTYEAR To LASTMONTH '파라메타에 따라서 자료 DB로 부터 READ
                util.arrStrADD(F정렬, util.cYY(I))
            Next
            dtpCNT = 2
            stMemo = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130752)

            frmPrint.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130766)
        End If
        If F정렬.Length = 0 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130792), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130808), True, False, True)
            Exit Sub
        End If

        frmPrint.Title = frmPrint.Text
        stMemo = stMemo + util.YEAR4(F정렬(0)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130820) + util.YEAR4(F정렬(F정렬.GetUpperBound(0))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130826) + SELEMPSNAME
        frmPrint.SubTitle = New String() {stMemo}

        frmPrint.spFIELD = New String(1 + F정렬.Length, 2) {}
        With frmPrint
            .spFIELD(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130832)
            For I = 0 To F정렬.Length - 1
                .spFIELD(I + 1, 0) = F정렬(I)
                .spFIELD(I + 1, 1) = config.xxPICGUM
                .spFIELD(I + 1, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130844)
            Next
            .spFIELD(1 + F정렬.Length, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130854)
            .spFIELD(1 + F정렬.Length, 1) = config.xxPICGUM
            .spFIELD(1 + F정렬.Length, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130866)

            .spEXTEND = New String(,) _
                        {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130876), ""}, _
                         {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130888), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130898)}, _
                         {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130904), ""}}
            .fp정의(True, True)

        End With

        ReDim arrD1SUM(config.BIARR.GetUpperBound(0), F정렬.GetUpperBound(0))

        iCon_DB = New OleDbConnection(config.ConnStr)
        iCon_DB.Open()
        iCmd_DB = iCon_DB.CreateCommand
        AL = New ArrayList

        For I = LASTYEAR To LASTMONTH '파라메타에 따라서 자료 DB로 부터 READ
            iCmd_DB.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(130916) + util.cYY(I) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131034) + dateT1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131150) + dateT2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131182)
            Try
                iDR_DB = iCmd_DB.ExecuteReader()
            Catch ex As Exception
                iCon_DB.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Do While iDR_DB.Read
                save부서 = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131188))
                accINT = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131202))
                pjNUM = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131214))
                SaNum = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131226))
                accNUM = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131234))
                accVALUE = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131250))
                accVAT = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131258))
                PRNVAL = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131272))
                PRNVAT = iDR_DB.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131282))

                ' 사원

                accMATCH = True

                If accMATCH = True Then
                    If config.x사원고정 > 0 AndAlso util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131292), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131312), "") = 0 Then
                        If config.x사원고정 <> SaNum Then
                            accMATCH = False
                        End If
                    End If
                End If

                If accMATCH = True Then
                    If SaNum = 0 AndAlso bSA = False Then
                        accMATCH = False
                    End If
                End If

                Dim rowINDEX As Integer = -1
                If accMATCH = True Then
                    If SaNum > 0 Then
                        rowINDEX = DT.DefaultView.Find(SaNum)
                        If bSA = False AndAlso rowINDEX = -1 Then
                            accMATCH = False
                        End If
                    End If
                End If

                If accMATCH = True Then
                    AL.Add(New Object() {save부서, accINT, pjNUM, accNUM, accVALUE, accVAT, PRNVAL, PRNVAT})
                    Select Case accINT
                        Case 11 '매출
                            AL.Add(New Object() {save부서, 20, accNUM, pjNUM, accVAT, accVALUE, PRNVAL, PRNVAT})
                            If PRNVAT = 0 Then Continue Do
                            AL.Add(New Object() {save부서, 8, pjNUM, accNUM, 23, 0, PRNVAT, 0})
                        Case 12 '매입
                            AL.Add(New Object() {save부서, 21, accNUM, pjNUM, accVAT, accVALUE, PRNVAL, PRNVAT})
                            If PRNVAT <> 0 Then
                                AL.Add(New Object() {save부서, 8, pjNUM, accNUM, 23, 0, PRNVAT, 0})
                            End If
                    End Select
                End If

            Loop
            iDR_DB.Close()
        Next

        iCon_DB.Close()

        Dim int123 As Integer

        For I = 0 To AL.Count - 1
            CCODE = AL(I)(0)
            accINT = AL(I)(1)
            prjINT = AL(I)(2)
            accCODE = AL(I)(3)
            PRNVAL = AL(I)(4)
            PRNVAT = AL(I)(5)
            accVALUE = AL(I)(6)
            accVAT = AL(I)(7)

            int123 = Array.IndexOf(F정렬, util.drLEFT(CCODE, F정렬(0).Length))

            If accINT = 7 Or accINT = 8 Then
                nam = PRNVAL : nVAT = accVAT
            ElseIf accINT = 30 Then
                nam = ILUTIL.BI계정변환(PRNVAT, True)
                nVAT = 0
            Else
                nam = ILUTIL.BI계정변환(PRNVAL, True)
                nVAT = 0
            End If

            If nam < 1 Or nam > arrD1SUM.GetUpperBound(0) Then
                If accINT = 7 Or accINT = 8 Then
                    util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131318) + CCODE, 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131348), True, False, True)
                End If
            ElseIf int123 = -1 Then
                util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131360) + CCODE, 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131386), True, False, True)
            Else

                Select Case accINT
                    Case 5 '수입
                        arrD1SUM(nam, int123) -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                    Case 6, 7 '지출
                        arrD1SUM(nam, int123) += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                    Case 20, 21, 30 '지출 부가세  
                        arrD1SUM(nam, int123) -= (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                    Case Else '8 지출 부가세
                        arrD1SUM(nam, int123) += (accVALUE + IIf(ck부가세포함처리.Checked, nVAT, 0))
                End Select
            End If
        Next

        frmPrint.fpS.RowCount = 0

        For I = 0 To arrD1SUM.GetUpperBound(0)
            D1SUM = 0
            For K = 0 To F정렬.GetUpperBound(0)
                D1SUM += arrD1SUM(I, K)
            Next

            If (D1SUM <> 0 Or Not util.EMPTY(MainUt.BISTR(I, 5, 0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131398)))) AndAlso _
                    (ck금액없는항목출력.Checked Or D1SUM <> 0) Then
                frmPrint.fpS.RowCount += 1 : L = frmPrint.fpS.RowCount - 1
                If ck과목가나다순.Checked Then
                    frmPrint.fpS.Cells(L, 0).Text = MainUt.BISTR(I, 5, 20, "")
                Else
                    frmPrint.fpS.Cells(L, 0).Text = MainUt.BISTR(I, 1, 20, "")
                End If
                frmPrint.fpS.Cells(L, 1 + F정렬.Length).Text = util.TRG(D1SUM, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131408))
                For K = 0 To F정렬.GetUpperBound(0)
                    frmPrint.fpS.Cells(L, K + 1).Text = util.TRG(arrD1SUM(I, K), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131414))
                Next
            End If
        Next

        If frmPrint.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow

            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131420))
            frmPrint.Dispose() : Exit Sub
        End If

        If ck과목가나다순.Checked Then
            Dim sorts(0) As FarPoint.Win.Spread.SortInfo
            sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPrint.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131432), True), True, System.Collections.Comparer.Default)
            frmPrint.converter정렬(sorts)
        End If

        frmPrint.P합계표시(False, False, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131444), 0, False, 1, False)

        Me.Cursor = Cursors.Arrow
        If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131452), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131468), "") = 0 Then
            frmPrint.MdiParent = config.n메인폼
        End If
        frmPrint.Show()

    End Sub

    Private Sub bt경비_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt경비.Click
        Dim frmA As New VelnoLia.GEJONG_EDIT
        frmA.initWork = 2
        frmA.ShowDialog()
    End Sub

    Private Sub BIWON_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Dim KCODE As Keys = e.KeyCode
        Select Case KCODE
            Case Keys.Escape '종료
                Me.Close()
        End Select
    End Sub

    Private Sub GEJONG_VALUE(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처구분변경.Click
        '거래처 구분변경
        Dim frmA As New VelnoLia.GEJONG_EDIT
        frmA.initWork = 0 '거래처 구분변경
        frmA.ShowDialog()
    End Sub

    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(&H2BC) Then
            If bLoad = True Then
                dt1.Format = DateTimePickerFormat.Custom
                dt1.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131474)
                dt2.Format = DateTimePickerFormat.Custom
                dt2.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131508)

                dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131542))
                dt2.MinDate = dt1.MinDate

                If ck오늘.Checked Then
                    '오늘          
                    dt1.Value = Today()
                    dt2.Value = Today()
                Else
                    dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131558))
                    dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
                End If
            End If
        End If

    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today()
        dt2.Value = Today()
    End Sub

    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131566))
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 6) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131574))
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim myD As Integer = dt1.Value.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-myD * 1 - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim myD As Integer = config.x가상시계.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(-myD * 1 - 0), False, 0))
            dt2.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(6 - myD - 0), False, 0))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131582))
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131598))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1), False, 0), 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131614))
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value, False, 0), 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(131630))
        Catch ex As Exception

        End Try
    End Sub

End Class
