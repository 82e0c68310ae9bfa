Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indexed in step with ibe, like ibg and ibh: 순번 (ibf) and the amount (ibi) of each row.
    ''' </summary>
    Private ibf As List(Of Integer)
    Private ibi As List(Of Integer)
    ''' <summary>
    ''' Why the last automatic deposit match stopped, or what it matched.
    ''' </summary>
    Private ibl As String
End Class
