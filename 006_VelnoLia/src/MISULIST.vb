Partial Public Class MISULIST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the designer-created components that Dispose releases. It stays Nothing when no such
    ''' components were added, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' This is an untyped Object array. Every element reaching it is boxed, so readers must cast it
    ''' back to the type that was stored.
    ''' </summary>
    Private objValues() As Object
    Private intIndex As Integer
    Private strText1 As String
    Private strText2 As String
    Private strText3 As String
    Private strText4 As String
    Private strText5 As String
    Private strText6 As String
    Private strText7 As String
    Private strText8 As String
    ''' <summary>
    ''' In a VB.NET declaration with a comma list, every name takes the trailing type. So each of
    ''' these seven fields is an Integer that starts at 0.
    ''' </summary>
    Private intValue1, intValue2, intValue3, intValue4, intValue5, intValue6, intValue7 As Integer
    ''' <summary>
    ''' Decimal keeps base-10 amounts exact. Sums of money therefore avoid the rounding drift of
    ''' Double. Like every Decimal field here, these start at 0 until assigned.
    ''' </summary>
    Private decAmount1, decAmount2, decAmount3, decAmount4, decAmount5, decAmount6 As Decimal
    Private intValue8, intValue9 As Integer
    Private intValue10, intValue11, intValue12, intValue13 As Integer
    ''' <summary>
    ''' Boolean fields start as False. Any logic reading a flag before it is set sees False.
    ''' </summary>
    Private blnFlag1 As Boolean
    Private blnFlag2 As Boolean
    ''' <summary>
    ''' A background thread may not touch the form's controls directly. Windows Forms requires
    ''' control access on the thread that created the handle, so any UI update from this thread has
    ''' to go through Invoke or BeginInvoke.
    ''' </summary>
    Private workThread As System.Threading.Thread
    Private intValue14 As Integer
    Private blnFlag3 As Boolean
    Private intValue15 As Integer
    ''' <summary>
    ''' This is typed as System.Array, so element type and rank are fixed only by whatever is
    ''' assigned. Reading it needs GetValue or a cast.
    ''' </summary>
    Private arrData As System.Array
    Private strText9 As String
    Private strText10 As String
    Private intValue16 As Integer
    Private intValue17 As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Code comparing or measuring them
    ''' must allow for Nothing.
    ''' </summary>
    Private strText11 As String
    Private strText12 As String
    Private intValue18 As Integer
    Private strText13 As String
    Private strText14 As String
    Private strText15 As String
    Private strText16 As String
    Private strText17 As String
    ''' <summary>
    ''' Both arrays stay Nothing until sized or assigned. Indexing them before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Private strItems() As String
    Private intItems() As Integer
    Private strText18 As String
    Private strText19 As String
    Private strText20 As String
    Private strText21 As String
    Private strText22 As String
    Private blnFlag4 As Boolean
    Private blnFlag5 As Boolean
    Private blnFlag6 As Boolean
    ''' <summary>
    ''' Each declaration line shares one type across its whole comma list. Every amount from
    ''' decAmount7 through decAmount45 is therefore a Decimal starting at 0.
    ''' </summary>
    Private decAmount7, decAmount8, decAmount9, decAmount10, decAmount11, decAmount12 As Decimal
    Private decAmount13, decAmount14, decAmount15, decAmount16, decAmount17, decAmount18, decAmount19, decAmount20, decAmount21, decAmount22 As Decimal
    Private decAmount23, decAmount24, decAmount25, decAmount26, decAmount27, decAmount28, decAmount29, decAmount30, decAmount31, decAmount32 As Decimal
    Private decAmount33, decAmount34, decAmount35, decAmount36, decAmount37, decAmount38, decAmount39, decAmount40 As Decimal
    Private decAmount41, decAmount42, decAmount43, decAmount44, decAmount45 As Decimal
    Private strText23, strText24, strText25, strText26, strText27 As String
    Private decAmount46, decAmount47, decAmount48, decAmount49, decAmount50, decAmount51, decAmount52, decAmount53, decAmount54, decAmount55 As Decimal
    Private decAmount56, decAmount57, decAmount58, decAmount59, decAmount60, decAmount61, decAmount62 As Decimal
    Private decAmount63, decAmount64, decAmount65, decAmount66, decAmount67, decAmount68, decAmount69, decAmount70, decAmount71, decAmount72 As Decimal
    Private decAmount73, decAmount74, decAmount75, decAmount76, decAmount77, decAmount78, decAmount79, decAmount80, decAmount81, decAmount82 As Decimal
    Private decAmount83, decAmount84, decAmount85, decAmount86, decAmount87, decAmount88, decAmount89, decAmount90, decAmount91, decAmount92 As Decimal
    Private decAmount93 As Decimal
    Private strText28, strText29, strText30, strText31, strText32, strText33, strText34, strText35, strText36, strText37 As String
    Private intValue19 As Integer
    Private decAmount94, decAmount95 As Decimal
    ''' <summary>
    ''' Holds a reference to one IL91_BIGO2 instance. The field starts as Nothing until one is
    ''' assigned.
    ''' </summary>
    Private bigoForm As IL91_BIGO2
    ''' <summary>
    ''' Holds a reference to one frmPRINT instance. It also starts as Nothing.
    ''' </summary>
    Private printForm As frmPRINT

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on the explicit Dispose path. During finalization
        ' they may already have been finalized, so touching them then is skipped.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form.Dispose must run on both paths so the window handle and base resources are
        ' released. Skipping it would leak the handle.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets handlers attach with Handles clauses. Assigning a different control to one
    ''' of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox gives back a string, so any numeric or code comparison on the range text has to
    ''' handle empty or non-matching input.
    ''' </summary>
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons that share a parent container are mutually exclusive. Checking one clears the
    ''' others automatically.
    ''' </summary>
    Friend WithEvents rd미수미지급 As System.Windows.Forms.RadioButton
    Friend WithEvents rd미수 As System.Windows.Forms.RadioButton
    Friend WithEvents rd미지급 As System.Windows.Forms.RadioButton
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전체출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck당월매출 As System.Windows.Forms.CheckBox
    Friend WithEvents ck당월출금 As System.Windows.Forms.CheckBox
    Friend WithEvents ck당월매입 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전월잔액 As System.Windows.Forms.CheckBox
    Friend WithEvents ck당월입금 As System.Windows.Forms.CheckBox
    Friend WithEvents ck당월발생 As System.Windows.Forms.CheckBox
    Friend WithEvents ck당월잔액 As System.Windows.Forms.CheckBox
    Friend WithEvents ck가거래처제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck공란거래처제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped to Minimum and Maximum. Using it as an integer
    ''' needs an explicit conversion.
    ''' </summary>
    Friend WithEvents kind시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents kind끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Its handlers can update PBar1, lbPer or
    ''' lbTIME without marshalling, unlike code on workThread.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb양식선택 As System.Windows.Forms.GroupBox
    Friend WithEvents gb포함조건 As System.Windows.Forms.GroupBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래처구분범위 As System.Windows.Forms.GroupBox
    Friend WithEvents gb잔액출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck제외거래처포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents gb기타옵션 As System.Windows.Forms.GroupBox
    Friend WithEvents ck간이자산평가검증용 As System.Windows.Forms.CheckBox
    Friend WithEvents ck휴대폰문자메시지 As System.Windows.Forms.CheckBox
    Friend WithEvents ck일평균미수인쇄 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This checkbox pairs with tb소계, which also arrives as free text. Reading it as a count needs
    ''' parsing and a guard against zero or non-numeric input.
    ''' </summary>
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents lb소계 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other text boxes, this returns raw user text with no format enforced by the
    ''' control.
    ''' </summary>
    Friend WithEvents tb자유범위 As System.Windows.Forms.TextBox
    Friend WithEvents bt디엠라벨로 As System.Windows.Forms.Button
    Friend WithEvents bt휴대폰문자메시지 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck한건소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents ck월별미수당월제외 As System.Windows.Forms.CheckBox
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents ck소계만출력 As System.Windows.Forms.CheckBox
End Class
