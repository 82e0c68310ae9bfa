Option Explicit On
Imports System.Data.OleDb


Public Class JEJOinput

    ''' <summary>
    ''' Both queries in the Load handler read this value, so the caller must set it before the form
    ''' is shown.
    ''' </summary>
    Public 제품코드 As Integer      ' 조회할 제품의 코드를 넘겨주세요..
    Public INDEX_NO As Integer
    ''' <summary>
    ''' This works both ways. A value above 1 set before showing fills the quantity box. On OK it is
    ''' overwritten with the parsed entry.
    ''' </summary>
    Public 입력제조수량 As Decimal  ' Return 값입니다..
    ''' <summary>
    ''' On OK this is set to the default quantity of the chosen variant, or to 1 when no variants
    ''' were loaded.
    ''' </summary>
    Public 등록제조수량 As Decimal  ' Return 값입니다.
    Public BOM명칭 As String = ""
    ''' <summary>
    ''' This multiplies the box count in a box/piece entry.
    ''' </summary>
    Public nBox As Decimal          ' BOX 단위포장량
    Public is파트리스트발생 As Boolean = True     ' 소모전표 처리시 참조값
    ''' <summary>
    ''' Holds one default quantity per combo entry, in the same index order. It stays empty when
    ''' itemsub2 has no row for the product; otherwise it gets exactly five entries.
    ''' </summary>
    Dim 제조수량 As ArrayList = New ArrayList()
    ''' <summary>
    ''' This stays False until Load ends, so the SelectedIndexChanged raised by selecting index 0
    ''' there cannot overwrite the prefilled quantity.
    ''' </summary>
    Dim B다중BOM사용 As Boolean = False

    Public Sub New()

        'Windows Form 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

    End Sub

    Private Sub JEJOinput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-----------------
        '제조수량 값을 찾는다.
        '-----------------
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, bt취소, bt확인)
        End If

        Dim myConn1 As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim sql As String = "SELECT itm_i1046 FROM ITEMSUB1 WHERE itm_pdcode = " & Me.제품코드 & ""
        Dim myCommand1 As OleDbDataAdapter = New OleDbDataAdapter(sql, myConn1)
        Dim ds1 As DataTable = New DataTable() '데이터 테이블
        myCommand1.Fill(ds1) ' 데이터 테이블에 채우기

        ' The variant picker is disabled when the product has no ITEMSUB1 row.
        If ds1.Rows.Count = 0 Then
            Me.cb다중BOM.Enabled = False
        End If

        myCommand1 = New OleDbDataAdapter("select * from itemsub2 where itm_pcode = " & Me.제품코드, myConn1)
        Dim ds2 As DataTable = New DataTable() '데이터 테이블
        myCommand1.Fill(ds2) ' 데이터 테이블에 채우기
        Dim items As BOM멀티_ITSUB2 = New BOM멀티_ITSUB2

        ' Only the first row is read. Columns itm_remark0 to itm_remark4 each hold one variant: a
        ' blank name becomes "BOM n", and a quantity of zero or less becomes 1.
        If ds2.Rows.Count > 0 Then
            Dim i As Integer = 0
            Do
                items.Decoding(util.NullToStr(ds2.Rows(0)("itm_remark" & i)))
                If items.명칭변경.Length > 0 Then
                    Me.cb다중BOM.Items(i) = items.명칭변경
                Else
                    Me.cb다중BOM.Items(i) = "BOM " & (i + 1)
                End If
                If items.제조수량 > 0 Then
                    Me.제조수량.Add(items.제조수량)
                Else
                    Me.제조수량.Add(1)
                End If

                i = i + 1
            Loop While (i <= 4)
        End If

        ' A caller quantity above 1 wins; otherwise the first variant's default is used, or 1 when
        ' there is none.
        If Me.입력제조수량 > 1 Then
            Me.tb제조수량.Text = Me.입력제조수량
        Else
            If Me.제조수량.Count = 0 OrElse Me.제조수량(0) = 0 Then
                Me.tb제조수량.Text = 1
            Else
                Me.tb제조수량.Text = Me.제조수량(0)
            End If
        End If

        ' This runs while the flag is still False, so the handler exits and the text set above
        ' stays.
        Me.cb다중BOM.SelectedIndex = 0
        Me.B다중BOM사용 = True

    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim s As String = Me.tb제조수량.Text
        ' Text with a slash is read as boxes/pieces. For example, with nBox 10, 3 boxes and 5
        ' pieces give 3*10+5 = 35.
        Dim n As Integer = util.drAT("/", s, False)
        If n > 0 Then
            Dim i수량 As Decimal = util.drVAL(util.SUBS(s, 1, n), True)
            Dim i개수 As Decimal = util.drVAL(util.SUBS(s, n + 1, 10000000), True)
            Me.입력제조수량 = (i수량 * Me.nBox) + i개수
        Else
            Me.입력제조수량 = util.drVAL(Me.tb제조수량.Text, True)
        End If
        Me.is파트리스트발생 = Me.ck소모전표발생.Checked
        Me.INDEX_NO = cb다중BOM.SelectedIndex
        Me.BOM명칭 = cb다중BOM.Text
        ' The list is empty when itemsub2 returned no row.
        If Me.제조수량.Count > 0 Then
            Me.등록제조수량 = Me.제조수량(Me.INDEX_NO)
        Else
            Me.등록제조수량 = 1
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tb제조수량_KeyUp(ByVal sender As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb제조수량.KeyUp
        ' Enter in the quantity box acts like OK.
        If b.KeyCode = Keys.Enter Then
            bt확인_Click(sender, b)
        End If
    End Sub

    ''' <summary>
    ''' The designer enables this timer at 200 ms. It runs once: it hides the dummy button, focuses
    ''' the quantity box, stops itself and only then turns on KeyPreview.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.bt더미.Visible = False
        Me.tb제조수량.Focus()
        Me.Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub

    Private Sub cb다중BOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb다중BOM.SelectedIndexChanged
        If Not Me.B다중BOM사용 Then
            Exit Sub
        End If
        ' This skips when the list is empty or the index has no matching default.
        If Me.cb다중BOM.SelectedIndex < 0 OrElse Me.cb다중BOM.SelectedIndex >= Me.제조수량.Count Then
            Exit Sub
        End If
        Me.tb제조수량.Text = Me.제조수량(Me.cb다중BOM.SelectedIndex)
    End Sub
End Class
