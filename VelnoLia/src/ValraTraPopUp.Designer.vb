<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ValraTraPopUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView

    Public dt거래처 As DataTable

    Public pWORK As String
    Public p거래처코드 As Integer

    Private mParam As String
    Private mParamChain1 As String
    Private mParam거래처 As String
    Private mParamYAK아이디 As String
    Public al일반항목, xy일반항목 As ArrayList
    Public dict일반항목, dict일반항목값 As ArrayList
    Private mFind거래처 As ArrayList
    Private mFind거래처코드 As ArrayList

    Private m조건변경 As Boolean
    Private m처방판독 As Boolean
End Class
