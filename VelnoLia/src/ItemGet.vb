Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    Public is포스 As Boolean
    ''' <summary>
    ''' Class-level Dim is Private in Visual Basic, so this field and the other Dim fields are
    ''' visible only inside ItemGet and its other partial files; Boolean fields start as False.
    ''' </summary>
    Dim is전체보기상태 As Boolean
    Private Is영카트연동시_세트추가 As Boolean
    ''' <summary>
    ''' A String field starts as Nothing, not an empty string, until it is assigned, so a Length or
    ''' method call on it before assignment throws NullReferenceException.
    ''' </summary>
    Private IStory As String
    Dim mn중점 As Integer   '항목과 항목템플릿에서 데이터를 에러없이 가져오는 기준점(컬럼숫자) 선택된 아이템의 첫번째 항목 시작점에 data를 가지고 있음'
    Dim m기본수 As Integer                '항목과 항목템플릿에서 에러처리없이 가져온 기본 정보수 입력지점 우회처리.
    Dim m템플수 As Integer
    Dim dt읽기전용 As String
    ''' <summary>
    ''' While an OleDbDataReader on this connection is open, the connection cannot run another
    ''' command, so the reader has to be closed before the connection is reused.
    ''' </summary>
    Dim m검색자료 As OleDb.OleDbConnection
    Dim mm검색자료 As OleDb.OleDbCommand
    ''' <summary>
    ''' An OleDbCommandBuilder generates insert, update and delete commands only for the adapter it
    ''' is attached to, and only when that adapter's select query returns a primary key or unique
    ''' column.
    ''' </summary>
    Dim m작성자료, m작성자료항목 As OleDb.OleDbCommandBuilder

    ''' <summary>
    ''' A data reader moves forward only; once a row is read it cannot be read again without running
    ''' the command again.
    ''' </summary>
    Dim m검색자료읽기 As OleDb.OleDbDataReader
    ''' <summary>
    ''' Every DataTable and adapter field stays Nothing until it is created or filled, so any code
    ''' that reads it earlier fails with NullReferenceException.
    ''' </summary>
    Dim 템플릿테이블 As DataTable
    Dim 항목테이블 As DataTable
    ''' <summary>
    ''' DataAdapter.Update writes only rows whose RowState is Added, Modified or Deleted, and after
    ''' a successful update those rows are marked Unchanged.
    ''' </summary>
    Dim m작성자료Adapter As OleDb.OleDbDataAdapter
    Dim 품목Table As DataTable
    Dim m작성자료항목Adapter As OleDb.OleDbDataAdapter
    Dim 항목별자료테이블 As DataTable
    Dim 읽기전용 As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Array fields are Nothing until they are assigned, and a VB array declared with upper bound k
    ''' holds k+1 items, for example 0 to 9 holds ten.
    ''' </summary>
    Private mn숫자체크 As Integer()
    Private 필드이름s As String()
    Private edBakeArray As System.Windows.Forms.TextBox()

    ''' <summary>
    ''' Holds one column object, not a value; the values are read through a DataRow indexed by this
    ''' column.
    ''' </summary>
    Private dt텍스트박스 As System.Data.DataColumn

    '행제어 숫자'
    Private nx As Integer
    Private ny As Integer
    Private double기본수 As Integer   '항목과 항목템플릿에서 에러처리없이 가져온 기본 정보수 입력지점 우회처리.
    Dim is읽기전용 As Boolean
    Private 서식경로 As String
    Private m As Integer
    Private n As Integer
    Private 품명 As String
    Private 관리코드 As String
    Private 규격 As String
    Private 그룹 As String
    Private 섹션 As String
    Private 사이즈 As String
    Private 색상 As String
    ''' <summary>
    ''' ArrayList stores items as Object, so Integer or Decimal values are boxed and must be cast
    ''' back when they are read.
    ''' </summary>
    Private 피벗필드s As System.Collections.ArrayList
    Private 피벗필드r As System.Collections.ArrayList
    Private mn계송품수 As Integer
    Private 단가필드명s As String()
    Private edArray As System.Windows.Forms.TextBox()
    Private 현재텍스트박스 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Starts at 0, which is also the index of the first row, so the default value cannot be told
    ''' apart from a real selection of row 0.
    ''' </summary>
    Private mn선택Row As Integer
    ''' <summary>
    ''' Both flags start as False until code in the class sets them.
    ''' </summary>
    Private is저장상태 As Boolean
    Private is단가계산허용 As Boolean
    ''' <summary>
    ''' Stays Nothing until an ArrayList is created; Add on it before that throws.
    ''' </summary>
    Private 최근검색목록 As System.Collections.ArrayList
    ''' <summary>
    ''' These label and text box arrays hold references to controls, not copies, so setting Text
    ''' through an element changes the control on the form.
    ''' </summary>
    Private lbPER배열 As System.Windows.Forms.Label()
    Private tb단가배열 As System.Windows.Forms.TextBox()

#Region " Windows 폼 디자이너에서 생성한 코드 "

    '폼 개체의 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly, so managed components are
        ' released only on that path and never from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, whichever way the method is entered, so the form's window
        ' handle and child controls are released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses, and Friend
    ''' makes the controls reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents bt중복검사 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt제조처리 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents cb대분류 As System.Windows.Forms.ComboBox
    Friend WithEvents cb세무처리 As System.Windows.Forms.ComboBox
    Friend WithEvents tb비고2 As System.Windows.Forms.TextBox
    Friend WithEvents cb품목구분 As System.Windows.Forms.ComboBox
    Friend WithEvents tbAS재고 As System.Windows.Forms.TextBox
    Friend WithEvents tb적정재고 As System.Windows.Forms.TextBox
    Friend WithEvents tb박스입수 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents tb현재고 As System.Windows.Forms.TextBox
    Friend WithEvents tb단위 As System.Windows.Forms.TextBox
    Friend WithEvents tb관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents gb이월자료 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal and must stay within Minimum and Maximum; setting a value
    ''' outside that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tb이월단가 As System.Windows.Forms.TextBox
    Friend WithEvents tb이월재고 As System.Windows.Forms.TextBox
    Friend WithEvents gb품목사진 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the old one, so the old image's
    ''' resources are released only when that image is disposed.
    ''' </summary>
    Friend WithEvents pb품목사진 As System.Windows.Forms.PictureBox
    Friend WithEvents bt품목사진 As System.Windows.Forms.Button
    Friend WithEvents bt확대 As System.Windows.Forms.Button
    Friend WithEvents bt사진삭제 As System.Windows.Forms.Button
    Friend WithEvents lb품목사진 As System.Windows.Forms.Label
    Friend WithEvents gb기본단가 As System.Windows.Forms.GroupBox
    Friend WithEvents tb소비가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고B가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고A가 As System.Windows.Forms.TextBox
    Friend WithEvents tb입고가 As System.Windows.Forms.TextBox
    Friend WithEvents bt지점처리 As System.Windows.Forms.Button
    Friend WithEvents gb확장단가 As System.Windows.Forms.GroupBox
    Friend WithEvents tb출고H가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고I가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고G가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고D가 As System.Windows.Forms.TextBox
    Friend WithEvents ctm최근검색2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색10 As System.Windows.Forms.MenuItem
    Friend WithEvents bt과거검색이력 As System.Windows.Forms.Button

    Friend WithEvents pn육류이력제 As System.Windows.Forms.Panel
    Friend WithEvents pn철강 As System.Windows.Forms.Panel
    Friend WithEvents lb구조율 As System.Windows.Forms.Label
    Friend WithEvents lb비중 As System.Windows.Forms.Label
    Friend WithEvents tb철강비중 As System.Windows.Forms.TextBox
    Friend WithEvents tb철강구조율 As System.Windows.Forms.TextBox
    Friend WithEvents cb철강종류 As System.Windows.Forms.ComboBox
    Friend WithEvents cb주종 As System.Windows.Forms.ComboBox
    Friend WithEvents tb색상지정 As System.Windows.Forms.TextBox
    Friend WithEvents bt색상지정 As System.Windows.Forms.Button
    Friend WithEvents bt세부정보쇼핑몰 As System.Windows.Forms.Button
    Friend WithEvents ckLOT처리 As System.Windows.Forms.CheckBox
    Friend WithEvents lbPER3 As System.Windows.Forms.Label
    Friend WithEvents lbPER2 As System.Windows.Forms.Label
    Friend WithEvents lbPER1 As System.Windows.Forms.Label
    Friend WithEvents lbPER10 As System.Windows.Forms.Label
    Friend WithEvents lbPER9 As System.Windows.Forms.Label
    Friend WithEvents lbPER8 As System.Windows.Forms.Label
    Friend WithEvents lbPER7 As System.Windows.Forms.Label
    Friend WithEvents lbPER6 As System.Windows.Forms.Label
    Friend WithEvents lbPER5 As System.Windows.Forms.Label
    Friend WithEvents lbPER4 As System.Windows.Forms.Label
    Friend WithEvents tb박스품목검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt박스품목검색 As System.Windows.Forms.Button
    Friend WithEvents lb박스품목내부코드 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cb포인트 As System.Windows.Forms.ComboBox
    Friend WithEvents pn온라인주문수량제한 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb온라인주문제한_총주문 As System.Windows.Forms.TextBox
    Friend WithEvents tb온라인주문제한_지점별 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt클라우드 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can change controls
    ''' directly; it raises nothing until Enabled is True or Start is called.
    ''' </summary>
    Friend WithEvents tm클라우드체커 As System.Windows.Forms.Timer
    ''' <summary>
    ''' When DropDownStyle is DropDownList, SelectedIndex is -1 while nothing is chosen.
    ''' </summary>
    Friend WithEvents cb샵연동 As System.Windows.Forms.ComboBox
    Friend WithEvents tb평균매출일 As System.Windows.Forms.TextBox
    Friend WithEvents tb여유수량 As System.Windows.Forms.TextBox
    Friend WithEvents bt바코드변환 As System.Windows.Forms.Button
#End Region

End Class
