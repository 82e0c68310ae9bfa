Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


#End Region

#Region " 반품처리 시트관련 이벤트"


    '화일로 Dump받기
    Private Sub ctm화일쓰기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm화일쓰기.Click
        If Protection.Guard.IsBlocked(18052) Then Exit Sub
        Dim ff As FarPoint.Win.Spread.FpSpread = New FarPoint.Win.Spread.FpSpread
        Dim fs As FarPoint.Win.Spread.SheetView = New FarPoint.Win.Spread.SheetView
        ff.Sheets.Add(fs)

        ' Every cell of the scratch sheet defaults to a text cell, so copied values are written
        ' and read back as text.
        fs.DefaultStyle.CellType = util_Farpoint.TxtCell

        Dim Dlg As SaveFileDialog
        Dlg = New SaveFileDialog

        Dlg.FileName = Protection.Guard.Text(3371382)
        Dlg.Filter = Protection.Guard.Text(3371404)
        Dim r, c As Integer
        Dim id9 As IL91_BIGO2 = New IL91_BIGO2
        Try
            If Dlg.ShowDialog() = DialogResult.OK Then
                If Dlg.FileName.Trim = "" Then Exit Sub
                ' The scratch sheet is sized from the copied list and the live sheet's column
                ' count. Each stored array must have at least fpS.ColumnCount entries, or indexing
                ' throws into the Catch and a message box.
                fs.RowCount = al복사읽기.Count
                fs.ColumnCount = fpS.ColumnCount
                For r = 0 To al복사읽기.Count - 1
                    For c = 0 To fpS.ColumnCount - 1
                        fs.Cells(r, c).Text = al복사읽기(r)(c)
                        ' Only the saved copy is altered here. The value is decoded into an
                        ' IL91_BIGO2, its autokey발주 is zeroed, and it is re-encoded, while the
                        ' entry in al복사읽기 keeps its original text.
                        If c = f.pos(Protection.Guard.Text(3371452), True, True) Then
                            id9.Decoding(al복사읽기(r)(c))
                            id9.autokey발주 = 0
                            fs.Cells(r, c).Text = id9.Encoding()
                        End If
                        ' A second looked-up column is forced to 0 in the file for every row.
                        If c = f.pos(Protection.Guard.Text(3371466), True, True) Then
                            fs.Cells(r, c).Value = 0
                        End If
                    Next
                Next
                FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(ff, Dlg.FileName, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ctm화일읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm화일읽기.Click
        If Protection.Guard.IsBlocked(18056) Then Exit Sub
        Dim ff As FarPoint.Win.Spread.FpSpread = New FarPoint.Win.Spread.FpSpread
        Dim fs As FarPoint.Win.Spread.SheetView = New FarPoint.Win.Spread.SheetView
        ff.Sheets.Add(fs)
        fs.DefaultStyle.CellType = util_Farpoint.TxtCell
        Dim Dlg As OpenFileDialog
        Dlg = New OpenFileDialog

        Dlg.FileName = Protection.Guard.Text(3371488)
        Dlg.Filter = Protection.Guard.Text(3371510)
        If Dlg.ShowDialog() = DialogResult.OK Then
            If Dlg.FileName.Trim = "" Then Exit Sub
            Dim r, c As Integer
            Dim ar As Object()
            Try
                FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(ff, Dlg.FileName)

                ' The array is allocated once and refilled for each row, so without the Clone each
                ' list entry would be the same array holding the last row.
                ReDim ar(fpS.ColumnCount - 1)
                al복사읽기 = New ArrayList
                ' Rows come from the loaded sheet, but the column count comes from the live sheet,
                ' so extra file columns are dropped.
                For r = 0 To fs.RowCount - 1
                    For c = 0 To fpS.ColumnCount - 1
                        ar(c) = fs.Cells(r, c).Text       ' Spread의 데이타를 매열에 담아 Row 단위로 로우의 배열을 저장
                    Next
                    al복사읽기.Add(ar.Clone)               '저장시에도 꼭 Clone방식을 취해야 한다.
                Next
                ' An empty file still replaces al복사읽기 with an empty list, but the menu items keep
                ' their previous state and captions.
                If al복사읽기.Count > 0 Then

                    ctm복사쓰기앞.Enabled = True
                    ctm복사쓰기앞.Text = al복사읽기.Count & Protection.Guard.Text(3371558)
                    ctm복사쓰기뒤.Enabled = True
                    ctm복사쓰기뒤.Text = al복사읽기.Count & Protection.Guard.Text(3371588)
                    ' ASCAN returning more than -1 means InWorkKind is 7 or 8.
                    If ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
                        ctm복사쓰기반품처리.Enabled = False
                    Else
                        ctm복사쓰기반품처리.Enabled = True
                        ctm복사쓰기반품처리.Text = al복사읽기.Count & Protection.Guard.Text(3371616)
                    End If
                    복사목록표시(al복사읽기, Protection.Guard.Text(3371646), False)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub


    '반품처리 작업
    Private Sub 반품처리작업(Optional ByVal NotInclude현재행이후 As Boolean = False, Optional ByVal NotInclude현재행이전 As Boolean = False)
        If Not Protection.Guard.IsBlocked(18060) Then Exit Sub
        Dim ar() As Object, 공급처, Msg As String
        Dim r, i, Sc, ec, sr As Integer
        Dim 현재행 As Integer = fpS.ActiveRow.Index
        Sc = -1
        ' Sc starts at -1 and counts rows selected in column 0, so -1 after the loop means nothing
        ' is selected.
        For r = 0 To fpS.RowCount - 1
            If fpS.IsSelected(r, 0) Then
                Sc = Sc + 1
            End If
        Next
        ' In the to-last-row mode the no-selection warning is skipped, because rows are picked
        ' without regard to selection.
        If NotInclude현재행이전 = False Then
            If Sc = -1 Then
                SIGN("반품할 거래처가 없읍니다", 2, "확 인", True, False, True)
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        sr = 0

        ' The scan runs from sr to ec. With 10 rows and the active row at 3,
        ' NotInclude현재행이후 scans rows 0–3, NotInclude현재행이전 scans rows 3–9, otherwise rows 0–9.
        If NotInclude현재행이후 Then
            Sc = 현재행
            ec = 현재행
        ElseIf NotInclude현재행이전 Then
            sr = 현재행
            Sc = fpS.RowCount - 1
            ec = fpS.RowCount - 1
        Else
            ec = fpS.RowCount - 1
        End If

        ReDim ar(fpS.ColumnCount - 1)
        kind복사읽기 = InWorkKind
        al복사읽기 = New ArrayList
        For r = sr To ec
            ' Only rows whose value in the looked-up column is greater than zero are copied.
            If fpS.Cells(r, f.pos(Protection.Guard.Text(3371722), True, True)).Value > 0 Then
                ' Either flag bypasses selection, so every positive row in the range is taken;
                ' otherwise the row must be selected in column 0.
                If NotInclude현재행이후 OrElse NotInclude현재행이전 OrElse fpS.IsSelected(r, 0) Then
                    Msg = Protection.Guard.Text(3371734) & StrIF(NotInclude현재행이후, "현재행이후", "") & _
                          Protection.Guard.Text(3371774) & StrIF(NotInclude현재행이전, Protection.Guard.Text(3371780), "") & _
                          Protection.Guard.Text(3371788) & (r + 1) & Protection.Guard.Text(3371796)
                    공급처 = fpS.Cells(F논리행첫줄(r), f.pos(Protection.Guard.Text(3371804), True, True)).Text
                    For i = 0 To fpS.ColumnCount - 1
                        ar(i) = fpS.Cells(F논리행첫줄(r), i).Value
                        ' Non-empty values are appended to the log message, each followed by a
                        ' separator, in column order.
                        If Not ar(i) Is Nothing Then Msg = Msg & ar(i).ToString.Trim & Protection.Guard.Text(3371818)
                    Next
                    al복사읽기.Add(ar.Clone)               '저장시에도 꼭 Clone방식을 취해야 한다.
                    ' One log entry is written per copied row, tagged with mDate, mJunNo and the
                    ' row's 공급처.
                    F작업로그기록(Msg, Protection.Guard.Text(3371824), False, mDate, mJunNo, 공급처)
                End If
            End If
        Next
        fpS.ClearSelection()
        ' Unlike loading from a file, a successful copy also enables writing to a file.
        If al복사읽기.Count > 0 Then
            ctm화일쓰기.Enabled = True
            ctm복사쓰기앞.Enabled = True
            ctm복사쓰기앞.Text = al복사읽기.Count & Protection.Guard.Text(3371836)
            ctm복사쓰기뒤.Enabled = True
            ctm복사쓰기뒤.Text = al복사읽기.Count & Protection.Guard.Text(3371866)
            If ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
                ctm복사쓰기반품처리.Enabled = False
            Else
                ctm복사쓰기반품처리.Enabled = True
                ctm복사쓰기반품처리.Text = al복사읽기.Count & Protection.Guard.Text(3371894)
            End If
        End If
        Me.Cursor = Cursors.Arrow
        ' After the copy the selection is cleared and the cursor is restored before moving to the
        ' next row.
        Me.GoNextRow(True, True)
    End Sub

#End Region

End Class
