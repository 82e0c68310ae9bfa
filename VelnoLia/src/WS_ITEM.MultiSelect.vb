Partial Public Class WS_ITEM

    ''' <summary>
    ''' Keeps al선택품목코드/al선택품목수량 (codes and quantities of the ticked item rows) in step with the grid: a ticked
    ''' row's quantity is updated or added, an unticked row is dropped. Rows not on screen keep their entries.
    ''' </summary>
    Private Sub 선택품목동기화()
        If al선택품목코드 Is Nothing Then al선택품목코드 = New ArrayList : al선택품목수량 = New ArrayList
        Dim i1, i2 As Integer, I품목코드 As Integer
        For i1 = 0 To lstItem.RowCount - 1
            I품목코드 = CInt(util.drVAL(lstItem.Cells(i1, 헤더클릭.pos("품목코드", True, True)).Value, True))
            i2 = al선택품목코드.IndexOf(I품목코드)
            If lstItem.Cells(i1, 1).Value = True Then
                If i2 > -1 Then
                    al선택품목수량(i2) = lstItem.Cells(i1, 2).Value
                Else
                    al선택품목코드.Add(I품목코드) : al선택품목수량.Add(lstItem.Cells(i1, 2).Value)
                End If
            ElseIf i2 > -1 Then
                al선택품목코드.RemoveAt(i2) : al선택품목수량.RemoveAt(i2)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds arrSelRow/arrSelCnt (code and quantity of each ticked row) from the grid before the menu opens.
    ''' </summary>
    Private Sub 선택모드셋팅()
        arrSelRow = New ArrayList : arrSelCnt = New ArrayList
        For i As Integer = 0 To lstItem.RowCount - 1
            If lstItem.Cells(i, 1).Value = True Then
                arrSelRow.Add(lstItem.Cells(i, 헤더클릭.pos("품목코드", True, True)).Value)
                arrSelCnt.Add(CInt(util.drVAL(lstItem.Cells(i, 2).Value, True)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' After the multi-select mode changes: the tick and quantity columns show only in that mode.
    ''' </summary>
    Private Sub 멀티체크후항목지우기()
        If lstItem.ColumnCount > 2 Then
            lstItem.Columns(1).Visible = is멀티체크
            lstItem.Columns(2).Visible = is멀티체크
        End If
    End Sub

    ''' <summary>
    ''' The linked sort follows the search choice: the item list is read again in that order.
    ''' </summary>
    Private Sub 정렬연동실행(ByVal sender As Object, ByVal e As EventArgs)
        품목그리드자료불러오기(False)
    End Sub

    ''' <summary>
    ''' Menu target with no control or body known in this form; it does nothing.
    ''' </summary>
    Private Sub bt할인행사_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
