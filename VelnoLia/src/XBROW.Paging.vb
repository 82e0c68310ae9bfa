Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    '탐색기에서 외부로 호출됨 - 기본폼이 같더라도 다른 메뉴로 부를 수 있음... 
    '부른폼에서는 WORK에 따라 가변값을 조정한다. 

    ''' <summary>
    ''' Guard for the row-height handler: while it is False the handler exits, and the handler
    ''' clears it so the resizes it makes itself do not re-enter.
    ''' </summary>
    Private is행높이조정 As Boolean

    'DISPLAY
    '--------------------------------------------------------------------------------

    ''' <summary>
    ''' Fallback colour for each of the nine slots, used when a saved entry gives no red, green or
    ''' blue part.
    ''' </summary>
    Private 기본색목록() As Color

    ''' <summary>
    ''' The saved colour string split on ";", padded to nine entries before use.
    ''' </summary>
    Private 저장색목록() As String

    '20060918
    ''' <summary>
    ''' Passed to the print form as its default width and font settings.
    ''' </summary>
    Dim atgj, atgk As String

    ''' <summary>
    ''' Holds the ten recent-search menu items, addressed by index 0 to 9.
    ''' </summary>
    Dim 최근검색메뉴 As New System.Collections.ArrayList
    Dim atgq As Object
    Private d마지막페이지 As Double
    ''' <summary>
    ''' Set to True when the page box is clicked.
    ''' </summary>
    Private is페이지클릭 As Boolean

    ''' <summary>
    ''' Reads saved colours only when p컬러자료 is empty; otherwise the split works on p컬러자료 itself,
    ''' and any slot it does not give falls back to its default in 기본색목록.
    ''' </summary>
    Public Sub F사용자컬러읽기(ByVal p컬러자료 As String)
        Dim strData As String = ""
        Dim Company As String = ""
        Dim Section As String = "_항목인터넷_COLOR"
        Try
            '2014 01 06 2호점  한방에서 250M인터넷시 약간의 DELAY로 항목색깔설정 FOR 화면리로딩시
            If p컬러자료 = "" Then
                strData = util.cfgRead(Section, Company, "")
            Else
                strData = p컬러자료
            End If
            ' ReDim Preserve extends the array to nine entries so indexes 0 to 8 always exist;
            ' added entries are Nothing and also fall back to defaults.
            저장색목록 = Split(strData, ";")

            ReDim Preserve 저장색목록(8)
            For 행 As Integer = 0 To 8
                ' Any exception leaves the loop, and the Catch ignores it, so slots already set
                ' keep their new colour and later slots keep what they had.
                ac컬러(행) = F사용자색(저장색목록(행), 기본색목록(행))
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Parses "alpha,red,green,blue", filling any missing part with -1. For example, "255,10,20,30"
    ''' gives FromArgb(255,10,20,30).
    ''' </summary>
    Private Function F사용자색(ByVal p자료 As String, ByVal p기본색 As Color) As Color
        Dim s() As String = Split(p자료, ",")
        Dim n(3) As Integer
        For i As Integer = 0 To 3
            If s.Length > i Then
                n(i) = drVAL(s(i), True)
            Else
                n(i) = -1
            End If
        Next
        ' Only when red, green and blue are all missing is the default used. "255" alone gives the
        ' default, but "255,10" leaves green and blue at -1, and FromArgb throws on values outside
        ' 0 to 255.
        If n(1) = -1 AndAlso n(2) = -1 AndAlso n(3) = -1 Then Return p기본색

        Return Color.FromArgb(n(0), n(1), n(2), n(3))
    End Function

    '--------------------------------------------------------------------------------

    Private Sub FpItem_RowHeightChanged(ByVal por As Object, ByVal e As RowHeightChangedEventArgs) Handles FpItem.RowHeightChanged
        If is행높이조정 = False Then Exit Sub
        is행높이조정 = False
        ' Uses the first changed row's new height for every row and for the default row height, so
        ' all rows stay the same height.
        Dim row As Integer = e.RowList(0).row
        lstitem.Rows(0, lstitem.RowCount - 1).Height = lstitem.Rows(row).Height
        DirectCast(lstitem.Rows.Default, FarPoint.Win.Spread.Row).Height = lstitem.Rows(row).Height
        is행높이조정 = True
        F시트조정()
    End Sub

    '20060918 
    Private Sub ctm인쇄_Click(ByVal 발신자 As Object, ByVal e As System.EventArgs) Handles ctm인쇄.Click
        ' With no rows there is nothing to print, so no print form is created.
        If lstitem.RowCount = 0 Then Exit Sub
        Dim frm인쇄기 As New frmPRINT

        config.al독립폼.Add(New Object() {frm인쇄기, "ico"})

        frm인쇄기.spFIELD = f.spFIELD

        ' Sets up the print form's columns from f's field and extend settings before its title,
        ' defaults and grid are set.
        frm인쇄기.F항목변경값불러오기(atgh, 0)
        frm인쇄기.spEXTEND = f.spEXTEND

        '타이틀
        If cfgRead(atgi, "", "") <> "" Then
            frm인쇄기.Text = TRIM(cfgRead(atgi, "", ""))
        Else
            Select Case WORK
                Case "인터넷"
                    frm인쇄기.Text = "환자정보"
                Case "공급처"
                    frm인쇄기.Text = SaName("공급처") & "현황"
                Case "거래처"
                    frm인쇄기.Text = "거래처"
            End Select
        End If
        frm인쇄기.Title = frm인쇄기.Text

        frm인쇄기.c환경폭디폴트 = atgj
        frm인쇄기.c환경폰트디폴트 = atgk
        frm인쇄기.fp정의(True, True)

        Dim row, col As Integer
        frm인쇄기.fpS.RowCount = lstitem.RowCount
        For row = 0 To lstitem.RowCount - 1
            ' Copies only as many columns as f.spFIELD has entries, so column order in lstitem
            ' must match that field list.
            For col = 0 To f.spFIELD.GetUpperBound(0)
                frm인쇄기.fpS.Cells(row, col).Text = lstitem.Cells(row, col).Text
            Next
        Next
        ' When the preview setting is 0 the print form opens inside n메인폼; otherwise it opens as a
        ' separate window.
        If cfg숫자("인터넷인쇄미리보기", "", "") = 0 Then
            frm인쇄기.MdiParent = n메인폼
        End If


        frm인쇄기.Show()

    End Sub

    Private Sub FpItem_TopChange(ByVal 발신자 As Object, ByVal e As FarPoint.Win.Spread.TopChangeEventArgs) Handles FpItem.TopChange
    End Sub

    Private Sub bt과거검색이력_Click(ByVal 발신자 As Object, ByVal e As System.EventArgs) Handles bt과거검색이력.Click
        최근검색목록읽기()
        ct최근검색처.Show(bt과거검색이력, New Point(18, 0))
    End Sub

    Private Sub ctm최근검색_Click(ByVal por As Object, ByVal e As System.EventArgs) _
    Handles ctm최근검색1.Click, _
    ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, ctm최근검색5.Click, _
    ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, ctm최근검색9.Click, _
    ctm최근검색10.Click
        ' Menu text starting with a positive number reruns that saved search. Otherwise, SUBS from
        ' position 8 skips the number-and-parenthesis prefix that 최근검색추가 writes, and the rest is
        ' searched as text.
        Dim 번호 As Integer = drVAL(por.Text, True)
        If 번호 > 0 Then
            최근검색실행(번호)
        Else
            tb검색.Text = SUBS(por.Text, 8, 10000000)
            최근검색실행()
        End If
    End Sub

    Private Sub 최근검색실행(Optional ByVal 번호 As Integer = 0)
        If 번호 > 0 Then
            ' Reloading needs ItemForm, DataLoad and Display in this order, with the new criteria
            ' set first.
            sql검색 = "검색번호=" & 번호
            ItemForm()
            DataLoad(True)
            Display()
            Me.Cursor = Cursors.Arrow
            FpItem.Focus()
        Else
            ' EVENT 만들어 버림 
            bt검색_Click(New Object, New EventArgs)
        End If
    End Sub

    Private Sub 최근검색목록읽기() '20070122
        ' The saved list for this WORK is separated by Chr(30), and its first ten parts become the
        ' text of the ten menu items.
        Dim s검색자료() As String = drSPLIT(cfgRead(WORK & "_검색자료", "", ""), Chr(30), 10, 1000)
        Dim row As Integer
        For row = 0 To 9
            최근검색메뉴.Item(row).Text = s검색자료(row)
        Next
    End Sub

    Private Sub 최근검색추가(ByVal 검색번호 As Integer, ByVal 검색명 As String)
        Dim t검색명 As String = STRZERO(검색번호, 6) & "(" & 검색명
        최근검색목록읽기()
        ' Only the top entry is checked, so running an older search again adds a second copy of it
        ' at the top.
        If ctm최근검색1.Text = t검색명 Then Exit Sub
        Dim row As Integer
        ' Shifts the entries down one place and drops the tenth. For example, with A to J stored,
        ' adding K gives K, A to I.
        For row = 9 To 1 Step -1
            최근검색메뉴.Item(row).Text = 최근검색메뉴.Item(row - 1).Text
        Next
        ctm최근검색1.Text = t검색명

        Dim s저장 As String = ""
        For row = 0 To 9
            ' Every entry, the last one included, is followed by Chr(30) when the list is saved
            ' under WORK & "_검색자료".
            s저장 &= 최근검색메뉴.Item(row).Text & Chr(30)
        Next row
        cfg(WORK & "_검색자료", s저장)

    End Sub

    Private Sub ctm거래처코드합병_Click(ByVal por As Object, _
    ByVal e As System.EventArgs) Handles ctm거래처코드합병.Click
        Dim RTN As Integer
        Dim x As GURMOVE
        RTN = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub           '0건이면 넘긴다
        ' Takes the code and name of the active row and hands them to the merge dialog as its
        ' outside-call data.
        Now항목코드 = lstitem.Cells(RTN, posCODE).Value
        Now항목명 = lstitem.Cells(RTN, posNAME).Value
        x = New GURMOVE
        x.WORK = "거래처"
        x.p외부호출정보 = New Object() {Now항목코드, Now항목명}
        x.ShowDialog()
    End Sub

    Private Sub tabControl_SelectedIndexChanged(ByVal por As Object, ByVal e As System.EventArgs) Handles tabControl.SelectedIndexChanged
        ' Changing tabs always restarts at page 1. After the reload, the first cell is selected
        ' and scrolled into view.
        tbCurrentPageNum.Text = "1"
        i현재페이지 = 1
        ItemForm()
        DataLoad(False)
        Display()
        If lstitem.RowCount > 0 Then lstitem.SetActiveCell(0, 0) : lstitem.AddSelection(0, 0, 1, 1) : FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
    End Sub

    Private Sub btnNext_Click(ByVal por As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Paging stops at either end with a message, so i현재페이지 stays between 1 and d마지막페이지.
        If i현재페이지 = d마지막페이지 Then '마지막 페이지이면 
            MsgBox("")
            Exit Sub
        End If
        i현재페이지 = i현재페이지 + 1
        tbCurrentPageNum.Text = CStr(i현재페이지)
        ItemForm()
        DataLoad(False)
        Display()
        If lstitem.RowCount > 0 Then lstitem.SetActiveCell(0, 0) : lstitem.AddSelection(0, 0, 1, 1) : FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
    End Sub

    Private Sub btnPrev_Click(ByVal por As Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If i현재페이지 = 1 Then
            '첫페이지이면
            MsgBox("")
            Exit Sub
        End If
        i현재페이지 = i현재페이지 - 1
        tbCurrentPageNum.Text = CStr(i현재페이지)
        ItemForm()
        DataLoad(False)
        Display()
        If lstitem.RowCount > 0 Then lstitem.SetActiveCell(0, 0) : lstitem.AddSelection(0, 0, 1, 1) : FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
    End Sub

    Private Sub btnFirst_Click(ByVal por As Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        If i현재페이지 = 1 Then
            '첫페이지이면
            MsgBox("")
            Exit Sub
        End If
        tbCurrentPageNum.Text = "1"
        i현재페이지 = 1
        ItemForm()
        DataLoad(False)
        Display()
        If lstitem.RowCount > 0 Then lstitem.SetActiveCell(0, 0) : lstitem.AddSelection(0, 0, 1, 1) : FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
    End Sub

    Private Sub btnLast_Click(ByVal por As Object, ByVal e As System.EventArgs) Handles btnLast.Click
        If i현재페이지 = d마지막페이지 Then
            '마지막 페이지이면
            MsgBox("")
            Exit Sub
        End If
        tbCurrentPageNum.Text = d마지막페이지.ToString()
        i현재페이지 = d마지막페이지
        ItemForm()
        DataLoad(False)
        Display()
        If lstitem.RowCount > 0 Then lstitem.SetActiveCell(0, 0) : lstitem.AddSelection(0, 0, 1, 1) : FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
    End Sub

    Private Sub tbCurrentPageNum_KeyUp(ByVal por As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCurrentPageNum.KeyUp
        '페이지에 변화주기
        Select Case e.KeyCode

            Case Keys.Enter
                ' IsNumeric rejects empty text, so later checks see a number. "7" with d마지막페이지 = 5 is
                ' refused, and so is any page when the list is empty.
                If Not IsNumeric(tbCurrentPageNum.Text) Then
                    MsgBox("숫자만 입력 하시오")
                    tbCurrentPageNum.SelectAll()
                    Exit Sub
                End If
                If CDbl(tbCurrentPageNum.Text) > d마지막페이지 Or CDbl(tbCurrentPageNum.Text) < 1 Or tbCurrentPageNum.Text = "" Or lstitem.RowCount < 1 Then
                    MsgBox("조회할 페이지를 확인하세요")
                    tbCurrentPageNum.SelectAll()
                    Exit Sub
                End If
                ' CInt rounds fractional input such as "2.5" to the nearest even number, giving 2.
                i현재페이지 = CInt(tbCurrentPageNum.Text)
                ItemForm()
                DataLoad(False)
                Display()
                If lstitem.RowCount > 0 Then lstitem.SetActiveCell(0, 0) : lstitem.AddSelection(0, 0, 1, 1) : FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
        End Select

    End Sub

    Private Sub tbCurrentPageNum_Click(ByVal por As Object, ByVal e As System.EventArgs) Handles tbCurrentPageNum.Click
        ' Selecting the whole text lets a new page number replace the old one on typing.
        tbCurrentPageNum.SelectAll()
        is페이지클릭 = True
    End Sub

    Private Sub btnNext_MouseHover(ByVal por As Object, ByVal e As System.EventArgs) Handles btnNext.MouseHover
        ' Images is looked up by key on atgq at run time. Enter and Hover show the hover picture,
        ' and Leave restores the plain one; the other three buttons work the same way.
        Me.btnNext.Image = atgq.Images("Next_Hover")
    End Sub

    Private Sub btnNext_MouseEnter(ByVal por As Object, ByVal e As System.EventArgs) Handles btnNext.MouseEnter
        Me.btnNext.Image = atgq.Images("Next_hover")
    End Sub

    Private Sub btnNext_MouseLeave(ByVal por As Object, ByVal e As System.EventArgs) Handles btnNext.MouseLeave
        Me.btnNext.Image = atgq.Images("Next")
    End Sub

    Private Sub btnLast_MouseHover(ByVal por As Object, ByVal e As System.EventArgs) Handles btnLast.MouseHover
        Me.btnLast.Image = atgq.Images("Last_Hover")
    End Sub

    Private Sub btnLast_MouseEnter(ByVal por As Object, ByVal e As System.EventArgs) Handles btnLast.MouseEnter
        Me.btnLast.Image = atgq.Images("Last_hover")
    End Sub

    Private Sub btnLast_MouseLeave(ByVal por As Object, ByVal e As System.EventArgs) Handles btnLast.MouseLeave
        Me.btnLast.Image = atgq.Images("Last")
    End Sub

    Private Sub btnPrev_MouseHover(ByVal por As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseHover
        Me.btnPrev.Image = atgq.Images("Prev_Hover")
    End Sub

    Private Sub btnPrev_MouseEnter(ByVal por As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseEnter
        Me.btnPrev.Image = atgq.Images("Prev_hover")
    End Sub

    Private Sub btnPrev_MouseLeave(ByVal por As Object, ByVal e As System.EventArgs) Handles btnPrev.MouseLeave
        Me.btnPrev.Image = atgq.Images("Prev")
    End Sub

    Private Sub btnFirst_MouseHover(ByVal por As Object, ByVal e As System.EventArgs) Handles btnFirst.MouseHover
        Me.btnFirst.Image = atgq.Images("First_Hover")
    End Sub

    Private Sub btnFirst_MouseEnter(ByVal por As Object, ByVal e As System.EventArgs) Handles btnFirst.MouseEnter
        Me.btnFirst.Image = atgq.Images("First_hover")
    End Sub

    Private Sub btnFirst_MouseLeave(ByVal por As Object, ByVal e As System.EventArgs) Handles btnFirst.MouseLeave
        Me.btnFirst.Image = atgq.Images("First")
    End Sub

End Class
