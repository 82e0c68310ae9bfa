Partial Public Class k_hap
    Inherits System.Windows.Forms.Form

#Region " 화면 초기화 "
    ''' <summary>
    ''' Calls InitializeComponent before assigning WORK, so the designer code still sees WORK as Nothing.
    ''' </summary>
    Public Sub New(ByVal WORK As String)
        MyBase.New()
        InitializeComponent()
        Me.WORK = WORK
    End Sub

    Private Sub k_hap_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
#End Region ' 화면 초기화 

    ''' <summary>
    ''' F인쇄 reads ck전자계산서용.Checked with no null check, so the checkbox must be assigned first;
    ''' unchecked selects F종이계산서용인쇄.
    ''' </summary>
    Public Sub F인쇄()
        If ck전자계산서용.Checked Then
            F전자계산서용인쇄()
        Else
            F종이계산서용인쇄()
        End If
    End Sub

End Class
