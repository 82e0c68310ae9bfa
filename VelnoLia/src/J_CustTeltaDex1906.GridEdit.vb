Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    Dim b변경 As Boolean
    Private m환자명 As String
    ''' <summary>
    ''' Stamped with Now by the timer, the Excel export and the 법률수령 button; no handler here reads
    ''' it back.
    ''' </summary>
    Dim 변경시간 As Date
    ''' <summary>
    ''' Only element 4 is read: when it converts to 1, the autosave copies the saved cell value into
    ''' slot 8 of m새로값 and m원래값.
    ''' </summary>
    Dim m외래관리번호삽입자리 As String()
    Dim mfpH As fp유틸
    ''' <summary>
    ''' Holds the column taken from the last EnterCell or EditModeOn; EditModeOn resets it to 0 once
    ''' the editor has been styled.
    ''' </summary>
    Dim m거래처Col As Integer
    ''' <summary>
    ''' Dirty flag for the autosave. Edits in tracked columns and every LeaveCell set it, F_FP자동저장
    ''' returns at once while it is False, and it is cleared after a row is written.
    ''' </summary>
    Dim m거래처변경 As Boolean
    Dim mSelectList As String()
    Private m검사구분Index, m관계Index, iNewInsu3Index, m금회차수Index As Integer
    ''' <summary>
    ''' One-shot switch: when True, the next EditModeOn turns edit mode off instead of on and then
    ''' clears the flag.
    ''' </summary>
    Dim mfp선택 As Boolean
    ''' <summary>
    ''' Marker colours, compared by value. Cells already carrying m수령일시Origin or mInfluencedRow keep
    ''' their colour when rows are recoloured.
    ''' </summary>
    Dim m수령일시Origin As Color
    Dim m수령일시Changed, mInfluencedRow As Color
    Dim m원래값(), m새로값() As Object

#Region "(원무접수)거래처,외래관리번호,다음약 수령시간셀에서 수령시간체크"

    ''' <summary>
    ''' On every cell entry the whole sheet is recoloured first and the active row is highlighted
    ''' afterwards, so this pass is O(rows × columns).
    ''' </summary>
    Private Sub F_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        m거래처Col = e.Column
        Dim acrow%, accol%, i%, j%
        acrow = fpS.ActiveRowIndex
        accol = fpS.ActiveColumnIndex
        For i = 0 To fpS.RowCount - 1
            ' VB And binds tighter than Or, so this reads (not 간호사업 and not 예방접종) or 인정 not "인정".
            ' A 예방접종 row marked 인정 goes to Else, while the same row with a blank 인정 takes this
            ' branch.
            If fpS.Cells(i, mfpH.pos("검사구분", True, True)).Text <> "간호사업" _
                And fpS.Cells(i, mfpH.pos("검사구분", True, True)).Text <> "예방접종" _
                Or fpS.Cells(i, mfpH.pos("인정", True, True)).Text <> "인정" Then
                ' Only columns 10 and up are recoloured here; columns 0–9 are reset to one colour
                ' a few lines below.
                For j = 10 To fpS.ColumnCount - 1
                    If fpS.Cells(i, j).BackColor <> m수령일시Origin And fpS.Cells(i, j).BackColor <> mInfluencedRow Then
                        fpS.Cells(i, j).BackColor = m수령일시Origin
                    End If
                Next
            Else

                For j = 10 To fpS.ColumnCount - 1
                    If fpS.Cells(i, j).BackColor <> m수령일시Origin And fpS.Cells(i, j).BackColor <> mInfluencedRow Then
                        fpS.Cells(i, j).BackColor = Color.White
                    End If
                Next
            End If
            ' 수령시간 is forced white in every row, whatever colour its row received above.
            fpS.Cells(i, mfpH.pos("수령시간", True, True)).BackColor = Color.White
        Next

        ' Columns 0–9 get no focus frame, and any other column gets a 2-pixel orange frame. Later
        ' steps may still remove or restore it.
        If accol > -1 And accol < 10 Then
            fp.FocusRenderer = Nothing
        Else
            fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(ColorTranslator.FromHtml("#e27500"), 2)
        End If

        Dim jjj As Integer
        ' Columns 0–9 of every row return to the same background, so only the active row keeps the
        ' highlight painted just after.
        For jjj = 0 To 10 - 1
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, jjj).BackColor = ColorTranslator.FromHtml("#fffff0")
            Next
        Next
        ' ROW_2배색 is called only for an approved 간호사업 or 예방접종 row, and only when the cell entered
        ' is in column 0 or column 10 and up.
        If (fpS.Cells(acrow, mfpH.pos("검사구분", True, True)).Text = "간호사업" Or fpS.Cells(acrow, mfpH.pos("검사구분", True, True)).Text = "예방접종") And fpS.Cells(acrow, mfpH.pos("인정", True, True)).Text = "인정" And (accol > 9 Or accol = 0) Then
            ROW_2배색(acrow)
        End If

        For jjj = 0 To 10 - 1
            fpS.Cells(acrow, jjj).BackColor = ColorTranslator.FromHtml("#bcd4cc")
        Next
        ' For ordinary rows, every cell from column 10 takes m수령일시Changed. For approved special
        ' rows, only cells not already carrying one of the two marker colours change.
        For jjj = 10 To fpS.ColumnCount - 1

            If fpS.Cells(acrow, mfpH.pos("검사구분", True, True)).Text <> "간호사업" And fpS.Cells(acrow, mfpH.pos("검사구분", True, True)).Text <> "예방접종" _
                Or fpS.Cells(acrow, mfpH.pos("인정", True, True)).Text <> "인정" Then
                fpS.Cells(acrow, jjj).BackColor = m수령일시Changed
                fp.FocusRenderer = Nothing
            ElseIf fpS.Cells(acrow, jjj).BackColor <> m수령일시Origin And fpS.Cells(acrow, jjj).BackColor <> mInfluencedRow Then
                fpS.Cells(acrow, jjj).BackColor = m수령일시Changed
            End If
        Next

        ' Decides editability of the entered cell. Ordinary rows are locked, and unmarked cells of
        ' approved special rows are unlocked and shown white.
        If accol > 9 Then
            If fpS.Cells(acrow, mfpH.pos("검사구분", True, True)).Text <> "간호사업" And fpS.Cells(acrow, mfpH.pos("검사구분", True, True)).Text <> "예방접종" _
           Or fpS.Cells(acrow, mfpH.pos("인정", True, True)).Text <> "인정" Then
                fpS.Cells(acrow, accol).Locked = True
                fp.FocusRenderer = Nothing
            ElseIf fpS.Cells(acrow, accol).BackColor <> m수령일시Origin And fpS.Cells(acrow, accol).BackColor <> mInfluencedRow Then
                fpS.Cells(acrow, accol).Locked = False
                fpS.Cells(acrow, accol).BackColor = Color.White
            ElseIf fpS.Cells(acrow, accol).BackColor = m수령일시Origin Then
                fp.FocusRenderer = Nothing
            End If
        End If
        ' Runs after the locking above, so a cell whose header row 1 reads 수령시간 is always unlocked
        ' with the orange frame, even on an ordinary row.
        If fpS.ColumnHeader.Cells(1, accol).Text = "수령시간" Then
            fpS.Cells(acrow, accol).Locked = False
            fpS.Cells(acrow, accol).BackColor = Color.White
            fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(ColorTranslator.FromHtml("#e27500"), 2)
        End If

        ' Entering column 0 starts editing immediately; other columns need the user to begin the
        ' edit.
        If accol = 0 Then fp.EditMode = True
        If fpS.Cells(acrow, accol).Locked = True Then
            Label1.Text = "현재셀:" & fpS.Cells(acrow, accol).Text
        Else
            Label1.Text = "수정가능셀:" & fpS.Cells(acrow, accol).Text
        End If

        If fp.EditMode = True Then
            Label1.Text += " ***수정중***" & fpS.Cells(acrow, accol).Text
        Else
            Label1.Text += " 수정시작 다시:Shift+Enter" & fpS.Cells(acrow, accol).Text
        End If

    End Sub

    ''' <summary>
    ''' Every cell move raises the dirty flag, so the autosave scan runs even when nothing was
    ''' typed.
    ''' </summary>
    Private Sub F_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        m거래처변경 = True
        F_FP자동저장(True)
    End Sub
    ''' <summary>
    ''' Losing focus from the grid triggers the same autosave, covering the last cell edited before
    ''' the user clicks elsewhere.
    ''' </summary>
    Private Sub F_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.Leave
        Dim acrow%, accol%
        acrow = fpS.ActiveRowIndex
        accol = fpS.ActiveColumnIndex

        F_FP자동저장(True)
    End Sub
    Private Sub F_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        m거래처Col = fpS.ActiveColumnIndex
        Dim acrow, accol As Integer
        acrow = fpS.ActiveRowIndex
        accol = fpS.ActiveColumnIndex
        If mfp선택 Then
            fp.EditMode = False
            fp.EditModeReplace = False
            mfp선택 = False
        Else
            fp.EditMode = True
            fp.EditModeReplace = True
        End If
        Try
            ' Only the listed columns get the editor's cursor position and yellow background. If
            ' EditingControl is not a GeneralEditor the cast throws, the Catch ignores it and
            ' m거래처Col keeps the active column.
            Select Case m거래처Col
                Case mfpH.pos("수령시간", True, True), mfpH.pos("총동화", True, True), m관계Index, m검사구분Index, m금회차수Index, iNewInsu3Index, mfpH.pos("", True, True), mfpH.pos("", True, True), mfpH.pos("", True, True)
                    Dim etCol As FarPoint.Win.Spread.CellType.GeneralEditor = fp.EditingControl
                    etCol.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
                    etCol.BackColor = ColorTranslator.FromHtml("#ffffc0")
            End Select
            m거래처Col = 0
        Catch ex As Exception

        End Try

        If fpS.Cells(acrow, accol).Locked = True Then
            Label1.Text = "현재셀:"
        Else
            Label1.Text = "수정가능셀:"
        End If

        If fp.EditMode = True Then
            Label1.Text += " ***수정중***"
        Else
            Label1.Text += " 수정시작 다시:Shift+Enter"
        End If
    End Sub
    Private Sub F_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        '************************편집칸 변경여부
        Dim acrow%, accol%
        acrow = fpS.ActiveRowIndex
        accol = fpS.ActiveColumnIndex
        ' Typing in any column outside this list neither marks the row 변경 nor sets the dirty flag,
        ' so such edits are not picked up by the autosave.
        Select Case accol
            Case mfpH.pos("수령시간", True, True), mfpH.pos("총동화", True, True), m관계Index, m검사구분Index, m금회차수Index, iNewInsu3Index, mfpH.pos("", True, True), mfpH.pos("", True, True), mfpH.pos("", True, True)
                fpS.Cells(acrow, mfpH.pos("변경", True, True)).Text = "변경"
                m거래처변경 = True
        End Select
    End Sub
#End Region
#Region "FP자동저장"
    ''' <summary>
    ''' The dirty flag is checked only on entry. Once past it, every grid row is scanned, and each
    ''' qualifying row gets its own adapter, command builder and single-row table. bAll is not read.
    ''' </summary>
    Private Sub F_FP자동저장(Optional ByVal bAll As Boolean = True)
        If m거래처변경 = False Then Exit Sub
        Dim jRs As OleDb.OleDbDataAdapter
        Dim jCS As OleDb.OleDbCommandBuilder
        Dim jConn As New OleDb.OleDbConnection(config.ConnStr)
        Dim jTable As DataTable
        Dim j%, jKey$
        Dim jStr$ = ""
        jKey = ""
        For j = 0 To fpS.RowCount - 1
            Dim s값 As String
            If fpS.Cells(j, mfpH.pos("", True, True)).Text = "" Then
                jKey = fpS.Cells(j, mfpH.pos("", True, True)).Text
                jStr = "" + jKey + ""
                jRs = New OleDb.OleDbDataAdapter(jStr, jConn)
                jCS = New OleDb.OleDbCommandBuilder(jRs)
                jTable = New DataTable()
                jRs.Fill(jTable)
                ' A row is written only when its key is non-blank and the query returns at least
                ' one record, and only the first record is changed.
                If jKey.Trim <> "" AndAlso jTable.Rows.Count > 0 Then
                    With jTable.Rows(0)
                        s값 = fpS.Cells(j, mfpH.pos("", True, True)).Text
                        .Item("") = fpS.Cells(j, mfpH.pos("", True, True)).Text
                        ' Element 4 must convert to an integer here. Convert.ToInt32 throws on
                        ' non-numeric text, and nothing in this method catches it.
                        If Convert.ToInt32(m외래관리번호삽입자리(4)) = 1 Then
                            m새로값(8) = fpS.Cells(j, mfpH.pos("", True, True)).Text
                            If m원래값(8) <> m새로값(8) Then
                                m원래값(8) = m새로값(8)
                            End If
                        End If
                    End With
                    ' Update uses the commands generated by OleDbCommandBuilder, which needs the
                    ' query to return a primary-key or unique column.
                    jRs.Update(jTable)
                    m거래처변경 = False
                    fpS.Cells(j, mfpH.pos("", True, True)).Text = ""
                End If
            End If
        Next
    End Sub
#End Region
    Private Sub F_SEL_STR클리어(ByVal sender As Object, ByVal e As System.EventArgs)
        fpS.RowCount = 0
    End Sub
    Private Sub F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub F_FileCheckBox_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub F_Timer(ByVal sender As System.Object, ByVal e As System.EventArgs)
        변경시간 = Now
    End Sub
    Private Sub F_cb입출금_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb입출금.SelectedIndexChanged

        If b변경 = False Then Exit Sub

    End Sub

    Private Sub F_bt액셀출력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt액셀출력.Click
        변경시간 = Now
        Dim sPath$ = util.F엑셀파일저장폴더()
        F_EXCELFILE()
    End Sub
    ''' <summary>
    ''' Cancels a recorded pickup. After a Yes/No confirmation it reloads the record, clears both
    ''' pickup fields, writes them back and then zeroes the matching grid cells.
    ''' </summary>
    Private Sub F_btn수령확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If fpS.RowCount = 0 Then Exit Sub
        Dim iRow% = fpS.ActiveRowIndex
        m환자명 = fpS.Cells(iRow, mfpH.pos("환자명", True, True)).Text
        If MsgBox(fpS.Cells(iRow, mfpH.pos("환자명", True, True)).Text _
        & "환자 [" + fpS.Cells(iRow, mfpH.pos("수령시간", True, True)).Text + "] 상병수령을 취소하시겠습니까?", MsgBoxStyle.YesNo, "상병 수령취소 확인") = MsgBoxResult.No Then Exit Sub
        Dim jRs As OleDb.OleDbDataAdapter
        Dim jCS As OleDb.OleDbCommandBuilder
        Dim jConn As New OleDb.OleDbConnection(config.ConnStr)
        Dim jTable As DataTable
        Dim j%, jStr$
        Dim s예약번호 As String = fpS.Cells(iRow, mfpH.pos("예약번호", True, True)).Text
        jStr = ""
        Try
            jStr = "" _
            & "SELECT * FROM 외래접수 WHERE 예약번호 = ?"

            jRs = New OleDb.OleDbDataAdapter(jStr, jConn)
            ' OleDb binds ? placeholders by position, so the parameter name has no effect.
            jRs.SelectCommand.Parameters.AddWithValue("@예약번호", s예약번호)
            jCS = New OleDb.OleDbCommandBuilder(jRs)
            jTable = New DataTable()
            jRs.Fill(jTable)
            If s예약번호.Trim <> "" AndAlso jTable.Rows.Count > 0 Then

                jTable.Rows(0).Item("약수령시간") = 0
                jTable.Rows(0).Item("다음약수령시간") = ""

            End If

            ' Called even when no record matched; a table with no changed rows produces no
            ' database write.
            jRs.Update(jTable)

            fpS.Cells(iRow, mfpH.pos("약수령시간", True, True)).Text = 0
            fpS.Cells(iRow, mfpH.pos("다음약수령시간", True, True)).Text = 0
        Catch ex As Exception
            lb안내.Text = "상병 수령취소.접수 수령시간 update error" & ex.Message
            Exit Sub
        End Try
        ' Runs only when the Try block succeeded; on failure the Catch returns and its error text
        ' stays in lb안내.
        lb안내.Text = "상병[" + fpS.Cells(iRow, mfpH.pos("환자명", True, True)).Text
    End Sub
    Private Sub btn법률수령실행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        변경시간 = Now
    End Sub
    ''' <summary>
    ''' Each of the three client buttons passes mSelectList(0) through util.drVAL. A result of 0
    ''' shows a message box and stops; otherwise the value becomes the integer client number handed
    ''' to the next screen.
    ''' </summary>
    Private Sub F_btn거래처이력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If util.drVAL(mSelectList(0), True) = 0 Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Opens the history dialog modally with the client number and 0; code after ShowDialog
        ' runs only once it closes.
        Dim frm As New GUR_HIS(CInt(util.drVAL(mSelectList(0), True)), 0)
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub
    Private Sub F_btn거래처관리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If util.drVAL(mSelectList(0), True) = 0 Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The client number is set through mCust before ShowDialog, so the management screen has
        ' it when it opens.
        Dim frm As New GURMAN()
        frm.mCust = CInt(util.drVAL(mSelectList(0), True))
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub
    Private Sub F_btn거래처화면_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If util.drVAL(mSelectList(0), True) = 0 Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' MainUt.F거래처화면 returns the form to show, and it is displayed modally with its minimize
        ' box hidden.
        Dim frm As System.Windows.Forms.Form = MainUt.F거래처화면("", CInt(util.drVAL(mSelectList(0), True)), 0, 0)
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub
    Private Sub F_Btn취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
