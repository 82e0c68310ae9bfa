Imports FarPoint.Win.Spread.CellType
Imports LormeLia

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Disposes the designer-created components only on an explicit Dispose call (disposing True),
    ''' and only when a component container was created. The base call runs on every path, so the
    ''' form's own resources are released even when components is Nothing.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses on this form's event handlers bind to these controls.
    ''' Reassigning one of these fields moves the handlers to the new instance.
    ''' </summary>
    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents bt승인 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tb사업번호 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dt만기일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt승인연장 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents cb특수업종 As System.Windows.Forms.ComboBox
    Friend WithEvents Fp세부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS세부 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ck전체거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents ck유효기간 As System.Windows.Forms.CheckBox
    Friend WithEvents bt상호검색 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents ctm전자계산서공급자신청2 As System.Windows.Forms.MenuItem
    Friend WithEvents bt전자계산서요금정산 As System.Windows.Forms.Button
    Friend WithEvents ctm전자계산서전체재정산 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처지정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전자대행가입 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전자대행수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전자대행탈퇴 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm국세청전송조회 As System.Windows.Forms.MenuItem
    Friend WithEvents bt1년연장 As System.Windows.Forms.Button
    Friend WithEvents bt전화번호 As System.Windows.Forms.Button
    Friend WithEvents tb전화번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt전자충전 As System.Windows.Forms.Button
    Friend WithEvents btSMS충전 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
#End Region

    ''' <summary>
    ''' Public field, so code outside the form can read or assign it directly. As an Int32 it starts
    ''' at 0 until something sets it.
    ''' </summary>
    Public p거래처코드 As Int32

    ''' <summary>
    ''' These String fields start as Nothing until assigned. VB string concatenation and comparison
    ''' treat Nothing like an empty string, but calling instance methods such as Trim on an
    ''' unassigned one throws.
    ''' </summary>
    Dim mSql As String
    Dim mBizNo As String
    Dim mBizName As String
    Dim mDelDate As String
    Dim mDoActive As String
    Dim m재정산 As String

    ''' <summary>
    ''' Value-type fields start at their defaults: Booleans at False and counters at 0.
    ''' </summary>
    Dim mIsBizNoUpate As Boolean
    Dim mDelMonth As Int32

    Dim mBoTelecableHolding As String
    Dim mBoTelecable As String

    Dim mNtsUpdateDate As String

    Dim mNtsYear As String
    Dim mNtsMonth As Boolean

    Dim mNullData As Boolean

    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until assigned or sized. Reading an
    ''' element or Length before that throws a NullReferenceException.
    ''' </summary>
    Dim mAgencySetDefault() As String
    Dim mAgencyWidthDeafult() As String
    ''' <summary>
    ''' ComboBoxCellType comes from the imported FarPoint.Win.Spread.CellType namespace. Both fields
    ''' stay Nothing until a cell type object is created for them.
    ''' </summary>
    Dim cbCellType As ComboBoxCellType
    Dim cbCellType1 As ComboBoxCellType

    Dim mOrderBy As String
    Dim mDataCount As Integer

    ''' <summary>
    ''' The field shares its name with its type, which VB resolves by context. The two fields hold
    ''' separate references, each Nothing until assigned.
    ''' </summary>
    Private fp유틸 As fp유틸
    Private fp유틸1 As fp유틸

End Class
