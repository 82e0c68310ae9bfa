Imports System.Drawing.Printing.PrinterSettings
Imports System.ServiceProcess.ServiceController
Imports System.Web.HttpUtility
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports FPUTIL.FarPoint_Utility
Imports System.Data.OleDb
Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

    Dim WATCH As Stopwatch
    Dim 핫트랙 As Boolean
    ''' <summary>
    ''' These hold the settings strings as they were loaded, so the closing handler can compare
    ''' against them and write a setting only when its newly built string differs.
    ''' </summary>
    Dim 폼외형, sub_lstItem환경, 상단양식, 조회환경 As String
    ''' <summary>
    ''' sCFITEMCODE keeps the one-based cfgFITEMCODE, while CFITEMCODE keeps the zero-based cb검색
    ''' index at open time; the closing handler compares the current index against CFITEMCODE.
    ''' </summary>
    Dim sCFITEMCODE, CFITEMCODE As Integer
    Dim fp폼유틸 As fp유틸
    ''' <summary>
    ''' Row height as read from the settings, kept even when POS mode forces the rows to 30, so it
    ''' can be saved back when the list is empty.
    ''' </summary>
    Dim 행높이 As Integer
    Dim 폰트128 As Font
    Dim s고정열설정, s글꼴환경 As String
    Dim lst최근검색 As ArrayList
    Private ck마진체크 As System.Windows.Forms.CheckBox

#Region " Windows Form 디자이너에 필요합니다."
#End Region

    Private Sub Theme설정()
        ' The check box is turned on only when both theme settings read exactly 1; in every other
        ' case the theme setting is reset to 0.
        If cfg숫자(ss_JEGO_화면테마, "", "") = 1 AndAlso cfg숫자(ss_JEGO_화면테마설명, "", "") = 1 Then
            ck거래품목만보기.Checked = True
        Else
            cfg(ss_JEGO_화면테마, CStr(0))
        End If
    End Sub

#Region "폼"

    ''' <summary> Form
    ''' </summary> 
    Private Sub SubJEGOINQR_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after the form has closed and hands the spread control to releaseObject.
        releaseObject(FpItem)
    End Sub

    Private Sub SubJEGOINQR_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The window is returned to normal state first, so the size and position saved below are
        ' the normal bounds and not those of a minimized or maximized window.
        WindowState = FormWindowState.Normal

        '폼사이즈및위치기억
        Dim iCOL As Integer
        Dim str복원값_폼외형 As String
        str복원값_폼외형 = ""
        ' Layout is height (4), width (4), top (5) and left (5), then 3 characters per column from
        ' column 3 on; InitSelect and SUB_lstItem환경재설정 read it back by position with the same
        ' widths.
        str복원값_폼외형 &= drSTR(Me.Height, 4)
        str복원값_폼외형 &= drSTR(Me.Width, 4)
        str복원값_폼외형 &= drSTR(Me.Top, 5)
        str복원값_폼외형 &= drSTR(Me.Left, 5)
        For iCOL = 3 To lstItem.Columns.Count - 1
            str복원값_폼외형 &= drSTR(lstItem.Columns(iCOL).Width, 3)
        Next
        If 폼외형 <> str복원값_폼외형 Then
            cfg(ss_JEGO_폼외형, str복원값_폼외형)
        End If
        '/폼사이즈및위치기억

        Dim l_상단양식 As String
        l_상단양식 = ""
        ' With no rows there is no first row to measure, so the loaded height 행높이 is saved
        ' instead; the rest is a 3-digit point size, 1 style character and the font name, which
        ' SUB_lstItem환경재설정 splits at position 4.
        If lstItem.RowCount = 0 Then
            l_상단양식 = l_상단양식 & drSTR(행높이, 3) & TRANS(lstItem.DefaultStyle.Font.SizeInPoints, "000") & drSTR(lstItem.DefaultStyle.Font.Style, 1) & lstItem.DefaultStyle.Font.Name
        Else
            l_상단양식 = l_상단양식 & drSTR(lstItem.Rows(0).Height, 3) & TRANS(lstItem.DefaultStyle.Font.SizeInPoints, "000") & drSTR(lstItem.DefaultStyle.Font.Style, 1) & lstItem.DefaultStyle.Font.Name
        End If
        If 상단양식 <> l_상단양식 Then cfg(ss_JEGO_글자환경, l_상단양식)

        Dim s조회환경 As String
        s조회환경 = ""
        ' Six T/F flags in fixed order; F조회환경 reads them back by the same positions 1 to 6, so the
        ' order must be kept on both sides.
        s조회환경 &= StrIF(ctm공란보기.Checked = True, "T", "F") '1
        s조회환경 &= StrIF(ctm중간문자검색.Checked = True, "T", "F") '2
        s조회환경 &= StrIF(ctm제외품목보기.Checked = True, "T", "F") '3
        s조회환경 &= StrIF(ctm특수코드보기.Checked = True, "T", "F") '4
        s조회환경 &= StrIF(ctm다중선택모드.Checked = True, "T", "F") '5
        s조회환경 &= StrIF(ck마진체크.Checked = True, "T", "F") '6
        If 조회환경 <> s조회환경 Then cfg(ss_JEGO_조회환경, s조회환경)

        s조회환경 = ""
        s조회환경 &= StrIF(ctm다중선택시순서기억.Checked = True, "T", "F")
        s조회환경 &= StrIF(ck거래품목굵게표시.Checked = True, "T", "F")
        If 조회환경 <> s조회환경 Then cfg(ss_JEGO_조회환경2, s조회환경)

        '검색방식 변경시 바로적용
        If CFITEMCODE <> cb검색.SelectedIndex Then
            ' cb검색 is zero-based and the setting is one-based: choosing index 2 stores 3.
            If MsgBox("검색방식이 변경되었습니다. 기본 검색방식으로 저장하시겠습니까?", MsgBoxStyle.YesNo, cb검색.Text) = MsgBoxResult.Yes Then
                cfgFITEMCODE = cb검색.SelectedIndex + 1
                cfg(ss_JEGO_검색방식, CStr(cfgFITEMCODE))
            End If
        End If

        ' A NEWITEM setting that reads as 0 is written back as an empty value.
        If cfg숫자(ss_JEGO_NEWITEM_생성, "", "") = 0 Then
            cfg(ss_JEGO_NEWITEM_생성, "")
        End If
    End Sub

    Private Sub InitSelect(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        x모달창카운트 = x모달창카운트 + 1
        Cursor = Cursors.WaitCursor
        KeyPreview = True

        '최근검색메뉴화면설정
        lst최근검색.Add(ctm최근검색1)
        lst최근검색.Add(ctm최근검색2)
        lst최근검색.Add(ctm최근검색3)
        lst최근검색.Add(ctm최근검색4)
        lst최근검색.Add(ctm최근검색5)
        lst최근검색.Add(ctm최근검색6)
        lst최근검색.Add(ctm최근검색7)
        lst최근검색.Add(ctm최근검색8)
        lst최근검색.Add(ctm최근검색9)
        lst최근검색.Add(ctm최근검색10)

        ' These four controls are shown only when p거래처코드 is above zero.
        ck거래품목만보기.Visible = BooIF(p거래처코드 > 0, True, False)
        ck거래품목굵게표시.Visible = ck거래품목만보기.Visible
        bt거래품목제외.Visible = ck거래품목만보기.Visible
        bt거래일괄마킹.Visible = ck거래품목만보기.Visible

        ctm제외품목보기.Enabled = ChkPass(Pass_JEGO_품목보기_비활성, 18, "")
        ctm제외복구.Enabled = ChkPass(Pass_JEGO_제외품목복구, 18, "")
        ctm중간문자검색.Visible = False
        ctm품목최근거래.Enabled = ChkPass(Pass_JEGO_최종거래, 23, "")
        ctm최근판매현황.Enabled = ChkPass(Pass_JEGO_최근판매11, 71, "") AndAlso ChkPass(Pass_JEGO_최근판매_거래량1100, 72, "")
        ctm품목연간거래현황.Enabled = ChkPass(Pass_JEGO_최근판매11, 71, "") AndAlso ChkPass(Pass_JEGO_최근판매_거래량1100, 72, "")
        ctm품목원장.Enabled = ChkPass(Pass_JEGO_품목원장, 3, "") And ChkPass(Pass_JEGO_품목원장붙임, 4, "") '원장보기
        ctm양식변경.Enabled = ChkPass(Pass_JEGO_양식변경, 24, "")
        ctm품목처리법.Enabled = ChkPass(Pass_JEGO_처리법, 6, "")
        ctm지점재고조회.Enabled = ChkPass(Pass_JEGO_지점재고조회, 20, "")

        bt최근거래.Enabled = ChkPass(Pass_JEGO_최종거래, 23, "")
        ' Adding needs both the permission and is데모용량범위내 to pass.
        bt품목추가.Enabled = ChkPass(Pass_JEGO_품목추가, 15, "") And is데모용량범위내(Pass_JEGO_품목추가, "")
        bt품목수정.Enabled = ChkPass(Pass_JEGO_품목수정, 16, "")
        ctm품목복사본만들기.Enabled = bt품목추가.Enabled And bt품목수정.Enabled

        bt삭제.Enabled = ChkPass(Pass_JEGO_품목삭제, 17, "")
        bt품목조회.Enabled = ChkPass(Pass_JEGO_품목조회, 19, "")
        ctm품목사진보기.Enabled = bt품목조회.Enabled

        Dim NewItem생성설정 As Decimal
        NewItem생성설정 = cfg숫자(ss_JEGO_NEWITEM_생성, "", "")
        ' Setting 1 turns off only adding; setting 2 also turns off editing, deleting, recent
        ' dealings, restoring excluded items and form change, whatever the permissions allowed.
        If NewItem생성설정 = 1 Then
            bt품목추가.Enabled = False
        ElseIf NewItem생성설정 = 2 Then
            bt품목수정.Enabled = False
            bt품목추가.Enabled = False
            bt삭제.Enabled = False
            ctm품목최근거래.Enabled = False
            ctm제외복구.Enabled = False
            ctm양식변경.Enabled = False
        End If

        ' The context menu copies the button states only after the NEWITEM overrides above, so
        ' menu and buttons always agree.
        ctm품목추가.Enabled = bt품목추가.Enabled
        ctm품목수정.Enabled = bt품목수정.Enabled
        ctm품목조회.Enabled = bt품목조회.Enabled
        ctm품목삭제.Enabled = bt삭제.Enabled

        ' In this work mode, special-code view is forced on and locked, and several menus are
        ' turned off regardless of permissions.
        If MAINWORK = W_강제원가변경 Then
            ctm양식변경.Enabled = False
            ctm특수코드보기.Checked = True
            ctm특수코드보기.Enabled = False
            ctm바코드인쇄.Enabled = False
            ctm다중선택모드.Enabled = False
            ctm지점재고조회.Enabled = False
        End If

        If Not is포스 Then
            bt위로.Visible = False
            bt아래로.Visible = False
        End If

        폼외형 = cfgRead(ss_JEGO_폼외형, "", "")
        ' With no saved layout, a default string is stored at once so later reads find a value.
        If 폼외형.Trim = "" Then
            '초기폼양식정의위치
            폼외형 = "0205800780888800040000000000700000100750175"
            cfg(ss_JEGO_폼외형, 폼외형)
        End If

        ' POS mode with CAM_END at 0 uses a fixed 800 by 500 size; otherwise the saved left, top,
        ' width and height are applied.
        If is포스 AndAlso cfg숫자(ss_JEGO_CAM_END, "", "") = 0 Then
            Size = New System.Drawing.Size(800, 500)
        Else
            F폼조정_독립(Me, CInt(drVAL(SUBS(폼외형, 9, 5), True)), CInt(drVAL(SUBS(폼외형, 14, 5), True)), CInt(drVAL(SUBS(폼외형, 5, 4), True)), CInt(drVAL(SUBS(폼외형, 1, 4), True)), False)
        End If

        '상단메뉴구성
        selITEM = {}
        selITEMea = {}
        '창의크기조정가능
        If is메인메뉴 = False Then
            MinimizeBox = False
            ctm다중선택모드.Enabled = False
        End If
        cb검색.DataSource = aFITEMCODE
        ' cfgFITEMCODE is one-based, so a setting of 3 selects index 2.
        cb검색.SelectedIndex = cfgFITEMCODE - 1
        sCFITEMCODE = cfgFITEMCODE
        CFITEMCODE = cb검색.SelectedIndex

        WATCH.Start()
        ' Settings and data are loaded here only when isLoad is False.
        If Not isLoad Then
            F조회환경()
            dataLOAD(False, False, 0)
        End If

        ' The first 18 characters are the window geometry (4+4+5+5), so everything from position
        ' 19 on is the column-width list.
        sub_lstItem환경 = SUBS(폼외형, 19, 10000000)
        SUB_lstItem환경재설정()
        F테마적용(False)

        Dim j As Integer
        If INITCODE = 0 And xItem최근선택코드 > 0 Then INITCODE = xItem최근선택코드
        If INITCODE > 0 And lstItem.RowCount > 0 Then
            j = -1

            Dim 찾은열 As Integer = 0
            ' Searches rows 0 to RowCount-1 for the code text; j stays -1 when no row matches.
            FpItem.Search(0, CStr(INITCODE), False, True, True, False, 0, fp폼유틸.pos("0,1", True, True), lstItem.RowCount - 1, fp폼유틸.pos("0,1", True, True), j, 찾은열)

            If j > -1 Then
                ' The found row becomes the active, selected cell and is scrolled to the top of
                ' the view.
                lstItem.SetActiveCell(j, 0)
                lstItem.AddSelection(j, 0, 1, 1)
                FpItem.ShowRow(0, j, FarPoint.Win.Spread.VerticalPosition.Top)
            End If
        Else
            ' Without a code to look for, the first cell is made active and selected.
            lstItem.SetActiveCell(0, 0)
            lstItem.AddSelection(0, 0, 1, 1)
        End If


        FpItem.Focus()
        핫트랙 = True
        Cursor = Cursors.Arrow
    End Sub

#End Region


    Public Sub F조회환경()
        조회환경 = cfgRead(ss_JEGO_조회환경, "", "")
        ctm공란보기.Checked = BooIF(SUBS(조회환경, 1, 1) = "T", True, False)
        ctm중간문자검색.Checked = BooIF(SUBS(조회환경, 2, 1) = "T", True, False)

        ' Excluded items stay hidden when the permission has disabled the menu, even if the saved
        ' flag is T.
        ctm제외품목보기.Checked = BooIF(SUBS(조회환경, 3, 1) = "T", True, False) AndAlso ctm제외품목보기.Enabled
        ctm특수코드보기.Checked = BooIF(SUBS(조회환경, 4, 1) = "T", True, False)
        ' Multi-select is only ever switched on here, never off, and is멀티체크 follows it.
        If SUBS(조회환경, 5, 1) = "T" Then
            ctm다중선택모드.Checked = True
            is멀티체크 = True
        End If
        ck마진체크.Checked = BooIF(SUBS(조회환경, 6, 1) = "T", True, False)

        조회환경 = cfgRead(ss_JEGO_조회환경2, "", "")
        If SUBS(조회환경, 1, 1) = "T" Then ctm다중선택시순서기억.Checked = True
        If SUBS(조회환경, 2, 1) = "T" Then ck거래품목굵게표시.Checked = True
    End Sub

    Private Sub SUB_lstItem환경재설정()
        '열넓이 변경후 재설정
        Dim EXCEL_COL, iPOS, iCol_Width_NO1 As Integer
        Dim last_COL As String
        ' s고정열설정 starts with 9 spaces, followed by 3 characters for each column from column 3.
        s고정열설정 = SPACE(9)
        For EXCEL_COL = 3 To lstItem.Columns.Count - 1
            ' Column 5, for example, reads characters 7 to 9, since (5-3)*3+1 = 7.
            iCol_Width_NO1 = CInt(drVAL(SUBS(sub_lstItem환경, (EXCEL_COL - 3) * 3 + 1, 3), True))
            ' A missing or zero width is shown as 50, but the zero is kept in s고정열설정.
            lstItem.Columns(EXCEL_COL).Width = IIf(iCol_Width_NO1 = 0, 50, iCol_Width_NO1)
            s고정열설정 &= drSTR(iCol_Width_NO1, 3)
        Next

        iPOS = (EXCEL_COL - 3) * 3 + 1

        상단양식 = cfgRead(ss_JEGO_글자환경, "", "")
        ' An empty font setting is replaced by a default and saved straight away.
        If 상단양식.Trim = "" Then
            상단양식 = "040000000000700000100750175RINGBEARER"  '초기폼양식정의위치
            cfg(ss_JEGO_글자환경, 상단양식)
        End If
        iPOS = 1
        '높이
        Dim cHeight As Integer
        ' A height below 1 falls back to 20.
        cHeight = CInt(drVAL(SUBS(상단양식, iPOS, 3), True)) : cHeight = IntIF(cHeight < 1, 20, cHeight)
        행높이 = cHeight
        ' POS mode always uses 30-high rows, whatever height is saved.
        If is포스 Then
            lstItem.Rows.Default.Height = 30
        Else
            lstItem.Rows.Default.Height = cHeight
        End If
        iPOS = iPOS + 3
        ' Everything from position 4 on is the font description passed to F폰트변환; 폰트128 is a bold
        ' font with the same name and size.
        last_COL = SUBS(상단양식, iPOS, 10000000)
        s글꼴환경 = last_COL

        '폰트특성
        With lstItem.DefaultStyle
            lstItem.DefaultStyle.Font = F폰트변환(last_COL, "", "")
            폰트128 = New Font(.Font.Name, .Font.SizeInPoints, FontStyle.Bold, GraphicsUnit.Point)
        End With
    End Sub

End Class
