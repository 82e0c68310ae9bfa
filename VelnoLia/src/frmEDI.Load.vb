Imports System.Data.OleDb
Imports System.Threading

Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Aborted in frmEDI_Closing, after preferences are saved, if it is not Nothing.
    ''' </summary>
    Private MyThread As Thread

    ''' <summary>
    ''' CFG_IMAGE holds the preference string as loaded, so frmEDI_Closing writes under
    ''' CFG_file_NAME only when it changes. CFG_KEY is the fallback when nothing is saved yet, so it
    ''' must follow the same character layout.
    ''' </summary>
    Private CFG_file_NAME As String
    Private CFG_KEY As String
    Private CFG_IMAGE As String
    ''' <summary>
    ''' Parallel arrays indexed by cb양식 position: CFG_COMBO_IDX gives the layout number and
    ''' CFG_COMBO_CODE the display text. CFG_COMBO_CODE must be at least as long as CFG_COMBO_IDX.
    ''' </summary>
    Private CFG_COMBO_CODE() As String
    Private CFG_COMBO_IDX() As Integer

    ''' <summary>
    ''' Config keys "PF_F_EDI" + STRZERO(FORM_NO, 2) for the chosen layout. FORM_PIN stores the
    ''' column layout and FORM_MEMO its display name.
    ''' </summary>
    Private FORM_PIN As String
    Private FORM_MEMO As String

    Private FORM_NO As Int32
    ''' <summary>
    ''' Used as the layout string in place of the saved one while ck효성CMS is checked.
    ''' </summary>
    Private FORM_PIN2 As String

    Private sys_uNO As Integer
    Private sys_PIN As String

    Private fpUTIL_외부전표 As fp유틸
    ''' <summary>
    ''' Stays False until frmEDI_Load has filled every control, so cb양식 index changes raised during
    ''' loading are ignored. Load then calls the handler once itself.
    ''' </summary>
    Private bCREATE_OK As Boolean

    ''' <summary>
    ''' Each item is indexed as (0) = PIN and (1) = RFID of a BOM_ACCT_SYSDOC row that ProcClose
    ''' resets.
    ''' </summary>
    Private spOLD_FP_VALUE_LIST As ArrayList
    ''' <summary>
    ''' Written into PC_ID when rows are released, built from xCPU plus this window's handle through
    ''' ASPACE(…, 20).
    ''' </summary>
    Private mstrCPUID As String

    ''' <summary>
    ''' Releases every row listed in spOLD_FP_VALUE_LIST. Errors are swallowed, and the list is
    ''' always replaced by an empty one, so a second call does nothing. If the list is Nothing,
    ''' Count throws, the Catch absorbs it, and Finally still creates the list.
    ''' </summary>
    Private Sub ProcClose()

        Dim mosConn As New OleDbConnection(ConnStr)
        Dim mosCmd As OleDbCommand

        Try

            Dim i As Int32
            mosConn.Open()
            mosCmd = mosConn.CreateCommand

            For i = 0 To spOLD_FP_VALUE_LIST.Count - 1
                sys_PIN = spOLD_FP_VALUE_LIST.Item(i)(0)
                sys_uNO = spOLD_FP_VALUE_LIST.Item(i)(1)

                ' OleDb binds "?" placeholders by position, not name, so the three AddWithValue
                ' calls must stay in PC_ID, PIN, RFID order.
                mosCmd.CommandText = "UPDATE BOM_ACCT_SYSDOC SET PC漁=0,PC_ID=? WHERE PIN=? AND RFID=?"
                mosCmd.Parameters.Clear()
                mosCmd.Parameters.AddWithValue("@PC_ID", mstrCPUID)
                mosCmd.Parameters.AddWithValue("@PIN", sys_PIN)
                mosCmd.Parameters.AddWithValue("@RFID", sys_uNO)
                mosCmd.ExecuteNonQuery()
            Next

        Catch err As Exception

        Finally

            mosConn.Close()
            spOLD_FP_VALUE_LIST = New ArrayList
        End Try
    End Sub

    Private Sub frmEDI_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Me.WindowState = FormWindowState.Normal

        ProcClose()

        ' Builds a 14-character preference string by position: 1 DT900, 2 입고가생략, 3 auto date, 4
        ' auto number, 5 Set처리, 6-7 cb시작행 index, 8-9 cb기본계정 index, 10 item internal code, 11-12
        ' cb양식 index, 13 business number, 14 employee internal code. frmEDI_Load reads it back
        ' with SUBS at the same 1-based offsets.
        Dim sCFG_VALUE As String = ""
        sCFG_VALUE = sCFG_VALUE + StrIF(ckDT900파일열기.Checked, "1", "0")
        sCFG_VALUE = sCFG_VALUE + StrIF(ck입고가생략.Checked, "1", "0")
        sCFG_VALUE = sCFG_VALUE + StrIF(ck전표날짜자동부여.Checked, "1", "0")
        sCFG_VALUE = sCFG_VALUE + StrIF(ck전표번호자동부여.Checked, "1", "0")
        sCFG_VALUE = sCFG_VALUE + StrIF(ckSet처리.Checked, "1", "0")
        sCFG_VALUE = sCFG_VALUE + STRZERO(cb시작행.SelectedIndex, 2)
        sCFG_VALUE = sCFG_VALUE + STRZERO(cb기본계정.SelectedIndex, 2)
        sCFG_VALUE = sCFG_VALUE + StrIF(ck품목내부코드연동.Checked, "1", "0")

        sCFG_VALUE = sCFG_VALUE + STRZERO(cb양식.SelectedIndex, 2)
        sCFG_VALUE = sCFG_VALUE + StrIF(ck거래처사업번호연동.Checked, "1", "0")
        sCFG_VALUE = sCFG_VALUE + StrIF(ck사원내부코드연동.Checked, "1", "0")

        If CFG_IMAGE <> sCFG_VALUE Then
            cfg(CFG_file_NAME, sCFG_VALUE)
        End If

        If MyThread IsNot Nothing Then
            MyThread.Abort()
        End If

    End Sub

    Private Sub frmEDI_Load(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "  외부전표 업로드"

        ' The form handle is part of the ID, so two open copies of this screen on one machine get
        ' different PC_ID values.
        mstrCPUID = ASPACE(xCPU + Me.Handle.ToString, 20)

        Dim MyButtons() As Windows.Forms.Button

        ' 스킨입히기
        If cfgFCOLOR = 0 Then
            Fp외부S.ActiveSkin = BlackSkin
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Fp외부S.ActiveSkin = YellowSkin
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색

            ' Buttons are recoloured only for the non-black skin. The black skin keeps the system
            ' control colour.
            MyButtons = New Windows.Forms.Button() {bt도움말, bt전표생성, bt양식변경, bt전체, bt종료, bt엑셀불러오기, bt핸디터미널변환}
            F버튼색상처리(Me.BackColor, MyButtons)
        End If

        ck효성CMS.Visible = True

        If xJIGWON = "S031" Or xJIGWON = "S046" Then
            ck효성CMS.Visible = True
        End If

        dt1.Value = x가상시계

        ' Grades are listed in user_price_s01 to s08 order. The selected grade is not part of the
        ' saved preference string.
        cb단가등급.DataSource = {"도매(user_price_s01)", _
                                    "전국대리점(user_price_s02)", _
                                    "이마트(user_price_s03)", _
                                    "대형마트(user_price_s04)", _
                                    "소매점(user_price_s05)", _
                                    "온라인실색가(user_price_s06)", _
                                    "필드가(user_price_s07)", _
                                    "V영업가(user_price_s08)"}

        Dim mclsFORM As New C지점고정

        ' Index 0 means start row 1 and index 1 means start row 2. The saved value is the index,
        ' not the row number.
        cb시작행.DataSource = {1, 2}

        ' Saved preferences store only the position in this list, so inserting or reordering
        ' entries changes which branch an existing saved index selects. Index 0, the blank entry,
        ' means no default branch.
        cb기본계정.DataSource = {"", _
                                "00-서울", _
                                "01-부산", _
                                "02-광주", _
                                "03-대구", _
                                "04-대전", _
                                "05-인천", _
                                "08-강남점", _
                                "09-강북점", _
                                "10-분당점", _
                                "11-대치점", _
                                "12-수원점", _
                                "13-신촌점", _
                                "20-제주"}

        ' Must run before the saved cb양식 index is applied, because that index needs the rebuilt
        ' items to exist.
        F양식콤보불러오기()

        CFG_IMAGE = cfgRead(CFG_file_NAME, CFG_KEY, "")
        ' With no saved value, the defaults encoded in CFG_KEY are parsed exactly like a saved
        ' string.
        If CFG_IMAGE = "" Then CFG_IMAGE = CFG_KEY

        ckDT900파일열기.Checked = BooIF(SUBS(CFG_IMAGE, 1, 1) = "1", True, False)
        ck입고가생략.Checked = BooIF(SUBS(CFG_IMAGE, 2, 1) = "1", True, False)
        ck전표날짜자동부여.Checked = BooIF(SUBS(CFG_IMAGE, 3, 1) = "1", True, False)
        ck전표번호자동부여.Checked = BooIF(SUBS(CFG_IMAGE, 4, 1) = "1", True, False)
        ckSet처리.Checked = BooIF(SUBS(CFG_IMAGE, 5, 1) = "1", True, False)

        cb시작행.SelectedIndex = CInt(drVAL(SUBS(CFG_IMAGE, 6, 2), True))
        cb기본계정.SelectedIndex = CInt(drVAL(SUBS(CFG_IMAGE, 8, 2), True))

        ck품목내부코드연동.Checked = BooIF(SUBS(CFG_IMAGE, 10, 1) = "1", True, False)
        cb양식.SelectedIndex = CInt(drVAL(SUBS(CFG_IMAGE, 11, 2), True))
        ck거래처사업번호연동.Checked = BooIF(SUBS(CFG_IMAGE, 13, 1) = "1", True, False)
        ck사원내부코드연동.Checked = BooIF(SUBS(CFG_IMAGE, 14, 1) = "1", True, False)

        전표번호사용()

        ' fp stays hidden and serves only as the column definition that FP_화면지원정리 copies onto
        ' Fp외부's headers.
        fp.Visible = False
        bCREATE_OK = True
        ' The indexes set above were skipped by the bCREATE_OK guard, so the chosen layout is
        ' built here once. This also restores FORM_NO, FORM_PIN and FORM_MEMO, which F양식콤보불러오기
        ' left pointing at the last layout.
        cb양식_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cb양식_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged

        If bCREATE_OK = False Then
            Exit Sub
        End If

        ' Maps the combo position to a layout number. For example, position 2 with
        ' CFG_COMBO_IDX(2) = 5 gives FORM_PIN "PF_F_EDI" + STRZERO(5, 2).
        FORM_NO = CFG_COMBO_IDX(cb양식.SelectedIndex)
        FORM_PIN = "PF_F_EDI" + STRZERO(FORM_NO, 2)
        FORM_MEMO = "PF_F_EDI" + STRZERO(FORM_NO, 2)

        타이틀필드변환()
        ' Also called at the end of 타이틀필드변환, but 타이틀필드변환 can exit early when CHK_FORM rejects the
        ' layout, so headers are refreshed here either way.
        FP_화면지원정리()

    End Sub

    Private Sub 타이틀필드변환()

        Dim nROW As Int32
        Dim i As Int32, j As Int32
        Dim spFIELD As Array

        ' Row 0 of this table carries the config key and default layout in column 0. Field rows
        ' start at 1, which is why column 4 below stores j - 1.
        spFIELD = FreeFormUtil.F036_외부전표불러오기()

        Dim sVALUES As String
        sVALUES = cfgRead(FORM_PIN, spFIELD(0, 0), "")

        If ck효성CMS.Checked Then
            sVALUES = FORM_PIN2
        End If

        ' A layout whose first two characters give a count of 0, including an empty or non-numeric
        ' string, falls back to the default in spFIELD(0, 0).
        If Val(SUBS(sVALUES, 1, 2)) = 0 Then
            sVALUES = spFIELD(0, 0)
        End If

        ' Layout format is a two-character column count, then one two-character field number per
        ' column starting at 4*i-1. For example, "02" with "05" at chars 3-4 and "07" at 7-8 maps
        ' grid column 0 to field row 5 and column 1 to field row 7.
        nROW = Val(SUBS(sVALUES, 1, 2))
        ' On rejection fpUTIL_외부전표 and the grid keep the previous layout.
        If Not FreeFormUtil.CHK_FORM(nROW, spFIELD.GetUpperBound(0), sVALUES, "") Then
            Exit Sub
        End If

        fpUTIL_외부전표 = New fp유틸(fp)

        ReDim fpUTIL_외부전표.spFIELD(nROW - 1, 4)

        For i = 1 To nROW
            j = Val(SUBS(sVALUES, 4 * i - 1, 2))

            fpUTIL_외부전표.spFIELD(i - 1, 0) = spFIELD(j, 1)

            ' The first column gets blank values in columns 1 and 2. Every other column takes
            ' spFIELD(j, 4) and "PF_F_PHAN".
            If i = 1 Then
                fpUTIL_외부전표.spFIELD(i - 1, 1) = ""
                fpUTIL_외부전표.spFIELD(i - 1, 2) = ""
            Else
                fpUTIL_외부전표.spFIELD(i - 1, 1) = spFIELD(j, 4)
                fpUTIL_외부전표.spFIELD(i - 1, 2) = "PF_F_PHAN"
            End If
            fpUTIL_외부전표.spFIELD(i - 1, 3) = spFIELD(j, 2)
            fpUTIL_외부전표.spFIELD(i - 1, 4) = j - 1

        Next

        ' Needs spFIELD already filled, since it works on the columns of the layout just built.
        fpUTIL_외부전표.F항목변경값불러오기(FORM_PIN)

        ' Thirty-five label/value pairs. Column 0 is the label and column 1 the value shown with
        ' it. fp정의 reads both arrays, so they must be complete before the call at the end.
        ReDim fpUTIL_외부전표.spEXTEND(34, 1)
        fpUTIL_외부전표.spEXTEND(0, 0) = "*거래일시" : fpUTIL_외부전표.spEXTEND(0, 1) = ""
        fpUTIL_외부전표.spEXTEND(1, 0) = "*거래구분" : fpUTIL_외부전표.spEXTEND(1, 1) = ""
        fpUTIL_외부전표.spEXTEND(2, 0) = "*납품처혹은사업장코드" : fpUTIL_외부전표.spEXTEND(2, 1) = "지점코드"
        fpUTIL_외부전표.spEXTEND(3, 0) = "*사업장제출번호" : fpUTIL_외부전표.spEXTEND(3, 1) = "사업자번호"
        fpUTIL_외부전표.spEXTEND(4, 0) = "지구코드" : fpUTIL_외부전표.spEXTEND(4, 1) = ""

        fpUTIL_외부전표.spEXTEND(5, 0) = "모지점코드" : fpUTIL_외부전표.spEXTEND(5, 1) = ""

        fpUTIL_외부전표.spEXTEND(6, 0) = "*업태구분및거래구분" : fpUTIL_외부전표.spEXTEND(6, 1) = "9001-사무전산기일부-전자제품,관련기기10-업태(전산관련-소매)"
        fpUTIL_외부전표.spEXTEND(7, 0) = "*납품처혹은사업장상호" : fpUTIL_외부전표.spEXTEND(7, 1) = "외상디비전산(주) 영업부"
        fpUTIL_외부전표.spEXTEND(8, 0) = "납품처혹은사업장명칭" : fpUTIL_외부전표.spEXTEND(8, 1) = ""
        fpUTIL_외부전표.spEXTEND(9, 0) = "*거래처코드" : fpUTIL_외부전표.spEXTEND(9, 1) = ""

        fpUTIL_외부전표.spEXTEND(10, 0) = "거래처코드명" : fpUTIL_외부전표.spEXTEND(10, 1) = ""
        fpUTIL_외부전표.spEXTEND(11, 0) = "대표자명" : fpUTIL_외부전표.spEXTEND(11, 1) = ""
        fpUTIL_외부전표.spEXTEND(12, 0) = "종업원수" : fpUTIL_외부전표.spEXTEND(12, 1) = ""
        fpUTIL_외부전표.spEXTEND(13, 0) = "우편번호" : fpUTIL_외부전표.spEXTEND(13, 1) = ""
        fpUTIL_외부전표.spEXTEND(14, 0) = "주소및전화번호" : fpUTIL_외부전표.spEXTEND(14, 1) = ""
        fpUTIL_외부전표.spEXTEND(15, 0) = "사업장구분" : fpUTIL_외부전표.spEXTEND(15, 1) = ""
        fpUTIL_외부전표.spEXTEND(16, 0) = "*기초유통업체코드" : fpUTIL_외부전표.spEXTEND(16, 1) = "680-03108"
        fpUTIL_외부전표.spEXTEND(17, 0) = "*기초유통업체지역코드" : fpUTIL_외부전표.spEXTEND(17, 1) = "S"
        fpUTIL_외부전표.spEXTEND(18, 0) = "*기초유통업체지점코드" : fpUTIL_외부전표.spEXTEND(18, 1) = "01"
        fpUTIL_외부전표.spEXTEND(19, 0) = "*음/양의코드" : fpUTIL_외부전표.spEXTEND(19, 1) = "1"
        fpUTIL_외부전표.spEXTEND(20, 0) = "과세구분" : fpUTIL_외부전표.spEXTEND(20, 1) = ""

        fpUTIL_외부전표.spEXTEND(21, 0) = "분류1" : fpUTIL_외부전표.spEXTEND(21, 1) = ""
        fpUTIL_외부전표.spEXTEND(22, 0) = "분류2" : fpUTIL_외부전표.spEXTEND(22, 1) = ""
        fpUTIL_외부전표.spEXTEND(23, 0) = "분류3" : fpUTIL_외부전표.spEXTEND(23, 1) = ""
        fpUTIL_외부전표.spEXTEND(24, 0) = "창고코드" : fpUTIL_외부전표.spEXTEND(24, 1) = ""
        fpUTIL_외부전표.spEXTEND(25, 0) = "창고명" : fpUTIL_외부전표.spEXTEND(25, 1) = ""
        fpUTIL_외부전표.spEXTEND(26, 0) = "대체전표구분" : fpUTIL_외부전표.spEXTEND(26, 1) = ""
        fpUTIL_외부전표.spEXTEND(27, 0) = "대체출고창고코드" : fpUTIL_외부전표.spEXTEND(27, 1) = ""
        fpUTIL_외부전표.spEXTEND(28, 0) = "대체출고창고명" : fpUTIL_외부전표.spEXTEND(28, 1) = ""
        fpUTIL_외부전표.spEXTEND(29, 0) = "*일시불/할부" : fpUTIL_외부전표.spEXTEND(29, 1) = ""
        fpUTIL_외부전표.spEXTEND(30, 0) = "*유통업체품목코드" : fpUTIL_외부전표.spEXTEND(30, 1) = "680-03108-01-31-1111"
        fpUTIL_외부전표.spEXTEND(31, 0) = "납품처품목코드" : fpUTIL_외부전표.spEXTEND(31, 1) = ""
        fpUTIL_외부전표.spEXTEND(32, 0) = "통합코드" : fpUTIL_외부전표.spEXTEND(32, 1) = ""
        fpUTIL_외부전표.spEXTEND(33, 0) = "품명" : fpUTIL_외부전표.spEXTEND(33, 1) = ""
        fpUTIL_외부전표.spEXTEND(34, 0) = "규격" : fpUTIL_외부전표.spEXTEND(34, 1) = ""
        fpUTIL_외부전표.fp정의(False, True)
        FP_화면지원정리()

    End Sub

    ''' <summary>
    ''' Rebuilds cb양식's items while keeping the previous index. Clearing the items raises
    ''' SelectedIndexChanged, which the bCREATE_OK guard ignores during Load.
    ''' </summary>
    Private Sub F양식콤보불러오기()

        Dim nSELECT As Int32
        Dim nROW As Int32

        nSELECT = cb양식.SelectedIndex
        cb양식.Items.Clear()

        For nROW = 0 To CFG_COMBO_IDX.Length - 1
            FORM_NO = CFG_COMBO_IDX(nROW)
            FORM_PIN = "PF_F_EDI" + STRZERO(FORM_NO, 2)
            FORM_MEMO = "PF_F_EDI" + STRZERO(FORM_NO, 2)

            ' A layout with a saved name is shown as its position from drSTR(nROW, 2), a dash and
            ' that name. Otherwise the existing CFG_COMBO_CODE text is kept.
            If cfgRead(FORM_MEMO, "", "").Length > 0 Then
                CFG_COMBO_CODE(nROW) = "" + drSTR(nROW, 2) + "-" + cfgRead(FORM_MEMO, "", "")
            End If
            cb양식.Items.Add(CFG_COMBO_CODE(nROW))

        Next

        cb양식.SelectedIndex = nSELECT

    End Sub

    Private Sub FP_화면지원정리()

        Dim i As Int32

        ' Columns that fpS does not define are labelled 사용안함 in red, so the user sees which
        ' imported columns will be ignored.
        For i = 0 To Fp외부.Sheets(0).ColumnCount - 1

            If fpS.ColumnCount - 1 >= i Then
                Fp외부.Sheets(0).ColumnHeader.Cells(0, i).Text = fpS.ColumnHeader.Cells(0, i).Text
                Fp외부.Sheets(0).ColumnHeader.Cells(0, i).ForeColor = System.Drawing.Color.Black
            Else
                Fp외부.Sheets(0).ColumnHeader.Cells(0, i).Text = "사용안함"
                Fp외부.Sheets(0).ColumnHeader.Cells(0, i).ForeColor = System.Drawing.Color.Red
            End If

        Next

        With Fp외부.Sheets(0)
            .OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        End With
        Fp외부.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

    End Sub

    Private Sub 리스트전체제거()
    End Sub

    ''' <summary>
    ''' A right-click moves the active cell to column 0 of the clicked row and adds that cell to the
    ''' selection. Empty sheets are skipped.
    ''' </summary>
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp외부.CellClick

        If Fp외부.Sheets(0).RowCount = 0 Then
            Exit Sub
        End If

        Dim RN As Int32 = e.Row

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Fp외부.Sheets(0).SetActiveCell(RN, 0)
            Fp외부.Sheets(0).AddSelection(RN, 0, 1, 1)
        End If

    End Sub

    ''' <summary>
    ''' Copies Fp외부's widths back onto the hidden fpS for the columns it has. Extra, unused columns
    ''' are not mirrored.
    ''' </summary>
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp외부.ColumnWidthChanged
        Dim i As Int32

        For i = 0 To Fp외부.Sheets(0).ColumnCount - 1

            If fpS.ColumnCount - 1 >= i Then
                fpS.Columns.Get(i).Width = Fp외부.Sheets(0).Columns.Get(i).Width
            End If

        Next
    End Sub

End Class
