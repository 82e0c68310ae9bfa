Option Explicit On

Imports VelnoLia.util
Imports System.Threading
Imports System.Data.OleDb

Partial Public Class BriveLix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A running job's thread in adco is aborted on close so it does not outlive the form. Before
    ''' any job has started, adco is Nothing and closing does nothing extra.
    ''' </summary>
    Private Sub BriveLix_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If adco IsNot Nothing Then
            adco.Abort()
        End If
    End Sub

    Private adcl As ArrayList
    Private is로드완료 As Boolean
    ''' <summary>
    ''' is로드완료 is set only after setup. ck오늘_CheckedChanged exits while is로드완료 is False, so its date
    ''' settings take effect from checkbox changes made after loading. Clearing every branch check
    ''' at load starts the screen with no branch selected.
    ''' </summary>
    Private Sub BriveLix_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ck오늘_CheckedChanged(sender, e)
        addr.F지점준비(Me.lst지점, Me.rd본사, Me.rd지점, Me.rd본지점, Me.Tab지점, Me.gb본지점선택)
        Me.Tab지점.SelectedIndex = 1
        bt일괄취소_Click(sender, e)
        is로드완료 = True
    End Sub
    ''' <summary>
    ''' Reads one joined row of per-branch counts. The argument a is both the selected column list
    ''' and the name shown in the warning. When no row comes back, the warning is shown and adcl
    ''' keeps its previous contents.
    ''' </summary>
    Private Sub F지점수읽기(ByVal a As String)
        If Not 등통(13444) Then Exit Sub
        Dim cnn As New OleDbConnection(ConnStr)
        Dim adp As New OleDbDataAdapter("SELECT " & a & " FROM ROOT지점 AS A INNER JOIN Table_지점수 AS B ON A.지점 = B.지점 ORDER BY 단축 ASC,지점 ASC", cnn)
        Dim dt As New DataTable
        adp.Fill(dt)
        If dt.Rows.Count = 0 Then
            MsgBox(a & "를 출력할수 없습니다", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim Ar(150) As Integer
        For Jj As Integer = 1 To 150
            Ar(Jj) = Convert.ToInt32(util.NullToNum(dt.Rows(0).Item("지점수" & util.PSTR(Jj))))
        Next
        adcl = New ArrayList
        ' Only positions 1 to 50 whose count is above zero are kept, in column order. For counts
        ' 3, 0, 5 the list becomes 3, 5.
        For Jj As Integer = 1 To 50
            If Ar(Jj) > 0 Then adcl.Add((Ar(Jj)))
        Next
    End Sub
    ''' <summary>
    ''' When checked, the range is today to today. Otherwise it runs from the first to the last day
    ''' of the month of x가상시계.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If 등통(13448) Then Exit Sub
        If Me.is로드완료 = False Then Exit Sub
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년 MM월 dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyy년 MM월 dd일"


        ' MinDate is set before Value, because assigning a date earlier than MinDate makes
        ' DateTimePicker throw.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "년 01월 01일")
        dt2.MinDate = dt1.MinDate

        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            ' Keeps the first six characters of the formatted clock date and appends the day part
            ' for the 1st. ENDDAY supplies the month's last day for dt2.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) & "01일")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    Private adco As Thread
    Private 진행단계 As Integer
    Private adcq As Boolean

    ''' <summary>
    ''' Elapsed seconds are measured from adcr, captured when the job started; for example, a start
    ''' at 100 and a tick at 165 shows 65 seconds. Once adcq is True, F예약설정(False) stops this timer
    ''' before the preview opens, so 인쇄창 is shown on one tick only.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        F진행표시()
        Dim nScd As Integer = CInt(util.ToSECOND(x가상시계) - adcr)
        If nScd > 0 Then Me.lbTIME.Text = ToTIME(nScd, False)
        If adcq Then
            F예약설정(False)
            ' A setting of zero docks the preview inside n메인폼; any other value leaves it a
            ' separate window.
            If cfg숫자("직송", "직송입력", "") = 0 Then 인쇄창.MdiParent = n메인폼
            인쇄창.Show()
        End If
    End Sub
    Private Sub F진행표시()
        ' Skips the update when Maximum is zero or less, which would divide by zero, or when 진행단계
        ' exceeds Maximum, which ProgressBar.Value rejects. For example, 진행단계 30 of 120 shows 25%.
        If Me.PBar1.Maximum <= 0 Or Me.진행단계 > Me.PBar1.Maximum Then Return
        Me.PBar1.Value = Me.진행단계 : Me.lbPer.Text = ROUND(Me.PBar1.Value / Me.PBar1.Maximum * 100, 1) & "%"
    End Sub

    Private adcr As Integer
    ''' <summary>
    ''' True enters job mode: the timer starts, report buttons are disabled, adcq is reset, the
    ''' start time is taken and the stop button becomes a cancel. False reverses this and also halts
    ''' Timer예약실행. Both reset 진행단계 and redraw the bar.
    ''' </summary>
    Private Sub F예약설정(ByVal a As Boolean)
        If 등통(13452) Then Exit Sub
        Timer1.Enabled = a
        bt판매일보.Enabled = Not a
        bt일계표.Enabled = Not a
        bt매출액지점별증감현황전년대비.Enabled = Not a
        bt구매수금지출일보.Enabled = Not a

        If a Then
            adcq = False
            adcr = CType(ToSECOND(x가상시계), Integer)

            bt종료.Text = "예약취소[종료]"
        Else
            Me.Cursor = Cursors.Arrow

            bt종료.Text = "예약종료[종료]"
            Timer예약실행.Enabled = False   '인쇄실행중 중간
        End If
        진행단계 = 0
        F진행표시()
    End Sub
    Private Sub bt종료_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' Only the plain "종료" label closes the form. The two labels set by F예약설정 both lead to
        ' aborting adco and leaving job mode.
        If bt종료.Text.Trim = "종료" Then
            Me.Close()
        Else
            adco.Abort()
            F예약설정(False)
        End If
    End Sub

    Private addn As Integer
    ''' <summary>
    ''' One handler serves all three radios and decides from their final state. addn becomes 1 for
    ''' head office, 2 for branches and 3 for both, and the branch list is hidden only for head
    ''' office.
    ''' </summary>
    Private Sub rd본지점구분_CheckedChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles rd본지점.CheckedChanged, rd지점.CheckedChanged, rd본사.CheckedChanged
        If 등통(13456) Then Exit Sub
        If rd본사.Checked Then
            addn = 1
            lst지점.Visible = False
            bt일괄선택.Visible = False
            bt일괄취소.Visible = False
        ElseIf rd지점.Checked Then
            addn = 2
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        ElseIf rd본지점.Checked Then
            addn = 3
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True

        End If
    End Sub


    Private Sub bt일괄선택_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim JJ As Integer
        For JJ = 0 To lst지점.Items.Count - 1
            lst지점.Items.Item(JJ).Checked = True
        Next

    End Sub

    Private Sub bt일괄취소_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click
        Dim JJ As Integer
        For JJ = 0 To lst지점.Items.Count - 1
            lst지점.Items.Item(JJ).Checked = False
        Next

    End Sub

    Private 인쇄창 As frmPRINT
    ' The branch helper the designer makes (m지점고정), under the name Load and the branch list use.
    Private ReadOnly Property addr As C지점고정
        Get
            Return m지점고정
        End Get
    End Property
    ''' <summary>
    ''' Branch array built by JIGARR만들기 from the checked list items and scope.
    ''' </summary>
    Private 지점배열() As Integer
    ''' <summary>
    ''' Start and end dates as formatted by DTOC, passed on to DemoCheck.
    ''' </summary>
    Private adct, adcu As String
    Private adcv, adcw As Integer

    ''' <summary>
    ''' The daily report covers a single day, so dt2 is forced to dt1. Date checks and branch
    ''' selection run before any state changes, so a rejected run leaves the screen as it was.
    ''' </summary>
    Private Sub bt판매일보_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles bt판매일보.Click
        If 등통(13460) Then Exit Sub
        dt2.Value = dt1.Value

        adct = DTOC(dt1.Value, False, 0)
        adcu = DTOC(dt2.Value, False, 0)
        If DemoCheck(adct, adcu, adcv, adcw, True) = False Then Exit Sub

        지점배열 = Me.addr.JIGARR만들기(Me.lst지점, Me.addn, Me.rd본사.Checked, Me.rd지점.Checked, True)
        If Me.addn = -1 Then Exit Sub
        ' Head office plus branches is refused here with a message, before job mode begins.
        If rd본지점.Checked Then MsgBox("본지점별 소계를 출력하시려면 직송이나 송수신으로 출력하십시요", MsgBoxStyle.OkOnly) : Exit Sub
        F예약설정(True)

        ' The preview form is created after F예약설정 has reset adcq, and is registered in
        ' config.al독립폼 before F월간생산실적 starts the work.
        인쇄창 = New frmPRINT
        config.al독립폼.Add(New Object() {인쇄창, ""})
        Me.Cursor = Cursors.WaitCursor
        F월간생산실적()
    End Sub
End Class
