<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainMenuSelector
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Declares the state of a menu-picking window: one legacy Windows Forms MainMenu, a long run
    ''' of MenuItem fields that can be hung beneath it, two public result fields and twenty-six
    ''' ArrayList fields. Every MenuItem field is declared WithEvents, so any handler written with a
    ''' Handles clause against one of them is attached whenever an object is assigned to that field,
    ''' and detached from the object it held before. The result fields are plain public variables
    ''' rather than properties, so code that shows the window reads them directly afterwards, and
    ''' nothing in these declarations gives them a value. The components container can hold
    ''' IComponent instances so that one Dispose call on it disposes them all together. Each
    ''' ArrayList field starts as Nothing and needs a New ArrayList before anything can be added to
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Menu판매5_8 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매5_9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매6_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매6_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매6_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_7 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매7_8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar1_7 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매8 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_7 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_8 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_10 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_11 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_12 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_13 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매9_14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar1_9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu판매10 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Index is the zero-based position of an item within its parent's MenuItems collection, and it
    ''' can be set. Suppose a parent holds three items at Index 0, 1 and 2. Setting the last one's
    ''' Index to 0 moves it to the front, and the other two shift to 1 and 2.
    ''' </summary>
    Friend WithEvents Menu고객 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar2_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar2_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객5_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객5_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객5_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객5_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객6_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객6_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객6_3 As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' A String field holds Nothing until it is assigned. Calling an instance member such as Length
    ''' on it before then throws NullReferenceException, whereas the VB function Len returns 0 for
    ''' Nothing.
    ''' </summary>
    Public ReturnMenu As String
    ''' <summary>
    ''' An Integer field starts at 0, and 0 is also the Index of the first entry in any MenuItems
    ''' collection. The value alone therefore does not show whether an assignment ever happened.
    ''' </summary>
    Public Returnindex As Integer
    ''' <summary>
    ''' An ArrayList stores every element as Object. Value types are boxed on Add and must be cast
    ''' back with CType or DirectCast when read. Indexes are zero-based, so a list of three items
    ''' accepts 0 to 2, and reading at 3 throws ArgumentOutOfRangeException.
    ''' </summary>
    Private al판매메뉴 As System.Collections.ArrayList
    Private al고객메뉴 As System.Collections.ArrayList
    Private al재고메뉴 As System.Collections.ArrayList
    Private al원장메뉴 As System.Collections.ArrayList
    Private al어음메뉴 As System.Collections.ArrayList
    Private al기타메뉴 As System.Collections.ArrayList
    Private al거래명세표메뉴 As System.Collections.ArrayList
    Private al전표입력메뉴 As System.Collections.ArrayList
    Private al세금계산서메뉴 As System.Collections.ArrayList
    Private al판매현황메뉴 As System.Collections.ArrayList
    Private al순위표메뉴 As System.Collections.ArrayList
    Private al일보월보메뉴 As System.Collections.ArrayList
    Private al회계장부메뉴 As System.Collections.ArrayList
    Private al영업실적메뉴 As System.Collections.ArrayList
    Private al영업원장메뉴 As System.Collections.ArrayList
    Private al라벨메뉴 As System.Collections.ArrayList
    Private al재고보고서메뉴 As System.Collections.ArrayList
    Private al재고조사서메뉴 As System.Collections.ArrayList
    Private al소요량메뉴 As System.Collections.ArrayList
    Private al지점메뉴 As System.Collections.ArrayList
    Private al복수거래원장메뉴 As System.Collections.ArrayList
    Private al부가세원장메뉴 As System.Collections.ArrayList
    Private al발주관리메뉴 As System.Collections.ArrayList
    Private al수주관리메뉴 As System.Collections.ArrayList
    Private al환경설정메뉴 As System.Collections.ArrayList
    ''' <summary>
    ''' An ArrayList grows its capacity by doubling when full, so Add does not fail for lack of room
    ''' in normal use. Count, not Capacity, gives the number of elements actually stored, and it
    ''' starts at 0 after New.
    ''' </summary>
    Private al파일메뉴 As System.Collections.ArrayList

End Class
