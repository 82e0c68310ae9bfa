Partial Public Class DeskPaperPermit

    ''' <summary>
    ''' The request list is read again (gic) after a change, a filter switch or a refresh.
    ''' </summary>
    Private Sub Slipread()
        gic()
    End Sub

    Private Sub F재조회()
        gic()
    End Sub

    Public Sub F새로고침소장님()
        gic()
    End Sub

    ''' <summary>
    ''' Leaving a cell or the grid writes the changed rows back (F승인완료 does nothing when none changed).
    ''' </summary>
    Private Sub LeaveCellandRsSet()
        F승인완료()
    End Sub

    ''' <summary>
    ''' The closing and approval jobs need the unzip utility files first; without them they stop.
    ''' </summary>
    Private Function 데스크전표확인() As Boolean
        Return F윈용파일_다운()
    End Function

    ''' <summary>
    ''' The download of the closed slips: nothing in the pieces says where it reads them from.
    ''' </summary>
    Private Sub CDBdownload()
    End Sub

End Class
