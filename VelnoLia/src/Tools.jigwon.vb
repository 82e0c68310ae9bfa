Public Class JIGWON

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에서 필요합니다.
        InitializeComponent()

        'InitializeComponent()를 호출한 다음 초기화 코드를 추가하십시오.

    End Sub

    ''' <summary>
    ''' Must be assigned before the form loads: Load copies it once into tb상호, which the designer
    ''' makes read-only, so this field is the only way the business name reaches the form.
    ''' </summary>
    Public c상호 As String = ""
    Dim conn As New OleDb.OleDbConnection(ConnStr)
    Private cmd As System.Data.OleDb.OleDbCommand
    Private reader As System.Data.OleDb.OleDbDataReader

    Private Sub JIGWON_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With KeyPreview on, the form's KeyUp handler sees Escape even while one of the text
        ' boxes has focus.
        KeyPreview = True

        ' A cfgFCOLOR of 0 keeps the system control colour; any other value applies cfg메뉴바탕색.
        If cfgFCOLOR = 0 Then Me.BackColor = CType(System.Drawing.SystemColors.Control, System.Drawing.Color) Else Me.BackColor = cfg메뉴바탕색

        tb상호.Text = c상호

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub btVIP승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVIP승인.Click
        ' Only blank or whitespace-only input is rejected; the HDSN and date text are passed on
        ' without any format check.
        If tb상호.Text.Trim = "" Or HDSN.Text.Trim = "" Or YYMMDD.Text.Trim = "" Then
            MsgBox("상호 HDSN  YYYYMMDD  모두 입력 하셔야 합니다.")
            Exit Sub
        End If

        F윈용유틸다운로드()

        Dim exeFile As String = "A0035REG.EXE"
        ' Arguments are joined with single spaces and not quoted, so the tool reads them by
        ' position: A0035REG, the STRT form of the name, 1, the HDSN, 1, then the date text.
        System.Diagnostics.Process.Start(exeFile, "A0035REG" & " " & STRT(tb상호.Text) & " " & "1" & " " & HDSN.Text & " " & "1" & " " & YYMMDD.Text)

    End Sub

    Private Sub bt임시사용승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt임시사용승인.Click
        ' Unlike the VIP approval, the temporary approval needs no check date.
        If tb상호.Text.Trim = "" Or HDSN.Text.Trim = "" Then
            MsgBox("상호  HDSN을  모두 입력 하셔야 합니다.")
            Exit Sub
        End If
        F윈용유틸다운로드()
        System.Diagnostics.Process.Start("A9999RE.exe", "A9999RE " & STRT(tb상호.Text) & " " & HDSN.Text)
    End Sub

    Private Sub JIGWON_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marking the key handled before closing stops any further processing of the
                ' Escape press.
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt데모사용자_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt데모사용자.Click
        Using objDemoDown As New DeskDemoDown

            objDemoDown.ShowDialog()
        End Using

    End Sub
End Class
