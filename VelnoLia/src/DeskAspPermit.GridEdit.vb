Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    Private tb거래처변경 As Boolean
    ''' <summary>
    ''' Dirty flag shared by both grids: either EditChange handler sets it and SaveQry clears it
    ''' after writing, so the many leave and edit-off events reach the database only after a real
    ''' edit.
    ''' </summary>
    Private FpS변경 As Boolean
    ''' <summary>
    ''' fp_1 and fp세부_1 supply the column indices that every Cells lookup on FpS and FpS세부 uses,
    ''' through pos.
    ''' </summary>
    Private fp_1 As fp유틸
    Private fp세부_1 As fp유틸

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Works on FpS's active row: reads its fields, asks for confirmation, deletes the Ksicon
    ''' record through UtilWebService, logs the deletion over a separate OleDb connection, then
    ''' requeries.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim Rc As Integer
        Rc = FpS.ActiveRowIndex

        ' With no rows there is nothing to read, so the method returns before touching any cell.
        If FpS.RowCount = 0 Then Exit Sub

        Dim Ksid As Integer
        ' CInt throws if the Ksid cell holds non-numeric text.
        Ksid = CInt(FpS.Cells(Rc, fp_1.pos("Ksid", True, True)).Text)

        Dim Kdate As String = FpS.Cells(Rc, fp_1.pos("키워드일자", True, True)).Text
        Dim Nameshort As String = FpS.Cells(Rc, fp_1.pos("지명약칭", True, True)).Text
        Dim Sksicon As String = FpS.Cells(Rc, fp_1.pos("출동방법", True, True)).Text
        Dim Ssh As String = FpS.Cells(Rc, fp_1.pos("증상", True, True)).Text
        Dim Vksicon As String = FpS.Cells(Rc, fp_1.pos("구분", True, True)).Text
        Dim VksiconType As String = FpS.Cells(Rc, fp_1.pos("구분", True, True)).Text
        Dim STime As String = FpS.Cells(Rc, fp_1.pos("STime", True, True)).Text
        Dim Clinic As Integer = CInt(util.drVAL(FpS.Cells(Rc, fp_1.pos("Clinic", True, True)).Text, True))

        ' Fields are joined with tabs, so STime "09:00" and Clinic 3 give "삭제", tab,
        ' "STime:09:00", tab, "Clinic:3", and so on.
        Dim MSG01 As String = "삭제" & vbTab & "STime:" & STime & vbTab & _
                              "Clinic:" & Clinic & vbTab & _
                              "구분:" & Vksicon & vbTab & _
                              "출동방법:" & Sksicon & vbTab & _
                              "증상:" & Ssh & vbTab & _
                              "지명약칭:" & Nameshort

        ' The dialog title carries Kdate, Ksid and VksiconType; answering No leaves the record and
        ' the grid untouched.
        If MsgBox(MSG01, MsgBoxStyle.YesNo, Kdate & " " & Ksid & " " & VksiconType) = vbNo Then Exit Sub

        ' Ksid is an Integer here, so only digits are placed into the statement.
        Dim DELETESQL01 As String = _
            "DELETE FROM Ksicon WHERE Ksid=" & Ksid

        Dim myConn As System.Data.OleDb.OleDbConnection

        ' A thrown exception shows its message and returns, and so does a False result, so a failed
        ' delete writes no log entry and does no requery.
        Try
            If Not UtilWebService.NoneQryHome(DELETESQL01, "") Then
                MsgBox("삭제하지 못했습니다.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The log goes through config.ConnStr, while SaveQry writes through config.HostConnStr.
        myConn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        myConn.Open()

        MainUt.F작업로그기록(myConn, Kdate & vbTab & Ksid & vbTab & _
                              Vksicon & vbTab & VksiconType & vbTab & _
                              STime & vbTab & Clinic & vbTab & _
                              "출동방법:" & Sksicon & vbTab & _
                              "증상:" & Ssh & vbTab & _
                              "지명약칭:" & Nameshort, _
                              "Ksicon", False, "", 0, "출동보류 삭제")

        myConn.Close()

        ' The requery with 0 refreshes the grids so the deleted hold disappears.
        QryAfterSave(0)
    End Sub
    ''' <summary>
    ''' Only edits in these five columns mark a row: vbTab goes into the row's 변경 cell, which
    ''' SaveQry scans for, and the shared flag is raised.
    ''' </summary>
    Private Sub fp1_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        Dim R As Integer
        Dim C As Integer

        R = FpS.ActiveRowIndex
        C = FpS.ActiveColumnIndex

        Select Case C
            Case fp_1.pos("접수일시", True, True), _
                 fp_1.pos("상태", True, True), _
                 fp_1.pos("시간", True, True), _
                 fp_1.pos("출동차량", True, True), _
                 fp_1.pos("출동지시", True, True)
                FpS.Cells(R, fp_1.pos("변경", True, True)).Text = vbTab
                FpS변경 = True
        End Select
    End Sub
    ''' <summary>
    ''' The editing control is cast to GeneralEditor so it can be tinted while editing and have its
    ''' caret placed at the end of the existing text.
    ''' </summary>
    Private Sub fp1_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        Dim mTextCell As FarPoint.Win.Spread.CellType.GeneralEditor
        mTextCell = Fp.EditingControl

        mTextCell.BackColor = Color.GreenYellow
        mTextCell.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.MoveToEnd
    End Sub

#Region "children event"


    ''' <summary>
    ''' Same marking scheme as the master grid, but with the detail grid's own five columns; it
    ''' raises the same shared flag.
    ''' </summary>
    Private Sub fp세부_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp세부.EditChange
        Dim R As Integer
        Dim C As Integer

        R = FpS세부.ActiveRowIndex
        C = FpS세부.ActiveColumnIndex

        Select Case C
            Case fp세부_1.pos("표시문자", True, True), _
                fp세부_1.pos("출동장비", True, True), _
                fp세부_1.pos("인원", True, True), _
                fp세부_1.pos("차량번호", True, True), _
                fp세부_1.pos("연락처", True, True)
                FpS세부.Cells(R, fp세부_1.pos("변경", True, True)).Text = vbTab
                FpS변경 = True
        End Select
    End Sub
    Private Sub fp세부_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp세부.EditModeOn
        Dim mTextCell As FarPoint.Win.Spread.CellType.GeneralEditor
        mTextCell = Fp세부.EditingControl

        mTextCell.BackColor = Color.GreenYellow
        mTextCell.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.MoveToEnd
    End Sub

#End Region

    Private Sub EnterCellHandler(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell, Fp세부.EnterCell

        CType(sender, FarPoint.Win.Spread.FpSpread).EditMode = True

    End Sub
    ''' <summary>
    ''' Leaving a cell, leaving a grid and ending edit mode all try to save; after one save, further
    ''' triggers do nothing until another edit raises the flag.
    ''' </summary>
    Private Sub LeaveCellHandler(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell, Fp세부.LeaveCell
        SaveQry()
    End Sub
    Private Sub leaveHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.Leave, Fp세부.Leave
        SaveQry()
    End Sub
    Private Sub EditModeOffHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOff, Fp세부.EditModeOff
        SaveQry()
    End Sub
    ''' <summary>
    ''' For each row marked with vbTab in 변경, loads the single record by key, copies the grid cells
    ''' into it, stamps 입력 and writes it back with Update. A key with no matching record is skipped
    ''' silently.
    ''' </summary>
    Private Sub SaveQry()
        If FpS변경 = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim myConn As System.Data.OleDb.OleDbConnection
        Dim myCommand As System.Data.OleDb.OleDbDataAdapter
        Dim mybuilder As System.Data.OleDb.OleDbCommandBuilder
        Dim myDataSet As System.Data.DataTable
        Dim myRow As System.Data.DataRow
        Dim sql As String

        ' The connection is never opened here: Fill and Update open a closed connection themselves
        ' and close it again afterwards.
        myConn = New System.Data.OleDb.OleDbConnection(config.HostConnStr)

        Dim R As Integer
        Dim Ksid As Integer
        Dim IkSid As Boolean

        sql = ""

        For R = 0 To FpS.RowCount - 1
            If FpS.Cells(R, fp_1.pos("변경", True, True)).Text = vbTab Then

                Ksid = CInt(FpS.Cells(R, fp_1.pos("Ksid", True, True)).Text)

                sql = "SELECT * FROM Ksicon WHERE Ksid=" & Ksid

                myCommand = New System.Data.OleDb.OleDbDataAdapter(sql, myConn)
                ' The command builder derives the UPDATE statement from the SELECT, which needs
                ' the table to have a primary key or unique column.
                mybuilder = New System.Data.OleDb.OleDbCommandBuilder(myCommand)

                myDataSet = New System.Data.DataTable

                myCommand.Fill(myDataSet)

                If myDataSet.Rows.Count > 0 Then

                    myRow = myDataSet.Rows(0)

                    myRow("접수일시") = FpS.Cells(R, fp_1.pos("접수일시", True, True)).Text
                    myRow("보류시간") = FpS.Cells(R, fp_1.pos("시간", True, True)).Text
                    myRow("지시내용") = FpS.Cells(R, fp_1.pos("출동지시", True, True)).Text
                    myRow("보류내용") = FpS.Cells(R, fp_1.pos("출동차량", True, True)).Text
                    ' A blank 상태 cell keeps the stored 상태 instead of clearing it.
                    If FpS.Cells(R, fp_1.pos("상태", True, True)).Text.Trim <> "" Then
                        myRow("상태") = FpS.Cells(R, fp_1.pos("상태", True, True)).Text
                    End If

                    ' 입력 records who and when: config.xJIGWON명, a space, then config.x가상시계 in the
                    ' pattern yyyy-MM-dd HH:mm:ss.
                    myRow("입력") = config.xJIGWON명 & " " & Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss")

                    ' This drops only the local reference; the edited values stay in myDataSet,
                    ' which Update writes.
                    myRow = Nothing

                    myCommand.Update(myDataSet)

                End If

            End If
        Next

        ' The detail grid is saved against Ksdchar, keyed by Ksdsq, with the same Ksid variable
        ' holding that key.
        For R = 0 To FpS세부.RowCount - 1
            If FpS세부.Cells(R, fp세부_1.pos("변경", True, True)).Text = vbTab Then

                IkSid = True
                Ksid = CInt(FpS세부.Cells(R, fp세부_1.pos("Ksdsq", True, True)).Text)

                sql = "SELECT * FROM Ksdchar WHERE Ksdsq=" & Ksid

                myCommand = New System.Data.OleDb.OleDbDataAdapter(sql, myConn)
                mybuilder = New System.Data.OleDb.OleDbCommandBuilder(myCommand)

                myDataSet = New System.Data.DataTable

                myCommand.Fill(myDataSet)

                If myDataSet.Rows.Count > 0 Then

                    myRow = myDataSet.Rows(0)

                    myRow("ImagePos") = FpS세부.Cells(R, fp세부_1.pos("표시문자", True, True)).Text
                    myRow("Carno") = FpS세부.Cells(R, fp세부_1.pos("출동장비", True, True)).Text

                    myRow("Inwon") = FpS세부.Cells(R, fp세부_1.pos("인원", True, True)).Text

                    myRow("차량번호") = FpS세부.Cells(R, fp세부_1.pos("차량번호", True, True)).Text
                    If FpS세부.Cells(R, fp세부_1.pos("상태", True, True)).Text.Trim <> "" Then
                        myRow("상태") = FpS세부.Cells(R, fp세부_1.pos("상태", True, True)).Text
                    End If

                    myRow("입력") = config.xJIGWON명 & " " & Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss")

                    myRow = Nothing

                    myCommand.Update(myDataSet)

                End If

            End If
        Next


        ' The flag is cleared only after both loops, so one call saves every marked row in both
        ' grids.
        FpS변경 = False

        ' Ksid holds the key of the last marked row processed; it is a detail key if any detail
        ' row was marked, and 0 if no row was marked.
        QryAfterSave(Ksid)

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Escape marks the key handled and closes the form.
    ''' </summary>
    Private Sub DeskAspPermit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True

                Me.Close()
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        QryAfterSave(0)
    End Sub

    Private Sub Requery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        QryAfterSave(0)
    End Sub


    ''' <summary>
    ''' G_EDIT returns a string array: when temp(0) parses above zero, temp(1) replaces the box text
    ''' and the grids requery. CDbl throws if temp(0) is not numeric.
    ''' </summary>
    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Dim temp As String() = MAINUT3.G_EDIT(0, tb거래처.Text, False, tb거래처변경, False, False)
        ' Set after every lookup, so later button clicks pass True to G_EDIT until Enter in the
        ' box resets it.
        tb거래처변경 = True

        If CDbl(temp(0)) > 0 Then
            tb거래처.Text = temp(1)
            QryAfterSave(0)
        End If
    End Sub
    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True

                ' Enter resets the flag first, so a lookup started from the keyboard always passes
                ' False to G_EDIT.
                tb거래처변경 = False
                bt거래처_Click(sender, e)
        End Select
    End Sub
    Private Sub Fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim R As Integer
        R = e.Row

        ' A right-click makes column 0 of the clicked row the active, selected cell, so the delete
        ' button's use of ActiveRowIndex targets that row.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            FpS.SetActiveCell(R, 0)
            FpS.AddSelection(R, 0, 1, 1)
        End If

        ' Every click, left or right, shows the detail for the clicked row.
        FpShowRowDetail(R)

    End Sub
End Class
