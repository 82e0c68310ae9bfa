Imports FarPoint.Win.Spread.CellType

Public Class EmHalin

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Private Sub EmHalin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyUp handler see Escape even while the spreadsheet has
        ' focus.
        Me.KeyPreview = True
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            FpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt저장, bt취소)
        End If

        ' Row i - 1 holds item i: the name is kept under "PM" & PSTR(i) and the amount under
        ' "PM_A" & PSTR(i). A missing amount defaults to "0" and is shown with the "999,999,999"
        ' mask.
        For i As Integer = 1 To 7
            FpS.Cells(i - 1, 0).Text = cfgRead("PM" & PSTR(i), "", "")
            FpS.Cells(i - 1, 1).Text = TRG(cfg숫자("PM_A" & PSTR(i), "0", ""), xxPICGUM, "999,999,999")
        Next i
    End Sub

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        For i As Integer = 1 To 7
            Call svWrite("PM" & PSTR(i), FpS.Cells(i - 1, 0).Text, False, "")
            ' Saving uses the same keys that Load reads, so a row keeps its item. The formatted
            ' amount text goes through drVAL before it is stored.
            Call svWrite("PM_A" & PSTR(i), CStr(drVAL(FpS.Cells(i - 1, 1).Text, True)), False, "")
        Next i
        ' This runs after all fourteen writes, so the reload picks up every new value.
        ini.F공통처리초기화읽기("", True)
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub Fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        Dim cell As GeneralEditor = Fp.EditingControl
        cell.BackColor = Color.DarkBlue
        cell.ForeColor = Color.White
        ' The editor opens with the cursor before the existing content.
        cell.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.BeforeContent
    End Sub

    Private Sub EmHalin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F5
                bt저장_Click(bt저장, EventArgs.Empty)
        End Select
    End Sub

End Class
