Option Strict On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class PaperOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Fp_EnterCell on every cell entry and read by Fp_EditModeOn; True means the editor
    ''' styling is skipped for the current cell.
    ''' </summary>
    Dim 칼럼변환 As Boolean
    Dim 표지관리 As String
    Dim cnfg_회사 As String
    Dim cnfg_계좌 As String
    Dim cnfg_서버 As String

    Private Sub Load_SheetOpts()
        ' The saved order text is split on "|"; the code below reads entries 0 through 18, so
        ' those positions make up one full saved order.
        Dim ss = util.drSPLIT(util.cfgRead(SUB_KEY(1) & "_ORDER", "", ""), "|", 19, 1000)

        ' Row 1 takes its date and weekday from the server clock in config.x서버시계, while row 18
        ' below uses the local machine date from Today().
        FpS.Cells(1, 1).Text = util.DTOC4(config.x서버시계, False) & ",  " & util.YOIL(config.x서버시계, False) & "요일"

        FpS.Cells(16, 1).Text = cnfg_회사 & " " & cnfg_서버 & " " & cnfg_계좌

        FpS.Cells(18, 5).Text = Today().Year & ". " & Today().Month & ". " & Today().Day & "."

        FpS.Cells(24, 5).Text = "인쇄 목적 : " & 표지관리

        FpS.Cells(27, 1).Text = config.svCOMPNO & " " & config.svCOMPANY & " " & config.svCOMPMAN & " " & config.svCOMPJUSO & " " & config.svCOMPUP & " " & config.svCOMPJONG


        ' A blank first entry counts as no saved order. Then only rows 2 to 6 are filled, from the
        ' shop's config details, and rows 8 to 15 and 20 to 23 stay as they were.
        If ss(0).Trim.Length > 0 Then
            FpS.Cells(2, 2).Text = ss(0)
            FpS.Cells(2, 5).Text = ss(1)
            FpS.Cells(3, 5).Text = ss(2)
            FpS.Cells(4, 2).Text = ss(3)
            FpS.Cells(4, 5).Text = ss(4)
            FpS.Cells(5, 5).Text = ss(5)
            FpS.Cells(6, 2).Text = ss(6)

            FpS.Cells(8, 7).Text = ss(7)
            FpS.Cells(9, 7).Text = ss(8)
            FpS.Cells(10, 7).Text = ss(9)
            FpS.Cells(11, 7).Text = ss(10)

            FpS.Cells(12, 7).Text = ss(11)
            FpS.Cells(13, 7).Text = ss(12)
            FpS.Cells(14, 7).Text = ss(13)
            FpS.Cells(15, 7).Text = ss(14)

            ' Only the exact text "O" gives True; "X", "o" or an empty entry all give False.
            FpS.Cells(20, 7).Value = util.BooIF(ss(15) = "O", True, False)
            FpS.Cells(21, 7).Value = util.BooIF(ss(16) = "O", True, False)
            FpS.Cells(22, 7).Value = util.BooIF(ss(17) = "O", True, False)
            FpS.Cells(23, 7).Text = ss(18)
        Else
            FpS.Cells(2, 2).Text = config.svCOMPANY
            FpS.Cells(2, 5).Text = config.svCOMPTEL
            FpS.Cells(3, 5).Text = config.svCOMPFAX
            FpS.Cells(4, 2).Text = ""
            FpS.Cells(4, 5).Text = config.svCOMPCELL
            FpS.Cells(5, 5).Text = config.svCOMPJUSO2
            FpS.Cells(6, 2).Text = config.svCOMPJUSO
        End If
    End Sub

    Private Sub Fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        ' And binds tighter than Or, so this matches rows 20, 21, 22 or 27. Rows 20 to 22 hold the
        ' Boolean values set in Load_SheetOpts.
        If e.Row >= 20 And e.Row <= 22 Or e.Row = 27 Then
            칼럼변환 = True
        Else
            칼럼변환 = False
        End If

        ' Entering row 17 at column 0 or 1 copies the account text, just as the clipboard button
        ' does.
        If e.Row = 17 And (e.Column = 0 Or e.Column = 1) Then
            Me.bt클립보드_Click(sender, e)
        End If

        ' Entering edit mode here raises EditModeOn, so every cell is ready to edit as soon as it
        ' is entered.
        Fp.EditMode = True

    End Sub

    Private Sub Fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        If 칼럼변환 Then
            Exit Sub
        End If
        ' CType throws if the editing control is not a GeneralEditor, so this cast is reached only
        ' when the 칼럼변환 flag is False.
        Dim gen As GeneralEditor = CType(Fp.EditingControl, GeneralEditor)

        gen.BackColor = Color.GreenYellow
        ' Selecting all of the text means typing replaces the old value instead of adding to it.
        gen.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.AllText
    End Sub

    Private Sub bt계좌변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt계좌변경.Click


    End Sub

    Private Sub Fp_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Fp.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape

                e.Handled = True

                ' Escape inside the grid is routed to bt처리이전_Click, and Handled stops any further
                ' processing of the key.
                Me.bt처리이전_Click(sender, e)
        End Select
    End Sub

    Private Sub PaperOrder_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt클립보드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt클립보드.Click
        '20120501
        tb계좌.SelectAll()
        ' Copy only takes selected text, so SelectAll must come first.
        tb계좌.Copy()
        util.SIGN("확인요청", 2, "웹하드접속 후 [제목] 칸에 붙여넣기 하세요.", True, False, True)

    End Sub

    Private Sub bt용지샘플확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt용지샘플확인.Click
        Dim hlp As New QNAhelp
        hlp.url = UtilWebService.url_Help(2427)
        ' Show opens the help window non-modally, so the order form stays usable.
        hlp.Show()
    End Sub
End Class
