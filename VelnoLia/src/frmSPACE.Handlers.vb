Imports FarPoint.Win.Spread

Partial Public Class frmSPACE
    Inherits System.Windows.Forms.Form

#Region " FONT "
    ''' <summary>
    ''' WORK picks the action. "지정" saves the current item font to configuration, and "FONT" lets
    ''' the user pick a font and applies it on screen. Any other value, including the default "읽기",
    ''' loads the saved font and applies it to every grid.
    ''' </summary>
    Public Sub F폰트_071201(Optional ByVal WORK As String = "읽기")
        Dim sf_ As String, sf_s As String, sf_n As String
        '-----------------------------------------
        Dim s1 As String = "POPFONT"
        Dim s2 As String = "(품목)FONT"
        Dim s3 As String = util.cfgRead(s1, s2, "")
        ' When nothing is stored, s3 becomes "(품목)FONT". Val of its leading field is 0, so the
        ' read branch falls back to the defaults.
        If util.EMPTY(s3.Trim) = True Then s3 = s2
        Select Case WORK
            Case "지정"
                Dim dff As System.Drawing.Font = Me.Fp거래_품목.Sheets(0).DefaultStyle.Font
                ' The saved text is the point size formatted with "000", then the style text from
                ' util.drSTR, then the font name. All three come from the Fp거래_품목 sheet's default
                ' font.
                s3 = util.TRANS(dff.SizeInPoints, "000") & util.drSTR(dff.Style, 1) & dff.Name
                dff = Nothing
                Call util.cfg(s1, s3)
            ' Nothing is written to configuration here, so the choice is kept only by running the
            ' "지정" case afterwards.
            Case "FONT"
                Me.FontDlg.Font = Me.Fp거래_상호.Sheets(0).DefaultStyle.Font
                ' The dialog opens on the Fp거래_상호 font, and Cancel leaves every grid unchanged.
                If Me.FontDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    Me.Fp거래_상호.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp거래_품목.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp거래_품목48.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp세금_책번호.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp세금_상호.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp세금_품목.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp세금_작성일.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp세금_작성일.Sheets(0).Cells(2, 5, 2, 26).Font = qra
                    Me.Fp세금_합계금액.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                    Me.Fp회계전표.Sheets(0).DefaultStyle.Font = Me.FontDlg.Font
                End If
            Case Else
                sf_s = util.SUBS(s3, 1, 3)
                ' Val reads a leading number and gives 0 for text. So an unreadable size, or one
                ' outside 8 to 36, resets all three parts to 9 points, style 0 and 굴림체.
                If Val(sf_s) < 8 Or Val(sf_s) > 36 Then
                    sf_s = "9"
                    sf_ = "00"
                    sf_n = "굴림체"
                Else
                    If sf_s.Trim = "" Then sf_s = "9"
                    ' The style character goes through CInt(Val()) to a FontStyle value, so "0" is
                    ' Regular and "1" is Bold. A blank becomes 0.
                    sf_ = util.SUBS(s3, 4, 1)
                    If sf_.Trim = "" Then sf_ = "0"
                    sf_n = util.SUBS(s3, 5, 10000000)
                    If sf_n.Trim = "" Then sf_n = "굴림체"
                End If
                ' Each grid gets its own new Font built from the same name, size and style.
                Me.Fp거래_상호.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp거래_품목.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp거래_품목48.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp세금_책번호.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp세금_상호.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp세금_품목.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp세금_작성일.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp세금_작성일.Sheets(0).Cells(2, 5, 2, 26).Font = qra
                Me.Fp세금_합계금액.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
                Me.Fp회계전표.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(sf_n, Val(sf_s), CInt(Val(sf_)), System.Drawing.GraphicsUnit.Point)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Switches between the 48-line item grid and the normal one. Only the selected grid stays
    ''' enabled, and the Fp거래_상호 sheet is redesigned with the matching pair of fields.
    ''' </summary>
    Private Sub ck48라인_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles ck48라인.CheckedChanged
        Me.Fp거래_품목48.Enabled = Me.ck48라인.Checked
        Me.Fp거래_품목.Enabled = Not Me.ck48라인.Checked
        ' Without the guard, the redesign and the box refresh below would fire up여백_ValueChanged and write box
        ' values back into the sheets.
        is그리드설정중 = True
        If Me.ck48라인.Checked Then
            Call fpUTIL.F폭줄디자인(Me.Fp거래_상호.Sheets(0), c디폴트거래_상호48, cField거래_상호48)
        Else
            Call fpUTIL.F폭줄디자인(Me.Fp거래_상호.Sheets(0), c디폴트거래_상호, cField거래_상호)
        End If
        ' The boxes are refreshed only when the transaction tab is showing. On the other tabs they
        ' keep that tab's values.
        If Me.TabControl1.SelectedIndex = 0 Then
            Me.up왼쪽여백.Value = Me.Fp거래_상호_S.Columns(0).Width
            Me.up윗여백.Value = Me.Fp거래_상호_S.Rows(0).Height
            ' The bottom spacing is always read from row 18 of the normal item sheet, even in
            ' 48-line mode.
            Me.up하단조정.Value = Me.Fp거래_품목S.Rows(18).Height
            Me.lb양식종류.Text = "거래처 양식"
            Me.lb양식종류.ForeColor = Color.Blue
        End If
        is그리드설정중 = False
    End Sub

    ''' <summary>
    ''' Pushes all three box values into the sheets of the current tab, whichever box changed, so
    ''' the sheets always match the boxes as a whole.
    ''' </summary>
    Private Sub up여백_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles up윗여백.ValueChanged, up하단조정.ValueChanged, up왼쪽여백.ValueChanged
        If is그리드설정중 = True Then Exit Sub
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                Me.Fp거래_상호_S.Columns(0).Width = Me.up왼쪽여백.Value
                ' The left margin goes to column 0 of whichever item grid ck48라인_CheckedChanged left enabled.
                If Me.ck48라인.Checked = True Then
                    Me.Fp거래_품목48S.Columns(0).Width = Me.up왼쪽여백.Value
                Else
                    Me.Fp거래_품목S.Columns(0).Width = Me.up왼쪽여백.Value
                End If
                Me.Fp거래_상호_S.Rows(0).Height = Me.up윗여백.Value
                Me.Fp거래_품목S.Rows(18).Height = Me.up하단조정.Value
            Case 1
                ' On the tax invoice tab all five sheets share the left margin. The top margin
                ' sets only the book number sheet, and the bottom spacing only row 2 of the total
                ' sheet.
                Me.Fp세금_책번호S.Columns(0).Width = Me.up왼쪽여백.Value
                Me.Fp세금_상호S.Columns(0).Width = Me.up왼쪽여백.Value
                Me.Fp세금_작성일S.Columns(0).Width = Me.up왼쪽여백.Value
                Me.Fp세금_품목S.Columns(0).Width = Me.up왼쪽여백.Value
                Me.Fp세금_합계금액S.Columns(0).Width = Me.up왼쪽여백.Value

                Me.Fp세금_책번호S.Rows(0).Height = Me.up윗여백.Value
                Me.Fp세금_합계금액S.Rows(2).Height = Me.up하단조정.Value
            Case 2
                Me.FpS회계전표.Columns(0).Width = Me.up왼쪽여백.Value
                Me.FpS회계전표.Rows(0).Height = Me.up윗여백.Value
                ' The voucher's bottom row depends on config.cfgJPR_EA: 0 uses row 24 and any
                ' other value uses row 16. TabControl1_SelectedIndexChanged and Fp회계전표_RowHeightChanged use the same rule.
                If config.cfgJPR_EA = 0 Then
                    Me.FpS회계전표.Rows(24).Height = Me.up하단조정.Value
                Else
                    Me.FpS회계전표.Rows(16).Height = Me.up하단조정.Value
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads the boxes from the sheets of the newly selected tab, with is그리드설정중 set so these writes do
    ''' not flow back through up여백_ValueChanged.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        is그리드설정중 = True
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                ' The maximum is set before Value because a NumericUpDown throws when Value falls
                ' outside its range. The transaction tab allows 120 and the others allow 100.
                Me.up윗여백.Maximum = 120
                Me.up왼쪽여백.Value = Me.Fp거래_상호_S.Columns(0).Width
                Try
                    Me.up윗여백.Value = Me.Fp거래_상호_S.Rows(0).Height
                Catch ce As Exception
                    Me.up윗여백.Value = Me.up윗여백.Maximum
                    Me.Fp거래_상호_S.Rows(0).Height = Me.up윗여백.Maximum
                End Try
                Me.up하단조정.Value = Me.Fp거래_품목S.Rows(18).Height
                Me.lb양식종류.Text = "거래처 양식"
                Me.lb양식종류.ForeColor = Color.Blue
                ' The 48-line choice applies only to the transaction tab, so the checkbox is
                ' disabled on the others.
                Me.ck48라인.Enabled = True
            Case 1
                Me.up윗여백.Maximum = 100
                Me.up왼쪽여백.Value = Me.Fp세금_책번호S.Columns(0).Width
                Try
                    Me.up윗여백.Value = Me.Fp세금_책번호S.Rows(0).Height
                Catch ce As Exception
                    Me.up윗여백.Value = Me.up윗여백.Maximum
                    Me.Fp세금_책번호S.Rows(0).Height = Me.up윗여백.Maximum
                End Try
                Me.up하단조정.Value = Me.Fp세금_합계금액S.Rows(2).Height
                Me.lb양식종류.Text = "세금계산서 양식"
                Me.lb양식종류.ForeColor = Color.Red
                Me.ck48라인.Enabled = False
            Case 2
                Me.up윗여백.Maximum = 100
                Me.up왼쪽여백.Value = Me.FpS회계전표.Columns(0).Width
                Try
                    Me.up윗여백.Value = Me.FpS회계전표.Rows(0).Height
                Catch ce As Exception
                    Me.up윗여백.Value = Me.up윗여백.Maximum
                    Me.FpS회계전표.Rows(0).Height = Me.up윗여백.Maximum
                End Try
                If config.cfgJPR_EA = 0 Then
                    Me.up하단조정.Value = Me.FpS회계전표.Rows(24).Height
                Else
                    Me.up하단조정.Value = Me.FpS회계전표.Rows(16).Height
                End If
                Me.lb양식종류.Text = "회계전표 양식"
                Me.lb양식종류.ForeColor = Color.Green
                Me.ck48라인.Enabled = False
        End Select
        is그리드설정중 = False
    End Sub

    ''' <summary>
    ''' Keeps the left margin box in step when the user drags column 0 of the voucher grid. Other
    ''' columns are ignored.
    ''' </summary>
    Private Sub Fp회계전표_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp회계전표.ColumnWidthChanged
        ' Only the first entry of the changed column list is checked.
        Dim ab As Integer = b.ColumnList(0).xxx()
        If ab = 0 Then '왼쪽 여백
            is그리드설정중 = True
            up왼쪽여백.Value = Math.Max(up왼쪽여백.Minimum, Math.Min(up왼쪽여백.Maximum, CDec(Fp회계전표.Sheets(0).Columns(0).Width)))
            is그리드설정중 = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the top margin and bottom spacing boxes in step when the user resizes rows of the
    ''' voucher grid. A too-tall top row is clamped the same way as in TabControl1_SelectedIndexChanged.
    ''' </summary>
    Private Sub Fp회계전표_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp회계전표.RowHeightChanged
        Dim ab As Integer = b.RowList(0).xxx()
        If ab = 0 Then '윗여백
            is그리드설정중 = True
            Try
                up윗여백.Value = Fp회계전표.Sheets(0).Rows(0).Height
            Catch ce As Exception
                up윗여백.Value = up윗여백.Maximum
                Fp회계전표.Sheets(0).Rows(0).Height = up윗여백.Maximum
            End Try
            is그리드설정중 = False
        End If
        Dim abB As Integer
        If config.cfgJPR_EA = 0 Then
            abB = 24
        Else
            abB = 16
        End If
        ' For example, with config.cfgJPR_EA set to 1, dragging row 16 updates up하단조정, while
        ' dragging row 24 does nothing.
        If ab = abB Then '하단조정
            is그리드설정중 = True
            up하단조정.Value = Math.Max(up하단조정.Minimum, Math.Min(up하단조정.Maximum, CDec(Fp회계전표.Sheets(0).Rows(abB).Height)))
            is그리드설정중 = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the form on Escape and marks the key handled so it is not passed on. Other keys are
    ''' left alone.
    ''' </summary>
    Private Sub frmSPACE_KeyDown(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case b.KeyCode
            Case Keys.Escape
                b.Handled = True
                Me.Close()
        End Select
    End Sub

End Class
