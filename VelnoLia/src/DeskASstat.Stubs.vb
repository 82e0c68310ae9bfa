Partial Public Class DeskASstat

    ''' <summary>
    ''' Both status buttons read the statistics sheet again (F통계).
    ''' </summary>
    Private Sub 전송상태체크(ByVal is세금계산서 As Boolean)
        F통계()
    End Sub

    ''' <summary>
    ''' The staff grid is rebuilt through 통계조회, from the service refresh, the staff assignment and
    ''' the refresh timer alike.
    ''' </summary>
    Private Sub F조회()
        통계조회(False)
    End Sub

    Private Sub 매장부여(ByVal a As Boolean)
        통계조회(a)
    End Sub

    ''' <summary>
    ''' After the grid is defined its rows are laid out (fps_sp_display).
    ''' </summary>
    Private Sub set_spread1()
        fps_sp_display()
    End Sub

    ''' <summary>
    ''' A new date makes the shown figures stale: the detail button waits for the next read.
    ''' </summary>
    Private Sub Enable_disable(ByVal a As Boolean)
        bt세부내역.Enabled = a
    End Sub

    ''' <summary>
    ''' Nothing in the pieces says more: the past rows are replayed by 통계조회's own loop, and no
    ''' double-click handler of the visit grid is held by any piece.
    ''' </summary>
    Private Sub 과거데이터()
    End Sub

    Private Sub CellDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

End Class
