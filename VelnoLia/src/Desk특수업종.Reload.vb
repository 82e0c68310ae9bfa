Partial Public Class Desk특수업종

    ''' <summary>
    ''' The row found after a reload shows its details; a delete or extension reloads the list.
    ''' </summary>
    Private Sub jsk(ByVal nRow As Integer)
        세부조회(nRow)
    End Sub

    Private Sub dsp(ByVal a As String)
        jsd(a)
    End Sub

    ''' <summary>
    ''' The columns of a year's _expd table in the order jtd adds the insert's parameters (each named
    ''' after its column).
    ''' </summary>
    Private Function Fld_Cols(ByVal tableName As String) As String
        Return "sb, gid, perf_date, cost_div, item_code, perform, perf_detl, s_amount, v_amount, t_amount, pnamt, s_div, senddate, ikey, jobdate, dlvr_st"
    End Function

End Class
