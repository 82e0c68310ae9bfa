<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm거래표_팩스
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that methods can attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Fp거래팩스15 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래팩스48 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래팩스48S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp거래팩스15S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt팩스 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the tb prefix, both of these are declared as buttons, not text boxes.
    ''' </summary>
    Friend WithEvents tb상호 As System.Windows.Forms.Button
    Friend WithEvents tb팩스 As System.Windows.Forms.Button
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog

    ''' <summary>
    ''' One As clause types every name in its list, so p상호 and p팩스 are both Strings, and the three
    ''' names further down are all Integers.
    ''' </summary>
    Public p상호, p팩스 As String
    Public fDB As fp유틸
    Public p지점이동공급자 As String

    Public is확인인쇄 As Boolean
    Public is매입 As Boolean


    Private _Header_List As ArrayList
    Private is_First_Query As Boolean

    Private list_index, listCount, row_current_index As Integer

    Private is_PageView As Boolean
    Private page_View As FarPoint.Win.Spread.SheetView
    Private fpTextType As FarPoint.Win.Spread.CellType.TextCellType
    Private is_Pop_Page As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Contained components are released only on an explicit dispose, never from the
            ' finalizer path, and only when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
