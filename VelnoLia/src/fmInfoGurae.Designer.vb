<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmInfoGurae
    Inherits fmInfo

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbName As VelnoLia.ucTextBoxE
    Friend WithEvents tbTel1 As VelnoLia.ucTextBoxE
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbTel2 As VelnoLia.ucTextBoxE
    Friend WithEvents tbFax As VelnoLia.ucTextBoxE
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDm As System.Windows.Forms.ComboBox
    Friend WithEvents tbSaup As VelnoLia.ucTextBoxE
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbMan As VelnoLia.ucTextBoxE
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbUp As VelnoLia.ucTextBoxE
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbJong As VelnoLia.ucTextBoxE
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbCode2 As VelnoLia.ucTextBoxE
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbBeep As VelnoLia.ucTextBoxE
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbZip As VelnoLia.ucTextBoxE
    Friend WithEvents tbJuso As VelnoLia.ucTextBoxE
    Friend WithEvents tbJuso2 As VelnoLia.ucTextBoxE
    Friend WithEvents tbZip2 As VelnoLia.ucTextBoxE
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btGetZip1 As VelnoLia.crystalButton
    Friend WithEvents btGetZip2 As VelnoLia.crystalButton
    Friend WithEvents tbJiroDate As VelnoLia.ucTextBoxE
    Friend WithEvents tbBigo3 As VelnoLia.ucTextBoxE
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbJumin As VelnoLia.ucTextBoxE
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpDdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbBank As VelnoLia.ucTextBoxE
    Friend WithEvents tbBankMan As VelnoLia.ucTextBoxE
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbBankNo As VelnoLia.ucTextBoxE
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboDmJuso As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboBalJu As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboVat As System.Windows.Forms.ComboBox
    Friend WithEvents tbSinHan2 As VelnoLia.ucTextBoxE
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbSinHan As VelnoLia.ucTextBoxE
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboKind As System.Windows.Forms.ComboBox
    Friend WithEvents tbBigo4 As VelnoLia.ucTextBoxE
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboDanga As System.Windows.Forms.ComboBox
    Friend WithEvents cbSpPrice As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents nmIwolYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbIwolgum As VelnoLia.ucTextBoxE
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tbBigo1 As VelnoLia.ucTextBoxE
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbBigo2 As VelnoLia.ucTextBoxE
    Friend WithEvents tbMan2 As VelnoLia.ucTextBoxE
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tbGong_per As VelnoLia.ucTextBoxE
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents UcTextBoxE1 As VelnoLia.ucTextBoxE

    Private mKey As String
    Private mRow As System.Data.DataRow
    Private mCollection As Microsoft.VisualBasic.Collection
    Private mIndex As Integer
    Private mLoaded As Boolean
    Private mEdited As Boolean

End Class
