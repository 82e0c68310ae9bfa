<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ValraTraDAM
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Try/Finally makes sure the base form is still disposed even if releasing the
            ' components throws.
            If disposing AndAlso components IsNot Nothing Then
                ' Components are released only on an explicit Dispose call, when disposing is
                ' True, not when the finalizer calls with False.
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '필수 구성 요소입니다.
    Private components As System.ComponentModel.IContainer



    ''' <summary>
    ''' All four strings start as Nothing, not as empty strings, until they are assigned.
    ''' </summary>
    Private sKOREA_CHAIN_ID, sPRODUCT_ID, sIP, sCODE As String
    Private al품목 As ArrayList
    Private al약사 As ArrayList
    Private al약지 As ArrayList
    Private al약해 As ArrayList
    ''' <summary>
    ''' Both flags start as False until code sets them.
    ''' </summary>
    Private bCANCEL As Boolean
    Private bRESULT As Boolean
    ''' <summary>
    ''' It is typed Integer despite its prefix, so it starts at 0 rather than Nothing.
    ''' </summary>
    Private sDETAIL_SERIAL As Integer
    Private sKFDA_CODE As String
    Private arrWholeSale As ArrayList
End Class
