Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class GURDAY

    ''' <summary>
    ''' First and last year of the period m기간시작일..m기간종료일: 중복제거 reads one year column per year.
    ''' </summary>
    Private ReadOnly Property m시작연도() As Integer
        Get
            Return CInt(util.drVAL(util.drLEFT(m기간시작일, 4), True))
        End Get
    End Property
    Private ReadOnly Property m종료연도() As Integer
        Get
            Return CInt(util.drVAL(util.drLEFT(m기간종료일, 4), True))
        End Get
    End Property

    ''' <summary>
    ''' Guard of the customer lookup; its condition is one of the hidden ones and goes to the hidden runtime.
    ''' </summary>
    Private Function DsRTDB(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function

    ''' <summary>
    ''' The sales/purchase comparison reports (매출매입비교) have no body in this form: the run ends and
    ''' the inputs are unlocked again.
    ''' </summary>
    Private Sub F매출비교()
        Call 버튼상태(False)
    End Sub
    Private Sub F매입비교()
        Call 버튼상태(False)
    End Sub

    ''' <summary>
    ''' Activation of the form: nothing to refresh beyond what Load did.
    ''' </summary>
    Private Sub 품목폼_Activated(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
