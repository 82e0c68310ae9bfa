Option Strict Off
Option Explicit On
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System
Imports util = VelnoLia.clsUtility
Imports util_Farpoint = VelnoLia.clsUtility_FarPoint

''' <summary>
''' Shows candidate customer accounts for one account holder and hands the chosen one back through
''' public fields. The caller assigns dt and 예금주 before showing the form. Load defines the grid,
''' restores window and column layout from a fixed-width settings string, then copies dt's default
''' view into the sheet. Double-clicking a row or pressing the confirm button stores the active
''' row's code and name, sets isSaved and closes. Closing saves the size, position and column widths
''' only when they differ from what was loaded.
''' </summary>
Public Class J_예금주매칭

    Dim oFunc As fp유틸
    Dim o거래처검색 As fp유틸
    Dim o매입MAP As fp유틸
    Dim strFormVer As String
    Dim strFormFGP As String
    Dim strIniPath As String
    Dim strPrintSet As String
    ''' <summary>
    ''' Output fields, filled only by the two selection handlers from the active row just before the
    ''' form closes; isSaved is set True only on that path.
    ''' </summary>
    Public 선택_거래처코드 As String
    Public 선택_거래처 As String
    Public 예금주매칭(,) As String
    Public intRowCount As Integer
    Public isSaved As Boolean
    Dim col거래처코드 As Integer
    Dim col거래처 As Integer

    Dim bg_NORMAL As System.Drawing.Color
    Dim bg_CHANGE As System.Drawing.Color
    Dim bg_ACTIVE As System.Drawing.Color ' 현행중인 로우 백그라운드 색깔
    Dim bg_FIXED As System.Drawing.Color ' FIXED

    Public dt As DataTable
    Public 예금주 As String

    Private Sub F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If gfn_RegDRM() = False Then Exit Sub
        oFunc = New fp유틸(fp)
        With oFunc
            .spFIELD = New String(,) {{"거래처코드", "", ""}, _
                                      {"", "", ""}, _
                                      {"거래처", "", ""}, _
                                      {"예금주", "", ""}, _
                                      {"사용업체수", "", ""}, _
                                      {"최가입", "", ""}}
        End With
        oFunc.fp정의(False, True)
        col거래처코드 = oFunc.pos("거래처코드", True, True)
        col거래처 = oFunc.pos("거래처", True, True)

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.DefaultStyle.Locked = True
        ' Merges the header cell at col거래처코드 with its right neighbour, one row by two columns.
        fpS.AddColumnHeaderSpanCell(0, col거래처코드, 1, 2)
        fp.FocusRenderer = Nothing

        ' Layout is restored after fp정의 so the widths land on the defined columns, and rows are
        ' filled last; dt must already be assigned because S_fp조회 reads dt.DefaultView directly.
        Call F_INIT_FORMINI()
        Call S_fp조회()
    End Sub

    Private Sub btn선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn선택.Click
        Dim intR As Integer

        ' The active row supplies the values, so whatever row is highlighted when the button is
        ' pressed is returned.
        intR = fpS.ActiveRowIndex
        isSaved = True
        선택_거래처코드 = fpS.Cells(intR, col거래처코드).Text
        선택_거래처 = fpS.Cells(intR, col거래처).Text


        Me.Close()
    End Sub

    Private Sub S_fp조회()
        If gfn_RegDRM() = False Then Exit Sub

        ' Setting RowCount to 0 first discards every cell from an earlier fill before sizing the
        ' sheet to the view's row count.
        fpS.RowCount = 0
        fpS.RowCount = dt.DefaultView.Count

        If dt.DefaultView.Count > 0 Then
            For i = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView(i)
                    fpS.Cells(i, col거래처코드).Text = util.NullToStr(.Item("거래처코드"))
                    fpS.Cells(i, col거래처).Text = util.NullToStr(.Item("거래처"))
                    fpS.Cells(i, oFunc.pos("예금주", True, True)).Text = util.NullToStr(.Item("예금주"))
                    fpS.Cells(i, oFunc.pos("사용업체수", True, True)).Text = util.NullToStr(.Item("사용업체수"))

                    fpS.Cells(i, col거래처코드).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                    fpS.Cells(i, oFunc.pos("사용업체수", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    fpS.Cells(i, oFunc.pos("최가입", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                End With
            Next

            ' Row 0 gets bg_FIXED here, and fp_EnterCell restores it whenever another row becomes
            ' active.
            For ix = 0 To fpS.ColumnCount - 1
                fpS.Cells(0, ix).BackColor = bg_FIXED
            Next

        End If

        lb예금주.Text = 예금주

    End Sub

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        If gfn_RegDRM() = False Then Exit Sub

        Dim intRow As Integer
        Dim intCol As Integer
        Dim c As Integer
        Dim r As Integer

        intRow = fpS.ActiveRowIndex
        intCol = fpS.ActiveColumnIndex
        Dim NalColor As New System.Drawing.Color

        ' 모드 체인지 백그라운드 초기화
        For r = 0 To fpS.RowCount - 1
            ' Every cell is first reset to an empty color so the old highlight disappears, which
            ' costs rows times columns on each cell entry.
            For c = 0 To fpS.ColumnCount - 1
                fpS.Cells(r, c).BackColor = NalColor
            Next
        Next r

        '현재 로우 전체에 백그라운드 칼라 적용
        For c = 0 To fpS.ColumnCount - 1
            ' When row 0 itself is active it keeps bg_ACTIVE, because the handler exits before
            ' repainting bg_FIXED.
            fpS.Cells(intRow, c).BackColor = bg_ACTIVE
        Next c

        '첫번째 로우는 유지
        If fpS.ActiveRowIndex = 0 Then Exit Sub

        '첫행 칼라 재할당
        For ix As Integer = 0 To fpS.ColumnCount - 1
            fpS.Cells(0, ix).BackColor = bg_FIXED
        Next

    End Sub

    Private Sub F_INIT_FORMINI()
        If gfn_RegDRM() = False Then Exit Sub

        '폼 크기를 조정
        Dim imsi As String
        Dim intWidth As Integer

        ' The stored string is fixed-width: chars 1-4 height, 5-8 width, 9-13 top, 14-18 left,
        ' then three chars per column width, matching what FormClosing writes; an empty value
        ' falls back to strFormVer.
        strIniPath = util.cfgRead(strPrintSet, strFormVer, "")
        If strIniPath.Trim = "" Then strIniPath = strFormVer

        Call MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(strIniPath, 9, 5), True)), CInt(util.drVAL(util.SUBS(strIniPath, 14, 5), True)), CInt(util.drVAL(util.SUBS(strIniPath, 5, 4), True)), CInt(util.drVAL(util.SUBS(strIniPath, 1, 4), True)), False)
        strFormFGP = util.SUBS(strIniPath, 19, 10000000)
        If strFormFGP.Trim.Length = 0 Then strFormFGP = util.SUBS(strFormVer, 19, 10000000)

        For I = 0 To fpS.Columns.Count - 1
            intWidth = CInt(util.drVAL(util.SUBS(strFormFGP, I * 3 + 1, 3), True))
            fpS.Columns(I).Width = IIf(intWidth <= 0, 30, intWidth)
        Next

        imsi = util.SUBS(strFormFGP, fpS.Columns.Count * 3 + 1, 10000000)

    End Sub

    Private Sub fp수금월말잔액조회_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If gfn_RegDRM() = False Then Exit Sub
        Dim i As Integer
        Dim imsi As String

        ' 최대화 된 상태에서는 저장안함.
        Me.WindowState = FormWindowState.Normal

        imsi = ""
        imsi = imsi & util.drSTR(Me.Height, 4)
        imsi = imsi & util.drSTR(Me.Width, 4)
        imsi = imsi & util.drSTR(Me.Top, 5)
        imsi = imsi & util.drSTR(Me.Left, 5)
        For i = 0 To fpS.Columns.Count - 1
            imsi = imsi & util.drSTR(fpS.Columns(i).Width, 3)
        Next

        ' Writes only when something changed; with n columns the string is 18 + 3n characters.
        If strIniPath <> imsi Then
            util.cfg(strPrintSet, imsi)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors btn선택_Click, so any change to the returned values must be made in both handlers.
    ''' </summary>
    Private Sub fpS_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        Dim intR As Integer

        intR = fpS.ActiveRowIndex
        isSaved = True
        선택_거래처코드 = fpS.Cells(intR, col거래처코드).Text
        선택_거래처 = fpS.Cells(intR, col거래처).Text

        Me.Close()
    End Sub

End Class
