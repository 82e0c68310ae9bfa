Option Explicit On

Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that must be disposed with the form; Dispose below touches it only after
    ''' checking it was assigned, because a field that is never assigned stays Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Sub can bind to a WithEvents control's events with a Handles clause. Assigning another
    ''' control to the field moves those bindings to the new instance, and assigning Nothing drops
    ''' them. Friend access lets any code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents cb출력양식 As System.Windows.Forms.ComboBox
    Friend WithEvents ck현금거래내역표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck현재잔액표시 As System.Windows.Forms.CheckBox
    Friend WithEvents cb소계출력 As System.Windows.Forms.ComboBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt복수거래처선택 As System.Windows.Forms.Button
    ''' <summary>
    ''' Like every control declared here, this ListView may only be read or changed from the thread
    ''' that created the form.
    ''' </summary>
    Friend WithEvents lv복수거래처 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Each picker holds a single DateTime. No order between dt1 and dt2 is enforced on these
    ''' fields, so any required order has to be checked wherever they are read.
    ''' </summary>
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbPer As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting PBar1's Value outside its Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop, so its handlers
    ''' may touch controls. Ticks wait while that thread is busy, and none arrive until Enabled is
    ''' True or Start is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb출력양식 As System.Windows.Forms.GroupBox
    Friend WithEvents gb소계조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck견적내역 As System.Windows.Forms.CheckBox
    Friend WithEvents ck발수주내역 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래있는곳만 As System.Windows.Forms.CheckBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents ck소계잔액표시 As System.Windows.Forms.CheckBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래처입력 As System.Windows.Forms.GroupBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents ck관리코드 As System.Windows.Forms.CheckBox
    Friend WithEvents ck한건소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck건별소계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck단위인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck3개월거래집계 As System.Windows.Forms.CheckBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents ck부품전표인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck반품상대위치 As System.Windows.Forms.CheckBox
    Friend WithEvents ck건계라인에대표비고인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck수신처검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ck발신처검색 As System.Windows.Forms.CheckBox
    Friend WithEvents gb원장하단문구인쇄 As System.Windows.Forms.GroupBox
    Friend WithEvents ck거래광고문 As System.Windows.Forms.CheckBox
    Friend WithEvents ck계좌번호 As System.Windows.Forms.CheckBox
    Friend WithEvents ckAS내역인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck셋트입출고제품만인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계색상표시 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck회계거래처자동회계용 As System.Windows.Forms.CheckBox
    Friend WithEvents cb집계합산 As System.Windows.Forms.ComboBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents ck거래처비고2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ck팩스 As System.Windows.Forms.CheckBox
    Friend WithEvents ck주소 As System.Windows.Forms.CheckBox
    Friend WithEvents ck이메일 As System.Windows.Forms.CheckBox
    Friend WithEvents ck휴대폰 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전화번호 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사업번호 As System.Windows.Forms.CheckBox
    Friend WithEvents ck담당 As System.Windows.Forms.CheckBox
    Friend WithEvents ck내부코드 As System.Windows.Forms.CheckBox
    Friend WithEvents ck품목별집계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck상호타이틀 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Any caller holding the form can set or read these Public fields, with no validation and no
    ''' change notification, so a value must be in place before the code that reads it runs.
    ''' </summary>
    Public mCust As Integer
    Public mCustName As String
    Public is모달폼 As Boolean

    ''' <summary>
    ''' An unsized array stays Nothing until ReDim or assignment gives it elements; indexing it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Private mValues() As Object
    Private mStr01 As String
    Private mStr02 As String
    Private mStr03 As String
    Private mStr04 As String
    Private mStr05 As String
    Private mStr06 As String
    Private mStr07 As String
    Private mStr08 As String
    Private mInt01 As Integer
    Private mStr09 As String
    Private mStr10 As String
    Private mStr11 As String
    Private mFlag01 As Boolean
    ''' <summary>
    ''' Code started on this thread runs apart from the UI thread, so it must reach the controls
    ''' above through Invoke or BeginInvoke. A Thread object can be started only once, so each run
    ''' needs a new instance.
    ''' </summary>
    Private mWorker As System.Threading.Thread
    Private mInt02 As Integer
    Private mFlag02 As Boolean
    Private mInt03 As Integer
    Private mArray As System.Array
    Private mStr12 As String
    Private mStr13 As String
    Private mStr14 As String
    Private mStr15 As String
    Private mStr16 As String
    Private mStr17 As String
    Private uoq() As Integer
    Private mInt04 As Integer
    Private mStr18 As String
    Private mStr19 As String

    ''' <summary>
    ''' Each name on a shared declaration line is a separate field with its own default, which is
    ''' Nothing for every String here.
    ''' </summary>
    Private mStr20 As String, mStr21 As String, mStr22 As String, mStr23 As String
    Private mStr24 As String, mStr25 As String

    Private mStr26 As String, mStr27 As String
    Private mStr28 As String, mStr29 As String
    Private mStr30 As String, mStr31 As String
    Private mStr32 As String

    Private mInt05 As Integer
    ''' <summary>
    ''' Decimal fields start at zero and keep their value for the life of the form, so a sum built
    ''' in one includes every earlier addition unless it is set back to zero first.
    ''' </summary>
    Private mDec001 As Decimal
    Private mDec002 As Decimal
    Private mDec003 As Decimal
    Private mStr33 As String
    Private mStr34 As String
    Private mStr35 As String
    Private mStr36 As String
    Private mStr37 As String
    Private mStr38 As String
    Private mStr39 As String
    Private mStr40 As String, mStr41 As String
    Private mInt06 As Integer
    Private mInt07 As Integer
    Private mInt08 As Integer
    Private mInt09 As Integer
    Private mInt10 As Integer
    Private mInt11 As Integer

    Private mDec004 As Decimal
    Private mDec005 As Decimal
    Private mDec006 As Decimal
    Private mDec007 As Decimal
    Private mDec008 As Decimal
    Private mStr42 As String
    Private m적요 As String
    Private mStr44 As String
    Private mStr45 As String
    Private mFlag03 As Boolean
    Private mStr46 As String
    Private mStr47 As String
    Private mInt12 As Integer
    Private mInt13 As Integer, mInt14 As Integer
    Private mInt15 As Integer
    Private uqq As String, mStr49 As String, mStr50 As String, mStr51 As String, uqu As String, mStr53 As String
    ''' <summary>
    ''' These arrays are Nothing until they are sized. ReDim without Preserve discards the existing
    ''' elements and resets them to their defaults.
    ''' </summary>
    Private mDecArr() As Decimal
    Private mStrArr() As String
    Private mInt16 As Integer
    Private mInt17 As Integer
    Private mInt18 As Integer
    Private mInt19 As Integer
    Private mInt20 As Integer

    ''' <summary>
    ''' Every Decimal in these runs is zero at construction and lives as long as the form instance.
    ''' Decimal arithmetic throws OverflowException past its range instead of wrapping.
    ''' </summary>
    Private mDec009 As Decimal, mDec010 As Decimal, mDec011 As Decimal, mDec012 As Decimal, mDec013 As Decimal
    Private mDec014 As Decimal, mDec015 As Decimal, mDec016 As Decimal, mDec017 As Decimal, mDec018 As Decimal
    Private mDec019 As Decimal, mDec020 As Decimal, mDec021 As Decimal, mDec022 As Decimal, mDec023 As Decimal
    Private mDec024 As Decimal, mDec025 As Decimal, mDec026 As Decimal, mDec027 As Decimal, mDec028 As Decimal
    Private mDec029 As Decimal, mDec030 As Decimal, mDec031 As Decimal, mDec032 As Decimal, mDec033 As Decimal
    Private mDec034 As Decimal, mDec035 As Decimal, mDec036 As Decimal, mDec037 As Decimal, mDec038 As Decimal
    Private mDec039 As Decimal, mDec040 As Decimal, mDec041 As Decimal, mDec042 As Decimal, mDec043 As Decimal
    Private mDec044 As Decimal, mDec045 As Decimal, mDec046 As Decimal, mDec047 As Decimal, mDec048 As Decimal
    Private mDec049 As Decimal, mDec050 As Decimal, mDec051 As Decimal, mDec052 As Decimal, mDec053 As Decimal
    Private mDec054 As Decimal, mDec055 As Decimal, mDec056 As Decimal, mDec057 As Decimal, mDec058 As Decimal
    Private mDec059 As Decimal, mDec060 As Decimal, mDec061 As Decimal, mDec062 As Decimal, mDec063 As Decimal
    Private mDec064 As Decimal, mDec065 As Decimal, mDec066 As Decimal, mDec067 As Decimal, mDec068 As Decimal
    Private mDec069 As Decimal, mDec070 As Decimal, mDec071 As Decimal, mDec072 As Decimal, mDec073 As Decimal
    Private mDec074 As Decimal, mDec075 As Decimal, mDec076 As Decimal, mDec077 As Decimal, mDec078 As Decimal
    Private mDec079 As Decimal, mDec080 As Decimal, mDec081 As Decimal, mDec082 As Decimal, mDec083 As Decimal
    Private mDec084 As Decimal, mDec085 As Decimal, mDec086 As Decimal, mDec087 As Decimal, mDec088 As Decimal
    Private mDec089 As Decimal, mDec090 As Decimal, mDec091 As Decimal, mDec092 As Decimal, mDec093 As Decimal
    Private mDec094 As Decimal, mDec095 As Decimal, mDec096 As Decimal, mDec097 As Decimal, mDec098 As Decimal
    Private mDec099 As Decimal, mDec100 As Decimal, mDec101 As Decimal, mDec102 As Decimal, mDec103 As Decimal
    Private mDec104 As Decimal, mDec105 As Decimal, mDec106 As Decimal, mDec107 As Decimal, mDec108 As Decimal
    Private mDec109 As Decimal, mDec110 As Decimal, mDec111 As Decimal, mDec112 As Decimal, mDec113 As Decimal
    Private mDec114 As Decimal, mDec115 As Decimal, mDec116 As Decimal, mDec117 As Decimal, mDec118 As Decimal
    Private mDec119 As Decimal, mDec120 As Decimal, mDec121 As Decimal, mDec122 As Decimal, mDec123 As Decimal
    Private mDec124 As Decimal, mDec125 As Decimal, mDec126 As Decimal, mDec127 As Decimal, mDec128 As Decimal
    Private mDec129 As Decimal, mDec130 As Decimal

    ''' <summary>
    ''' ArrayList fields must be created with New before Add. Items are stored as Object, so value
    ''' types are boxed, and a read with the wrong cast throws InvalidCastException.
    ''' </summary>
    Private mList1 As ArrayList
    Private mList2 As ArrayList
    Private mList3 As ArrayList

    Private m소계증가 As Decimal
    Private m소계감소 As Decimal
    Private m누계증가 As Decimal
    Private m누계감소 As Decimal

    Private mFlag04 As Boolean
    Private mFlag05 As Boolean

    Private m상대거래처코드 As Integer
    Private m상대거래처명 As String

    Private mFlag06 As Boolean
    Private mStr55 As String

    Private mDec135 As Decimal, mDec136 As Decimal, mDec137 As Decimal, mDec138 As Decimal, mDec139 As Decimal
    Private uwp As Decimal, uwq As Decimal, mDec142 As Decimal
    Private mDec143 As Decimal, mDec144 As Decimal, mDec145 As Decimal, mDec146 As Decimal
    Private mDec147 As Decimal, mDec148 As Decimal, mDec149 As Decimal, mDec150 As Decimal
    Private mDec151 As Decimal, uxb As Decimal, mDec153 As Decimal, mDec154 As Decimal
    Private mDec155 As Decimal, mDec156 As Decimal, mDec157 As Decimal, mDec158 As Decimal, mDec159 As Decimal
    Private mDec160 As Decimal, mDec161 As Decimal, mDec162 As Decimal, mDec163 As Decimal, mDec164 As Decimal
    Private mDec165 As Decimal
    Private uxp As Decimal, uxq As Decimal, mDec168 As Decimal, mDec169 As Decimal, mDec170 As Decimal
    Private mDec171 As Decimal, mDec172 As Decimal, mDec173 As Decimal, mDec174 As Decimal, mDec175 As Decimal
    Private mDec176 As Decimal, mDec177 As Decimal, uyb As Decimal, mDec179 As Decimal
    Private mDec180 As Decimal, mDec181 As Decimal, mDec182 As Decimal, mDec183 As Decimal
    Private mDec184 As Decimal, mDec185 As Decimal, mDec186 As Decimal, mDec187 As Decimal
    Private mDec188 As Decimal, mDec189 As Decimal, mDec190 As Decimal, mDec191 As Decimal
    Private uyp As Decimal, uyq As Decimal, mDec194 As Decimal, mDec195 As Decimal
    Private mDec196 As Decimal, mDec197 As Decimal, mDec198 As Decimal, mDec199 As Decimal
    Private mDec200 As Decimal, mDec201 As Decimal, mDec202 As Decimal, mDec203 As Decimal, uzb As Decimal
    Private mDec205 As Decimal, mDec206 As Decimal, mDec207 As Decimal, mDec208 As Decimal, mDec209 As Decimal
    Private mDec210 As Decimal, mDec211 As Decimal, mDec212 As Decimal

    Private mList4 As ArrayList
    Private mInt22 As Integer
    ''' <summary>
    ''' A DataTable field is Nothing until assigned. Rows stay in a table until Clear or
    ''' Rows.Remove, so filling the same table again appends to the rows already there.
    ''' </summary>
    Private mTable1 As DataTable
    Private mTable2 As DataTable
    ''' <summary>
    ''' Both bounds of this two-dimensional array are fixed by ReDim, and ReDim Preserve can change
    ''' only the last dimension.
    ''' </summary>
    Private mStrGrid(,) As String
    Private mPrintForm1 As frmPRINT
    Private mPrintForm2 As frmPRINT
    Private mInt23 As Integer
    Private mInt24 As Integer
    Private uzt As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("GURMAN.uzt")
    Private uzu As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("GURMAN.uzu")
    Private m화면설정값 As String
    Private mTable3 As DataTable

    ''' <summary>
    ''' Dispose() calls this with disposing True, and the finalizer calls it with False. Only the
    ''' True path touches components, because during finalization other managed objects may already
    ''' have been finalized.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso stops at a False disposing, so the container is left alone during finalization,
        ' and the Nothing check keeps a form without a container from throwing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the Form releases its window handle and disposes
        ' its child controls; skipping it would leak those resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
