Imports dz = DzActiveX.Common
Imports DzHELP
Imports dz1

Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Callers add item codes and quantities, or outside-made output rows, to the lists right after New.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        al품목코드기억 = New ArrayList
        al품목수량기억 = New ArrayList
        al출력사항외부제작 = New ArrayList
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created no components that need it, so this
        ' check avoids a NullReferenceException; disposing is False on the finalizer path, where
        ' managed objects must not be touched.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base Form always releases its own
        ' resources after this class has released its components.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정하십시오.  
    'Windows Form 디자이너를 사용하여 수정하고 코드 편집기를 사용하지 마십시오.
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each control is a class-level field so every method of the class can reach it by name, and
    ''' WithEvents lets methods handle its events with a Handles clause.
    ''' </summary>
    Friend WithEvents cb바코드1_항목1 As System.Windows.Forms.ComboBox
    Friend WithEvents cb바코드1_항목2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cb바코드1_항목3 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cb바코드1_항목4 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cb바코드1_항목5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cb바코드1_항목1_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents bt바코드1_저장 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt바코드1_디폴트 As System.Windows.Forms.Button
    Friend WithEvents bt바코드1_테스트인쇄 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each FpSpread field is paired with a SheetView field; the FpSpread is the control on the
    ''' form, and the SheetView holds that sheet's rows, columns and cell values.
    ''' </summary>
    Friend WithEvents Fp전체여백 As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Public, so code outside this class can read or replace these lists; ArrayList stores Object,
    ''' so each item needs a cast when read, and each list is Nothing until assigned.
    ''' </summary>
    Public al품목코드기억 As ArrayList
    Public al품목수량기억 As ArrayList
    Public al출력사항외부제작 As ArrayList
    ''' <summary>
    ''' Class-level value fields start at their defaults: 0 for Integer and False for Boolean.
    ''' </summary>
    Dim m정수1 As Integer
    Dim m정수2 As Integer
    Dim is초기화완료 As Boolean
    ''' <summary>
    ''' Arrays declared without a size are Nothing until assigned or ReDim'd, so reading Length or
    ''' an element first throws a NullReferenceException.
    ''' </summary>
    Dim m문자배열1() As String
    Dim m문자배열2() As String
    Dim m문자배열3() As String
    Dim m문자열1 As String
    Dim m문자열2 As String
    Dim m문자열3 As String
    ''' <summary>
    ''' Each fp유틸 field is Nothing until assigned.
    ''' </summary>
    Dim fp주유틸 As fp유틸
    Dim fp보조유틸 As fp유틸
    Dim fp거래유틸 As fp유틸
    Dim m행번호1 As Integer
    Dim m행번호2 As Integer
    ''' <summary>
    ''' At class level, Dim already means Private, so this field has the same access as the Dim
    ''' fields around it.
    ''' </summary>
    Private m시트스킨 As FarPoint.Win.Spread.SheetSkin
    Dim m출력수 As Integer                                  '출력 수 체크
    ''' <summary>
    ''' Nothing until ReDim'd or assigned; once sized, every element starts at 0.
    ''' </summary>
    Dim m출력수목록() As Integer                            '출력 수 체크
    Dim m출력수문자1 As String                              '출력 수 체크
    Dim m출력수문자2 As String                              '출력 수 체크

    ''' <summary>
    ''' A DataView filters and sorts the rows of its DataTable through RowFilter and Sort without
    ''' copying them, so changes to the table show through the view.
    ''' </summary>
    Dim m품목뷰 As DataView
    ''' <summary>
    ''' In VB.NET, the As String at the end applies to every name in the list, so all eight fields
    ''' are String and start as Nothing.
    ''' </summary>
    Dim m문자1, m문자2, m문자3, m문자4, m문자5, m문자6, m문자7, m문자8 As String
    ''' <summary>
    ''' Both Integer arrays and both String arrays are Nothing until assigned, like the other
    ''' unsized arrays here.
    ''' </summary>
    Dim m양식정수1() As Integer                             '바코드 양식
    Dim m양식정수2() As Integer                             '바코드 양식
    Dim m양식문자배열1() As String                          '바코드 양식
    Dim m양식문자 As String                                 '바코드 양식
    Dim m양식문자배열2() As String                          '바코드 양식
    ''' <summary>
    ''' Each String field is Nothing until assigned, and each array beside it is Nothing until it is
    ''' given a size.
    ''' </summary>
    Dim m설정1 As String
    Dim m설정목록1() As String
    Dim m설정2 As String
    Dim m설정목록2() As String
    Dim m설정3 As String
    Dim m설정목록3() As String
    Dim m설정4 As String

    Dim m설정5 As String
    Dim m설정목록5() As String

    ''' <summary>
    ''' Nothing until a new ArrayList is assigned; after that it grows as items are added and stores
    ''' them as Object.
    ''' </summary>
    Dim m라벨목록 As ArrayList
    Dim m라벨이름() As String                               '라벨의 이름
    ''' <summary>
    ''' Declared separately from the names and rectangles, so nothing in the declarations ties the
    ''' lengths of these arrays together.
    ''' </summary>
    Dim m라벨값() As Integer
    ''' <summary>
    ''' RectangleF uses Single coordinates; once the array is sized, each element starts as an empty
    ''' rectangle with all fields 0.
    ''' </summary>
    Dim m라벨영역() As System.Drawing.RectangleF
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Dim m라벨수 As Integer

    ''' <summary>
    ''' Nothing until an instance is assigned, so any member call on it before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim m지점고정 As C지점고정
End Class
