''' <summary>
''' Shows a background-colour list and a text-colour list, and keeps the current pair in the sample
''' box tb글씨체 as its BackColor and ForeColor. A click in either list changes one side of the sample,
''' and F바탕색변경 then repaints both lists so each row previews against the other chosen colour.
''' Confirming writes the pair to the setting 항목명2 and closes with OK.
''' </summary>
Public Class ColorForeBackDial

    ''' <summary>
    ''' Holds "background/text" as HTML colour strings. An empty value means the default, and "조회중"
    ''' on entry means the value is read from the settings.
    ''' </summary>
    Public p색상 As String
    Public p폰트 As String
    Public is폰트Off As Boolean
    Private List바탕색상 As ArrayList
    Private 항목명1 As String
    Private 항목명2 As String

    Private Sub F색상설정_dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, New Button() {bt선택})
        End If

        If p색상 = "조회중" Then p색상 = cfgRead(항목명2, "색상", "")
        Dim vBackFore() As String = drSPLIT(p색상, "/", 2, 1000)

        ' A blank part falls back to white background or black text. For example "#FF0000/" gives
        ' red on black.
        If vBackFore(0).Trim = "" Then
            Me.tb글씨체.BackColor = Color.White
        Else
            Me.tb글씨체.BackColor = ColorTranslator.FromHtml(vBackFore(0))
        End If
        If vBackFore(1).Trim = "" Then
            Me.tb글씨체.ForeColor = Color.Black
        Else
            Me.tb글씨체.ForeColor = ColorTranslator.FromHtml(vBackFore(1))
        End If

        F바탕색변경()
    End Sub
    ''' <summary>
    ''' Both sheets are indexed by the same row, so each needs at least List바탕색상.Count rows.
    ''' Text-list rows take their text colour from their own column 0 BackColor.
    ''' </summary>
    Private Sub F바탕색변경()
        Dim vint As Integer
        For vint = 0 To List바탕색상.Count - 1
            Me.Fp바탕색상_lstitem.Cells(vint, 1).ForeColor = Me.tb글씨체.ForeColor
            Me.Fp바탕색상_lstitem.Cells(vint, 1).BackColor = ColorTranslator.FromHtml(List바탕색상(vint))
            Me.Fp바탕색상_lstitem.Cells(vint, 1).Text = List바탕색상(vint)
            Me.Fp바탕색상_lstitem.Cells(vint, 2).Text = List바탕색상(vint)

            Me.Fp글씨색상_lstitem.Cells(vint, 1).ForeColor = Me.Fp글씨색상_lstitem.Cells(vint, 0).BackColor
            Me.Fp글씨색상_lstitem.Cells(vint, 1).BackColor = Me.tb글씨체.BackColor
            Me.Fp글씨색상_lstitem.Cells(vint, 1).Text = List바탕색상(vint)
            Me.Fp글씨색상_lstitem.Cells(vint, 2).Text = List바탕색상(vint)
        Next
    End Sub
    Private Sub btApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt선택.Click
        If Me.Fp바탕색상_lstitem.RowCount = 0 Then Exit Sub
        Dim vint As Integer
        vint = Me.Fp바탕색상_lstitem.ActiveRowIndex

        vint = Me.Fp바탕색상_lstitem.ActiveRowIndex
        ' Built from the sample box, not from the active row.
        p색상 = ColorTranslator.ToHtml(Me.tb글씨체.BackColor) & "/" & ColorTranslator.ToHtml(Me.tb글씨체.ForeColor)

        util.cfg(항목명2, p색상)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub fp바탕색상_lstitem_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp바탕색상.CellDoubleClick, Fp글씨색상.CellDoubleClick
        btApply_Click(sender, e)
    End Sub
    Private Sub fp바탕색상_lstitem_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp바탕색상.CellClick
        If Me.Fp바탕색상_lstitem.RowCount = 0 Then Exit Sub
        Dim vint As Integer

        vint = e.Row
        ' Column 1 carries the colour itself as its BackColor.
        Me.tb글씨체.BackColor = Me.Fp바탕색상_lstitem.Cells(e.Row, 1).BackColor

        F바탕색변경()
    End Sub

    Private Sub fp글씨색상_lstitem_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp글씨색상.CellClick
        If Me.Fp글씨색상_lstitem.RowCount = 0 Then Exit Sub
        Dim vint As Integer

        vint = e.Row
        ' This ForeColor was copied from column 0 by F바탕색변경.
        Me.tb글씨체.ForeColor = Me.Fp글씨색상_lstitem.Cells(e.Row, 1).ForeColor

        F바탕색변경()
    End Sub

    Private Sub bt글씨체_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt글씨체.Click
        ' The font only changes the sample and p폰트. It is not written to the settings.
        If FontDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Me.tb글씨체.Font = Me.FontDlg.Font
            Me.p폰트 = F폰트문자열생성(Me.tb글씨체.Font)
        End If
    End Sub

    Private Sub bt기본선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기본선택.Click
        ' An empty value is loaded back as white on black.
        p색상 = ""

        util.cfg(항목명2, p색상)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
