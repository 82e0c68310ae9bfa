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
    Private agzb() As Object
    Private agzc As Integer
    Private agzd As String
    Private agze As String
    Private agzf As String
    Private agzg As String
    Private agzh As String
    Private agzi As String
    Private agzj As String
    Private agzk As String
    ''' <summary>
    ''' In a VB.NET declaration with a comma list, every name takes the trailing type. So each of
    ''' these seven fields is an Integer that starts at 0.
    ''' </summary>
    Private agzl, agzm, agzn, agzo, agzp, agzq, agzr As Integer
    ''' <summary>
    ''' Decimal keeps base-10 amounts exact. Sums of money therefore avoid the rounding drift of
    ''' Double. Like every Decimal field here, these start at 0 until assigned.
    ''' </summary>
    Private agzs, agzt, agzu, agzv, agzw, agzx As Decimal
    Private agzy, agzz As Integer
    Private ahaa, ahab, ahac, ahad As Integer
    ''' <summary>
    ''' Boolean fields start as False. Any logic reading a flag before it is set sees False.
    ''' </summary>
    Private ahae As Boolean
    Private ahaf As Boolean
    ''' <summary>
    ''' A background thread may not touch the form's controls directly. Windows Forms requires
    ''' control access on the thread that created the handle, so any UI update from this thread has
    ''' to go through Invoke or BeginInvoke.
    ''' </summary>
    Private ahag As System.Threading.Thread
    Private ahah As Integer
    Private ahai As Boolean
    Private ahaj As Integer
    ''' <summary>
    ''' This is typed as System.Array, so element type and rank are fixed only by whatever is
    ''' assigned. Reading it needs GetValue or a cast.
    ''' </summary>
    Private a필드정의 As System.Array
    Private ahal As String
    Private aham As String
    Private ahan As Integer
    Private ahao As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Code comparing or measuring them
    ''' must allow for Nothing.
    ''' </summary>
    Private c열변경설정키 As String
    Private c제목설정키 As String
    Private ahar As Integer
    Private ahas As String
    Private ahat As String
    Private ahau As String
    Private ahav As String
    Private ahaw As String
    ''' <summary>
    ''' Both arrays stay Nothing until sized or assigned. Indexing them before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Private ahax() As String
    Private ahay() As Integer
    Private sql조회 As String
    Private ahba As String
    Private ahbb As String
    Private ahbc As String
    Private ahbd As String
    Private ahbe As Boolean
    Private ahbf As Boolean
    Private ahbg As Boolean
    ''' <summary>
    ''' Each declaration line shares one type across its whole comma list. Every amount from
    ''' ahbh through ahct is therefore a Decimal starting at 0.
    ''' </summary>
    Private ahbh, ahbi, ahbj, ahbk, ahbl, ahbm As Decimal
    Private ahbn, ahbo, ahbp, ahbq, ahbr, ahbs, ahbt, ahbu, ahbv, ahbw As Decimal
    Private ahbx, ahby, ahbz, ahca, ahcb, ahcc, ahcd, ahce, ahcf, ahcg As Decimal
    Private ahch, ahci, ahcj, ahck, ahcl, ahcm, ahcn, ahco As Decimal
    Private ahcp, ahcq, ahcr, ahcs, ahct As Decimal
    Private ahcu, ahcv, ahcw, ahcx, ahcy As String
    Private ahcz, ahda, ahdb, ahdc, ahdd, ahde, ahdf, ahdg, ahdh, ahdi As Decimal
    Private ahdj, ahdk, ahdl, ahdm, ahdn, ahdo, ahdp As Decimal
    Private ahdq, ahdr, ahds, ahdt, ahdu, ahdv, ahdw, ahdx, ahdy, ahdz As Decimal
    Private ahea, aheb, ahec, ahed, ahee, ahef, aheg, aheh, ahei, ahej As Decimal
    Private ahek, ahel, ahem, ahen, aheo, ahep, aheq, aher, ahes, ahet As Decimal
    Private aheu As Decimal
    Private ahev, c당월, c전월, c전전월, c3개월전월, c4개월전월, ahfb, ahfc, ahfd, ahfe As String
    Private ahff As Integer
    Private ahfg, ahfh As Decimal
    ''' <summary>
    ''' Holds one IL91_BIGO2 instance, created with the form, that each partner row decodes into.
    ''' </summary>
    Private ahfi As New IL91_BIGO2
    ''' <summary>
    ''' Holds a reference to one frmPRINT instance. It also starts as Nothing.
    ''' </summary>
    Private frm출력 As frmPRINT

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
