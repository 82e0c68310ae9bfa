Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared around changes to cb입력구분 made in code, so the selection handler can tell them apart
    ''' from user changes.
    ''' </summary>
    Dim is콤보이벤트 As Boolean
    Dim m달력 As C달력
    ''' <summary>
    ''' Recreated empty each time a slip is opened, so undo never reaches back into a previous slip.
    ''' </summary>
    Dim m되돌리기목록 As ArrayList

    ''' <summary>
    ''' Saves the current slip, then reopens it from the database. Returns False when the user
    ''' cancels, saving fails, the date is refused, the slip is absent and new slips are not
    ''' allowed, or the permission or combo lookup fails. Returns True once the screen is set up.
    ''' </summary>
    Private Function F전표열기(ByVal is원본 As Boolean, Optional ByVal is신규허용 As Boolean = False) As Boolean

        Dim mConn As OleDbConnection                              'DB커넥션 인스턴스

        ' Checks the date in mDate again. A failure only warns and drops the date-update path; the
        ' open still continues.
        If mUpdate Then
            If F날짜규칙점검(CTOD(mDate)) = False Then SIGN("-IMP-날짜 입력 오류입니다. 전표를 다시 확인하세요.", 2, ICONINFORMATION, True, False, True) : mUpdate = False
        End If

        ' The prompt appears only when TIO_UPDATE is 1. Yes keeps mUpdate, No clears it so only
        ' the date change is saved, and Cancel returns to the grid and stops before anything is
        ' saved.
        If mUpdate Then

            If cfg숫자("TIO_UPDATE", "", "") = 1 Then
                Select Case MsgBox("날짜가 수정되었습니다. 단 한줄이라도 수정한 사항이 있으면 'YES'를." + Chr(13) + "날짜만을 수정하여 전표를 저장을 하시려면 'NO'를. " + Chr(13) + "취소하려면 'CANCEL' 버튼을 클릭하세요.", MsgBoxStyle.YesNoCancel, "날짜 수정 확인")
                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No : mUpdate = False
                    Case Else : GoNextRow(True, True) : Return False
                End Select
            End If

        End If

        ' The slip must be saved before it is read back, because the rest of the method shows what
        ' the database holds.
        If SaveData(False, False) = False Then
            GoNextRow(True, True) : Return False
        End If

        mConn = New OleDbConnection(Config.ConnStr)   '이 메소드내에서 연결하여 사용하고 메소드 끝날 때 닫는다. 
        mConn.Open()

        ' Checks the picker date on the open connection; on failure that call also resets the
        ' picker to the config.x가상시계 date.
        If F달력날짜점검(mConn, True) = False Then mConn.Close() : Return False

        F대기커서켜기()

        Dim bExistFile As Boolean = F전표존재(mConn)

        ' With is신규허용 False, a slip that F전표존재 reports as absent ends the open here. With it True,
        ' the flow falls through to the 압축해제스킵 path.
        If is신규허용 = False AndAlso bExistFile = False Then
            ' From F대기커서켜기 onward, every early return calls F대기커서끄기 first, as here.
            mConn.Close() : F대기커서끄기()
            Return False
        End If
        F입력구분라벨설정()


        '원본출력권한 점검
        If Not (is원본 And bExistFile) Then GoTo 압축해제스킵

        Dim InArrayIndex As Integer = ASCAN(aInWorkKind, InWorkKind)
        ' The case value is the 1-based position in aInWorkKind. Positions 1 to 20 check
        ' TIOSHEET_원본 with that position, 21 checks TIOSHEET_센타출고 with 16, 22 and 23 check
        ' TIOSHEET_최종출고 with 3, and higher positions skip the check. A kind not in the list gives
        ' -1 + 1 = 0, which lands in the first branch before the -1 test below.
        Select Case InArrayIndex + 1
            Case Is <= 20
                If ChkPass("TIOSHEET_원본", InArrayIndex + 1, "") = False Then
                    '원본출력권한 없음, 권한비교표에서 확인요망.
                    mConn.Close() : F대기커서끄기()
                    SIGN("-IMP-작업조건 ""원본인쇄"" 권한설정을 확인하세요.() TIOSHEET_원본", 2, ICONINFORMATION, True, False, True)
                    Return False
                End If
            Case 21
                If ChkPass("TIOSHEET_센타출고", 16, "") = False Then
                    '출고전표확인권한 없음, 요망.
                    mConn.Close() : F대기커서끄기()
                    SIGN("-IMP-작업조건 ""출고전표확인"" 권한설정을 확인하세요.() TIOSHEET_센타출고", 2, ICONINFORMATION, True, False, True)
                    Return False
                End If
            Case 22, 23
                '출고전표확인권한 없음, 요망.
                If ChkPass("TIOSHEET_최종출고", 3, "") = False Then
                    mConn.Close() : F대기커서끄기()
                    SIGN("-IMP-작업조건 ""출고전표확인"" 권한설정을 확인하세요.() TIOSHEET_최종출고", 2, ICONINFORMATION, True, False, True)
                    Return False
                End If
        End Select

        If InArrayIndex = -1 Then
            '일치 작업종류 없음 
            mConn.Close() : F대기커서끄기()
            SIGN("-IMP-에러:작업종류목록에없음. " + CStr(InWorkKind), 2, ICONINFORMATION, True, False, True)
            Return False
        End If

        ' Maps the kind's position to its entry in aComKind원본, then finds that entry in
        ' aComKind제품별콤보 to get the index for cb입력구분.
        Dim sInComKind As String = aComKind원본(InArrayIndex)
        Dim isx As Integer = StrASCAN(aComKind제품별콤보, sInComKind)
        If isx = -1 Then
            mConn.Close() : F대기커서끄기()
            SIGN("-IMP-에러:내부콤보목록에없음. " + sInComKind, 2, ICONINFORMATION, True, False, True)
            Return False
        End If

        ' Both flags are cleared before the index changes and restored afterwards, so the combo's
        ' change event does not treat this as a user choice.
        isFormLoad = False : is콤보이벤트 = False   '콤보 이벤트 막음
        cb입력구분.SelectedIndex = isx      '콤보 인덱스 변경
        is콤보이벤트 = True : isFormLoad = True
        Dim mTotRowCnt As Integer            '조회건수
        F전표읽기(mConn, "", mTotRowCnt, -1)      '전표의 자료를 화면에 보여준다.
        EditMode(mConn, True, False)         '수정모드로화면셋팅
        ' Without the TIOSHEET_원본이상컬럼 permission, every cell of the loaded rows is locked. For
        ' example, 5 loaded rows lock rows 0 to 4 across all columns.
        If mTotRowCnt > 0 Then
            If ChkPass("TIOSHEET_원본이상컬럼", 26, "") = False Then
                fpS.Cells(0, 0, mTotRowCnt - 1, fpS.ColumnCount - 1).Locked = True
            End If
        End If

        '콤보 변경이벤트에서 바탕색 설정
        F확인인쇄설정(mConn)

        bt상호.Enabled = False

        F줄폭조정(True)                 '상호표시줄 컬럼너비조정
        F줄폭조정(False)                '지불내역표시줄 컬럼너비조정

        fp.EditMode = True       '2013.11.6


        GoTo 화면셋팅

압축해제스킵:
        ' This path serves slips that are not opened as existing originals. F확인인쇄표시 gets False, the
        ' same value F확인인쇄설정 passes for a slip that is not confirmed.
        F확인인쇄표시(False)


        ' F상호칸으로 gets True only for cfgFWORK 8 with kind 1 or 3, the same case that gives product
        ' captions in F헤더버튼설정.
        If config.cfgFWORK = 8 And (InWorkKind = 1 Or InWorkKind = 3) Then
            F상호칸으로(mConn, True)
        Else
            F상호칸으로(mConn, False)
        End If

화면셋팅:
        ' Both paths end here: the undo list is emptied, its button is hidden and the connection
        ' is closed.
        m되돌리기목록 = New ArrayList
        bt되돌리기.Visible = False            '되돌리기버튼

        mConn.Close()
        Return True
    End Function
    ''' <summary>
    ''' Reads Dr_BULA for the open slip from the 원장_ table of mDate's year. The slip counts as
    ''' confirmed when SUBS at position 2, length 1 returns "3". Uses the caller's open connection
    ''' and needs mDate and mJunNo, plus mCust for kinds other than 7 and 8.
    ''' </summary>
    Private Sub F확인인쇄설정(ByVal conn As OleDbConnection)
        Dim mCmd As OleDbCommand
        Dim UseBarcode As Boolean
        mCmd = conn.CreateCommand
        ' Kinds 7 and 8 are matched by 전표번호 alone; all other kinds need the customer code and the
        ' 번호 column.
        If InWorkKind = 7 Or InWorkKind = 8 Then
            mCmd.CommandText = _
           "select Dr_BULA from 원장_" + YEAR4(mDate) + "  Where 매출입구분=" + _
           CStr(InWorkKind) + " and 전표번호=" + CStr(mJunNo)

        Else
            mCmd.CommandText = _
            "select Dr_BULA from 원장_" + YEAR4(mDate) + "  Where 매출입구분=" + _
            CStr(InWorkKind) + " and 거래처개별코드=" + CStr(mCust) + " and 번호=" + _
            CStr(mJunNo)

        End If

        Dim dr As OleDbDataReader = mCmd.ExecuteReader
        ' With no matching row, UseBarcode stays False, so F확인인쇄표시 still runs with False.
        If dr.Read() Then

            Dim bula As String = NullToStr(dr("Dr_BULA"))

            If SUBS(bula, 2, 1) = "3" Then
                UseBarcode = True
            Else
                UseBarcode = False
            End If

            ' Sheet colours change only when TIO_UPDATE is 1. A confirmed slip gets transparent
            ' alternating rows. A slip that is not confirmed gets BlackSkin when cfgFCOLOR is 0
            ' and YellowSkin otherwise.
            If cfg숫자("TIO_UPDATE", "", "") = 1 Then
                is확인인쇄 = UseBarcode
                If is확인인쇄 Then
                    fpS.AlternatingRows(0).BackColor = Color.Transparent
                    fpS.AlternatingRows(1).BackColor = Color.Transparent
                Else
                    If config.cfgFCOLOR = 0 Then fpS.ActiveSkin = BlackSkin Else fpS.ActiveSkin = YellowSkin
                End If
            End If


        End If


        dr.Close()
        F확인인쇄표시(UseBarcode)

        VIP유료(False)
    End Sub
    ''' <summary>
    ''' Sets the three header button captions from the slip kind and the cfgFWORK and cfgFJUNINP10
    ''' settings.
    ''' </summary>
    Private Sub F헤더버튼설정()

        ' This case exits early, so bt사원 keeps the "단가" caption rather than the SaName caption.
        If config.cfgFWORK = 8 And (InWorkKind = 1 Or InWorkKind = 3) Then '도매/소매 외상출고, 소매 출고
            bt상호.Text = "제품명"
            bt지판.Text = "규격"
            bt사원.Text = "단가"
            bt지판.Visible = True
            bt사원.Visible = True
            Exit Sub
        End If
        bt사원.Text = config.SaName("사원")
        ' And binds tighter than Or, so this reads as a kind in {20,22,23,26}, or kind 19 when
        ' cfgFJUNINP10 is 2. For example, kind 19 with cfgFJUNINP10 = 2 shows 거래처 and 출고처 with
        ' bt지판 visible. Any other kind 19 falls to the next branch, which hides bt지판.
        If ASCAN({20, 22, 23, 26}, InWorkKind) > -1 Or config.cfgFJUNINP10 = 2 And InWorkKind = 19 Then
            bt상호.Text = "거래처"
            If ASCAN({20, 26}, InWorkKind) > -1 Then bt지판.Text = "입고처" Else bt지판.Text = "출고처"
            bt지판.Visible = True
        ElseIf ASCAN({16, 17, 18, 19, 27}, InWorkKind) > -1 Then
            bt상호.Text = "거래처"
            bt지판.Text = "나중에최종처정보설정"
            bt지판.Visible = False

        Else
            bt상호.Text = "거래처"
            bt지판.Text = "나중에최종처정보설정"
            bt지판.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Checks a given date against rules in this order: same-day reserved slips, the grace end
    ''' date, one to four days back, one to three days ahead, then a year warning. Each rule applies
    ''' only when its ChkPass call returns False. The first rule that fails shows its message and
    ''' returns False.
    ''' </summary>
    Private Function F날짜규칙점검(ByVal dDate As Date) As Boolean
        Dim mConn As OleDbConnection, mAdapt As OleDbDataAdapter, mTable As DataTable, sql As String
        ' The connection is never opened here; the data adapter's Fill opens and closes a closed
        ' connection by itself.
        mConn = New OleDbConnection(Config.ConnStr)
        Dim return_value As Boolean = True
        If ChkPass("TIOSHEET_달력오류", 77, "") = False Then
            ' Only a date on the same day as config.x가상시계 is tested. Any row in that year's 전표_
            ' table with the same 전표날짜 refuses it.
            If dDate.Date = config.x가상시계.Date Then
                sql = "SELECT count(*)  FROM 전표_" + util.cYY(dDate.Year) + " A  Where A.전표날짜='" + util.DTOC(dDate, False, 0) + "'"
                Dim mAdapt2 As OleDbDataAdapter = New OleDbDataAdapter(sql, mConn)
                Dim mTable2 As DataTable = New DataTable : mAdapt2.Fill(mTable2)
                If mTable2.Rows(0).Item(0) > 0 Then
                    SIGN("-IMP-예약 거래표가 존재하여서 당일 거래표 입력은 할 수 없습니다. 확인하세요.", 2, ICONINFORMATION, True, False, True)
                    return_value = False
                Else
                    return_value = True
                End If
            End If
        End If
        If return_value = False Then GoTo mEXIT
        '1.유예기간설정
        If ChkPass("TIOSHEET_달력유예기간_확인", 25, "") = False Then
            If config.svSP_EDATE.Length > 0 Then
                ' The svSP_EDATE limit is inclusive: a date equal to it is refused and only later
                ' dates pass. An empty setting skips this rule.
                If dDate.Date <= CTOD(config.svSP_EDATE) Then

                    SIGN("-IMP- " + config.svSP_EDATE + "이후의 전표만 입력가능합니다.", 2, ICONINFORMATION, True, False, True)
                    return_value = False
                    GoTo mEXIT
                End If
            End If
        End If

        '2.입력자유설정 '3.전전날까지전표입력설정
        If ChkPass("TIOSHEET_달력1일전날", 28, "") = False Then
            ' The past-day rules overlap. With config.x가상시계 on the 10th, the one-day rule refuses
            ' the 9th and earlier, while the four-day rule refuses only the 6th and earlier. So
            ' the narrowest rule without permission decides.
            If dDate.Date <= config.x가상시계.AddDays(-1).Date Then
                SIGN("-IMP-전일자 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력2일전날", 29, "") = False Then
            If dDate.Date <= config.x가상시계.AddDays(-2).Date Then
                SIGN("-IMP-전전날 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력3일전날", 30, "") = False Then
            If dDate.Date <= config.x가상시계.AddDays(-3).Date Then
                SIGN("-IMP-전전전날 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력4일전날", 31, "") = False Then
            If dDate.Date <= config.x가상시계.AddDays(-4).Date Then
                SIGN("-IMP-4일전 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If


        ' The rules for days ahead work the same way: the one-day rule refuses the 11th onward,
        ' while the three-day rule refuses only the 13th onward.
        If ChkPass("TIOSHEET_달력1일후내일", 32, "") = False Then
            If dDate.Date >= config.x가상시계.AddDays(1).Date Then
                SIGN("-IMP-내일 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력2일후모레", 33, "") = False Then
            If dDate.Date >= config.x가상시계.AddDays(2).Date Then
                SIGN("-IMP-모레 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력3일후글피", 34, "") = False Then
            If dDate.Date >= config.x가상시계.AddDays(3).Date Then
                SIGN("-IMP-글피 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        '5.년도오류점검

        If dDate.Year < config.x서버시계.Year Then
            '지난날짜의 값과 비교하여 다를 경우만 메세지 출력
            Dim G지난날짜, msg As String
            ' A year earlier than config.x서버시계's year only warns and never fails the check.
            ' Answering Yes stores that date under 지난날짜, so the warning stays hidden while the
            ' stored value matches.
            G지난날짜 = cfgRead("지난날짜", "", "")
            If G지난날짜 <> DTOC(config.x서버시계, False, 0) Then
                msg = "-IMP-시스템을 점검하시기 바랍니다. 년도오류입니다." + Chr(13) + Chr(13) + "지금 입력하려는 거래표의 전표날짜가" + Chr(13) + _
                    Chr(10) + Chr(10) + " " + Chr(4) + Chr(4) + Chr(4) + "입니다."
                If MsgBox(msg, MsgBoxStyle.YesNo, "년도오류, 메세지확인") = MsgBoxResult.Yes Then
                    cfg("지난날짜", DTOC(config.x서버시계, False, 0))
                End If
            End If
        End If

        ' Reached only when every rule passed or was skipped.
        Return True
' Reached only from a failing rule, so return_value is False here.
mEXIT:

        Return return_value
    End Function
    ''' <summary>
    ''' Applies the same rules as F날짜규칙점검, but to the dt날짜 picker value and on the caller's open
    ''' connection. With is날짜복원 True, a failure also resets the picker and mDate.
    ''' </summary>
    Private Function F달력날짜점검(ByVal conn As OleDbConnection, Optional ByVal is날짜복원 As Boolean = True) As Boolean
        Dim return_value As Boolean, mAdapt As OleDbDataAdapter, mTable As DataTable
        Dim sql As String, G지난날짜 As String, msg As String
        return_value = True

        If ChkPass("TIOSHEET_달력오류", 77, "") = False Then
            If dt날짜.Value.Date = config.x가상시계.Date Then
                sql = "SELECT count(*)  FROM 전표_" + util.cYY(dt날짜.Value.Year) + " A  Where A.전표날짜='" + util.DTOC(dt날짜.Value, False, 0) + "'"
                Dim mAdapt2 As OleDbDataAdapter = New OleDbDataAdapter(sql, conn)
                Dim mTable2 As DataTable = New DataTable : mAdapt2.Fill(mTable2)
                If mTable2.Rows(0).Item(0) > 0 Then
                    SIGN("-IMP-예약 거래표가 존재하여서 당일 거래표 입력은 할 수 없습니다. 확인하세요.", 2, ICONINFORMATION, True, False, True)
                    return_value = False
                Else
                    return_value = True
                End If
            End If
        End If

        If return_value = False Then GoTo mEXIT
        '1.유예기간설정
        If ChkPass("TIOSHEET_달력유예기간_확인", 25, "") = False Then
            If config.svSP_EDATE.Length > 0 Then
                If dt날짜.Value.Date <= CTOD(config.svSP_EDATE) Then

                    SIGN("-IMP- " + config.svSP_EDATE + "이후의 전표만 입력가능합니다.", 2, ICONINFORMATION, True, False, True)
                    return_value = False
                    GoTo mEXIT
                End If
            End If
        End If

        '2.입력자유설정
        '3.전전날까지전표입력설정
        If ChkPass("TIOSHEET_달력1일전날", 28, "") = False Then
            If dt날짜.Value.Date <= config.x가상시계.AddDays(-1).Date Then
                SIGN("-IMP-전일자 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력2일전날", 29, "") = False Then
            If dt날짜.Value.Date <= config.x가상시계.AddDays(-2).Date Then
                SIGN("-IMP-전전날 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력3일전날", 30, "") = False Then
            If dt날짜.Value.Date <= config.x가상시계.AddDays(-3).Date Then
                SIGN("-IMP-전전전날 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력4일전날", 31, "") = False Then
            If dt날짜.Value.Date <= config.x가상시계.AddDays(-4).Date Then
                SIGN("-IMP-4일전 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If


        If ChkPass("TIOSHEET_달력1일후내일", 32, "") = False Then
            If dt날짜.Value.Date >= config.x가상시계.AddDays(1).Date Then
                SIGN("-IMP-내일 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력2일후모레", 33, "") = False Then
            If dt날짜.Value.Date >= config.x가상시계.AddDays(2).Date Then
                SIGN("-IMP-모레 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        If ChkPass("TIOSHEET_달력3일후글피", 34, "") = False Then
            If dt날짜.Value.Date >= config.x가상시계.AddDays(3).Date Then
                SIGN("-IMP-글피 거래표는 입력/수정 불가능합니다.", 2, ICONINFORMATION, True, False, True)
                return_value = False
                GoTo mEXIT
            End If
        End If

        '5.년도오류점검
        If dt날짜.Value.Year < config.x서버시계.Year Then           '달력오류 점검
            '지난날짜의 값과 비교하여 다를 경우만 메세지 출력
            G지난날짜 = cfgRead("지난날짜", "", "")
            If G지난날짜 <> DTOC(config.x서버시계, False, 0) Then
                msg = "-IMP-시스템을 점검하시기 바랍니다. 년도오류입니다." + Chr(13) + Chr(13) + "지금 입력하려는 거래표의 전표날짜가" + Chr(13) + _
                    Chr(10) + Chr(10) + " " + Chr(4) + Chr(4) + Chr(4) + "입니다.                 " + Chr(7)
                If MsgBox(msg, MsgBoxStyle.YesNo, "년도오류, 메세지확인") = MsgBoxResult.Yes Then
                    cfg("지난날짜", DTOC(config.x서버시계, False, 0))
                End If
            End If
        End If
        Return True
mEXIT:
        ' With is날짜복원 False, the picker and mDate stay unchanged and False is returned.
        If is날짜복원 = False Then Return return_value
        ' The reset runs in this order: log the change, set the picker to the config.x가상시계 day,
        ' redraw m달력 on it, then copy it into mDate so later saves use the reset date.
        If return_value = False Then
            config.x거래표입력_날짜오류창표시 = False
            F작업로그기록(conn, "거래표입력", "날짜오류", False, "", 0, "날짜오류로 가상시계 날짜로 변경")
            dt날짜.Value = config.x가상시계.Date
            m달력.F달력표시(dt날짜.Value, True, False)
            mDate = DTOC(dt날짜.Value, False, 0)
            Return False
        End If
    End Function

End Class
