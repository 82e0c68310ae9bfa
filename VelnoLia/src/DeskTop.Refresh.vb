Imports System.Data.OleDb

Partial Public Class DeskTop

    ' Called by the class under these names, with F거래처검색's (code, keyword, registration number) shape; no part
    ' holds their bodies, so each re-runs the customer search F거래처검색, which reselects the row and has F거래처세부표시 show
    ' its details (service text, recent trades, item state).

    ''' <summary>Reloads the service text display for the given customer code.</summary>
    Private Sub tb서비스내역표시(ByVal p거래처 As Integer, ByVal p검색어 As String, ByVal p사업번호 As String)
        F거래처검색(p거래처, p검색어, p사업번호)
    End Sub

    ''' <summary>Reloads the customer's details (per-item state) after a consultation is saved.</summary>
    Private Sub F거래처의품목별상태(ByVal p거래처 As Integer, ByVal p검색어 As String, ByVal p사업번호 As String)
        F거래처검색(p거래처, p검색어, p사업번호)
    End Sub

    ''' <summary>Re-runs the search for recent trades; with code 0 and an empty search box F거래처검색 changes nothing.</summary>
    Private Sub F최근거래(ByVal p거래처 As Integer, ByVal p검색어 As String, ByVal p사업번호 As String)
        F거래처검색(p거래처, p검색어, p사업번호)
    End Sub

    ''' <summary>Shows the details of the active row of the customer grid again (as a cell click does).</summary>
    Private Sub Fp거래처_Activate(ByVal cnHost As OleDbConnection)
        If Fp거래처S.RowCount > 0 Then F거래처세부표시(Fp거래처S.ActiveRowIndex, cnHost)
    End Sub

    ''' <summary>
    ''' Opens the service messenger for all questions and answers: the same as the selected-customer entry
    ''' but without a customer filter.
    ''' </summary>
    Private Sub F전체QnA보기(ByVal 보낸이 As Object, ByVal 이벤트정보 As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        config.is보조메신저_창닫기 = False
        Dim d As New Desk서비스메신저
        d.is보조창모드 = True
        d.Show()
        d.Focus()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears the customer grid before a new search (n rows; the search passes 0). The condition text is
    ''' the one the search is about to use.
    ''' </summary>
    Private Sub F거래처TBL초기화(ByVal n As Integer, ByVal p조건 As String)
        Fp거래처S.RowCount = 0
        Fp거래처S.RowCount = n
    End Sub
End Class
