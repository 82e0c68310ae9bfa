Imports System.Data.OleDb

Imports FarPoint.Win.Spread

Partial Public Class ValraTraDAM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spread control whose single sheet holds the form template; the print handler also hands it
    ''' to the print object.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Template sheet: its marker texts are scanned on load, and it is filled from dt거래처 and the
    ''' ValraTraDam table.
    ''' </summary>
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt항목추가 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button

    ''' <summary>
    ''' Merchant record supplied by the caller; only Rows(0) is ever read, so it must hold at least
    ''' one row before Load runs.
    ''' </summary>
    Public dt거래처 As DataTable
    ''' <summary>
    ''' Mode text: "입력" disables the delete, edit and add buttons, and only "조회" leaves the "v"
    ''' cells unlocked.
    ''' </summary>
    Public pWORK As String
    ''' <summary>
    ''' cfgData is the default layout string, cfgDataOld the one in effect when the form opened, and
    ''' cfgTemp whatever follows the first 18 characters.
    ''' </summary>
    Dim cfgName, cfgData, cfgDataOld, cfgTemp As String
    Dim arr필드명 As ArrayList
    Dim arr셀주소 As ArrayList
    Dim arrDB필드명 As ArrayList
    Dim arrDB셀주소 As ArrayList
    Dim is폼로드 As Boolean
    Dim is폼변경 As Boolean
    Dim arrTemp As ArrayList
    ''' <summary>
    ''' Saves height, width, top and left at the fixed offsets fp설정_일반 reads back (1, 5, 9, 14). The
    ''' state is reset to Normal first so a maximized window does not store its full-screen bounds.
    ''' Config is written only when the string changed.
    ''' </summary>
    Private Sub D_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
        Dim C As String = ""
        C = C & drSTR(Me.Height, 4)
        C = C & drSTR(Me.Width, 4)
        C = C & drSTR(Me.Top, 5)
        C = C & drSTR(Me.Left, 5)
        If cfgDataOld <> C Then cfg(cfgName, C)
    End Sub

    Private Sub Dam_木(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case 27
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            Case Else
                ' Any key other than Escape marks the form as changed.
                is폼변경 = True
        End Select
    End Sub

    Private Sub 클러스_화일센터_S_木_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I, J As Integer, C As String
        fpS.DefaultStyle.Locked = True
        fpS.ColumnHeader.Visible = False
        fpS.RowHeader.Visible = False
        fp.SetCursor(FarPoint.Win.Spread.CursorType.ColumnResize, System.Windows.Forms.Cursors.No)
        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.IBeam)
        ' Every template cell is scanned: text starting "t_" marks a database-filled cell, and
        ' text starting "v" marks a general field, each stored as a name plus an {row, col} pair.
        For I = 0 To fpS.RowCount - 1
            For J = 0 To fpS.ColumnCount - 1
                C = fpS.Cells(I, J).Text
                If drLEFT(C, 2) = "t_" Then
                    arrDB필드명.Add(C)
                    arrDB셀주소.Add((New Integer() {I, J}))
                    fpS.Cells(I, J).Locked = True
                ElseIf drLEFT(C, 1) = "v" Then
                    arr필드명.Add(C)
                    arr셀주소.Add((New Integer() {I, J}))
                    fpS.Cells(I, J).Locked = IIf(pWORK = "조회", False, True)
                End If
            Next
        Next

        bt삭제.Enabled = IIf(pWORK = "입력", False, True)
        bt수정.Enabled = IIf(pWORK = "입력", False, True)
        bt항목추가.Enabled = IIf(pWORK = "입력", False, True)

        '.기본자료
        엑셀기본설정_읽기()

        '.셀위치정보(fp)
        fp설정_일반()
        ' Protection is switched on last so that the Locked flags set above take effect.
        fpS.Protect = True
        is폼로드 = True
    End Sub

    Private Sub fp설정_일반()
        If Env("RUNSP") Then Return
        ' Falls back to the default layout when nothing stored (or only blanks) is found.
        cfgDataOld = cfgRead(cfgName, cfgData, "")
        If cfgDataOld.Trim = "" Then cfgDataOld = cfgData
        '----------------------------------------------------------------
        Call F폼조정_독립(Me, CInt(drVAL(SUBS(cfgDataOld, 9, 5), True)), CInt(drVAL(SUBS(cfgDataOld, 14, 5), True)), CInt(drVAL(SUBS(cfgDataOld, 5, 4), True)), CInt(drVAL(SUBS(cfgDataOld, 1, 4), True)), False)
        cfgTemp = SUBS(cfgDataOld, 19, 10000000)
        If cfgTemp.Trim.Length = 0 Then cfgTemp = SUBS(cfgData, 19, 10000000)

    End Sub

    ''' <summary>
    ''' Writes the merchant's fields into their "t_" cells, then loads the call log. A field whose
    ''' marker cell is missing from the template is silently skipped.
    ''' </summary>
    Private Sub 엑셀기본설정_읽기()
        If Env("RUNSP") Then Return
        Dim 계정 As Int32
        Me.Cursor = Cursors.WaitCursor

        cellDB저장("t_거래처코드", NullToStr(dt거래처.Rows(0)("t_거래처코드")))
        cellDB저장("t_상호", NullToStr(dt거래처.Rows(0)("t_상호")))
        cellDB저장("t_사업종목", NullToStr(dt거래처.Rows(0)("t_사업종목")))
        cellDB저장("t_대표자명", NullToStr(dt거래처.Rows(0)("t_대표자명")))
        cellDB저장("t_사업자번호", NullToStr(dt거래처.Rows(0)("t_사업자번호")))
        cellDB저장("t_주민번호", NullToStr(dt거래처.Rows(0)("t_주민번호")))
        cellDB저장("t_사업장지번", NullToStr(dt거래처.Rows(0)("t_사업장지번")))
        cellDB저장("t_사업장전화", NullToStr(dt거래처.Rows(0)("t_사업장전화")))
        cellDB저장("t_사업장FAX", NullToStr(dt거래처.Rows(0)("t_사업장FAX")))
        cellDB저장("t_신청인성명", NullToStr(dt거래처.Rows(0)("t_신청인성명")))
        cellDB저장("t_신청인연락처", NullToStr(dt거래처.Rows(0)("t_신청인연락처")))
        cellDB저장("t_순번", NullToNum(dt거래처.Rows(0)("t_순번")))
        cellDB저장("t_카드사정보", NullToStr(dt거래처.Rows(0)("t_카드사정보")))
        cellDB저장("t_가맹점정보", NullToStr(dt거래처.Rows(0)("t_가맹점정보")))
        cellDB저장("t_최초가입일", trA(NullToNum(dt거래처.Rows(0)("t_최초가입")), "NOT_YY_MM_DD", "NOT_YY_MM_DD", True, True).Trim)
        cellDB저장("t_작성일", DTOC4(Today, False))
        계정 = NullToNum(dt거래처.Rows(0)("t_계정"))
        ' Out-of-range account numbers are forced to 1, e.g. 0 or a value above config.x계정최대인덱스
        ' becomes 1, so GURARR is never indexed outside 1..max.
        If 계정 >= 1 And 계정 <= config.x계정최대인덱스 Then
        Else
            계정 = 1
        End If
        ' Keeps the GURARR entry from its 6th character onward.
        cellDB저장("t_계좌번호", SUBS(config.GURARR(계정), 6, 10000000))

        ' The credit-card text comes from a second object, which is given the same merchant table
        ' and loads its own layout and data before it is searched.
        Dim D As New ValraTraCredit
        D.dt거래처 = dt거래처
        D.xy불러오기()
        D.DB불러오기()

        ' The four lookup results are joined into one string for a single cell.
        cellDB저장("t_CREDITCARD", D.seek일반검색("t_CREDIT_KIND1") & D.seek일반검색("t_CREDIT_KIND2") & D.seek일반검색("t_CREDIT_KIND3") & D.seek일반검색("t_CREDIT_KIND4"))
        D.Dispose()

        DB불러오기()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub DB불러오기()
        If Env("RUNSP") Then Return
        Me.Cursor = Cursors.WaitCursor
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        ' Parameterized by merchant code. Newest entries come first because of the descending
        ' t_pid order.
        Dim strSql As String = "SELECT * " &
                               "FROM ValraTraDam " &
                               "WHERE t_거래처코드=? ORDER BY t_pid DESC"
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(strSql, conn)
        da.SelectCommand.Parameters.AddWithValue("?", dt거래처.Rows(0)("t_거래처코드") & "")
        Dim dt As New DataTable
        ' Fill opens and closes the connection itself, so it is never opened explicitly here.
        da.Fill(dt)

        arrTemp = New ArrayList

        ' Always touches exactly 50 rows (sheet rows 9–58) at fixed template columns. Rows past
        ' the result count are blanked so an earlier load leaves nothing behind, e.g. 3 records
        ' fill rows 9–11 and clear 12–58. Records after the 50th are not shown.
        For I As Integer = 0 To 49
            Dim p As Integer = I + 9
            If I <= dt.Rows.Count - 1 Then
                With dt.Rows(I)
                    arrTemp.Add(.Item("t_pid"))
                    fpS.Cells(p, 1).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 1).Text = NullToStr(.Item("t_거래일자"))
                    fpS.Cells(p, 4).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 4).Text = NullToStr(.Item("t_연번"))
                    fpS.Cells(p, 6).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 6).Text = NullToStr(.Item("t_접수번호"))
                    fpS.Cells(p, 10).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 10).Text = NullToStr(.Item("t_인입회선번호"))
                    fpS.Cells(p, 14).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 14).Text = NullToStr(.Item("t_인입전화고객명"))
                    fpS.Cells(p, 19).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 19).Text = NullToStr(.Item("t_대리처"))
                    fpS.Cells(p, 23).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 23).Text = NullToStr(.Item("t_통화내용"))
                    fpS.Cells(p, 27).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 27).Text = NullToStr(.Item("t_MEMO내용"))
                    fpS.Cells(p, 38).CellType = util_Farpoint.TxtCell
                    fpS.Cells(p, 38).Text = NullToStr(.Item("t_특이사항"))
                End With
            Else
                fpS.Cells(p, 1).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 1).Text = ""
                fpS.Cells(p, 4).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 4).Text = ""
                fpS.Cells(p, 6).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 6).Text = ""
                fpS.Cells(p, 10).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 10).Text = ""
                fpS.Cells(p, 14).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 14).Text = ""
                fpS.Cells(p, 19).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 19).Text = ""
                fpS.Cells(p, 23).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 23).Text = ""
                fpS.Cells(p, 27).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 27).Text = ""
                fpS.Cells(p, 38).CellType = util_Farpoint.TxtCell
                fpS.Cells(p, 38).Text = ""
            End If
        Next
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes into a "v" cell by field name and does nothing when the name was not found by the
    ''' scan.
    ''' </summary>
    Public Sub cell일반저장(ByVal c필드 As String, ByVal c값 As String)
        Dim I As Integer = arr필드명.IndexOf(c필드)
        If I > -1 Then
            fpS.Cells(arr셀주소.Item(I)(0), arr셀주소.Item(I)(1)).Text = c값
        End If
    End Sub
    ''' <summary>
    ''' Returns the field's position in the name list (−1 if absent), not a cell address.
    ''' </summary>
    Public Function seek일반검색(ByVal c필드 As String) As Integer
        Dim I As Integer = arr필드명.IndexOf(c필드)
        Return I
    End Function
    ''' <summary>
    ''' Same as cell일반저장 but for the "t_" cells that hold database values.
    ''' </summary>
    Public Sub cellDB저장(ByVal c필드 As String, ByVal c값 As String)
        Dim I As Integer = arrDB필드명.IndexOf(c필드)
        If I > -1 Then
            fpS.Cells(arrDB셀주소.Item(I)(0), arrDB셀주소.Item(I)(1)).Text = c값
        End If
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on KeyUp despite its name: Escape cancels and closes, and every other key marks the
    ''' form changed.
    ''' </summary>
    Private Sub fp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case 27
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            Case Else
                is폼변경 = True
        End Select
    End Sub
    Private Sub fp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.TextChanged
        is폼변경 = True
    End Sub
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
#If DEBUG Then
#Else
        ' Only release builds honour RUNSP; debug builds always reach the preview.
        If Env("RUNSP") Then Return
#End If
        Dim PD As cl체인모터한페이지인쇄
        Dim frmPV As frmPREVIEW
        ' Never assigned, so the print object and the preview both receive False.
        Dim bl이메일 As Boolean

        PD = New cl체인모터한페이지인쇄
        PD.is이메일 = bl이메일
        frmPV = New frmPREVIEW

        frmPV.is이메일 = bl이메일
        '-----------------------------------------------------------------------------------
        ''엑셀파일에서 읽어온 자료를 출력한다.
        PD.n대용여백주기 = 10 '(mm)
        ' The form's own spread is handed over, so clearing its sheets and re-adding fpS leaves
        ' the form showing just that sheet.
        PD.Fp갑 = fp
        PD.Fp갑.Sheets.Clear()
        PD.Fp갑.Sheets.Add(fpS)

        With PD.Fp갑
            With .Sheets(0).PrintInfo
                .ShowColumnHeaders = False
                .ShowRowHeaders = False
                .Preview = True
                .UseMax = False
            End With
        End With
        '-----------------------------------------------------------
        PageStart = 1
        PageEnd = 99999
        ' Only one page is printed, whatever the page range.
        TotalPage = 1 '한페이지만 인쇄
        '-----------------------------------------------------------
        frmPV.PD = PD
        frmPV.autoCenter = True
        frmPV.is중간범위인쇄 = True
        ' Modal: the handler returns only after the preview closes.
        frmPV.ShowDialog()
        frmPV.Dispose()
        '-----------------------------------------------------------
    End Sub

End Class
