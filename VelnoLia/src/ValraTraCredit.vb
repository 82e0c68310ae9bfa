<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ValraTraCredit
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button

#Region " 처리속도향상 "
    Private 마감기준 As String
    Private 메인마감 As String
    Private 입금예정 As String
    Private 주실행기간 As String

#End Region

    Dim al컬럼 As System.Collections.ArrayList
    Dim al컬럼값 As System.Collections.ArrayList
    ''' <summary>
    ''' Both flags start as False when the form is constructed.
    ''' </summary>
    Dim b첫로딩 As Boolean
    Dim b저장 As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The check covers a form whose component container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because it sits in Finally, the base Dispose runs even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
