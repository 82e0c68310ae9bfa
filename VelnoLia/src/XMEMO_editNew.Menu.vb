Imports System.Threading
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports LormeLia

Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index that the 전체행선택 button scrolls to the top of the grid.
    ''' </summary>
    Dim MNO As Integer
    ''' <summary>
    ''' Keyword taken from the clicked file cell; both single and double clicks clear it first, so a
    ''' click anywhere else leaves it empty.
    ''' </summary>
    Dim 선택단어 As String
    ''' <summary>
    ''' Gives grid column indices by header key through pos, so handlers don't hard-code column
    ''' numbers.
    ''' </summary>
    Dim fp관리 As fp유틸
    ''' <summary>
    ''' Column of the last double-click; EditModeOn reads it once and then resets it to 0.
    ''' </summary>
    Dim Col이전 As Integer

    Private Sub ctm알림창_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm알림창.Click
        ' The item's own check mark is flipped by hand, so its state after the click decides which
        ' branch runs.
        ctm알림창.Checked = Not ctm알림창.Checked
        If ctm알림창.Checked = True Then
            cfg("Xmemo", "appNoti")
        Else
            cfg("Xmemo", "appNoti")
        End If
    End Sub

    Public Function my폼조정(ByVal nTop As Integer, ByVal nLeft As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Boolean
        Dim 화면높이 As Integer, 화면폭 As Integer

        화면폭 = Screen.PrimaryScreen.Bounds.Width
        화면높이 = Screen.PrimaryScreen.Bounds.Height
        ' A width or height under 50 skips resizing but still checks the position.
        If nHeight < 50 Or nWidth < 50 Then GoTo 윈도우위치조정
        ' The requested size is applied only when it fits within the primary screen.
        If Not (화면폭 < nWidth Or 화면높이 < nHeight) Then
            Me.Size = New Size(nWidth, nHeight)
        End If
윈도우위치조정:
        With Me
            ' The window goes back to (0,0) when it would start off-screen, counting a 20-pixel
            ' margin; on a 1920-wide screen, nLeft 1910 is past 1900, so it resets.
            If 화면폭 - 20 < nLeft Or 화면높이 - 20 < nTop Or nLeft < 0 Or nTop < 0 Then
                .Location = New Point(0, 0)
            Else
                .Location = New Point(nLeft, nTop)
            End If
        End With

    End Function


    Private Sub ctm다운로드폴더열기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm다운로드폴더열기.Click
        ' The path is wrapped in quotes so that a startup folder containing spaces reaches
        ' explorer as one argument.
        Process.Start("EXPLORER.EXE", String.Format("""{0}""", Application.StartupPath & "\download"))
    End Sub

    Private Sub ctm본문공지글상단고정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문공지글상단고정.Click
        ctm본문공지글상단고정.Checked = Not ctm본문공지글상단고정.Checked
        If ctm본문공지글상단고정.Checked = True Then
            cfg("Xmemo", "noticePin")
        Else
            cfg("Xmemo", "noticePin")
        End If
        ' Runs the screen-pin handler with the same sender and args, so one click changes both
        ' settings.
        ctm화면고정_Click(sender, e)
    End Sub


    Private Sub ctm본문_선택글씨체_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문_선택글씨체.Click
        Dim Dlg As New FontDialog()
        Dim Result As DialogResult = Dlg.ShowDialog
        ' Only Cancel returns early; any other dialog result applies the chosen font to the
        ' selection.
        If Result = DialogResult.Cancel Then
            Exit Sub
        Else
            tb본문.SelectionFont = Dlg.Font
            ' Called after every formatting change that is applied, with the same arguments in all
            ' three handlers.
            My메뉴업데이트(True, True)
        End If
    End Sub

    Private Sub ctm본문_선택글씨색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문_선택글씨색.Click
        Dim Color As New ColorDialog()
        Color.FullOpen = True
        Color.AnyColor = True
        Dim Result As DialogResult = Color.ShowDialog
        ' Unlike the font handler, only OK applies the colour.
        If Result = DialogResult.OK Then
            tb본문.SelectionColor = Color.Color
            My메뉴업데이트(True, True)
        End If
    End Sub

    Private Sub ctm본문_선택글씨바탕색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문_선택글씨바탕색.Click
        Dim Color As New ColorDialog()
        Color.FullOpen = True
        Color.AnyColor = True
        Dim Result As DialogResult = Color.ShowDialog
        If Result = DialogResult.OK Then
            tb본문.SelectionBackColor = Color.Color

            My메뉴업데이트(True, True)
        End If
    End Sub

#Region "글자제어 "
    Private Sub lb선택글씨체_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb선택글씨체.Click
        ' The labels require dragged text and then reuse the menu handlers, which have no such
        ' check and would otherwise format only the caret position.
        If tb본문.SelectionLength = 0 Then
            MsgBox("글씨를 드레그 하세요")
            Exit Sub
        End If
        ctm본문_선택글씨체_Click(sender, e)
    End Sub

    Private Sub lb선택글씨색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb선택글씨색.Click
        If tb본문.SelectionLength = 0 Then
            MsgBox("글씨를 드레그 하세요")
            Exit Sub
        End If
        ctm본문_선택글씨색_Click(sender, e)
    End Sub

    Private Sub lb선택글씨바탕색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb선택글씨바탕색.Click
        If tb본문.SelectionLength = 0 Then
            MsgBox("글씨를 드레그 하세요")
            Exit Sub
        End If
        ctm본문_선택글씨바탕색_Click(sender, e)
    End Sub
#End Region

    Private Sub fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        선택단어 = ""
        Dim 선택파일 As String
        Dim 포지션 As Integer
        Dim row, col As Integer
        ' 선택단어 has already been cleared when an empty grid exits here.
        If fpS.RowCount = 0 Then Exit Sub

        row = e.Row
        col = e.Column
        선택파일 = fpS.Cells(row, col).Text
        포지션 = drAT("KTP_파일", 선택파일, False)
        Dim strArr() As String = {"아이템", "고객명", "연락처", "정비요청", "정비확인", "담당확인", "출고확인"}

        ' Only cells in the KTP_파일 column with a positive position from drAT are parsed; the text
        ' from that position on is kept.
        If 포지션 > 0 And col = fp관리.pos("KTP_파일", True, True) Then
            선택파일 = SUBS(선택파일, 포지션, 10000000)
            ' Each index ik is looked up in strArr, and the scan stops at the first match, keeping
            ' the text before it; with no match, 156 keeps the whole remainder.
            For ik As Integer = 0 To (선택파일.Length - 1)
                포지션 = Array.FindIndex(strArr, Function(w) SUBS(선택파일, ik, w.Length) = w)
                If 포지션 > -1 Then
                    선택단어 = SUBS(선택파일, 1, ik - 1)
                    Exit For
                End If

            Next
            If 선택단어 = "" Then 선택단어 = 선택파일
        End If

    End Sub
    Private Sub fp_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        Dim row As Integer
        Dim str선택행정보, str선택행, str선택파일확장자 As String
        row = fpS.ActiveRowIndex

        ' The cell's Note on the 키종류 column chooses the action; its Text is used only for 파일보기.
        str선택행정보 = fpS.Cells(row, fp관리.pos("키종류", True, True)).Note
        str선택행 = fpS.Cells(row, fp관리.pos("키종류", True, True)).Text


        Select Case str선택행정보
            Case "전체행선택"
                ' Moves the active cell to row 0 in the This column, then scrolls row MNO to the
                ' top.
                fpS.SetActiveCell(0, fp관리.pos("This", True, True))
                fp.ShowRow(0, MNO, VerticalPosition.Top)
            Case "확장행선택"
                F확장행선택효과()
            Case "모두닫기"
                ' Closing everything runs fsw_and_go on the UI thread with True; opening a file
                ' runs it on a new thread with False.
                fsw_and_go(True)
            Case "파일열기"
                Dim thRef As New Thread(AddressOf fsw_and_go)
                thRef.Start(False)
            Case "파일보기"
                str선택파일확장자 = STRT(str선택행, ".", "")
                If ctm화면고정.Checked = True Then
                    XMEMO.F창최소화(False)
                End If
                ' The file is opened from DATA\XMEMO\리브레 under the startup folder, named by what
                ' STRT returns for the row text.
                Process.Start("EXPLORER.EXE", String.Format("""{0}""", Application.StartupPath & "\DATA\XMEMO\리브레\" & str선택파일확장자))

        End Select


    End Sub

    Private Sub fp_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        선택단어 = ""
        Dim row, col As Integer
        row = e.Row
        col = e.Column

        Col이전 = e.Column
    End Sub

    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As EnterCellEventArgs) Handles fp.EnterCell

    End Sub

    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        ' The cursor moves to the end only when edit mode follows a double-click on the KTP_번호
        ' column.
        If Col이전 = fp관리.pos("KTP_번호", True, True) Then
            Try
                ' The cast fails for editors that are not GeneralEditor, and that failure is
                ' ignored.
                Dim ctC As GeneralEditor = fp.EditingControl
                ctC.EditModeCursorPosition = EditModeCursorPosition.End
            Catch ex As Exception
            End Try
        End If
        ' The reset makes the cursor rule apply just once per double-click.
        Col이전 = 0
    End Sub


    Private Sub lb긴급_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb긴급.Click
        ' Any colour other than red becomes red, so only red toggles back to black.
        If lb긴급.ForeColor = Color.Red Then
            lb긴급.ForeColor = Color.Black
        Else
            lb긴급.ForeColor = Color.Red
        End If
    End Sub

End Class
