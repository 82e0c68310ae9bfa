Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Holds F두자리숫자's result for the selected row's "통장건수" cell. A value above zero blocks edit
    ''' and delete, and the value is passed on to the bank, card and accounting dialogs.
    ''' </summary>
    Private i통장건수 As Integer
    ''' <summary>
    ''' While atga is True, the view, edit and delete handlers return without doing anything.
    ''' </summary>
    Private atga As Boolean

    Private atgh As String
    Private atgi As String
    Private atgr As String


    ''' <summary>
    ''' Rebuilds the grid's column layout from the saved layout for the current WORK. It defines
    ''' columns and clears rows, so its callers here run DataLoad and Display next to refill the
    ''' grid.
    ''' </summary>
    Public Sub ItemForm()

        Dim i, j As Integer

        Dim 항목배열 As Array
        Dim first As Integer
        Dim 폼설정 As String
        ' Each case fetches the entity's full field table, names the config key for its layout
        ' (atgh) and reads the saved layout string from that key.
        Select Case WORK
            Case "거래처"
                항목배열 = F021_거래처등록화면()
                atgh = "거래처등록화면"
                atgi = "거래처리스트"
                폼설정 = cfgRead(atgh, "", "")

            Case "사원"
                항목배열 = F028_사원등록화면()
                atgh = "사원등록화면"
                atgi = "사원리스트"
                폼설정 = cfgRead(atgh, "", "")
            Case "명함"
                항목배열 = F025_명함등록화면()
                atgh = "명함등록화면"
                atgi = "명함리스트"
                폼설정 = cfgRead(atgh, "", "")
        End Select


        ' The layout string starts with a two-character column count. If that count is zero or
        ' not a number (Val gives 0), or MAINWORK is "환경설정", the default layout in 항목배열(0, 0)
        ' replaces it and is saved back under atgh.
        If Global.VelnoLia.config.MAINWORK = "환경설정" Or Val(SUBS(폼설정, 1, 2)) = 0 Then
            폼설정 = 항목배열(0, 0)
            cfg(atgh, 폼설정)
        End If



        ' first is the number of columns to show. If CHK_FORM rejects it against the field
        ' table's upper bound and the layout string, the method returns before the grid is
        ' redefined.
        first = CInt(Val(SUBS(폼설정, 1, 2)))
        If Not CHK_FORM(first, 항목배열.GetUpperBound(0), 폼설정, "") Then Return


        '신규 define
        '<<   전 product 기초 필드글 및 출력순서 결정 >>
        f = New fp유틸(FpItem)   '탭화면별라인항목선택
        ' spFIELD gets one row per shown column, with five slots: label, alignment, text box,
        ' format, and the source field index minus one.
        ReDim f.spFIELD(first - 1, 4)
        For i = 1 To first
            ' Each field number is two characters read at position 4*i-1 of the layout string.
            ' For i = 1, 2 and 3 that is positions 3, 7 and 11.
            j = Val(SUBS(폼설정, 4 * i - 1, 2))
            f.spFIELD(i - 1, 0) = 항목배열(j, 1)
            ' The first shown column always gets an empty alignment. Every other column takes
            ' its alignment from slot 4 of the field table.
            If i = 1 Then
                f.spFIELD(i - 1, 1) = "" '정열 L -> C
            Else
                f.spFIELD(i - 1, 1) = 항목배열(j, 4) '정열 L -> C
            End If
            f.spFIELD(i - 1, 2) = "" '텍스트박스
            f.spFIELD(i - 1, 3) = 항목배열(j, 2) '포멧
            f.spFIELD(i - 1, 4) = j - 1
        Next

        ' Saved column overrides for atgh are loaded after spFIELD is filled and before fp정의
        ' defines the sheet, so the definition can use them.
        f.F항목변경값불러오기(atgh)
        f.spEXTEND = {{"주민번호", "PIF"}}
        ' Rows are cleared before the column definition. The callers in this form then refill
        ' them through DataLoad and Display.
        lstitem.RowCount = 0

        f.fp정의(False, True)


        atgc = -1
        For i = 0 To f.spFIELD.GetUpperBound(0)
            If f.spFIELD(i, 0).ToUpper = "감춤" Then atgc = i
        Next

        lstitem.Rows.Default.Resizable = True
        lstitem.RowHeader.Visible = True


        ' When is포스 is set, rows are 30 high. Otherwise the default row height is left as it
        ' is.
        If is포스 Then
            lstitem.Rows.Default.Height = 30
        End If
        lstitem.RowHeader.Columns(0).Width = 40

        '''눈수정부분
        Dim xcolor As Color

        ' A cfgFCOLOR of 0 picks the black skin with the system control colour, and any other
        ' value picks the yellow skin with cfg가변창바탕색. Both branches paint the form, the four
        ' paging buttons' pressed, hover and border colours, the page box and the help button
        ' border in that one colour.
        If config.cfgFCOLOR = 0 Then

            lstitem.ActiveSkin = util_Farpoint.BlackSkin
            xcolor = System.Drawing.SystemColors.Control


            Me.BackColor = xcolor

            btnFirst.FlatAppearance.MouseDownBackColor = xcolor
            btnFirst.FlatAppearance.MouseOverBackColor = xcolor
            btnFirst.FlatAppearance.BorderColor = xcolor
            btnPrev.FlatAppearance.MouseDownBackColor = xcolor
            btnPrev.FlatAppearance.MouseOverBackColor = xcolor
            btnPrev.FlatAppearance.BorderColor = xcolor
            btnNext.FlatAppearance.MouseDownBackColor = xcolor
            btnNext.FlatAppearance.MouseOverBackColor = xcolor
            btnNext.FlatAppearance.BorderColor = xcolor
            btnLast.FlatAppearance.MouseDownBackColor = xcolor
            btnLast.FlatAppearance.MouseOverBackColor = xcolor
            btnLast.FlatAppearance.BorderColor = xcolor
            Me.lbTotalPage.BackColor = xcolor
            bt검색법도움말.FlatAppearance.BorderColor = xcolor


        Else

            lstitem.ActiveSkin = util_Farpoint.YellowSkin
            xcolor = config.cfg가변창바탕색

            Me.BackColor = xcolor

            btnFirst.FlatAppearance.MouseDownBackColor = xcolor
            btnFirst.FlatAppearance.MouseOverBackColor = xcolor
            btnFirst.FlatAppearance.BorderColor = xcolor
            btnPrev.FlatAppearance.MouseDownBackColor = xcolor
            btnPrev.FlatAppearance.MouseOverBackColor = xcolor
            btnPrev.FlatAppearance.BorderColor = xcolor
            btnNext.FlatAppearance.MouseDownBackColor = xcolor
            btnNext.FlatAppearance.MouseOverBackColor = xcolor
            btnNext.FlatAppearance.BorderColor = xcolor
            btnLast.FlatAppearance.MouseDownBackColor = xcolor
            btnLast.FlatAppearance.MouseOverBackColor = xcolor
            btnLast.FlatAppearance.BorderColor = xcolor
            Me.lbTotalPage.BackColor = xcolor
            bt검색법도움말.FlatAppearance.BorderColor = xcolor

        End If

        ' The sheet is protected and allows a single selection. Every column is first made
        ' visible and sortable, then the columns from index first onward are hidden, so only
        ' the layout's columns show while the rest stay in the sheet.
        lstitem.Protect = True
        lstitem.OperationMode = OperationMode.SingleSelect
        For i = 0 To lstitem.ColumnCount - 1
            lstitem.SetColumnVisible(i, True)
            lstitem.Columns(i).AllowAutoSort = True
        Next


        For i = first To lstitem.ColumnCount - 1
            lstitem.Columns(i).Visible = False
        Next


        If lstitem.RowCount > 0 Then
            lstitem.SetActiveCell(0, 0)
            lstitem.AddSelection(0, 0, 1, 1)
        End If
        FpItem.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

    End Sub

    ''' <summary>
    ''' The confirm button only calls 항목선택처리 with True.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        항목선택처리(True)
    End Sub

    ''' <summary>
    ''' The add handler hands the search text to the add routine of WORK; each routine appends the
    ''' entry, opens its editor and reloads the list on OK.
    ''' </summary>
    Public Sub bt항목추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt항목추가.Click
        If Not bt항목추가.Enabled Then Exit Sub
        Cursor = Cursors.WaitCursor
        Select Case WORK
            Case "거래처" : F거래처추가()
            Case "사원" : F사원추가()
            Case "명함" : F명함추가()
        End Select
        FpItem.Focus()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The edit handler resets the cursor and leaves at once when atga is set, the grid is
    ''' empty or the button is disabled.
    ''' </summary>
    Public Sub bt항목수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt항목수정.Click
        If atga Or lstitem.RowCount = 0 Or Not bt항목수정.Enabled Then Cursor.Current = Cursors.Arrow : Return


        Dim i As Integer
        Dim Dialog As Form

        i = lstitem.ActiveRowIndex
        Now항목코드 = lstitem.Cells(i, posCODE).Value

        ' f.pos finds the "통장건수" column by its label, and F두자리숫자 converts that cell's text. A
        ' positive result means linked transactions exist, so the edit is refused.
        i통장건수 = F두자리숫자(lstitem.Cells(i, f.pos("통장건수", True, True)).Text)



        If i통장건수 > 0 Then
            SIGN("관련거래를 모두 삭제후 수정하십시요", 2, "수정불가", True, False, True)
            Return
        End If


        ' 최근검색추가 receives the row's code and name before the dialog opens.
        최근검색추가(CInt(lstitem.Cells(i, posCODE).Value), CStr(lstitem.Cells(i, posNAME).Value))

        Cursor = Cursors.WaitCursor

        Select Case WORK


            Case "거래처"
                ' For clients, the active tab picks the editor. Tab 1 opens F거래처화면 with last
                ' argument 1, tabs 2 to 4 open the bank, card and accounting editors with
                ' i통장건수, and any other tab opens F거래처화면 with 0.
                If tabControl.SelectedIndex = 1 Then
                    Dialog = F거래처화면("수정", Now항목코드, 0, 1)
                ElseIf tabControl.SelectedIndex = 2 Then
                    Dialog = New GuraeGet통장("수정", Now항목코드, i통장건수)

                ElseIf tabControl.SelectedIndex = 3 Then
                    Dialog = New GuraeGet카드("수정", Now항목코드, i통장건수, atgr)

                ElseIf tabControl.SelectedIndex = 4 Then
                    Dialog = New GuraeGet회계("수정", Now항목코드, i통장건수)
                Else
                    Dialog = F거래처화면("수정", Now항목코드, 0, 0)

                End If
            Case "사원"
                Dialog = New SAGTnew("수정", Now항목코드)
            Case "명함"
                Dialog = New MemberGtNew("수정", Now항목코드)
        End Select


        ' ShowDialog blocks until the editor closes, and only an OK result leads to the
        ' refresh below.
        Dialog.MinimizeBox = False
        Dialog.ShowDialog()


        ' After OK, the dialog is disposed and the entity's edit time is stamped. The grid is
        ' then rebuilt in order (layout, data, display), and F항목행선택 reselects the edited entry
        ' by code because its row may have moved.
        If Dialog.DialogResult() = DialogResult.OK Then    '왜냐 하면, 중지후 다시 시작할 수 있기때문
            Dialog.Dispose()
            Select Case WORK
                Case "거래처" : s최근거래처수정시각 = Now.ToLongTimeString
                Case "사원" : s최근사원수정시각 = Now.ToLongTimeString
                Case "명함" : s최근명함수정시각 = Now.ToLongTimeString
            End Select

            ItemForm()
            DataLoad(False)
            Display()
            F항목행선택(Now항목코드)
        End If
        FpItem.Focus() '-----왼쪽 항목선택하게 해줘야 그다음 명함 수정이 가능함.

        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Scans the refilled rows for the one whose posCODE cell equals Now항목코드. It selects that
    ''' row, scrolls it to the middle of the view and passes it to 최근검색추가. If no row matches, the
    ''' selection stays as it was; the loop bound comes from dt_pub, so the grid must hold at
    ''' least that many rows.
    ''' </summary>
    Private Sub F항목행선택(ByVal 항목코드 As Integer)
        For i As Integer = 0 To dt_pub.Rows.Count - 1
            If lstitem.Cells(i, posCODE).Value = Now항목코드 Then
                lstitem.SetActiveCell(i, 0)
                lstitem.AddSelection(i, 0, 1, 1)
                FpItem.ShowRow(0, i, VerticalPosition.Center)
                Dim j As Integer = i

                최근검색추가(CInt(lstitem.Cells(j, posCODE).Value), CStr(lstitem.Cells(j, posNAME).Value))

                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Unlike edit and delete, viewing is not blocked by linked transactions. The viewer is
    ''' shown through 폼출력 rather than ShowDialog.
    ''' </summary>
    Private Sub bt항목조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt항목조회.Click
        If atga Or Not bt항목조회.Enabled Then Exit Sub
        Dim i As Integer
        i = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub

        ' Dialog2 is declared As Object, so 메인폼, 닫기을출력 and 폼출력 are late-bound. Every viewer
        ' type built below must expose them.
        Dim Dialog2 As Object

        Now항목코드 = lstitem.Cells(i, posCODE).Value

        i통장건수 = F두자리숫자(lstitem.Cells(i, f.pos("통장건수", True, True)).Text)


        ' A code of 0 means no real entry is selected, so nothing opens.
        If Now항목코드 = 0 Then MsgBox("항목이 없습니다") : Exit Sub

        최근검색추가(CInt(lstitem.Cells(i, posCODE).Value), CStr(lstitem.Cells(i, posNAME).Value))


        Cursor = Cursors.WaitCursor



        Select Case WORK
            Case "거래처"
                ' The client viewer is built first and is replaced when tab 2, 3 or 4 is
                ' active. Tabs 0 and 1 keep it.
                Dialog2 = F거래처화면("조회", Now항목코드, i통장건수, 0)
                If tabControl.SelectedIndex = 2 Then
                    Dialog2 = New GuraeGet통장("조회", Now항목코드, i통장건수)
                ElseIf tabControl.SelectedIndex = 3 Then
                    Dialog2 = New GuraeGet카드("조회", Now항목코드, i통장건수, "")

                ElseIf tabControl.SelectedIndex = 4 Then
                    Dialog2 = New GuraeGet회계("조회", Now항목코드, i통장건수)
                End If

            Case "사원"
                Dialog2 = New SAGTnew("조회", Now항목코드)
            Case "명함"
                Dialog2 = New MemberGtNew("조회", Now항목코드)
        End Select
        Cursor = Cursors.Arrow


        ' When opened from the main menu, the viewer gets config.n메인폼 only if the "C.DEFAULT"
        ' number setting is 0. Otherwise 닫기을출력 is set to False before showing.
        If is메인메뉴 Then
            If util.cfg숫자("C" & ".DEFAULT", 0, "") = 0 Then
                Dialog2.메인폼 = config.n메인폼
            End If
            Dialog2.폼출력()
        Else
            Dialog2.닫기을출력 = False
            Dialog2.폼출력()
        End If

        If util.cfg숫자("C.DEFAULT", 0, "") = 0 Then
            FpItem.Focus() '-----왼쪽 항목선택하게 해줘야 그다음 명함 수정이 가능함.    
        End If

    End Sub

    ''' <summary>
    ''' The delete handler applies the same linked-transaction check as edit. For clients it
    ''' also refuses codes listed in config.OUTARR.
    ''' </summary>
    Private Sub bt항목삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim i As Integer
        Dim 삭제여부 As Boolean
        If atga Or Not bt삭제.Enabled Then Exit Sub
        i = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub

        Now항목코드 = lstitem.Cells(i, posCODE).Value
        Now항목명 = lstitem.Cells(i, posNAME).Value


        i통장건수 = F두자리숫자(lstitem.Cells(i, f.pos("통장건수", True, True)).Text)


        If Now항목코드 = 0 Then MsgBox("항목이 없습니다") : Exit Sub


        If i통장건수 > 0 Then
            SIGN("관련거래를 모두 삭제후 수정하십시요", 2, "수정불가", True, False, True)
            Exit Sub
        End If


        삭제여부 = False
        Select Case WORK

            Case "거래처"
                ' Array.IndexOf returns -1 when the code is absent, so any other result marks
                ' a protected client.
                If Array.IndexOf(Global.VelnoLia.config.OUTARR, Now항목코드) > -1 Then MsgBox("삭제불가능항목") : Return

                삭제여부 = F거래처삭제(Now항목코드)
            Case "사원"

                삭제여부 = F사원삭제(Now항목코드)
            Case "명함"

                삭제여부 = F명함삭제(Now항목코드)

        End Select



        ' Only a True result from the entity's delete function refreshes the grid. On False
        ' the screen is left unchanged.
        If 삭제여부 Then

            Cursor = Cursors.WaitCursor

            ItemForm()
            DataLoad(False)
            Display()


            ' The selection stays at the deleted row's index when that index still exists.
            ' Otherwise the new last row is selected; for example, deleting index 4 of rows 0
            ' to 4 leaves four rows, so row 3 is chosen. An empty grid gets no selection.
            If i <= lstitem.RowCount - 1 Then
                lstitem.SetActiveCell(i, 0)
                lstitem.AddSelection(i, 0, 1, 1)
                FpItem.ShowRow(0, i, VerticalPosition.Center)

            Else
                If lstitem.RowCount > 0 Then
                    lstitem.SetActiveCell(lstitem.RowCount - 1, 0)
                    lstitem.AddSelection(lstitem.RowCount - 1, 0, 1, 1)
                    FpItem.ShowRow(0, lstitem.RowCount - 1, VerticalPosition.Center)
                End If
            End If
            Select Case WORK
                ' Delete stamps come from config.x가상시계, while the edit path stamps from Now.
                Case "거래처" : s최근거래처수정시각 = config.x가상시계.ToLongTimeString
                Case "사원" : s최근사원수정시각 = config.x가상시계.ToLongTimeString
                Case "명함" : s최근명함수정시각 = config.x가상시계.ToLongTimeString
            End Select


            Cursor = Cursors.Arrow
        End If
    End Sub
End Class
