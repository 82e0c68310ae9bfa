Partial Class SILSA

    ''' <summary>
    ''' bt전표발행: runs the count write-back with slip lines ("전표발행"); True only when it went through
    ''' (F현재고조정 asks first and returns False when declined or failed). p is the caller's label.
    ''' </summary>
    Private Function F전표발행처리(ByVal p As String) As Boolean
        Return F현재고조정("전표발행")
    End Function

    ''' <summary>
    ''' The fourth device (cb장비선택 index 3) loads its counts from an Excel sheet through 엑셀로트읽기.
    ''' </summary>
    Private Sub F엑셀실사불러오기()
        엑셀로트읽기()
    End Sub
End Class
