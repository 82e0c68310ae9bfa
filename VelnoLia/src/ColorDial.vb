Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.Config

''' <summary>
''' Lets the caller pick a color row and a font, returning them through the public fields. The
''' caller sets p폰트 before showing the form, because Load turns it into the preview font of tb글씨체.
''' Clicking the select button or double-clicking a row copies column 1 of the active row into p색상,
''' turns the preview font back into text in p폰트, and closes with OK.
''' </summary>
Public Class ColorDial
    Inherits Form

    Public p색상 As String
    Public p폰트 As String '20100114
    Public is폰트Off As Boolean

    Private MList As ArrayList
    Private Sub CdialLoadInit(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ' A zero cfgFCOLOR keeps the system color; any other value paints the form and the select
        ' button with the configured menu color.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            Dim cc As Color = Me.BackColor

            util.F버튼색상처리(cc, New Button() {bt선택})
        End If

        tb글씨체.Font = util.F폰트객체생성(0, p폰트)

    End Sub

    Private Sub Choice(ByVal sender As Object, ByVal e As EventArgs) Handles bt선택.Click
        ' With no rows nothing is chosen and the form stays open.
        If Fp색상S.RowCount = 0 Then
            Exit Sub
        End If

        Dim index As Integer = Fp색상S.ActiveRowIndex
        p색상 = Fp색상S.Cells(index, 1).Text '색상을 전역변수에 대입
        p폰트 = util.F폰트문자열생성(tb글씨체.Font)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Fp색상S_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp색상.CellDoubleClick
        If Fp색상S.RowCount = 0 Then
            Exit Sub
        End If

        Dim index As Integer = Fp색상S.ActiveRowIndex
        Choice(sender, e)
    End Sub

    Private Sub Fp색상S_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp색상.CellClick
        If Fp색상S.RowCount = 0 Then
            Exit Sub
        End If
        Dim r As Integer
        r = e.Row

        If e.Button <> Windows.Forms.MouseButtons.Right Then
            If Fp색상S.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            End If
        End If
    End Sub

    Private Sub ChoiceFont(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt글씨체.Click
        ' Cancel leaves both the preview and p폰트 untouched.
        If FontDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            tb글씨체.Font = FontDlg.Font
            p폰트 = util.F폰트문자열생성(tb글씨체.Font)

        End If

    End Sub
End Class
