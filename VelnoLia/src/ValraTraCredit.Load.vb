Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Imports System.Resources

Imports System.Data.SqlClient
Imports System.Threading
Imports System.Math
Partial Public Class ValraTraCredit
    Inherits System.Windows.Forms.Form

    Private DefaultCfg As String
    Private cfgFile As String
    Private strCfg As String
    Private strCfg_CR As String

    Private al함수식 As ArrayList
    Private xy함수식 As ArrayList

    Private bFormLoad As Boolean
    Private bEdit As Boolean

    ''' <summary>
    ''' Saves the window geometry before the form closes. It then asks the user to confirm if edits
    ''' are pending and the close is a cancel.
    ''' </summary>
    Private Sub ValraTraCredit_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the normal state first makes Height, Width, Top and Left record the normal
        ' bounds instead of minimized or maximized ones.
        WindowState = FormWindowState.Normal

        Dim cfgCurrSet As String = ""
        ' The fields are written in the order cfg환경설정 reads them back: height in characters 1-4,
        ' width in 5-8, top in 9-13 and left in 14-18.
        cfgCurrSet += drSTR(Height, 4)
        cfgCurrSet += drSTR(Width, 4)
        cfgCurrSet += drSTR(Top, 5)
        cfgCurrSet += drSTR(Left, 5)

        ' strCfg holds the string read at load, so closing an unmoved, unresized window writes
        ' nothing.
        If strCfg <> cfgCurrSet Then cfg(cfgFile, cfgCurrSet)

        ' Only a cancel-type close with pending edits shows the prompt. Answering No sets
        ' e.Cancel, which keeps the form open.
        If bEdit AndAlso Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            If MsgBox("수정된 필드가 존재합니다. 종료 하시겠습니까?", MsgBoxStyle.YesNo, "체크") = MsgBoxResult.No Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Escape closes as a cancel, so it goes through the unsaved-changes prompt. Releasing any
    ''' other key marks the form as edited, even a key that changes nothing.
    ''' </summary>
    Private Sub KeyUp_키(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()

            Case Else
                bEdit = True
        End Select
    End Sub

    Private Sub ValraTraCredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'defaultstyle에 lock 속성을 바꿔준다
        '해더부분 안보이게해준다
        fpS.DefaultStyle.Locked = True
        fpS.ColumnHeader.Visible = False
        fpS.RowHeader.Visible = False

        'No 커서 보여주기
        fp.SetCursor(CursorType.LockedCell, Cursors.No)

        'Ibeam커서 보여주기
        fp.SetCursor(CursorType.Normal, Cursors.IBeam)

        '화면구성불러옴
        xy불러오기()

        '클리어
        cb마감기준.Items.Clear()

        For I As Integer = 1 To 31
            cb마감기준.Items.Add(I & "일")
        Next

        ' The leading empty entry lets the combo show no choice, and setting Text to "" selects
        ' it.
        cb입금예정.DataSource = {"", "익월", "익2월", "익3월", "익4월", "익5월"}
        cb입금예정.Text = ""

        cb입금예정일.Items.Clear()

        For I As Integer = 1 To 31
            cb입금예정일.Items.Add(I & "일")
        Next
        ' These two entries follow the 31 day numbers, so they sit at indexes 31 and 32.
        cb입금예정일.Items.Add("말일")
        cb입금예정일.Items.Add("말일익월")

        cb입금방식.DataSource = {"", "일반", "연체율", "이자율", "만기일시상환", "EX", "삭제", "중지", "무통장입금", "계좌번호", "예외"}
        cb입금방식.Text = ""

        cb기간.DataSource = {"", "1개월", "2개월", "3개월 이상"}
        cb기간.Text = ""

        ' "새로보기" mode disables saving, which matches the extra cell locking in xy불러오기.
        If pWORK = "새로보기" Then
            bt저장.Enabled = False
        Else
            bt저장.Enabled = True
        End If


        '실행
        DB불러오기()

        cfg환경설정()

        '수정불가
        fpS.Protect = True

        bFormLoad = True
    End Sub

    ''' <summary>
    ''' Falls back to DefaultCfg when the saved string is empty or blank. Everything from character
    ''' 19 onward becomes strCfg_CR.
    ''' </summary>
    Private Sub cfg환경설정()
        strCfg = CfgRead(cfgFile, DefaultCfg, "")

        If strCfg.Trim = "" Then strCfg = DefaultCfg

        ' The arguments are passed in the order top, left, width, height, each parsed from its own
        ' fixed slice.
        F폼조정_독립(Me, drVAL(SUBS(strCfg, 9, 5), True), drVAL(SUBS(strCfg, 14, 5), True), drVAL(SUBS(strCfg, 5, 4), True), drVAL(SUBS(strCfg, 1, 4), True), False)

        strCfg_CR = SUBS(strCfg, 19, 10000000)

        ' A blank tail is replaced with DefaultCfg's tail, even when the geometry part was read
        ' from the file.
        If strCfg_CR.Trim.Length = 0 Then strCfg_CR = SUBS(DefaultCfg, 19, 10000000)
    End Sub

    ''' <summary>
    ''' Scans every cell once. Cells whose text starts with "=(" are collected as formulas, and
    ''' cells starting with "*" as items. Each text and its row/column pair are kept at the same
    ''' index in two parallel lists.
    ''' </summary>
    Sub xy불러오기()
        Dim str位置 As String

        For xy_row As Integer = 0 To fpS.RowCount - 1
            For xy_col As Integer = 0 To fpS.ColumnCount - 1
                str位置 = fpS.Cells(xy_row, xy_col).Text
                If drLEFT(str位置, 2) = "=(" Then

                    al함수식.Add(str位置)
                    xy함수식.Add(New Integer() {xy_row, xy_col})

                    ' Formula cells are always locked, while item cells are locked only in "새로보기"
                    ' mode.
                    fpS.Cells(xy_row, xy_col).Locked = True

                ElseIf drLEFT(str位置, 1) = "*" Then

                    al일반항목.Add(str位置)
                    xy일반항목.Add(New Integer() {xy_row, xy_col})
                    If pWORK = "새로보기" Then fpS.Cells(xy_row, xy_col).Locked = True

                End If

            Next
        Next
    End Sub
End Class
