Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Readiness flag: the message tick, the message-sheet selection handler and the sign-in timer
    ''' all return at once while it is False.
    ''' </summary>
    Dim amgd As Boolean
    ''' <summary>
    ''' Row index of the previously active message row. SelectionChanged processes this row before
    ''' the new one, then overwrites it with the new row.
    ''' </summary>
    Dim amgg As Integer
    ''' <summary>
    ''' Column of the last entered cell. It is set by EnterCell, read once by EditModeOn and then
    ''' reset to 0.
    ''' </summary>
    Dim amgi As Integer
    ''' <summary>
    ''' Phone number returned by the SMSlogin dialog. It is stored before F인증 runs.
    ''' </summary>
    Dim amgr As String
    ''' <summary>
    ''' Password returned by the SMSlogin dialog. It is stored together with amgr before F인증 runs.
    ''' </summary>
    Dim amgs As String


#Region "폼로드"

#End Region

    ''' <summary>
    ''' Moves the pending entries in config.xSMS메시지 into the recipient grid. Each entry is indexed
    ''' by position, and most values are read from a property by name through CallByName.
    ''' </summary>
    Private Sub tmxSMS메시지_Tick(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tmxSMS메시지.Tick
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17144) Then
            ' While config.x종료 is set, every tick calls Logout and then carries on with the checks
            ' below.
            If config.x종료 Then AxKTPCBizX1.Logout()

            If amgd Then '콘트롤이 정리되기 전에는 타지 않지만 한번 더 점검.. 내가 안했던 행위가 있을지도?
                If config.xSMS연동금지 = True Then Exit Sub
                Dim i As Integer
                ' With exactly one pending entry, the single-recipient text boxes are filled from
                ' it as well. With two or more entries, only grid rows are added.
                If config.xSMS메시지.Count = 1 Then
                    tb휴대폰번호.Text = CStr(CallByName(config.xSMS메시지(0)(0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169688), CallType.Get))
                    tb수신처메모.Text = CStr(CallByName(config.xSMS메시지(0)(1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169700), CallType.Get))
                    tb비고사항메모.Text = CStr(CallByName(config.xSMS메시지(0)(2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169712), CallType.Get))
                    tb전화걸기1.Text = CStr(CallByName(config.xSMS메시지(0)(0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169724), CallType.Get))
                    ' The second call number is taken from element 7, which the grid rows below
                    ' never use.
                    tb전화걸기2.Text = CStr(CallByName(config.xSMS메시지(0)(7), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169736), CallType.Get))
                End If

                If config.xSMS메시지.Count > 0 Then
                    For i = 0 To config.xSMS메시지.Count - 1

                        Dim j As Integer
                        ' Grows the sheet by one row; j is the index of the new last row.
                        fpS.RowCount += 1 : j = fpS.RowCount - 1
                        ' The check cell is set to True only when F휴대폰검사 accepts element 0
                        ' converted to a string. Otherwise the cell keeps its default.
                        If F휴대폰검사(CStr(config.xSMS메시지(i)(0))) Then fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169748), True, True)).Value = True
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169756), True, True)).Text = CStr(CallByName(config.xSMS메시지(i)(0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169768), CallType.Get))
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169780), True, True)).Text = CStr(CallByName(config.xSMS메시지(i)(1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169794), CallType.Get))
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169806), True, True)).Text = CStr(CallByName(config.xSMS메시지(i)(2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169822), CallType.Get))
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169834), True, True)).Text = CStr(CallByName(config.xSMS메시지(i)(3), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169852), CallType.Get))
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169864), True, True)).Text = CStr(CallByName(config.xSMS메시지(i)(4), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169882), CallType.Get))
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169894), True, True)).Text = CStr(CallByName(config.xSMS메시지(i)(5), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169912), CallType.Get))
                        ' Element 6 is converted directly, with no property lookup, unlike
                        ' elements 0–5.
                        fpS.Cells(j, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169924), True, True)).Text = CStr(config.xSMS메시지(i)(6))

                    Next
                    ' Replacing the list with an empty one stops the next tick from appending the
                    ' same entries again as duplicate rows.
                    config.xSMS메시지 = New ArrayList
                    ' Red with white text marks unsaved changes. The open handler tests for the
                    ' white foreground, and saving or opening restores Transparent and Black.
                    bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White
                    Me.Focus()
                End If
            End If
        End If

    End Sub

#Region "행이동"
    ''' <summary>
    ''' Remembers the entered column for EditModeOn and puts the cell straight into edit mode.
    ''' </summary>
    Private Sub fp_EnterCell(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        '대상스프레드
        amgi = b.Column
        fp.EditMode = True
    End Sub

    Private Sub fp_EditModeOn(ByVal a As System.Object, ByVal b As System.EventArgs) Handles fp.EditModeOn
        ' Only cells in a column above 0 get the highlight and the cursor placed at the end of the
        ' text. Column 0 keeps the default editor look.
        If amgi > 0 Then
            With CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                .BackColor = Color.GreenYellow
                .EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.DocumentEnd
            End With
        End If
        ' Reset so that an edit mode started without a fresh EnterCell gets no highlight.
        amgi = 0
    End Sub

#End Region

#Region "전달내용"
    ''' <summary>
    ''' Previews the message for the active grid row, with that row's cell values substituted for
    ''' the placeholders.
    ''' </summary>
    Private Sub bt가변항목미리보기_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt가변항목미리보기.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17148) Then
            Dim 예약시간, 이름, 전화1, 전화2, 메모시간R As String
            Dim s메시지 As String
            Dim strSMSsize, numFrom1, i As Integer

            s메시지 = tb전달내용.Text

            ' With no rows, only the two memo placeholders are filled from the text boxes. The
            ' result is shown without the 80 limit being applied.
            If fpS.RowCount = 0 Then
                s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169938), tb수신처메모.Text)
                s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169952), tb비고사항메모.Text)
                MsgBox(s메시지, vbInformation, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169968))
                Exit Sub
            End If

            ' The active row, not the checked rows, supplies the values for the preview.
            i = fpS.ActiveRowIndex
            이름 = fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3169996), True, True)).Text
            메모시간R = fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170010), True, True)).Text
            전화1 = fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170026), True, True)).Text
            전화2 = fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170044), True, True)).Text
            예약시간 = fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170062), True, True)).Text

            '이름
            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170080), 이름)
            '메모시간R
            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170094), 메모시간R)
            '전화1
            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170110), 전화1)
            '전화2
            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170128), 전화2)
            '예약시간
            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170146), 예약시간)

            ' util.prtLEN gives the measure that the 80 limit below is checked against.
            strSMSsize = util.prtLEN(s메시지)

            Dim aa1 As Integer
            ' aa1 is the length of the message after one further token is replaced with an empty
            ' string.
            aa1 = util.prtLEN(util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170164), ""))
            ' The two subtractions leave strSMSsize equal to aa1. For example, prtLEN 90 and aa1
            ' 84 give numFrom1 6, and strSMSsize becomes 90 − 6 = 84.
            numFrom1 = strSMSsize - aa1
            strSMSsize = strSMSsize - numFrom1


            ' When multi-part sending is unchecked, a message over 80 is cut with prtASPACE. At
            ' exactly 80, or with the box checked, the text is shown unchanged.
            If ck80자초과복수전송.Checked = False And strSMSsize > 80 Then
                s메시지 = util.prtASPACE(s메시지, 80, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170170))
            End If

            ' The caption shows String.Length, which counts characters, not the prtLEN measure
            ' used for the limit.
            MsgBox(s메시지, vbInformation, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170176) + CStr(s메시지.Length) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170208))
        End If
    End Sub

#End Region

#Region "저장"
    ''' <summary>
    ''' Writes the whole recipient spread to an XML file chosen in a dialog that starts in
    ''' config.XDIR.
    ''' </summary>
    Private Sub bt저장_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt저장.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17152) Then
            Dim fd As New SaveFileDialog

            fd.InitialDirectory = config.XDIR
            fd.FileName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170214) : fd.Filter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170234)

            Try
                If fd.ShowDialog = DialogResult.OK Then
                    ' A blank file name is skipped. Any exception from the dialog or the save is
                    ' reported in a message box, not raised further.
                    If fd.FileName.Trim <> "" Then
                        FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fp, fd.FileName, True)
                        ' Runs only after the save completed, so the unsaved mark is cleared here.
                        bt저장.BackColor = Color.Transparent : bt저장.ForeColor = Color.Black
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region "SMS열기"
    ''' <summary>
    ''' Loads a saved spread XML into the grid, first offering to save pending changes.
    ''' </summary>
    Private Sub bt열기_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt열기.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17156) Then

            ' The colours are compared as strings. A white foreground means unsaved, and answering
            ' Yes runs the save handler with its own dialog before the open dialog appears.
            Select Case bt저장.ForeColor.ToString
                Case Color.White.ToString
                    If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170288), vbYesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170304)) = vbYes Then
                        bt저장_Click(a, b)
                    End If
            End Select


            Dim fd As New OpenFileDialog

            fd.InitialDirectory = config.XDIR
            fd.FileName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170326) : fd.Filter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170346)
            If fd.ShowDialog = DialogResult.OK Then
                If fd.FileName.Trim <> "" Then
                    Try
                        ' OpenXml replaces the contents of fp with the chosen file.
                        FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(fp, fd.FileName)
                    Catch exme As Exception
                        MsgBox(exme.Message)
                        Exit Sub
                    End Try
                End If
            Else
                Exit Sub
            End If

            ' The column count is reset to the spFIELD length so that pos lookups match, once a
            ' file was chosen. For example, an upper bound of 9 gives 10 columns.
            fpS.ColumnCount = amge.spFIELD.GetUpperBound(0) + 1
            bt저장.BackColor = Color.Transparent : bt저장.ForeColor = Color.Black

        End If
    End Sub
#End Region

#Region "삭제"
    ''' <summary>
    ''' Removes every row whose check cell is True, after a confirmation that shows the count.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt삭제.Click
        Dim i, a2, cnt As Integer
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17160) Then
            ' The first pass only counts the checked rows. Cells with no value compare as not
            ' True, so they count as unchecked.
            For i = fpS.RowCount - 1 To 0 Step -1
                If fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170400), True, True)).Value = True Then
                    cnt += 1
                End If
            Next
            ' An empty grid already gives cnt 0. Either case shows a notice and deletes nothing.
            If fpS.RowCount = 0 OrElse cnt = 0 Then
                util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170408), 1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170444), True, False, True)
            Else
                If MsgBox(CStr(cnt) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170456), vbYesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170496)) = vbNo Then Exit Sub
                a2 = fpS.ActiveRowIndex
                ' Walking backwards means removing row i never shifts the rows still to be
                ' visited. For example, with rows 2 and 3 checked, row 3 goes first and then row
                ' 2, whereas a forward walk would skip the row after 2.
                For i = fpS.RowCount - 1 To 0 Step -1
                    If fpS.Cells(i, amge.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170514), True, True)).Value = True Then
                        fpS.RemoveRows(i, 1)
                        bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White
                    End If
                Next
            End If
        End If
    End Sub

#End Region

#Region "문자입력"
    Private Sub fp_TextChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles fp.TextChanged
    End Sub

    ''' <summary>
    ''' Any keystroke in a grid cell marks the list as unsaved.
    ''' </summary>
    Private Sub fp_EditChange(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White
    End Sub
#End Region

#Region "(전화걸기)슬릏사용여부 혹은 사이에 -기호 빼고 숫자만 구성했는지 체크"
    ''' <summary>
    ''' Returns True only when the first three characters of the number match one of the six
    ''' prefixes in ss. StrASCAN returning -1 means no match, which gives False.
    ''' </summary>
    Public Function F휴대폰검사(ByVal c번호 As String) As Boolean
        F휴대폰검사 = False

        Dim ss As String() = {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170522), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170532), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170542), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170552), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170562), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170572)}

        If util.StrASCAN(ss, util.drLEFT(c번호, 3)) = -1 Then Exit Function

        Return True
    End Function
#End Region

#Region "(저장메시지)역으로 위치확인"
    ''' <summary>
    ''' Selects column 4 of nRow in the message sheet and scrolls so that this row is at the top.
    ''' </summary>
    Public Sub F저장메시지위치(ByVal nRow As Integer)
        With Fp메시지S
            .SetActiveCell(nRow, 4)
            .AddSelection(nRow, 4, 1, 1)
            Fp메시지.ShowRow(0, nRow, FarPoint.Win.Spread.VerticalPosition.Top)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Calls F메시지처리 for the previous row with True, then for the new active row with False. amgg
    ''' must be updated only after both calls, or the previous row would be lost.
    ''' </summary>
    Private Sub Fp메시지_SelectionChanged(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles Fp메시지.SelectionChanged

        ' Selection events that arrive before the form is ready are ignored.
        If amgd = False Then Exit Sub


        Cursor = Cursors.WaitCursor

        F메시지처리(amgg, True)
        F메시지처리(Fp메시지S.ActiveRowIndex, False)

        amgg = Fp메시지S.ActiveRowIndex

        tb전달내용.Focus()

        Cursor = Cursors.Arrow

    End Sub

#Region "전달내용"
    ''' <summary>
    ''' Previews the single-recipient message. Only the two memo placeholders are filled, and the
    ''' same length and 80-limit rules apply as in the variable preview.
    ''' </summary>
    Private Sub bt1건미리보기_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt1건미리보기.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17164) Then
            Dim s메시지, s수신처메모, s비고사항메모 As String
            Dim strSMSsize, numFrom1 As Integer

            s메시지 = tb전달내용.Text
            s수신처메모 = tb수신처메모.Text
            s비고사항메모 = tb비고사항메모.Text

            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170582), s수신처메모)
            s메시지 = util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170596), s비고사항메모)

            strSMSsize = util.prtLEN(s메시지)

            Dim aa1 As Integer
            aa1 = util.prtLEN(util.STRT(s메시지, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170612), ""))
            numFrom1 = strSMSsize - aa1
            strSMSsize = strSMSsize - numFrom1


            If ck80자초과복수전송.Checked = False And strSMSsize > 80 Then
                s메시지 = util.prtASPACE(s메시지, 80, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170618))
            End If

            MsgBox(s메시지, vbInformation, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170624) + CStr(s메시지.Length) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170656))
        End If
    End Sub

#End Region

#Region "도움말"
    ''' <summary>
    ''' Opens the help window at the URL that url_Help returns for 886.
    ''' </summary>
    Private Sub bt상세설명_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt상세설명.Click
        Dim frm As New QNAhelp
        frm.url = UtilWebService.url_Help(886)
        frm.Show()
    End Sub

#End Region

#Region "KT로그인"
    ''' <summary>
    ''' Shows the sign-in dialog once. The timer is disabled first because WinForms timers keep
    ''' ticking during a modal dialog, and each tick would open another dialog.
    ''' </summary>
    Private Sub tmF인증_Tick(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tmF인증.Tick
        If amgd = False Then Exit Sub

        tmF인증.Enabled = False
        Dim frm As New SMSlogin

        frm.isNEW_KT = True
        frm.ShowDialog()

        Cursor = Cursors.WaitCursor
        ' Only OK stores the credentials, then calls F인증 before CID읽기DB. Cancel leaves the timer
        ' off, so this timer never asks again.
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            amgr = frm.pAnn전화번호
            amgs = frm.pAnn패스워드
            F인증()
            CID읽기DB()
        End If

        Cursor = Cursors.Arrow
    End Sub

#End Region

    Private Sub bt검색_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt검색.Click
        ' Reuses an open form that F폼존재 finds and creates a new SMScust only when none exists.
        Dim frm As Form = menuGO.F폼존재(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170662), "")

        If frm Is Nothing Then
            frm = New SMScust(amgb)
        End If

        ' The form becomes an MDI child of the main form only when the setting reads 0. Otherwise
        ' it opens as a separate window.
        If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170680), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170696), "") = 0 Then frm.MdiParent = config.n메인폼
        frm.Show()
    End Sub

    ''' <summary>
    ''' Places a call from the selected registered phone to tb전화걸기1 through SendCTC, after sign-in
    ''' and both numbers pass an 8-character minimum.
    ''' </summary>
    Private Sub bt전화1_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt전화1.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17168) Then
            If bLogin = False Then Exit Sub

            If tb전화걸기1.TextLength < 8 Then MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170702)) : Exit Sub
            Dim s등록전화 As String = If(cb등록전화.SelectedItem Is Nothing, "", cb등록전화.SelectedItem.ToString)

            If s등록전화.Length < 8 Then MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170732)) : Exit Sub

            ' SendCTC returns a code. 200 shows nothing, each listed error code shows its own
            ' message, and any other code is passed over silently.
            Dim Result As Integer = AxKTPCBizX1.SendCTC(s등록전화, tb전화걸기1.Text)

            If Result = 200 Then

            ElseIf Result = 2000 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170770))
            ElseIf Result = 3000 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170798))
            ElseIf Result = 4004 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170826))
            ElseIf Result = 4101 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170872))
            ElseIf Result = 4102 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170910))
            ElseIf Result = 4103 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170942))
            ElseIf Result = 4104 Then
                MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3170974))
            End If
        End If
    End Sub

End Class
