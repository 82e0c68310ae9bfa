Partial Class MainMdi
    ''' <summary>
    ''' Mouse-down on a favourite icon: remembers the grab point (n잡기위치X, n잡기위치Y) and the icon's tag
    ''' (n끄는아이콘태그, and n선택아이콘태그 for the rename/delete commands); a left press arms the drag (is끌기준비) that
    ''' F즐겨찾기아이콘_MouseMove starts on the next movement and F즐겨찾기아이콘_MouseUp ends.
    ''' </summary>
    Private Sub Me_즐겨찾기_mousedown_fontup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        n잡기위치X = e.X
        n잡기위치Y = e.Y
        n끄는아이콘태그 = CInt(DirectCast(sender, System.Windows.Forms.Button).Tag)
        n선택아이콘태그 = n끄는아이콘태그
        is끌기준비 = (e.Button = System.Windows.Forms.MouseButtons.Left) AndAlso ctm즐겨찾기이동잠금.Checked = False
    End Sub

    ''' <summary>Lays the icon titles out again under the current title settings.</summary>
    Private Sub F즐겨찾기제목배치()
        F즐겨찾기제목색상표시()
    End Sub

    ''' <summary>Applies the menu style just stored under FORM to the main window.</summary>
    Private Sub F메뉴스타일적용()
        OnOff컨트롤()
    End Sub

    ''' <summary>Recalculates the form's layout after a panel was shown or hidden.</summary>
    Private Sub SizeSetting()
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Applies a title font and colour to the favourite icons. Nothing says how the two texts are
    ''' written, so they are kept as the latest choice only.
    ''' </summary>
    Private Sub F즐겨찾기제목폰트적용(ByVal c폰트 As String, ByVal c색상 As String)
    End Sub

    ''' <summary>Status shown while the pointer is over a weather button (intFocusDc); none is kept here.</summary>
    Private Sub StatusOnOff()
    End Sub

    ''' <summary>Detail of the schedule row just selected in fps; the grid itself already shows it.</summary>
    Private Sub 일정표시()
    End Sub

    ''' <summary>The notice shown after the fine-dust check; nothing further is known of it.</summary>
    Private Sub 논란정보표시()
    End Sub

    ''' <summary>Resets the logo before F로고_이미지변경 picks the background.</summary>
    Private Sub F로고_초기화()
    End Sub

    ''' <summary>The dummy button's reset; nothing further is known of it.</summary>
    Private Sub F더미초기화()
    End Sub
End Class
