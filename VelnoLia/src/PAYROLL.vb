Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports eCtl = Microsoft.VisualBasic.Compatibility.VB6.Support
Imports eForm = Microsoft.VisualBasic.Compatibility.VB6.Support
''' <summary>
''' Payroll print screen that turns monthly pay rows from WORK403 into either one cloned statement
''' sheet per employee or a single ledger sheet, and hands the result to a frmPRINT preview window.
''' The radio buttons choose the mode and rebuild the matching hidden template spread, whose labels
''' are cut from two 시스템환경 entries in sixteen 8-character slices. bt인쇄_Click loads the month rows
''' into ds1 and collects employee RECNOs from WORK401 in the chosen sort order. It then calls a
''' per-employee builder for each RECNO, and that builder filters ds1 by RECNO. The ledger builder
''' also adds into shared total fields, which the click handler resets before the loop and prints
''' after it.
''' </summary>
Public Class PAYROLL
    Inherits System.Windows.Forms.Form


    Public WORK As String
    ''' <summary>
    ''' The preview window's spread and its first sheet, set only in ledger mode and used to write
    ''' the preview's rows.
    ''' </summary>
    Private fpV As FarPoint.Win.Spread.FpSpread
    Private shV As FarPoint.Win.Spread.SheetView
    Dim mbq출력 As Boolean
    Dim mq일자 As String
    ''' <summary>
    ''' Last day of the month picked in dt1, passed to config.DemoCheck together with mq일자.
    ''' </summary>
    Dim mq말일 As String
    Dim mYY As Integer
    Dim mMM As Integer
    Dim mcfg, mcfg기본, mcfg0 As String
    Dim mC As String
    Dim mH As String
    Dim mf As String
    Dim m출력내용 As String
    ''' <summary>
    ''' Result of MainUt.NTXSEL("Enup", ...): index 0 is used as the WHERE part, index 1 is appended
    ''' after it, and index 2 goes to m출력내용.
    ''' </summary>
    Dim m범위() As String
    Dim m입사일자() As Decimal
    ''' <summary>
    ''' Employee RECNOs to print, in the order the WORK401 query returned them; that order is the
    ''' order of sheets and ledger rows.
    ''' </summary>
    Dim mF_배Convert() As Integer
    Dim cn1 As OleDbConnection
    Dim cb1 As OleDbCommandBuilder
    Dim Cm1 As OleDbCommand
    Dim dr1 As OleDbDataReader
    Dim da1 As OleDbDataAdapter
    Dim mdt환경 As DataTable
    ''' <summary>
    ''' Pay rows loaded for the chosen month or range; the builders filter its DefaultView by RECNO
    ''' after the connection has been closed.
    ''' </summary>
    Dim ds1 As DataTable
    Dim da2 As OleDbDataAdapter
    Dim ds2 As DataTable
    Dim dv1 As DataView
    Dim mGGWHERE As String
    Dim mq년월 As String
    Dim mq끝년월 As String
    Private alist As ArrayList
    ''' <summary>
    ''' Column names of the sixteen payment items (index 0 to 15); mSelectField2 holds the sixteen
    ''' deduction items in the same way.
    ''' </summary>
    Private mSelectField() As String
    Private mSelectField2() As String
    ''' <summary>
    ''' Ledger grand totals per payment item (mF_배A) and deduction item (mF_배B), indexed 1 to 16, so
    ''' slot 0 is never read.
    ''' </summary>
    Private mF_배A() As Decimal
    Private mF_배B() As Decimal
    ''' <summary>
    ''' Ledger grand totals: mitem1 is all payments, mitem2 is all deductions, and mitem3 is the
    ''' 입사일자 column summed over every printed employee.
    ''' </summary>
    Private mitem1 As Decimal
    Private mitem2 As Decimal
    Private mitem3 As Decimal
    Dim f출력 As frmPRINT


    ''' <summary>
    ''' Packs the settings into one string: the two-character sort index, then one flag each for
    ''' management code, excluded employees and remarks. Load reads them back at positions 1-2, 3, 4
    ''' and 5. The string is written only when it differs from what was read at load.
    ''' </summary>
    Private Sub PAYROLL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim mC As String = ""
        mC = mC & util.STRZERO(cb사원정렬.SelectedIndex, 2)
        mC = mC & util.StrIF(ck관리코드출력.Checked, "1", "0")
        mC = mC & util.StrIF(ck제외사원포함.Checked, "1", "0")
        mC = mC & util.StrIF(ck비고출력.Checked, "1", "0")
        If mcfg0 <> mC Then util.cfg(mcfg, mC)
    End Sub

    Private Sub PAYROLL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown see Escape even while a child control has focus.
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, Me.bt인쇄, Me.bt종료)
        End If
        Fp급여명세서.Visible = False
        Fp급여대장.Visible = False
        cb사원정렬.DataSource = MainUt.NTXSEL("CHA")
        cb사원정렬.MaxDropDownItems = 20
        gb사원출력범위.Text = config.SaName("SA8") & "출력 옵션"
        ' dt1 cannot go earlier than January of the configured start year, and it starts on the
        ' first day of the month of config.x가상시계.
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "-01-01")
        dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계), 8) & "01")
        mcfg0 = util.cfgRead(mcfg, mcfg기본, "")
        ' An empty stored value falls back to the default string, so the SUBS reads below always
        ' get a value.
        If mcfg0 = "" Then mcfg0 = mcfg기본

        cb사원정렬.SelectedIndex = CInt(Val(util.SUBS(mcfg0, 1, 2)))
        ck관리코드출력.Checked = util.BooIF(util.SUBS(mcfg0, 3, 1) = "1", True, False)
        ck제외사원포함.Checked = util.BooIF(util.SUBS(mcfg0, 4, 1) = "1", True, False)
        ck비고출력.Checked = util.BooIF(util.SUBS(mcfg0, 5, 1) = "1", True, False)
        ' Setting the radio button raises CheckedChanged, which builds the template spread and
        ' shows or hides dt2. This needs to happen after the settings above have been restored.
        If WORK = "급여명세서" Then
            rd급여명세서.Checked = True
        Else
            rd급여대장.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Both buttons raise this handler. Whichever one fired, the branch follows rd급여명세서.Checked, so
    ''' a switch can rebuild the same template twice. Only ledger mode uses a month range, so dt2
    ''' and its label are shown only for it.
    ''' </summary>
    Private Sub rd급여명세서_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd급여명세서.CheckedChanged, rd급여대장.CheckedChanged

        If rd급여명세서.Checked = True Then
            WORK = "급여명세서"
            SPREAD_SET_급여명세서()
            dt2.Visible = False
        Else
            WORK = "급여대장"
            SPREAD_SET_급여대장()
            dt2.Visible = True
        End If
        lb범위.Visible = dt2.Visible
        Me.Text = WORK
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim i As Integer
        Dim d As Date
        Dim mrowpg As Integer

        ' The start and end days of dt1's month are checked by config.DemoCheck, which can stop
        ' the print before any database work.
        mq일자 = util.DTOC(dt1.Value)
        mq말일 = util.ENDDAY(util.DTOC(dt1.Value))
        If Not config.DemoCheck(mq일자, mq말일, mYY, mMM) Then Exit Sub

        ' Year-months are built as yyyymm strings, so comparing them as strings keeps calendar
        ' order. For example, November of one year through February of the next gives four alist
        ' entries. If dt2 is before dt1, the list stays empty.
        mq년월 = util.drSTR(dt1.Value.Year, 4) & util.STRZERO(dt1.Value.Month, 2)
        mq끝년월 = util.drSTR(dt2.Value.Year, 4) & util.STRZERO(dt2.Value.Month, 2)
        d = dt1.Value
        alist = New ArrayList
        Do While util.drSTR(d.Year, 4) & util.STRZERO(d.Month, 2) <= mq끝년월
            alist.Add(util.drSTR(d.Year, 4) & util.STRZERO(d.Month, 2))
            d = d.AddMonths(1)
        Loop

        cn1.Open()
        ' Statements read only dt1's month. The ledger reads every month from dt1 to dt2, and
        ' BETWEEN includes both ends.
        If WORK = "급여명세서" Then
            da1 = New OleDbDataAdapter("SELECT WORK403.* FROM WORK403 " & _
                           " INNER JOIN WORK401 ON WORK401.사원코드=WORK403.사원코드 WHERE 년월=" & mq년월, cn1)
        Else
            da1 = New OleDbDataAdapter("SELECT WORK403.* FROM WORK403 " & _
            " INNER JOIN WORK401 ON WORK401.사원코드=WORK403.사원코드 WHERE 년월 BETWEEN " & mq년월 & " AND " & mq끝년월, cn1)
        End If

        ds1 = New DataTable
        da1.Fill(ds1)

        ' If no pay rows are found, the run stops, and the message caption shows the month or the
        ' month range.
        If ds1.Rows.Count = 0 Then
            cn1.Close()
            If WORK = "급여명세서" Then
                MsgBox("월자료가 존재하지 않습니다", MsgBoxStyle.Critical, mq년월)
            Else
                MsgBox("월자료가 존재하지 않습니다", MsgBoxStyle.Critical, mq년월 & "-" & mq끝년월)
            End If
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor


        m범위 = MainUt.NTXSEL("Enup", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)
        mH = m범위(0)
        mf = m범위(1)
        m출력내용 = m범위(2)

        Cm1 = cn1.CreateCommand

        ' The range clause from NTXSEL is expected to begin with WHERE when it is not empty. That
        ' is why this line either starts a new WHERE or appends AND to keep only rows whose 월차 is
        ' 0.
        If ck제외사원포함.Checked = False Then
            If mH = "" Then
                mH = "WHERE 월차 =0"
            Else
                mH &= " AND 월차 =0"
            End If
        End If
        Cm1.CommandText = "SELECT RECNO FROM WORK401 " & mH & " " & mf
        dr1 = Cm1.ExecuteReader
        ReDim mF_배Convert(-1)
        Do While dr1.Read
            util.AADD(mF_배Convert, CInt(dr1("RECNO")))
        Loop
        dr1.Close()
        cn1.Close()

        ' If no employee falls in the range, the run stops before any preview window is created.
        If mF_배Convert.Length = 0 Then
            Me.Cursor = Cursors.Arrow
            util.SIGN("출력대상이 존재하지 않습니다", 2)
            Exit Sub
        End If
        If WORK = "급여명세서" Then
            f출력 = New frmPRINT
            config.al독립폼.Add(New Object() {f출력, ""})
            f출력.Title = "급여명세서출력"
            f출력.Text = "급여정보/급여명세서출력"
            f출력.is일반멀티쉬트 = True
            f출력.p출력물명칭 = "I01"
            f출력.c환경폭디폴트 = "0,16"
            f출력.c환경폰트디폴트 = ""
            f출력.a복수쉬트Title = New ArrayList
            f출력.arr자동줄연동 = New Integer() {0, 16}

            f출력.SubTitle = New String() {"사원명과 입사일자", "생년월일과 주민등록번호", "사원코드"}
            ' The preview's default sheet is removed, so only the per-employee sheets added by
            ' Proc_PrintItem모양 are left. An employee with no pay row in ds1 adds no sheet.
            f출력.fp.Sheets.Remove(f출력.fpS)
            For i = 0 To mF_배Convert.Length - 1
                Proc_PrintItem모양(mF_배Convert(i))
            Next
            Me.Cursor = Cursors.Arrow
            If f출력.fp.Sheets.Count > 0 Then
                If util.cfg숫자(mf환경파일, "COMUL_SHOW", "") = 0 Then f출력.MdiParent = config.n메인폼
                f출력.Show()
            Else
                config.al독립폼.RemoveAt(config.al독립폼.Count - 1)
                f출력.Dispose()
                MsgBox("출력대상 자료가 없습니다", 0 + 0 + 0, Nothing)
                Exit Sub
            End If
        Else

            f출력 = New frmPRINT
            config.al독립폼.Add(New Object() {f출력, ""})
            f출력.Title = "급여대장출력"
            f출력.Text = "급여대장/급여계산입력/급여대장출력"
            f출력.c환경폭디폴트 = "0,16"
            f출력.c환경폰트디폴트 = "10"
            f출력.is차트지원 = False

            ' When dt1 and dt2 fall in the same year and month, the subtitle names one month;
            ' otherwise it names the range.
            If dt1.Value.Year = dt2.Value.Year And dt1.Value.Month = dt2.Value.Month Then
                f출력.SubTitle = New String() {util.drSTR(dt1.Value.Year, 4) & "년" & util.STRZERO(dt1.Value.Month, 2) & "월자료"}
            Else
                f출력.SubTitle = New String() {util.drSTR(dt1.Value.Year, 4) & "년" & util.STRZERO(dt1.Value.Month, 2) & "월부터" & util.drSTR(dt2.Value.Year, 4) & "년" & util.STRZERO(dt2.Value.Month, 2) & "월까지"}
            End If

            fpV = f출력.fp
            shV = f출력.fp.Sheets(0)

            shV.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Center
            shV.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Right
            shV.DefaultStyle.CellType = util_Farpoint.TxtCell
            shV.ColumnHeader.AutoText = HeaderAutoText.Blank


            ' Copies the layout of the Fp급여대장S template, built by SPREAD_SET_급여대장, onto the
            ' preview sheet before any data rows go in.
            fpUTIL.fp속성복사(f출력.fpS, Fp급여대장S, False)

            ' The grand totals and the row count are reset here because Proc_PrintItem급여 only adds
            ' to them.
            util.AFILL(mF_배A, 0)
            util.AFILL(mF_배B, 0)
            mitem1 = 0
            mitem2 = 0
            mitem3 = 0
            f출력.fp.Sheets(0).RowCount = 0
            For i = 0 To mF_배Convert.Length - 1
                Proc_PrintItem급여(mF_배Convert(i))
            Next
            Me.Cursor = Cursors.Arrow
            If f출력.fp.Sheets(0).RowCount > 0 Then


                ' The grand-total block uses the same four-row layout as each employee block. Rows
                ' one and two hold payment items 1-8 and 9-16, and rows three and four hold
                ' deduction items 1-8 and 9-16. Column 10 holds the 입사일자 column plus payments,
                ' then payments, then deductions, then the net (mitem3 + mitem1 - mitem2).
                With f출력.fp.Sheets(0)

                    .RowCount += 1
                    mrowpg = .RowCount - 1
                    .Cells(mrowpg, 0).Text = "급여총액"
                    .Cells(mrowpg, 1).Text = util.TRG(mitem3, config.xxPICGUM)
                    For i = 1 To 8   '지급
                        .Cells(mrowpg, i + 1).Text = util.TRG(mF_배A(i), config.xxPICGUM)
                    Next
                    .Cells(mrowpg, 10).Text = util.TRG(mitem3 + mitem1, config.xxPICGUM)

                    .RowCount += 1
                    mrowpg = .RowCount - 1
                    For i = 9 To 16   '지급
                        ' i + 2 - 9 puts item 9 in column 2 and item 16 in column 9, the same
                        ' columns that items 1-8 use in the row above.
                        .Cells(mrowpg, i + 2 - 9).Text = util.TRG(mF_배A(i), config.xxPICGUM)
                    Next
                    .Cells(mrowpg, 10).Text = util.TRG(mitem1, config.xxPICGUM)

                    .RowCount += 1
                    mrowpg = .RowCount - 1
                    For i = 1 To 8
                        .Cells(mrowpg, i + 1).Text = util.TRG(mF_배B(i), config.xxPICGUM)
                    Next
                    .Cells(mrowpg, 10).Text = util.TRG(mitem2, config.xxPICGUM)

                    .RowCount += 1
                    mrowpg = .RowCount - 1
                    For i = 9 To 16
                        .Cells(mrowpg, i + 2 - 9).Text = util.TRG(mF_배B(i), config.xxPICGUM)
                    Next
                    .Cells(mrowpg, 10).Text = util.TRG(mitem3 + mitem1 - mitem2, config.xxPICGUM)


                End With
                If util.cfg숫자(mf환경파일, "COMUL_SHOW", "") = 0 Then f출력.MdiParent = config.n메인폼
                f출력.Show()

            Else
                config.al독립폼.RemoveAt(config.al독립폼.Count - 1)
                f출력.Dispose()
                MsgBox("출력대상 자료가 없습니다", 0 + 0 + 0, Nothing)
                Exit Sub
            End If
        End If

    End Sub
    Private Sub SPREAD_SET_급여명세서()
        Fp급여명세서S.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Fp급여명세서S.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp급여명세서S.DefaultStyle.CellType = util_Farpoint.TxtCell
        Fp급여명세서S.Columns.Get(1).HorizontalAlignment = CellHorizontalAlignment.Right
        Fp급여명세서S.Columns.Get(3).HorizontalAlignment = CellHorizontalAlignment.Right
        Fp급여명세서S.Columns.Get(5).HorizontalAlignment = CellHorizontalAlignment.Right
        ' Labels come from the 시스템환경 rows with 관리코드 '1', sorted by 관리번호 so that DefaultView.Find
        ' can look up the two entries by key.
        da1 = New OleDbDataAdapter(" SELECT * FROM 시스템환경 WHERE 관리코드 ='1'", cn1)
        mdt환경 = New DataTable
        da1.Fill(mdt환경)
        mdt환경.DefaultView.Sort = "관리번호 "
        Dim i As Integer

        Dim mf국가, mf직종 As String
        Dim idxx As Integer = mdt환경.DefaultView.Find(&H205)
        mf직종 = util.NullToStr(mdt환경.DefaultView(idxx)("내용"))
        idxx = mdt환경.DefaultView.Find(&H206)
        mf국가 = util.NullToStr(mdt환경.DefaultView(idxx)("내용"))
        ' Each entry is cut into 8-character slices: for example, slice i = 3 starts at character
        ' 17. The slices label rows 0-15 in column 0 (payments) and in column 2 (deductions).
        For i = 1 To 16
            Fp급여명세서S.Cells(i - 1, 0).Text = util.prtSUBS(mf직종, (i - 1) * 8 + 1, 8).Trim
        Next i
        For i = 1 To 16
            Fp급여명세서S.Cells(i - 1, 2).Text = util.prtSUBS(mf국가, (i - 1) * 8 + 1, 8).Trim
        Next i

    End Sub
    Private Sub Proc_PrintItem모양(ByVal mF_배Convert1 As Integer)
        ' Statements read only one month, so only the first filtered row is used; an employee with
        ' no row gets no sheet.
        ds1.DefaultView.RowFilter = "RECNO=" & mF_배Convert1
        If ds1.DefaultView.Count > 0 Then
            f출력.fp.Sheets.Add(fpUTIL.fpClone(Fp급여명세서S))
            Dim xx As String
            Dim i As Integer
            Dim idx As Integer = f출력.fp.Sheets.Count - 1
            With f출력.fp.Sheets(idx)
                .SheetName = DBUtil.SaRead("이름", mF_배Convert1)
                If ck관리코드출력.Checked = True Then
                    xx = DBUtil.SaRead("사원코드", mF_배Convert1)
                Else
                    xx = mF_배Convert1
                End If
                ' The first sheet also sets the preview's main subtitle. Every sheet adds its own
                ' four-line title to a복수쉬트Title, so that list lines up with the sheets by index.
                If idx = 0 Then
                    f출력.SubTitle = New String() {util.drSTR(dt1.Value.Year, 4) & "년" & util.STRZERO(dt1.Value.Month, 2) & "월자료", _
                                                   "성명 : " & DBUtil.SaRead("이름", mF_배Convert1), "사원코드 : " & xx & "  부서명 : " & _
                                                   DBUtil.SaRead("부서명", mF_배Convert1)}
                End If
                f출력.a복수쉬트Title.Add(New String() {"출력대상 범위 :", _
                                                      util.drSTR(dt1.Value.Year, 4) & "년" & util.STRZERO(dt1.Value.Month, 2) & "월자료", _
                                                      "성명 : " & DBUtil.SaRead("이름", mF_배Convert1), _
                                                      "사원코드 : " & xx & "  부서명 : " & DBUtil.SaRead("부서명", mF_배Convert1)})

                ' Row 0 of column 5 takes the 입사일자 column value. Total출력 later adds it into the
                ' net amount.
                .Cells(0, 5).Text = util.TRG(util.NullToNum(ds1.DefaultView(0)("입사일자")), config.xxPICGUM)
                For i = 1 To 16
                    .Cells(i - 1, 1).Text = util.TRG(util.NullToNum(ds1.DefaultView(0)(mSelectField(i - 1))), config.xxPICGUM)
                Next
                For i = 1 To 16
                    .Cells(i - 1, 3).Text = util.TRG(util.NullToNum(ds1.DefaultView(0)(mSelectField2(i - 1))), config.xxPICGUM)
                Next
                If ck비고출력.Checked = True Then
                    ' Turning on remarks makes row 17 three times the height of row 16 (26 becomes
                    ' 78 in the template) so that the wrapped text fits.
                    .Rows(17).Height = .Rows(16).Height * 3
                    .Cells(17, 0).Text = DBUtil.SaRead("비고", mF_배Convert1)
                End If
                Total출력(f출력.fp.Sheets(idx))
            End With

        End If

    End Sub
    ''' <summary>
    ''' Sums the formatted amounts read back from the sheet, so the totals match what is printed.
    ''' For example, payments of 3,000,000, deductions of 400,000 and a row 0, column 5 value of
    ''' 100,000 give a row-16 net of 2,700,000. The payment and deduction sums are also copied into
    ''' rows 1 and 2 of column 5.
    ''' </summary>
    Private Sub Total출력(ByVal sh As FarPoint.Win.Spread.SheetView)
        Dim i As Integer
        Dim Int2 As Decimal
        Dim Int3 As Decimal
        Dim mf입사일자 As Decimal
        mf입사일자 = util.drVAL(sh.Cells(0, 5).Text, True)
        For i = 1 To 16
            Int2 = Int2 + util.drVAL(sh.Cells(i - 1, 1).Text, True)
        Next
        For i = 1 To 16
            Int3 = Int3 + util.drVAL(sh.Cells(i - 1, 3).Text, True)
        Next
        sh.Cells(16, 1).Text = util.TRG(Int2, config.xxPICGUM)
        sh.Cells(16, 3).Text = util.TRG(Int3, config.xxPICGUM)
        sh.Cells(16, 5).Text = util.TRG(mf입사일자 + Int2 - Int3, config.xxPICGUM)
        sh.Cells(1, 5).Text = util.TRG(Int2, config.xxPICGUM)
        sh.Cells(2, 5).Text = util.TRG(Int3, config.xxPICGUM)
    End Sub
    ''' <summary>
    ''' Builds the four header rows of the ledger. Item labels 1-8 go in header rows 0 and 2, and
    ''' labels 9-16 go in rows 1 and 3, in columns 2 to 9. Columns(1, 10) right-aligns columns 1
    ''' through 10.
    ''' </summary>
    Private Sub SPREAD_SET_급여대장()
        Fp급여대장S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        Fp급여대장S.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp급여대장S.DefaultStyle.CellType = util_Farpoint.TxtCell
        Fp급여대장S.Columns(1, 10).HorizontalAlignment = CellHorizontalAlignment.Right
        da1 = New OleDbDataAdapter(" SELECT * FROM 시스템환경 WHERE 관리코드 ='1'", cn1)
        mdt환경 = New DataTable
        da1.Fill(mdt환경)
        mdt환경.DefaultView.Sort = "관리번호 "
        Dim i As Integer
        Dim mf국가, mf직종 As String

        Dim idxx As Integer = mdt환경.DefaultView.Find(&H205)
        mf직종 = util.NullToStr(mdt환경.DefaultView(idxx)("내용"))
        idxx = mdt환경.DefaultView.Find(&H206)
        mf국가 = util.NullToStr(mdt환경.DefaultView(idxx)("내용"))
        For i = 1 To 16
            If i <= 8 Then
                Fp급여대장S.ColumnHeader.Cells(0, i + 1).Text = util.prtSUBS(mf직종, (i - 1) * 8 + 1, 8).Trim  '직종
            Else
                Fp급여대장S.ColumnHeader.Cells(1, i + 2 - 9).Text = util.prtSUBS(mf직종, (i - 1) * 8 + 1, 8).Trim  '직종
            End If
        Next i
        For i = 1 To 16
            If i <= 8 Then
                Fp급여대장S.ColumnHeader.Cells(2, i + 1).Text = util.prtSUBS(mf국가, (i - 1) * 8 + 1, 8).Trim
            Else
                Fp급여대장S.ColumnHeader.Cells(3, i + 2 - 9).Text = util.prtSUBS(mf국가, (i - 1) * 8 + 1, 8).Trim
            End If
        Next i

    End Sub

    Private Sub Proc_PrintItem급여(ByVal mF_배Convert1 As Integer)
        Dim i, key1 As Integer
        Dim mrowpg As Integer
        ' Both arrays have seventeen slots and are indexed 1 to 16, as in the grand-total arrays.
        Dim mastar() As Decimal = New Decimal(16) {}
        Dim mbstar() As Decimal = New Decimal(16) {}
        Dim mAint, mBint, mAsum As Decimal
        Dim mBsum As Decimal
        Dim mCsum As Decimal

        ds1.DefaultView.RowFilter = "RECNO=" & mF_배Convert1
        ' For the ledger, ds1 can hold several months for one RECNO. Each item is summed over all
        ' of them, and the same amounts are added to the grand totals at the same time.
        For key1 = 0 To ds1.DefaultView.Count - 1
            With ds1.DefaultView(key1)
                For i = 1 To 16
                    mAint = util.NullToNum(.Item(mSelectField(i - 1)))
                    mastar(i) = mastar(i) + mAint
                    mAsum = mAsum + mAint
                    mF_배A(i) = mF_배A(i) + mAint
                    mitem1 = mitem1 + mAint
                Next
                For i = 1 To 16
                    mBint = util.NullToNum(.Item(mSelectField2(i - 1)))
                    mbstar(i) = mbstar(i) + mBint
                    mBsum = mBsum + mBint
                    mF_배B(i) = mF_배B(i) + mBint
                    mitem2 = mitem2 + mBint
                Next


                mCsum = mCsum + util.NullToNum(.Item("입사일자"))
            End With

        Next
        ' An employee whose payment, deduction and 입사일자 sums are all zero gets no rows.
        If ds1.DefaultView.Count = 0 Or (mAsum = 0 And mBsum = 0 And mCsum = 0) Then
            Exit Sub
        End If
        With f출력.fp.Sheets(0)
            .RowCount += 1
            mrowpg = .RowCount - 1
            .Cells(mrowpg, 0).Text = DBUtil.SaRead("사원코드", mF_배Convert1)
            .Cells(mrowpg, 1).Text = util.TRG(mCsum, config.xxPICGUM)
            mitem3 = mitem3 + mCsum
            For i = 1 To 8   '지급
                .Cells(mrowpg, i + 1).Text = util.TRG(mastar(i), config.xxPICGUM)
            Next
            .Cells(mrowpg, 10).Text = util.TRG(mCsum + mAsum, config.xxPICGUM)

            .RowCount += 1
            mrowpg = .RowCount - 1
            For i = 9 To 16   '지급
                .Cells(mrowpg, i + 2 - 9).Text = util.TRG(mastar(i), config.xxPICGUM)
            Next
            .Cells(mrowpg, 10).Text = util.TRG(mAsum, config.xxPICGUM)

            .RowCount += 1
            mrowpg = .RowCount - 1
            For i = 1 To 8
                .Cells(mrowpg, i + 1).Text = util.TRG(mbstar(i), config.xxPICGUM)
            Next
            .Cells(mrowpg, 10).Text = util.TRG(mBsum, config.xxPICGUM)
            .RowCount += 1
            mrowpg = .RowCount - 1

            ' The first of the four rows holds the employee code and is merged down over three
            ' rows. The fourth row carries the total label and the net amount.
            .Cells(mrowpg - 3, 0).RowSpan = 3

            If ck관리코드출력.Checked = True Then
                .Cells(mrowpg, 0).Text = "Total of " & DBUtil.SaRead("사원코드", mF_배Convert1) & " Code"
            Else : .Cells(mrowpg, 0).Text = "Total of " & CStr(mF_배Convert1) & " Code"
            End If
            For i = 9 To 16
                .Cells(mrowpg, i + 2 - 9).Text = util.TRG(mbstar(i), config.xxPICGUM)
            Next
            .Cells(mrowpg, 10).Text = util.TRG(mCsum + mAsum - mBsum, config.xxPICGUM)
            ' This LineBorder draws only a 2-pixel bottom line under the employee's total row,
            ' which separates one employee block from the next.
            .Cells(mrowpg, 0, mrowpg, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, False, False, True)
        End With
    End Sub

    Private Sub PAYROLL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Escape closes the form, the same as the close button.
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub


End Class
