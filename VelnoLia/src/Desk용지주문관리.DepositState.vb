Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indexed in step with ibe, like m_수량목록 and m_단가목록: 순번 (m_순번목록) and the amount (m_금액목록) of each row.
    ''' </summary>
    Private m_순번목록 As List(Of Integer)
    Private m_금액목록 As List(Of Integer)
    ''' <summary>
    ''' Why the last automatic deposit match stopped, or what it matched.
    ''' </summary>
    Private m_입금매칭결과 As String
End Class
