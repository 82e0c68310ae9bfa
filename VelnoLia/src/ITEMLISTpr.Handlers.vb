Partial Public Class ITEMLISTpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed unchanged to the frm양식변경 dialog when the layout is changed.
    ''' </summary>
    Dim milStart As Integer

    ''' <summary>
    ''' Holds the thread started by bt로트인쇄_Click to run 로트인쇄, so printing does not block the form.
    ''' </summary>
    Dim mthrSize As System.Threading.Thread

    ''' <summary>
    ''' Scope chosen by the radio buttons: 1 for head office, 2 for branches, 3 for both; -1 stops
    ''' printing in bt로트인쇄_Click.
    ''' </summary>
    Dim mi본지점 As Integer
    ''' <summary>
    ''' Branch array built by jigojin.JIGARR만들기 from lst지점 just before printing starts.
    ''' </summary>
    Dim mARR() As Integer

    Dim mFrm As frmPRINT
    Dim jigojin As C지점고정

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim frmJ As New frm양식변경(milStart)
        frmJ.ShowDialog()
        frmJ.Dispose()
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        MainUt.PARTSEL(False)
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so the scope and list visibility follow
    ''' whichever is now checked; if none is checked, mi본지점 keeps its old value.
    ''' </summary>
    Private Sub rd본사_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본사.CheckedChanged, rd지점.CheckedChanged, rd본지점.CheckedChanged
        If Me.rd본사.Checked Then
            mi본지점 = 1
            Me.lst지점.Visible = False
            Me.bt일괄선택.Visible = False
            Me.bt일괄취소.Visible = False
        ElseIf Me.rd지점.Checked Then
            mi본지점 = 2
            Me.lst지점.Visible = True
            Me.bt일괄선택.Visible = True
            Me.bt일괄취소.Visible = True
        ElseIf Me.rd본지점.Checked Then
            mi본지점 = 3
            Me.lst지점.Visible = True
            Me.bt일괄선택.Visible = True
            Me.bt일괄취소.Visible = True
        End If
    End Sub

    Private Sub bt일괄선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim i As Integer
        ' Checks every branch in lst지점; an empty list leaves nothing to do.
        For i = 0 To Me.lst지점.Items.Count - 1
            Me.lst지점.Items(i).Checked = True
        Next
    End Sub

    '-----------------------------------------------------------------------------------------------'
    Private Sub bt일괄취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click
        Dim i As Integer
        For i = 0 To Me.lst지점.Items.Count - 1
            Me.lst지점.Items(i).Checked = False
        Next
    End Sub

    '-----------------------------------------------------------------------------------------------'
    Private Sub FRM상품명_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form, and e.Handled stops the key from being processed further.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    '-----------------------------------------------------------------------------------------------'
    Private Sub bt로트인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt로트인쇄.Click
        ' While config.XDB holds any text, printing is refused before any state changes.
        If config.XDB <> "" Then
            MsgBox("인터넷용동기실행중에는 사용할수 없습니다..", MsgBoxStyle.Information, "지점정보취득")
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor
        mARR = jigojin.JIGARR만들기(Me.lst지점, mi본지점, Me.rd본사.Checked, Me.rd지점.Checked, False)
        ' If mi본지점 is -1 after the array is built, the cursor and print state are reset and
        ' nothing is printed.
        If mi본지점 = -1 Then
            Me.Cursor = Cursors.Arrow
            F버튼설정(False)
            Exit Sub
        End If

        ' A failed stock check stops printing the same way as an invalid branch scope.
        If MainUt.JEGOCHECK(Nothing, Nothing) = False Then
            Me.Cursor = Cursors.Arrow
            F버튼설정(False)
            Exit Sub
        End If

        ' Printing only subtotals needs subtotals on, so ck소계 is forced on before the print thread
        ' starts.
        If Me.ck소계만출력.Checked Then
            Me.ck소계.Checked = True
        End If

        F버튼설정(True)
        mFrm = New frmPRINT
        ' The new frmPRINT is registered in config.al독립폼 together with an empty string.
        config.al독립폼.Add(New Object() {mFrm, ""})

        Me.Cursor = Cursors.WaitCursor

        ' 로트인쇄 runs on its own thread, and the wait cursor set just above is left on.
        mthrSize = New System.Threading.Thread(AddressOf 로트인쇄)
        mthrSize.Start()
    End Sub


End Class
