Partial Public Class DeskAspPermit

    ''' <summary>
    ''' The list reloads through QryAfterSave, reselecting the row whose key is n (0: the previous row).
    ''' </summary>
    Private Sub fs조회(ByVal n As Integer)
        QryAfterSave(n)
    End Sub

    Private Sub 주문조회_디비읽기(ByVal n As Integer)
        QryAfterSave(n)
    End Sub

    Private Sub F화면LOCK(ByVal n As Integer)
        QryAfterSave(n)
    End Sub

    Private Sub ASP화면로드(ByVal DRCODE As Integer)
        QryAfterSave(DRCODE)
    End Sub

    Private Sub eim(ByVal n As Integer)
        QryAfterSave(n)
    End Sub

    ''' <summary>
    ''' A filter or sort change reloads the list, but not while Load is still setting the controls up.
    ''' </summary>
    Private Sub fs구분조회()
        If Not ehr Then Exit Sub
        QryAfterSave(0)
    End Sub

    Private Sub F화면정렬()
        If Not ehr Then Exit Sub
        QryAfterSave(0)
    End Sub

    ''' <summary>
    ''' After an approval is written the list is read again, so the row shows the new dates.
    ''' </summary>
    Private Sub 자료이동설치확인(ByVal dbid As Integer)
        QryAfterSave(0)
    End Sub

    Private Sub FpShowRowDetail(ByVal R As Integer)
        If R < 0 OrElse R >= FpS.RowCount Then Exit Sub
        세부조회(R)
    End Sub

    ''' <summary>
    ''' The shipment menus count the listed rows for this month, today or all through ekm.
    ''' </summary>
    Private Sub ASP출고현황(ByVal s구분 As String)
        Select Case s구분
            Case "당월출고현황"
                ekm("년월")
            Case "당일출고현황"
                ekm("일")
            Case Else
                ekm("전체")
        End Select
    End Sub

End Class
