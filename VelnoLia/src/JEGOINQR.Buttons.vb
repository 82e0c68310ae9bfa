Imports FarPoint.Win.Spread.CellType
Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Started just before every DataLoad that follows an edit, delete or add.
    ''' </summary>
    Private abyq As Stopwatch
    ''' <summary>
    ''' Name (abyw) and barcode (abyx) read from the row before a delete; only abyw is handed to
    ''' WS_ITEM.
    ''' </summary>
    Private abyw As String
    Private abyx As String
    ''' <summary>
    ''' While True, the view, edit, delete and add handlers return at once.
    ''' </summary>
    Private abzi As Boolean
    ''' <summary>
    ''' Index in f품목.spFIELD of the fields named "수량(1)" (i수량1열) and "수량(2)" (i수량2열), or -1 when
    ''' absent.
    ''' </summary>
    Private i수량1열 As Integer
    Private i수량2열 As Integer
    ''' <summary>
    ''' Parallel lists read when ctm다중선택시순서기억 is checked: abzo holds codes in the order chosen and
    ''' abzp the quantity at the same index.
    ''' </summary>
    Private abzo As ArrayList
    Private abzp As ArrayList

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim i As Integer
        Dim selCnt As Integer = 0
        ' Nothing chosen and an empty grid close the window as Cancel, with a single placeholder
        ' entry in retArr.
        If abzo.Count = 0 And lstItem.RowCount = 0 Then : retArr = New String(-1, -1) {}
            util.arrObjADD(retArr, 0, "", "")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub : End If

        ' Gathers the picks into selITEM/selITEMea either in choosing order or in grid order. For
        ' example, abzo = {101, 205, 330} with abzp = {2, 0, 1} gives selITEM = {101, 330} and
        ' selITEMea = {2, 1}, because zero quantities are skipped.
        If Me.ctm다중선택시순서기억.Checked = True Then
            For i = 0 To abzo.Count - 1
                If abzp(i) <> 0 Then
                    ' Each hit grows both arrays by one, so selCnt ends as the number of picks and
                    ' the arrays stay the same length.
                    ReDim Preserve selITEM(selCnt)
                    ReDim Preserve selITEMea(selCnt)
                    selITEM(selCnt) = abzo(i)
                    selITEMea(selCnt) = abzp(i)
                    selCnt = selCnt + 1 : End If
            Next
        Else
            ' In grid order a row counts when its column 1 check box is True, and its quantity
            ' comes from column 2.
            For i = 0 To Me.lstItem.RowCount - 1
                If Me.lstItem.Cells(i, 1).Value = True Then
                    ReDim Preserve selITEM(selCnt)
                    ReDim Preserve selITEMea(selCnt)
                    selITEM(selCnt) = Me.lstItem.Cells(i, f품목.pos("품목코드", True, True)).Value
                    selITEMea(selCnt) = Me.lstItem.Cells(i, 2).Value
                    selCnt = selCnt + 1 : End If
            Next : End If

        Dim nowRow As Integer = Me.lstItem.ActiveRowIndex
        ' retArr is rebuilt from scratch and describes only the active row, whatever was gathered
        ' above.
        retArr = New String(-1, -1) {}
        If Me.lstItem.RowCount = 0 Then
            ' With an empty grid, only the first code in abzo is returned, with empty name and
            ' place.
            If abzo.Count > 0 Then
                util.arrObjADD(retArr, abzo(0), "", "") : End If
        Else
            util.arrObjADD(retArr, Me.lstItem.Cells(nowRow, f품목.pos("낱개바코드", True, True)).Value, Me.lstItem.Cells(nowRow, f품목.pos("품명", True, True)).Value, Me.lstItem.Cells(nowRow, f품목.pos("장소", True, True)).Value)
            ' Records the active row's code, and acdl gets the same 거래처코드/사업자번호 pair the other
            ' handlers pass.
            xItem최근선택코드 = Me.lstItem.Cells(nowRow, f품목.pos("품목코드", True, True)).Value
            acdl(Me.lstItem.Cells(nowRow, f품목.pos("거래처코드", True, True)).Value, Me.lstItem.Cells(nowRow, f품목.pos("사업자번호", True, True)).Value)
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub F품목조회화면정의()
        Dim chkCell As New CheckBoxCellType
        Dim i As Integer
        Dim fieldNo As Integer
        Dim spREAD As Array = F018_품목조회화면(18)
        Dim 필드숫자 As Integer
        Dim 필드코드 As String
        필드코드 = util.cfgRead(xx_품목조회화면, "", "")
        ' Falls back to the default layout in spREAD(0, 0) under the "품목조회한정레벨" work mode or when
        ' the saved count is 0.
        If MAINWORK = "품목조회한정레벨" Or Val(SUBS(필드코드, 1, 2)) = 0 Then
            필드코드 = spREAD(0, 0) : End If
        필드숫자 = Val(SUBS(필드코드, 1, 2))
        ' A False result stops here before f품목 is created, so the grid is left unconfigured.
        If CHK_FORM(필드숫자, spREAD.GetUpperBound(0), 필드코드, "") = False Then Exit Sub

        f품목 = New fp유틸(FpItem)
        ' Rows 0-2 are three fixed fields, and configured field i goes to row i+2. Column 4 holds
        ' the zero-based field number, so field 5 stores 4, and column 2 stays empty for
        ' configured fields.
        ReDim f품목.spFIELD(필드숫자 + 2, 4)
        f품목.spFIELD(0, 0) = "상품구분명"
        f품목.spFIELD(0, 1) = ""
        f품목.spFIELD(0, 2) = ""
        f품목.spFIELD(0, 3) = ""
        f품목.spFIELD(1, 0) = "자동코드"
        f품목.spFIELD(1, 1) = ""
        f품목.spFIELD(1, 2) = ""
        f품목.spFIELD(1, 3) = ""
        f품목.spFIELD(2, 0) = "품목군코드"
        f품목.spFIELD(2, 1) = ""
        f품목.spFIELD(2, 2) = ""
        f품목.spFIELD(2, 3) = ""
        For i = 1 To 필드숫자
            fieldNo = Val(SUBS(필드코드, 4 * i - 1, 2))
            f품목.spFIELD(i + 2, 0) = spREAD(fieldNo, 1)
            f품목.spFIELD(i + 2, 1) = spREAD(fieldNo, 4)
            f품목.spFIELD(i + 2, 3) = spREAD(fieldNo, 2)
            f품목.spFIELD(i + 2, 4) = fieldNo - 1
        Next
        ' Saved column changes, the extra ITEMA joins and then fp정의 are applied in this order, so
        ' the definition sees the finished spFIELD and spEXTEND.
        f품목.F항목변경값불러오기(xx_품목조회화면)
        f품목.spEXTEND = New String(2, 1) {{"ITEMA.품목군코드", "품목군"}, {"ITEMA.상품구분코드", "상품구분"}, {"ITEMA.자동코드", "숫자바코드"}}
        f품목.fp정의(True, True)

        i수량1열 = -1 : i수량2열 = -1
        For i = 0 To f품목.spFIELD.GetUpperBound(0)
            Select Case f품목.spFIELD(i, 0).ToUpper
                Case "수량(1)"
                    i수량1열 = i
                Case "수량(2)"
                    i수량2열 = i : End Select

        Next

        chkCell.ThreeState = False
        chkCell.TextTrue = "선택"
        chkCell.TextFalse = ""
        Dim numC As New NumberCellType
        With numC
            .DecimalPlaces = 0
            ' Quantity cells take whole numbers from -9999999 to 9999999 with a spin button.
            .MaximumValue = 9999999
            .MinimumValue = -9999999
            .SpinButton = True
            .SpinDecimalIncrement = 0
        End With


        ' A cfgFCOLOR of 0 gives the dark skin and the system colour. Any other value gives the
        ' yellow skin and cfg가변창바탕색, with the buttons recoloured to match.
        If cfgFCOLOR = 0 Then
            Me.lstItem.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.lstItem.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt검색, bt도움말, bt삭제, bt아래로, bt위로, bt최근거래, bt다시읽기, bt품목수정, bt품목조회, bt품목추가, bt확인, bt검색법도움말)
        End If
        Me.lstItem.Rows.Default.Resizable = True
        Me.lstItem.RowHeader.Visible = True
        Me.lstItem.RowCount = 0
        Me.lstItem.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        Me.lstItem.DefaultStyle.Locked = True
        Me.lstItem.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.lstItem.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.lstItem.Columns(1).CellType = chkCell
        ' The quantity column becomes a number cell only when drAT returns 0.
        If drAT("x품절제외시_숫자바코드숨김", xxPICEA, False) = 0 Then Me.lstItem.Columns(2).CellType = numC
        F스프레드콘트롤키무력화(FpItem)
        ' Under the "무반품점포" work mode, columns 1-2 stay locked by DefaultStyle.Locked; otherwise
        ' they are unlocked so rows can be checked and quantities typed.
        If MAINWORK = "무반품점포" Then
        Else
            Me.lstItem.Columns(1, 2).Locked = False
        End If

        Me.FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        ' Every column is made visible first and specific ones are hidden below. Auto sort is
        ' enabled only past column 2, leaving the check and quantity columns unsortable.
        For i = 0 To Me.lstItem.ColumnCount - 1
            Me.lstItem.SetColumnVisible(i, True)
            If i > 2 Then
                Me.lstItem.Columns(i).AllowAutoSort = True
            End If
        Next
        If Me.lstItem.RowCount > 0 Then
            Me.lstItem.SetActiveCell(0, 0)
            Me.lstItem.AddSelection(0, 0, 1, 1)
        End If
        Me.lstItem.SetColumnVisible(f품목.pos("ITEMA.숫자바코드", True, True), False)
        Me.lstItem.SetColumnVisible(f품목.pos("거래처번호", True, True), False)
        Me.lstItem.SetColumnVisible(f품목.pos("거래처코드", True, True), False)
        ' Column 0 stays in the grid but is shrunk to 1 pixel, and FrozenColumnCount 2 pins
        ' columns 0 and 1.
        Me.lstItem.Columns(0).Width = 1
        If Me.is멀티체크 Then
            Me.lstItem.Columns(1, 2).Visible = True
            Me.lstItem.Columns(1).Width = 50
            Me.lstItem.Columns(2).Width = 50
        Else
            Me.lstItem.Columns(1, 2).Visible = False
        End If
        Me.lstItem.Columns(0, 2).Resizable = False
        Me.lstItem.FrozenColumnCount = 2
        Me.lstItem.RowHeaderVisible = True
    End Sub
    ''' <summary>
    ''' Opens the item screen modally for editing. After OK it reloads the grid and reselects the
    ''' same code, since the row positions may have changed.
    ''' </summary>
    Private Sub bt품목수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목수정.Click
        Dim nowRow As Integer = Me.lstItem.ActiveRowIndex
        If Me.abzi = True Or Me.lstItem.RowCount = 0 Or Me.bt품목수정.Enabled = False Then Exit Sub
        Me.n품목코드 = Me.lstItem.Cells(nowRow, f품목.pos("품목코드", True, True)).Value
        ' Codes listed in config.x특수목적품목코드 can't be edited or deleted from this window.
        If Array.IndexOf(config.x특수목적품목코드, Me.n품목코드) > -1 Then MsgBox("※ 해당상품은 지정급식 품목입니다." & vbNewLine & "잘못건드는경우 정산품목과 누계 연결이 깨집니다." & vbNewLine & "여기서는 수정불가 하오니 " & vbNewLine & "지정급식 영업사원에게 연락바랍니다.", MsgBoxStyle.Critical, "LormeLia") : Exit Sub
        If Me.n품목코드 = 0 Then MsgBox("조회전에 먼저 자료부터 읽어주세요") : Exit Sub
        acdl(Me.lstItem.Cells(nowRow, f품목.pos("거래처코드", True, True)).Value, Me.lstItem.Cells(nowRow, f품목.pos("사업자번호", True, True)).Value)
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Dim frm As Form = F품목화면(xx품목조회화면, n품목코드, is포스)
        frm.MinimizeBox = False
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            frm.Dispose()
            ' The order matters: start the stopwatch, DataLoad, F품목목록채우기(False), and only then search
            ' the reloaded rows for the code.
            Me.abyq.Start()
            DataLoad(False, False, 0)
            F품목목록채우기(False)
            F품목행선택(Me.n품목코드)
        End If
        frm.Dispose()
        Me.FpItem.Focus()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Linear search by 품목코드; the first match is activated, scrolled to the top and passed to acdl.
    ''' With no match the selection is left as it was.
    ''' </summary>
    Private Sub F품목행선택(ByVal itemCode As Integer)
        Dim foundRow As Integer
        Dim 함수변수 As Integer
        For 함수변수 = 0 To Me.lstItem.RowCount - 1
            If Me.lstItem.Cells(함수변수, f품목.pos("품목코드", True, True)).Value = itemCode Then
                Me.lstItem.SetActiveCell(함수변수, 0)
                Me.lstItem.AddSelection(함수변수, 0, 1, 1)
                Me.FpItem.ShowRow(0, 함수변수, FarPoint.Win.Spread.VerticalPosition.Top)
                foundRow = 함수변수
                acdl(Me.lstItem.Cells(foundRow, f품목.pos("거래처코드", True, True)).Value, Me.lstItem.Cells(foundRow, f품목.pos("사업자번호", True, True)).Value)
                Exit For
            End If
        Next
    End Sub
    Private Sub bt품목조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목조회.Click
        If Me.abzi = True Or Me.lstItem.RowCount = 0 Then Exit Sub
        Dim nowRow As Integer = Me.lstItem.ActiveRowIndex
        Dim frmAS As Form
        Me.n품목코드 = Me.lstItem.Cells(nowRow, f품목.pos("품목코드", True, True)).Value
        If Me.n품목코드 = 0 Then MsgBox("조회전에 먼저 자료부터 읽어주세요") : Exit Sub
        acdl(Me.lstItem.Cells(nowRow, f품목.pos("거래처코드", True, True)).Value, Me.lstItem.Cells(nowRow, f품목.pos("사업자번호", True, True)).Value)
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        frmAS = F품목화면(xx품목조회화면, Me.n품목코드, False)
        If Me.is메인메뉴 Then
            ' From the main menu the screen is modeless, and it is parented to n메인폼 only when
            ' setting "in부모데이타퇴장시화면닫기" is 0.
            If cfg숫자(cfgGID, cfgSID, "in부모데이타퇴장시화면닫기") = 0 Then
                frmAS.MdiParent = n메인폼
            End If
            frmAS.Show()
        Else
            frmAS.MinimizeBox = False
            frmAS.ShowDialog()
        End If
        ' Focus returns to the grid unless "is품목조회시포커스없앰" is nonzero.
        If cfg숫자(cfgGID, cfgSID, "is품목조회시포커스없앰") = 0 Then Me.FpItem.Focus()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        If Me.abzi = True Or Me.bt삭제.Enabled = False Or Me.lstItem.RowCount = 0 Then Exit Sub
        Dim nowRow As Integer = Me.lstItem.ActiveRowIndex
        Me.n품목코드 = Me.lstItem.Cells(nowRow, f품목.pos("품목코드", True, True)).Value
        Me.abyw = Me.lstItem.Cells(nowRow, f품목.pos("품명", True, True)).Value
        Me.abyx = Me.lstItem.Cells(nowRow, f품목.pos("바코드", True, True)).Value
        If Array.IndexOf(config.x특수목적품목코드, Me.n품목코드) > -1 Then MsgBox("※ 해당상품은 지정급식 품목입니다." & vbNewLine & "잘못건드는경우 정산품목과 누계 연결이 깨집니다." & vbNewLine & "여기서는 삭제불가 하오니 " & vbNewLine & "지정급식 영업사원에게 연락바랍니다.", MsgBoxStyle.Critical, "LormeLia") : Exit Sub
        If Me.n품목코드 = 0 Then MsgBox("조회전에 먼저 자료부터 읽어주세요") : Exit Sub
        ' Deletion is delegated to WS_ITEM by calling its bt삭제_Click directly in external-call
        ' mode, and its DialogResult reports success.
        Dim frmWS As New WS_ITEM
        frmWS.p외부호출작업 = True
        frmWS.Now품목코드 = n품목코드
        frmWS.Now품명 = abyw
        frmWS.bt삭제_Click(sender, e)
        If (frmWS.DialogResult = System.Windows.Forms.DialogResult.OK) Then
            frmWS.Dispose()
            Me.abyq.Start()
            DataLoad(False, False, 0)
            F품목목록채우기(False)
            ' Keeps the same row index after reload, falling back to the new last row. For
            ' example, deleting row 9 of 10 leaves 9 rows, so 9 > 8 and row 8 is selected; an
            ' empty grid selects nothing.
            If nowRow <= Me.lstItem.RowCount - 1 Then
                Me.lstItem.SetActiveCell(nowRow, 0)
                Me.lstItem.AddSelection(nowRow, 0, 1, 1)
                Me.FpItem.ShowRow(0, nowRow, FarPoint.Win.Spread.VerticalPosition.Top)
            ElseIf Me.lstItem.RowCount > 0 Then
                Me.lstItem.SetActiveCell(Me.lstItem.RowCount - 1, 0)
                Me.lstItem.AddSelection(Me.lstItem.RowCount - 1, 0, 1, 1)
                Me.FpItem.ShowRow(0, Me.lstItem.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Top)
            End If
        End If
        frmWS.Dispose()
    End Sub
    Private Sub bt품목추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목추가.Click
        If Me.abzi = True Or Me.bt품목추가.Enabled = False Then Exit Sub
        ' Stops when is데모용량범위내 rejects another "품목.건수" entry.
        If is데모용량범위내("품목.건수", "") = False Then Exit Sub
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' Declared As Object, so F실행, isDATA_REFUSED and 저장후종료 are bound late. The variable is
        ' then reused for the item screen when F실행 returns a positive code.
        Dim frmAS_item As Object = New ItemGet("선택없이바로실행", 0, 1, False)
        Me.n품목코드 = frmAS_item.F실행("", "")
        frmAS_item.Dispose()
        Me.abyu = Me.n품목코드
        If Me.n품목코드 > 0 Then
            frmAS_item = F품목화면(xx품목조회화면, Me.n품목코드, is포스)
            frmAS_item.isDATA_REFUSED = False
            frmAS_item.저장후종료()
            If frmAS_item.ShowDialog = Windows.Forms.DialogResult.OK Then
                frmAS_item.Dispose()
                Me.abyq.Start()
                DataLoad(False, False, Me.abyu)
                F품목목록채우기(False)
                F품목행선택(Me.n품목코드)
            End If
            frmAS_item.Dispose()
        End If
        Me.FpItem.Focus()
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub
End Class
