Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType

Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

    Private WithEvents KT_frmUserMsg As Global.VelnoLia.KT_frmUserMsg

#Region "KT관련함수"
#Region "발신콜백설정"

#End Region
#End Region

#Region "▣ 폼 종료/로드/화면축소보이기 ▣"

    ''' <summary>
    ''' 폼닫기
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Frm_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' strDEF is reused for two config strings: first the column-width and option record, then
        ' the form-size record.
        Dim strDEF As String
        Dim i, k As Integer

        ' The window is set back to Normal before its size and position are read further down, so
        ' a minimized or maximized state is not what gets stored.
        Me.WindowState = FormWindowState.Normal

        ' The unsaved-recipient prompt appears only when the tab control is enabled and the second
        ' tab is showing. A white ForeColor on bt저장 marks unsaved edits, and answering Yes saves
        ' them through bt저장_Click before closing goes on.
        If TabControl1.Enabled Then
            If TabControl1.SelectedIndex = 1 Then
                Select Case bt저장.ForeColor.ToString
                    Case Color.White.ToString
                        If MsgBox("수신처정보가 저장되지 않았습니다...종료하시겠습니까?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                            bt저장_Click(sender, e)
                        Else
                            e.Cancel = True
                            Exit Sub
                        End If
                End Select
            End If
        End If

        '종료 전 차기 설정값 저장

        'marks확인
        If mv_clickrowIndex <> Fp메시지S.ActiveRowIndex Then
            ' The active message row is stored under POINT_MARK_INDEX only when it differs from
            ' mv_clickrowIndex.
            cfg("POINT_MARK_INDEX", Fp메시지S.ActiveRowIndex)
        End If
        ' The text boxes are written back into the active row before the grid is saved to XML, so
        ' the file holds the latest edits.
        F메시지처리(Fp메시지S.ActiveRowIndex, True)

        FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(Fp메시지, XDIR & "cfg_SMS_kt_Fp메시지.xml", True)

        cfg("TAB_STATUS", TabControl1.SelectedIndex)

        '항목별크기설정저장
        '절차-1 => 항목의 길이를 모두읽는다 - srtDEF
        strDEF = ""
        ' Each column width is written as a three-character field to match the three-character
        ' slices that is최근거래컬럼폭조정 reads back.
        For i = 0 To Fp최근거래S.Columns.Count - 1
            strDEF = strDEF + drSTR(Fp최근거래S.Columns(i).Width, 3)
        Next
        ' Three one-character flags follow, each "Y" when checked or "0" otherwise. Then come two
        ' characters for the day-count index, then the lstitem widths at three characters each.
        strDEF = strDEF + StrIF(ck80자초과복수전송.Checked, "Y", "0")
        strDEF = strDEF + StrIF(ctm메시지숨기기.Checked, "Y", "0")
        strDEF = strDEF + StrIF(ctm자동갱신.Checked, "Y", "0")
        strDEF = strDEF + drSTR(cb읽을날짜수.SelectedIndex, 2)

        For k = 0 To lstitem.Columns.Count - 1
            strDEF = strDEF + drSTR(lstitem.Columns(k).Width, 3)
        Next

        '절차2 => 기존길이값과 비교한다
        If cfgOLD_Size_fpFEE_S_ColWidth <> strDEF Then
            cfg(cfgLOC_Size_fpFEE_S_ColWidth, strDEF)
        End If

        '폼크기저장
        strDEF = ""
        ' The form record is height (4 characters), width (4), top (5) and left (5), giving fixed
        ' positions 1, 5, 9 and 14 for reading back.
        strDEF = strDEF + drSTR(Me.Height, 4)
        strDEF = strDEF + drSTR(Me.Width, 4)
        strDEF = strDEF + drSTR(Me.Top, 5)
        strDEF = strDEF + drSTR(Me.Left, 5)

        If cfgOLD_Size_Form <> strDEF Then
            cfg(cfgLOC_Size_Form, strDEF)
        End If

        cfg("SMS_kt:강제지역번호", tb강제지역번호.Text)

        If mv_b안서비스 Then

            ' Answering No cancels the close and keeps the session open. Every setting above has
            ' already been written by then.
            If MsgBox("KT작동을종료하겠습니다.계속하시겠습니까?", MsgBoxStyle.YesNo, "KT종료") <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            Else
                '로그아웃
                F로그아웃()

            End If
        End If

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim j As Integer

        ' When XDB equals this fixed value, the forced area-code label and box are hidden.
        If XDB = "TNl4dA==" Then
            lb지역번호.Visible = False
            tb강제지역번호.Visible = False
        End If

#Region "¤ 컨텍스트메뉴권한"
        ' Each menu item or button is shown only if ChkPass grants the given permission level for
        ' that screen. Adding also requires is데모용량범위내 to pass.
        ctm추가.Visible = ChkPass("GLOBAL_추가", 1, "") And is데모용량범위내("", "")
        ctm수정.Visible = ChkPass("GLOBAL_수정", 2, "")
        ctm조회.Visible = ChkPass("GLOBAL_조회", 4, "")
        ctm거래처원장.Visible = ChkPass("거래처원장", 1, "") And ChkPass("거래처원장", 2, "")

        ctm매출입력.Visible = ChkPass("매출입력", 3, "")
        ctm주문입력.Visible = ChkPass("주문입력", 8, "")
        bt거래표입력.Visible = ChkPass("매출입력", 3, "")
        bt주문서입력.Visible = ChkPass("주문입력", 8, "")
#End Region

        cb읽을날짜수.Items.Clear()
        ' The loop adds 33 items, for 0 through 32. The first two are then relabelled, so index k
        ' shows "k 일" from index 2 on, the days it reads back. For example, index 8 shows "8 일".
        For i = 0 To 32
            cb읽을날짜수.Items.Add(i & " 일")
        Next
        cb읽을날짜수.Items(0) = "제한없음"
        cb읽을날짜수.Items(1) = "아님"

        '스프레드속성설정
        Fp메시지.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Fp메시지.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Fp메시지.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Fp메시지S.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Fp메시지S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single

        lstitem.DefaultStyle.CellType = util_Farpoint.TxtCell
        lstitem.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        lstitem.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        lstitem.DefaultStyle.Locked = True
        ' All lstitem cells are locked by default except column 6, which stays editable.
        lstitem.Columns(6).Locked = False
        lstitem.OperationMode = FarPoint.Win.Spread.OperationMode.Normal

        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        alyo = New fp유틸(Fp최근거래)

        With alyo
            ' The column definitions and extended columns are filled in before fp정의 is called on
            ' the Fp최근거래 wrapper.
            .spFIELD = New String(,) {{"거래일", "", ""}, _
                     {"수신번호", "", ""}, _
                     {"수신처메모", "", ""}, _
                     {"비고사항메모", "", ""}, _
                     {"전달내용", "", ""}, _
                     {"SendNow", config.xxPICEA, ""}, _
                     {"SendDone", config.xxPICPR, ""}, _
                     {"SendERR", config.xxPICGUM, ""}, _
                     {"수발신", config.xxPICGUM, ""}, _
                     {"작업자", "", ""}, _
                     {"SDATA", "", ""}} '열이름

            .spEXTEND = New String(,) {{"문자:수신수", "num.0"}, _
                             {"문자:발신수", "num.2"}} '확장열이름

            .fp정의(False, True)
        End With

        Fp최근거래S.DefaultStyle.CellType = util_Farpoint.TxtCell
        Fp최근거래S.Rows.Default.Resizable = False
        Fp최근거래S.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Fp최근거래S.RowHeaderVisible = False

        For j = 0 To Fp최근거래S.ColumnCount - 1
            Fp최근거래S.Columns(j).AllowAutoSort = True
        Next

        Fp최근거래S.RowHeaderVisible = False

        ' mn_KTPC제어 picks the phone-control mode. Mode 0 turns off the refresh timer and
        ' auto-refresh, modes 1 and 2 load caller IDs through CID읽기DB, and mode 3 does neither.
        ' Modes 0 and 3 hide re-login, and modes 2 and up disable the sender reset.
        mn_KTPC제어 = CInt(cfg숫자(REGVAR만, "KT폰제어?", ""))
        If mn_KTPC제어 = 0 Or mn_KTPC제어 = 3 Then Me.bt재로그인.Visible = False

        '최초화면저장
        F저장모드(False)

        '환경설정

        Me.TabControl1.Enabled = False

        ' The tab control is disabled here, which keeps the closing prompt for unsaved recipients
        ' from firing until something enables it again.
        If mn_KTPC제어 >= 2 Then Me.bt발신자정보초기화.Enabled = False
        Select Case mn_KTPC제어
            Case 0
                Timer3.Enabled = False
                ctm자동갱신.Enabled = False
                Exit Select
            Case 1
                CID읽기DB()
                Exit Select
            Case 2
                CID읽기DB()
                Exit Select
            Case 3
                Exit Select
        End Select

        '수신처정보
        Me.tb휴대폰번호.Text = ""
        Me.tb전달내용.Text = ""
        Me.tb수신처메모.Text = ""
        Me.tb비고사항메모.Text = ""

        '자료색상의 통일감. cfg_가변창바탕색이 Control색이면 하양색으로서 같다.
        If config.cfgFCOLOR = 0 Then
            ' A cfgFCOLOR of 0 selects the black grid skin with system control colours. Any other
            ' value selects the yellow skin, the configured background colour and matching button
            ' colours.
            Fp메시지S.ActiveSkin = util_Farpoint.BlackSkin
            lstitem.ActiveSkin = util_Farpoint.BlackSkin
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Fp최근거래S.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.gbCID.BackColor = System.Drawing.SystemColors.Control
            Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
            Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Else
            Fp메시지S.ActiveSkin = util_Farpoint.YellowSkin
            lstitem.ActiveSkin = util_Farpoint.YellowSkin
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Fp최근거래S.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            Me.gbCID.BackColor = config.cfg가변창바탕색
            Me.TabPage1.BackColor = config.cfg가변창바탕색
            Me.TabPage2.BackColor = config.cfg가변창바탕색

            Dim TB배경색 As Color = Me.BackColor
            Call F버튼색상처리(TB배경색, Me.bt가변항목미리보기, bt검색, bt메뉴, Me.bt발신자정보초기화, bt번호추가, bt삭제, bt상세설명, _
                                    bt안서비스도움말, bt열기, bt위치코드1, bt재로그인, bt저장, bt전화1, bt전화2, bt거래표입력, bt주문서입력, _
                                    bt견적입력)
        End If

        If cfg숫자(REGVAR만, "TAB_STATUS", "") = 1 Then
            Me.TabControl1.SelectedIndex = 1
        End If

        '컬럼폭크기조절
        cfgOLD_Size_fpFEE_S_ColWidth = cfgRead(cfgLOC_Size_fpFEE_S_ColWidth, cfgDEF_Size_fpFEE_S_ColWidth, "")
        ' A blank stored value falls back to the default layout string, so the fixed-position
        ' reads below always have a source.
        If cfgOLD_Size_fpFEE_S_ColWidth.Trim = "" Then _
            cfgOLD_Size_fpFEE_S_ColWidth = cfgDEF_Size_fpFEE_S_ColWidth
        cfgNOW_Size_fpFEE_S_ColWidth = SUBS(cfgOLD_Size_fpFEE_S_ColWidth, 1, 10000000)
        is최근거래컬럼폭조정()

        ' is_Size_read is set only after the saved widths and form size have been applied.
        is_Size_read = True

        F탭표시()

        ' The user message box and its clear button are shown only for two fixed XJIGWON values.
        If XJIGWON = "QUFEfNO=" Or XJIGWON = "QUF2fNO=" Then
            Me.txtUserMsg.Visible = True
            Me.cmd_ClearUserMsg.Visible = True
        Else
            Me.txtUserMsg.Visible = False
            Me.cmd_ClearUserMsg.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads back the string written in Frm_Closing. d is 0 here, so column i reads from position
    ''' i*3+1. With 3 grid columns, widths sit at 1–9, flags at 10–12, the day index at 13–14, and
    ''' lstitem widths from 15 on.
    ''' </summary>
    Private Sub is최근거래컬럼폭조정()
        Dim d, dd, i As Integer

        For i = 0 To Fp최근거래S.Columns.Count - 1
            '열폭크기조절2)

            dd = drVAL(SUBS(cfgNOW_Size_fpFEE_S_ColWidth, i * 3 + 1 + d, 3), True)

            ' A width that reads as 0 becomes 50.
            Fp최근거래S.Columns(i).Width = IIf(dd = 0, 50, dd)

        Next

        d = d + Fp최근거래S.Columns.Count * 3

        ck80자초과복수전송.Checked = BooIF(SUBS(cfgNOW_Size_fpFEE_S_ColWidth, d + 1, 1) = "Y", True, False)
        ctm메시지숨기기.Checked = BooIF(SUBS(cfgNOW_Size_fpFEE_S_ColWidth, d + 2, 1) = "Y", True, False)
        ctm자동갱신.Checked = BooIF(SUBS(cfgNOW_Size_fpFEE_S_ColWidth, d + 3, 1) = "Y", True, False)
        cb읽을날짜수.SelectedIndex = drVAL(SUBS(cfgNOW_Size_fpFEE_S_ColWidth, d + 4, 2), True)

        d = d + 5

        For i = 0 To lstitem.Columns.Count - 1
            dd = drVAL(SUBS(cfgNOW_Size_fpFEE_S_ColWidth, i * 3 + 1 + d, 3), True)
            lstitem.Columns(i).Width = IIf(dd = 0, 50, dd)
        Next

        '강제지역번호입력
        Me.tb강제지역번호.Text = cfgRead("SMS_kt:강제지역번호", "", "")

        '창조절
        cfgOLD_Size_Form = cfgRead(cfgLOC_Size_Form, cfgDEF_Size_Form, "")
        If cfgOLD_Size_Form.Trim = "" Then _
            cfgOLD_Size_Form = cfgDEF_Size_Form
        ' The stored form record is sliced as top (9,5), left (14,5), width (5,4) and height (1,4)
        ' and passed in that order.
        MainUt.F폼조정_독립(Me, _
                drVAL(SUBS(cfgOLD_Size_Form, 9, 5), True), _
                drVAL(SUBS(cfgOLD_Size_Form, 14, 5), True), _
                drVAL(SUBS(cfgOLD_Size_Form, 5, 4), True), _
                drVAL(SUBS(cfgOLD_Size_Form, 1, 4), True), _
                False)
    End Sub

    Private Sub bt송신_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt송신.Click
        Dim c전달내용 As String
        Dim nLen수신처메모 As Integer

        '전화번호없음
        If tb휴대폰번호.Text.Length < 7 Then
            SIGN("휴대폰번호를 입력하세요.", 1, , True, False, True)
            tb휴대폰번호.Focus()
            Exit Sub
        End If

        If tb발신전화콜백.Text.Length < 7 Then
            SIGN("발신전화를 입력하세요.", 1, , True, False, True)
            tb발신전화콜백.Focus()
            Exit Sub
        End If

        '내용없음
        If tb전달내용.Text = "" Then
            SIGN("송신할 전달내용을 입력하세요.", 1, , True, False, True)
            tb전달내용.Focus()
            Exit Sub
        End If

        ' The number of parts returned by F송신쪼개기배열 is shown in the confirmation title and later
        ' checked by F송신건수인증.
        nLen수신처메모 = F송신쪼개기배열(tb수신처메모.Text, tb비고사항메모.Text, "", "", "").Count

        If MsgBox(tb휴대폰번호.Text & " 번호로 전달내용 송신하시겠습니까?. ", MsgBoxStyle.YesNo, _
                  "문자보냄" & nLen수신처메모 & "건") = MsgBoxResult.No Then
            Exit Sub
        End If

        c전달내용 = tb전달내용.Text
        ' Sending is refused if the message contains "[", "]" or a quote–space–quote sequence.
        If drAT("[", c전달내용, False) > 0 Or drAT("]", c전달내용, False) > 0 _
            Or drAT(""" """, c전달내용, False) > 0 Then
            MsgBox("내용[]은 SMS사용을위한 임시코드이므로 포함할수 었습니다." _
                & vbCrLf & vbCrLf & "한결같은다짐으로 고객과함께발전..." & Chr(34) & "홍준의Dr.Na" & Chr(34) _
                , MsgBoxStyle.Critical, "심각한오류")
            Exit Sub
        End If

        If mv_b안서비스 Then
            ' In the phone-service mode, the pre-info flag is cleared before F안서비스SMS송신 sends.
            ' Otherwise the message goes through the database queue.
            mv_b안서비스_사전정보 = False
            F안서비스SMS송신(tb휴대폰번호.Text, tb수신처메모.Text, tb비고사항메모.Text, "", "", "")
        Else

            '비정상상태
            If F송신건수인증(nLen수신처메모) = False Then Exit Sub

            Dim n송신결과 As Integer

            '송신시작
            Dim Connection As OleDbConnection
            ' A fresh OLE DB connection is opened for each send, handed to F송신 and closed
            ' afterwards. The returned code is turned into text by MainUt.SMS오류메시지.
            Connection = New OleDbConnection(SMSConnStr)
            Try
                Connection.Open()

                n송신결과 = F송신(Connection, tb휴대폰번호.Text, tb수신처메모.Text, tb비고사항메모.Text, "", "", "")
            Finally
                Connection.Dispose()
            End Try

            '새오류코드적용
            SIGN(MainUt.SMS오류메시지(n송신결과), 1, , True, False, True)
        End If

    End Sub

    ''' <summary>
    ''' 지정된행의 내용을 토대로 수신처입력칸들을 수정한다.
    ''' </summary>
    ''' <param name="nRow"></param>
    ''' <remarks></remarks>
    Public Sub F메시지처리(ByVal nRow As Integer, ByVal is저장 As Boolean)

        'Fp메시지S 의 현재가리키는 행의내용에 기반하여 수신처정보입력칸에 내용부여한다.

        If is저장 = True Then
            ' When saving, text boxes are copied into columns 0, 2, 3 and 4 of the given row.
            ' Loading does the reverse, and column 1 is never touched.
            Fp메시지S.Cells(nRow, 0).Text = tb휴대폰번호.Text
            Fp메시지S.Cells(nRow, 2).Text = tb수신처메모.Text
            Fp메시지S.Cells(nRow, 3).Text = tb비고사항메모.Text
            Fp메시지S.Cells(nRow, 4).Text = tb전달내용.Text
        Else
            '신규입력칸 -fpMSG
            tb휴대폰번호.Text = Fp메시지S.Cells(nRow, 0).Text
            tb수신처메모.Text = Fp메시지S.Cells(nRow, 2).Text
            tb비고사항메모.Text = Fp메시지S.Cells(nRow, 3).Text
            tb전달내용.Text = Fp메시지S.Cells(nRow, 4).Text

            If tb발신전화콜백.Text = "" Then
            End If

        End If

    End Sub

    Public Function F안서비스SMS송신프로세스(ByVal c수신번호 As String, ByVal c전달내용 As String) As Integer
        Dim nRet As Integer
        Dim nID As Integer
        Dim n전체길이 As Integer
        Dim n차이 As Integer
        Dim n제외길이 As Integer

        ' n차이 is the total length minus the length after STRT, so subtracting it leaves n전체길이
        ' equal to n제외길이. The 90-character cut is therefore decided on the STRT length, while
        ' prtASPACE still trims the original text.
        n전체길이 = prtLEN(c전달내용)
        n제외길이 = prtLEN(STRT(c전달내용, "", ""))
        n차이 = n전체길이 - n제외길이
        n전체길이 = n전체길이 - n차이
        If n전체길이 > 90 Then
            c전달내용 = prtASPACE(c전달내용, 90, "")
        End If

        ' Sending takes a fixed order: set the send mode, clear the recipient list, add one
        ' recipient (which fills nID), then send with that nID. Each return code is logged through
        ' AddUserMsg.
        nRet = g_pKTPhone.SMS_SetSendMode(-1)
        AddUserMsg("" & nRet)

        g_pKTPhone.SMS_Send_CalleePhone_ClearAll()
        nRet = g_pKTPhone.SMS_Send_CalleePhone_Add(c수신번호, "", nID)
        Me.AddUserMsg("" & nRet & "" & nID & "" & g_pKTPhone.nSMS_Send_CalleePhone_AddCnt)

        nRet = g_pKTPhone.SMS_Send(c전달내용, nID)
        AddUserMsg("" & nRet & "" & nID)
        ' A non-negative nRet is logged once more, and the same value goes back to the caller.
        If nRet >= 0 Then
            AddUserMsg("" & nRet)
        End If

        Return nRet
    End Function

#End Region

End Class
