Imports System.Data.SqlClient
Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection string. F수정 and SelectData each open their own new SqlConnection with it on every
    ''' call.
    ''' </summary>
    Private LormeLiaCom As String
    ''' <summary>
    ''' Result of SelectData's last run. It is empty after a clean check, "동의어 중복" when a
    ''' conflicting row was found, or an exception's message. SelectData's Boolean result only says
    ''' whether this is empty.
    ''' </summary>
    Private sSqlErrMsgs As String
    ''' <summary>
    ''' True when the last F수정 update raised an error, so EditModeOff restores the cell and skips
    ''' F품명이력.
    ''' </summary>
    Private b수정실패 As Boolean

    ''' <summary>
    ''' Column positions in fp1_Sheet1. F수정 maps them to database column names, and EditModeOff
    ''' reads the row's key, 품명 and date cells through them.
    ''' </summary>
    Private SPRCOL_KEY As Integer
    Private SPRCOL_구분 As Integer
    Private SPRCOL_품명 As Integer
    Private SPRCOL_시작일 As Integer
    Private SPRCOL_종료일 As Integer
    Private SPRCOL_수정자 As Integer
    Private SPRCOL_수정일 As Integer

    ''' <summary>
    ''' Set by EditModeOn and cleared on every path out of EditModeOff, so only an edit that
    ''' actually started is checked and saved. CustomNumOld holds the trimmed text from that start;
    ''' it is compared with the new text and written back when the edit is rejected.
    ''' </summary>
    Private OnCustomNumChanged As Boolean
    Private CustomNumOld As String

    ''' <summary>
    ''' Writes one edited cell back to 품명분류. The column index picks the column name, autokey picks
    ''' the row by Auto_key, and 수정일 is reset to the server's getdate() on every update. An index
    ''' that matches no SPRCOL field leaves the name empty, and the method returns without touching
    ''' the database.
    ''' </summary>
    Public Sub F수정(ByVal ColumnIndex As Integer, ByVal autokey As Integer, ByVal val As String)
        Dim ColumnName As String = ""

        ' Select Case takes the first matching Case. If two SPRCOL fields held the same index, the
        ' earlier name in this list would be used.
        Select Case ColumnIndex
            Case SPRCOL_구분
                ColumnName = "구분"
            Case SPRCOL_품명
                ColumnName = "품명"
            Case SPRCOL_시작일
                ColumnName = "시작일"
            Case SPRCOL_종료일
                ColumnName = "종료일"
            Case SPRCOL_수정자
                ColumnName = "수정자"
            Case SPRCOL_수정일
                ColumnName = "수정일"
        End Select

        b수정실패 = False
        If ColumnName.Length = 0 Then Exit Sub

        Dim sSql As String
        sSql = String.Empty
        ' The column name has to be concatenated into the text because parameters can carry only
        ' values. It can only be one of the fixed names above, while the value and the key travel
        ' as parameters.
        sSql = "UPDATE 품명분류 " & _
               "SET " & ColumnName & " = @VAL " & _
               ",수정일 = getdate() " & _
               "WHERE (Auto_key = @KEY); "

        Using Dcn As New System.Data.SqlClient.SqlConnection(LormeLiaCom)
        Using sqlCmd As New SqlCommand()
            ' A newly created connection is always Closed, so this opens it on every call.
            If Dcn.State = ConnectionState.Closed Then Dcn.Open()
            With sqlCmd
                .Connection = Dcn
                .CommandType = CommandType.Text
                .CommandText = sSql
                ' AddWithValue types @KEY from an Integer and @VAL from a String, so the server
                ' converts the text to the target column's type. A conversion that fails surfaces
                ' as a SqlException in the Catch below.
                .Parameters.AddWithValue("@KEY", autokey)
                .Parameters.AddWithValue("@VAL", val)
            End With
            ' Errors are shown and recorded in b수정실패, so EditModeOff can skip F품명이력 when
            ' the update failed.
            Try
                sqlCmd.ExecuteNonQuery()
            Catch ex As SqlException
                b수정실패 = True
                MessageBox.Show(ex.Message.ToString, "동의어사전")
            Catch ex As Exception
                b수정실패 = True
                MessageBox.Show(ex.Message.ToString, "동의어사전")
            End Try
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Looks in 동의어 for rows of the same 구분 whose 품명 equals either name parameter and whose dates
    ''' overlap the given period. It returns True only when the query runs and finds no rows. A found
    ''' row or any exception returns False, with the reason left in sSqlErrMsgs.
    ''' </summary>
    Private Function SelectData(ByVal 구분명 As String, ByVal 품명 As String, ByVal 동의어 As String, ByVal 시작일 As String, ByVal 종료일 As String, Optional ByVal autokey As Integer = 0) As Boolean
        sSqlErrMsgs = ""
        Dim sSql As String = String.Empty

        sSql = sSql + "SELECT Auto_key,구분,품명,동의어,시작일,종료일 "
        sSql = sSql + "FROM 동의어 " & "WHERE 구분=@구분명 "
        sSql = sSql + "AND (품명=@품명 OR 품명=@동의어 "

        ' When 품명 and 동의어 differ, both are read as integers through util.drVAL, after underscores
        ' are replaced with %. One extra "or 품명='...'" clause is then appended for each integer
        ' after the start up to the end. For example, a start of 5 and an end of 7 add clauses for
        ' 6 and 7, and an end at or below the start adds none.
        If 품명 <> 동의어 Then
            Dim intStartCode As Integer
            Dim intEndCode As Integer
            Dim intCode As Integer = 0

            intStartCode = util.drVAL(Replace(품명, "_", "%"), True)
            intEndCode = util.drVAL(Replace(동의어, "_", "%"), True)

            For intCode = intStartCode + 1 To intEndCode
                Dim strCode As String = intCode.ToString()
                sSql = sSql & " or 품명='" & util.SUBS(strCode, 0, 4) & "-" & util.SUBS(strCode, 5, 2) & "-" & util.SUBS(strCode, 7, 2) & "'"
            Next
        End If
        sSql = sSql & ") "
        ' A stored row with a null 종료일, or an empty @종료일, is compared as '99999999', so an
        ' open-ended period overlaps any later one. For example, a row starting '20240101' with no
        ' end matches @시작일 '20240301' and @종료일 '20241231', because '20240101' <= '20241231'
        ' and '99999999' >= '20240301'.
        sSql = sSql & " AND 시작일 <= isnull(nullif(@종료일, ''), '99999999') " & _
                       " AND (isnull(종료일, '99999999') >= @시작일) "
        ' Leaves the edited row out so it is not counted against its own period. The default
        ' autokey of 0 excludes nothing.
        If autokey > 0 Then
            sSql = sSql + " AND Auto_key not in (" & autokey & ")"
        End If

        Dim Dcn As New System.Data.SqlClient.SqlConnection(LormeLiaCom)
        Try
            Using Dcm As New System.Data.SqlClient.SqlCommand(sSql, Dcn)
                ' If(x, "") turns a Nothing cell value into an empty string, so every parameter is
                ' still supplied with a value.
                Dcm.Parameters.AddWithValue("@구분명", If(구분명, ""))
                Dcm.Parameters.AddWithValue("@품명", If(품명, ""))
                Dcm.Parameters.AddWithValue("@동의어", If(동의어, ""))
                Dcm.Parameters.AddWithValue("@시작일", If(시작일, ""))
                Dcm.Parameters.AddWithValue("@종료일", If(종료일, ""))
                Try
                    If Dcn.State = ConnectionState.Closed Then Dcn.Open()
                    Dim Rd As System.Data.SqlClient.SqlDataReader = Dcm.ExecuteReader
                    Using Rd
                        ' Only the presence of rows matters; a single matching row marks a
                        ' conflict.
                        If Rd.HasRows Then
                            sSqlErrMsgs = "동의어 중복"
                        End If
                        Rd.Close()
                    End Using
                Catch ex As Exception
                    sSqlErrMsgs = ex.Message
                Finally
                    ' The Finally block closes the connection on both success and failure. An
                    ' error from Open or ExecuteReader is kept in sSqlErrMsgs instead of being
                    ' shown.
                    Dcn.Close()
                End Try
            End Using
        Catch ex As Exception
            sSqlErrMsgs = ex.Message
        End Try
        If sSqlErrMsgs.Length > 0 Then Return False
        Return True
    End Function

    Private Sub fp1_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellDoubleClick

    End Sub

    ''' <summary>
    ''' Does nothing. Checking and saving happen in EditModeOff, not when the cell is left.
    ''' </summary>
    Private Sub fp1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp1.LeaveCell
    End Sub

    ''' <summary>
    ''' A click on column 0's header sets every unlocked check cell to one common value: the inverse
    ''' of the first unlocked row's value. For example, if that row is checked, all unlocked rows
    ''' become unchecked, including ones that already were. Locked rows keep their value, and clicks
    ''' on other headers or on an empty sheet change nothing.
    ''' </summary>
    Private Sub fp1_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellClick
        Try
            If fp1_Sheet1.RowCount > 0 AndAlso e.ColumnHeader AndAlso e.Column = 0 Then
                Dim i As Integer
                Dim Chk As Boolean

                For i = 0 To fp1_Sheet1.RowCount - 1
                    If fp1_Sheet1.Cells(i, 0).Locked = False Then
                        ' Exit For makes the first unlocked row alone decide the new state.
                        Chk = Not (fp1_Sheet1.Cells(i, 0).Value)
                        Exit For
                    End If
                Next

                For i = 0 To fp1_Sheet1.RowCount - 1
                    If fp1_Sheet1.Cells(i, 0).Locked = False Then fp1_Sheet1.Cells(i, 0).Value = Chk
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empty, so no cell change, including the value restores in EditModeOff, triggers any work
    ''' here.
    ''' </summary>
    Private Sub fp1_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp1.Change

    End Sub

    Private Sub fp1_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles fp1.ChangeUICues

    End Sub

    Private Sub fp1_ChildViewCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildViewCreatedEventArgs) Handles fp1.ChildViewCreated

    End Sub

    Private Sub fp1_ChildWorkbookCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildWorkbookCreatedEventArgs) Handles fp1.ChildWorkbookCreated

    End Sub

    Private Sub fp1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Click

    End Sub

    Private Sub fp1_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ClientSizeChanged

    End Sub

    Private Sub fp1_ClipboardPasting(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles fp1.ClipboardPasting

    End Sub

    Private Sub fp1_ColumnDragMove(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveEventArgs) Handles fp1.ColumnDragMove

    End Sub

    Private Sub fp1_ColumnDragMoveCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveCompletedEventArgs) Handles fp1.ColumnDragMoveCompleted

    End Sub

    Private Sub fp1_ColumnViewportWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnViewportWidthChangedEventArgs) Handles fp1.ColumnViewportWidthChanged

    End Sub

    Private Sub fp1_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp1.ColumnWidthChanged

    End Sub

    Private Sub fp1_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ComboCloseUp

    End Sub

    Private Sub fp1_ComboDropDown(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ComboDropDown

    End Sub

    Private Sub fp1_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ComboSelChange

    End Sub

    Private Sub fp1_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ContextMenuStripChanged

    End Sub

    Private Sub fp1_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles fp1.ControlAdded

    End Sub

    Private Sub fp1_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles fp1.ControlRemoved

    End Sub

    Private Sub fp1_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.CursorChanged

    End Sub

    Private Sub fp1_DataColumnConfigure(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.DataColumnConfigureEventArgs) Handles fp1.DataColumnConfigure

    End Sub

    Private Sub fp1_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.DockChanged

    End Sub

    Private Sub fp1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.DoubleClick

    End Sub

    Private Sub fp1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fp1.DragDrop

    End Sub

    Private Sub fp1_DragDropBlockCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragDropBlockCompletedEventArgs) Handles fp1.DragDropBlockCompleted

    End Sub

    Private Sub fp1_DragDropBlock(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragDropBlockEventArgs) Handles fp1.DragDropBlock

    End Sub

    Private Sub fp1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fp1.DragEnter

    End Sub

    Private Sub fp1_DragFillBlock(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragFillBlockEventArgs) Handles fp1.DragFillBlock

    End Sub

    Private Sub fp1_DragFillBlockCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragFillBlockCompletedEventArgs) Handles fp1.DragFillBlockCompleted

    End Sub

    Private Sub fp1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.DragLeave

    End Sub

    Private Sub fp1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fp1.DragOver

    End Sub

    Private Sub fp1_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.EditChange

    End Sub

    Private Sub fp1_EditError(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditErrorEventArgs) Handles fp1.EditError

    End Sub

    ''' <summary>
    ''' Runs when editing of a cell ends. For columns after 0, when an edit was open and the trimmed
    ''' text changed, it checks the format, then checks for overlapping periods, then saves and
    ''' calls F품명이력. If either check fails, it shows a message, writes CustomNumOld back into the
    ''' cell and stops before any database write.
    ''' </summary>
    Private Sub fp1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.EditModeOff
        With fp1.ActiveSheet
            ' The text is trimmed, so an edit that only adds or removes surrounding spaces counts
            ' as unchanged and is not saved.
            Dim CustomNumber As String = .GetText(.ActiveRowIndex, .ActiveColumnIndex).ToString.Trim()
            If .ActiveColumnIndex > 0 AndAlso OnCustomNumChanged AndAlso CustomNumOld <> CustomNumber Then
                If Not F형식오류체크(.ActiveColumnIndex, CustomNumber) Then
                    MsgBox("형식오류")
                    ' The flag is cleared before the old value is written back, so this edit is
                    ' treated as finished.
                    OnCustomNumChanged = False
                    .Cells(.ActiveRowIndex, .ActiveColumnIndex).Value = CustomNumOld
                    Exit Sub
                End If

                Dim vMode As String = ""
                If rd메인.Checked Then
                    vMode = "메인"
                ElseIf rd공지.Checked Then
                    vMode = "공지"
                Else
                    vMode = "제어판"
                End If

                ' After the mode, the row's 품명 (as both names), 시작일 and 종료일 cell values fill
                ' SelectData's parameters in that order. The row's key keeps the row itself out of the search.
                ' These cells are read after the edit, so the new value takes part in the check.
                If Not SelectData(vMode, .Cells(.ActiveRowIndex, SPRCOL_품명).Value, .Cells(.ActiveRowIndex, SPRCOL_품명).Value, .Cells(.ActiveRowIndex, SPRCOL_시작일).Value _
                                  , .Cells(.ActiveRowIndex, SPRCOL_종료일).Value, .Cells(.ActiveRowIndex, SPRCOL_KEY).Value) Then
                    MsgBox("겹치는 기간이 존재합니다.")
                    OnCustomNumChanged = False
                    .Cells(.ActiveRowIndex, .ActiveColumnIndex).Value = CustomNumOld
                    Exit Sub
                Else
                    ' F수정 receives the trimmed text, so the stored value never carries the
                    ' surrounding spaces that were typed.
                    Call F수정(.ActiveColumnIndex, .Cells(.ActiveRowIndex, SPRCOL_KEY).Value, CustomNumber)
                    If b수정실패 Then
                        OnCustomNumChanged = False
                        .Cells(.ActiveRowIndex, .ActiveColumnIndex).Value = CustomNumOld
                        Exit Sub
                    End If
                    Call F품명이력(False, True)
                End If
            End If
            ' Cleared on every remaining path as well, including unchanged text and edits in
            ' column 0, so a later EditModeOff without a new EditModeOn does nothing.
            OnCustomNumChanged = False
        End With
    End Sub

    ''' <summary>
    ''' Records the cell's trimmed text before editing starts and arms OnCustomNumChanged for
    ''' EditModeOff. On an empty sheet nothing is recorded, so the next EditModeOff skips its
    ''' checks. Any error is only shown in a message box.
    ''' </summary>
    Private Sub fp1_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.EditModeOn
        Try
            If fp1_Sheet1.RowCount > 0 Then
                With fp1.ActiveSheet
                    CustomNumOld = .GetText(.ActiveRowIndex, .ActiveColumnIndex).ToString.Trim()
                    OnCustomNumChanged = True
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empty, so an edit is never cancelled before it starts. The value that an edit can be rolled
    ''' back to is captured in EditModeOn.
    ''' </summary>
    Private Sub fp1_EditModeStarting(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditModeStartingEventArgs) Handles fp1.EditModeStarting

    End Sub

    Private Sub fp1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.EnabledChanged

    End Sub

    Private Sub fp1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Enter

    End Sub

    Private Sub fp1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp1.EnterCell

    End Sub

    Private Sub fp1_Expand(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ExpandEventArgs) Handles fp1.Expand

    End Sub

    Private Sub fp1_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.FontChanged

    End Sub

    Private Sub fp1_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ForeColorChanged

    End Sub

    Private Sub fp1_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles fp1.GiveFeedback

    End Sub

    Private Sub fp1_HelpRequested(ByVal sender As Object, ByVal e As System.Windows.Forms.HelpEventArgs) Handles fp1.HelpRequested

    End Sub

    Private Sub fp1_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ImeModeChanged

    End Sub

    Private Sub fp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp1.KeyDown

    End Sub

    Private Sub fp1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fp1.KeyPress

    End Sub

    Private Sub fp1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp1.KeyUp

    End Sub

    Private Sub fp1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles fp1.Layout

    End Sub

    Private Sub fp1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Leave

    End Sub

    Private Sub fp1_LeftChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeftChangeEventArgs) Handles fp1.LeftChange

    End Sub

    Private Sub fp1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.LocationChanged

    End Sub

    Private Sub fp1_MarginChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.MarginChanged

    End Sub

    Private Sub fp1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Move

    End Sub

    Private Sub fp1_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.PaddingChanged

    End Sub

    Private Sub fp1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fp1.Paint

    End Sub

    Private Sub fp1_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ParentChanged

    End Sub

    Private Sub fp1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles fp1.PreviewKeyDown

    End Sub

    Private Sub fp1_PrintAbort(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintAbortEventArgs) Handles fp1.PrintAbort

    End Sub

    Private Sub fp1_PrintBackground(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintBackgroundEventArgs) Handles fp1.PrintBackground

    End Sub

    Private Sub fp1_PrintCancelled(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintCancelledEventArgs) Handles fp1.PrintCancelled

    End Sub

    Private Sub fp1_PrintMessageBox(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintMessageBoxEventArgs) Handles fp1.PrintMessageBox

    End Sub

    Private Sub fp1_QueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs) Handles fp1.QueryAccessibilityHelp

    End Sub

    Private Sub fp1_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles fp1.QueryContinueDrag

    End Sub

    Private Sub fp1_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.RegionChanged

    End Sub

    Private Sub fp1_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.RightToLeftChanged

    End Sub

    Private Sub fp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Resize

    End Sub

    Private Sub fp1_RowDragMoveCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveCompletedEventArgs) Handles fp1.RowDragMoveCompleted

    End Sub

    Private Sub fp1_RowDragMove(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveEventArgs) Handles fp1.RowDragMove

    End Sub

    Private Sub fp1_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles fp1.RowHeightChanged

    End Sub

    Private Sub fp1_RowViewportHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowViewportHeightChangedEventArgs) Handles fp1.RowViewportHeightChanged

    End Sub

    Private Sub fp1_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp1.SelectionChanged

    End Sub

    Private Sub fp1_SelectionChanging(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangingEventArgs) Handles fp1.SelectionChanging

    End Sub

    Private Sub fp1_SheetTabClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetTabClickEventArgs) Handles fp1.SheetTabClick

    End Sub

    Private Sub fp1_SheetTabDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetTabDoubleClickEventArgs) Handles fp1.SheetTabDoubleClick

    End Sub

    Private Sub fp1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.SizeChanged

    End Sub

    Private Sub fp1_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.StyleChanged

    End Sub

    Private Sub fp1_SubEditorClosed(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles fp1.SubEditorClosed

    End Sub

    Private Sub fp1_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles fp1.SubEditorOpening

    End Sub

    Private Sub fp1_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.SystemColorsChanged

    End Sub
End Class
