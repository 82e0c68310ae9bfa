Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KTOpenAPIVBSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An IContainer disposes every component added to it when it is itself disposed. The field
    ''' starts as Nothing, so any code that reaches it before it is assigned must check for Nothing
    ''' first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents colAdOfficeNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdZipCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents label43 As System.Windows.Forms.Label
    Friend WithEvents textAdPSeqno As System.Windows.Forms.TextBox
    Friend WithEvents label44 As System.Windows.Forms.Label
    Friend WithEvents textAddress As System.Windows.Forms.TextBox
    Friend WithEvents label45 As System.Windows.Forms.Label
    Friend WithEvents comboAdType As System.Windows.Forms.ComboBox
    Friend WithEvents label47 As System.Windows.Forms.Label
    Friend WithEvents textAdSeqno As System.Windows.Forms.TextBox
    Friend WithEvents textAdName As System.Windows.Forms.TextBox
    Friend WithEvents label46 As System.Windows.Forms.Label
    Friend WithEvents textAdBirthday As System.Windows.Forms.TextBox
    Friend WithEvents label48 As System.Windows.Forms.Label
    Friend WithEvents label49 As System.Windows.Forms.Label
    Friend WithEvents comboAdBirthdaytype As System.Windows.Forms.ComboBox
    Friend WithEvents textAdBusiness As System.Windows.Forms.TextBox
    Friend WithEvents label50 As System.Windows.Forms.Label
    Friend WithEvents textAdEmail As System.Windows.Forms.TextBox
    Friend WithEvents label53 As System.Windows.Forms.Label
    Friend WithEvents textAdDepartment As System.Windows.Forms.TextBox
    Friend WithEvents textAdCompany As System.Windows.Forms.TextBox
    Friend WithEvents label52 As System.Windows.Forms.Label
    Friend WithEvents label51 As System.Windows.Forms.Label
    Friend WithEvents textAdFavorite As System.Windows.Forms.TextBox
    Friend WithEvents label54 As System.Windows.Forms.Label
    Friend WithEvents textAdMNum As System.Windows.Forms.TextBox
    Friend WithEvents label55 As System.Windows.Forms.Label
    Friend WithEvents textAdHNum As System.Windows.Forms.TextBox
    Friend WithEvents label56 As System.Windows.Forms.Label
    Friend WithEvents textAdONum As System.Windows.Forms.TextBox
    Friend WithEvents label57 As System.Windows.Forms.Label
    Friend WithEvents textAdPosition As System.Windows.Forms.TextBox
    Friend WithEvents label62 As System.Windows.Forms.Label
    Friend WithEvents textAdFNum As System.Windows.Forms.TextBox
    Friend WithEvents label58 As System.Windows.Forms.Label
    Friend WithEvents textAdMetchance As System.Windows.Forms.TextBox
    Friend WithEvents label61 As System.Windows.Forms.Label
    Friend WithEvents textAdMemo As System.Windows.Forms.TextBox
    Friend WithEvents textAdKeyman As System.Windows.Forms.TextBox
    Friend WithEvents label60 As System.Windows.Forms.Label
    Friend WithEvents label59 As System.Windows.Forms.Label
    Friend WithEvents textAdzipcode As System.Windows.Forms.TextBox
    Friend WithEvents label63 As System.Windows.Forms.Label
    Friend WithEvents btnNewAddressData As System.Windows.Forms.Button
    Friend WithEvents btnGetAddressDataList As System.Windows.Forms.Button
    Friend WithEvents btnGetAddressData As System.Windows.Forms.Button
    Friend WithEvents btnDelAddressData As System.Windows.Forms.Button
    Friend WithEvents btnEditAddressData As System.Windows.Forms.Button
    Friend WithEvents textNgName As System.Windows.Forms.TextBox
    Friend WithEvents label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaration order does not set the left-to-right order of these columns either. Reordering
    ''' the fields here changes nothing on screen.
    ''' </summary>
    Friend WithEvents colTelNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCtc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterCall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTollLine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocalCall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMobile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSmsSend As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSmsRecv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMainNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLineState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRecvTel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnUserJoin As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnFindPasswd As System.Windows.Forms.Button
    Friend WithEvents btnLineJoin As System.Windows.Forms.Button
    ''' <summary>
    ''' AxKTPCBizX1 is an AxHost-derived wrapper for an ActiveX control. AxHost must be created on a
    ''' single-threaded apartment thread, otherwise it throws ThreadStateException, so create it on
    ''' the form's UI thread and call into it from there. As a WithEvents field, its events can also
    ''' be handled with Handles clauses.
    ''' </summary>
    Friend WithEvents AxKTPCBizX1 As AxKTPCBizLib.AxKTPCBizX
    Friend WithEvents BtnGetMPhoneList As System.Windows.Forms.Button
    Friend WithEvents dataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column1 and Column2 follow the default naming pattern and carry no meaning. Where each one
    ''' appears depends only on the grid it is added to.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so GroupBox7 would clash with a field named groupBox7.
    ''' The capital letter here, and on Label65 and Label66, does not separate these controls from
    ''' the lower-case ones.
    ''' </summary>
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtRecvNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingLine As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label66 is declared before Label65, but field order has no effect on layout, tab order or
    ''' z-order. Those come from each control's properties and from the order controls are added to
    ''' their parent.
    ''' </summary>
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents BtnLineState As System.Windows.Forms.Button

	''' <summary>
	''' A Boolean field starts as False until assigned. Because it is Protected, classes derived
	''' from this form can also read and change it, not just this class.
	''' </summary>
	Protected bLogin As Boolean
	''' <summary>
	''' bAlreayLogined also starts as False. Nothing in these declarations ties it to bLogin, so
	''' each flag changes only when code assigns it directly.
	''' </summary>
	Protected bAlreayLogined As Boolean

	''' <summary>
	''' strCONCaller is Nothing, not an empty string, until it is assigned. A Visual Basic =
	''' comparison with "" treats Nothing as equal, but calling a member such as Length on it throws
	''' NullReferenceException.
	''' </summary>
	Protected strCONCaller As String
	''' <summary>
	''' bCONCalling starts as False and, being Protected, can be changed by derived classes as well
	''' as by this class.
	''' </summary>
	Protected bCONCalling As Boolean

End Class
