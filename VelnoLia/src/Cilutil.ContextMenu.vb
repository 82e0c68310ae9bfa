Partial Public Class Cilutil
    ''' <summary>
    ''' The shared work of TIOSHEET's context-menu items (ctmWORK_Click, ctm승인_Click): the sender's Name
    ''' picks the action. The lookups open the same screens ILMAIN's menu items of the same names
    ''' open, for the slip's customer (mCust), its substitute customer (mCust2) or the item code
    ''' of the active row. Names with no known action here (the approvals, SMS, notes, yearly
    ''' trade, staff, input-time and LOT items) do nothing.
    ''' </summary>
    Public Sub ctmWORK(ByVal cName As String)
        Select Case cName
            Case "ctm거래처최근거래" : F거래처최근거래(oTio.mCust, 0)
            Case "ctm대체거래처최근거래" : F거래처최근거래(oTio.mCust2, 0)
            Case "ctm거래처품목최근거래" : F거래처최근거래(oTio.mCust, F현재품목코드())
            Case "ctm대체거래처품목최근거래" : F거래처최근거래(oTio.mCust2, F현재품목코드())
            Case "ctm품목최근거래"
                Dim j As Integer = F현재품목코드()
                If j > 0 Then
                    Cursor.Current = Cursors.WaitCursor
                    Dim d As New ITEM_HIS(j)
                    d.MinimizeBox = False
                    d.ShowDialog()
                Else
                    util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
                End If
            Case "ctm거래처조회" : F거래처화면("거래처조회", oTio.mCust)
            Case "ctm거래처수정" : F거래처화면("거래처수정", oTio.mCust)
            Case "ctm대체거래처조회" : F거래처화면("거래처조회", oTio.mCust2)
            Case "ctm대체거래처수정" : F거래처화면("거래처수정", oTio.mCust2)
            Case "ctm거래처원장" : F거래처원장(oTio.mCust)
            Case "ctm대체거래처원장" : F거래처원장(oTio.mCust2)
            Case "ctm품목조회", "ctm품목수정"
                Dim j As Integer = F현재품목코드()
                If j > 0 Then
                    Dim d As Form = MainUt.F품목화면(If(cName = "ctm품목조회", "품목조회", "품목수정"), j, False)
                    d.MinimizeBox = False
                    d.ShowDialog()
                Else
                    util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
                End If
            Case "ctm품목원장"
                Dim j As Integer = F현재품목코드()
                If j > 0 Then
                    Dim d As New ITEMWON
                    d.al품목코드기억.Add(j)
                    d.is모달폼 = True
                    d.MinimizeBox = False
                    d.ShowDialog()
                Else
                    util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
                End If
        End Select
    End Sub

    ' The item code of the active row (0 when there is no row).
    Private Function F현재품목코드() As Integer
        If oTio.fpS.RowCount = 0 OrElse oTio.fpS.ActiveRowIndex < 0 Then Return 0
        Return CInt(util.drVAL(util.NullToStr(oTio.fpS.Cells(oTio.fpS.ActiveRowIndex, oTio.f.pos("코드", True, True)).Value), True))
    End Function

    Private Sub F거래처최근거래(ByVal i거래처 As Integer, ByVal j품목 As Integer)
        If i거래처 > 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim d As New GUR_HIS(i거래처, j품목)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub

    Private Sub F거래처화면(ByVal c작업 As String, ByVal i거래처 As Integer)
        If i거래처 > 0 Then
            Dim d As Form = MainUt.F거래처화면(c작업, i거래처, 0, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub

    Private Sub F거래처원장(ByVal i거래처 As Integer)
        If i거래처 > 0 Then
            Dim d As New GURMAN
            d.mCust = i거래처
            d.is모달폼 = True
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
End Class
