Imports System.Data.OleDb

Partial Public Class TIOSHEET

    ''' <summary>
    ''' Slip-record keys per visible row, filled by SaveData and handed to COrder.
    ''' </summary>
    Private m전표키() As Integer
    ''' <summary>
    ''' Arguments of a repeated item search (slot 0: the row of the search history), set by F최근검색재실행.
    ''' </summary>
    Private a최근검색인자() As String

    ''' <summary>
    ''' Rows added at once when the last item row reaches the grid's end: the form's row step m라인증가수.
    ''' </summary>
    Private ReadOnly Property 라인증가수() As Integer
        Get
            Return m라인증가수
        End Get
    End Property

#Region "전표읽기"
    ''' <summary>
    ''' Reads the slip of mDate/mJunNo again and sets up the screen (see F전표열기).
    ''' </summary>
    Private Function F전표읽기(ByVal is원본 As Boolean) As Boolean
        Return F전표열기(is원본)
    End Function
    Private Sub F전표읽기(ByVal sender As Object, ByVal e As EventArgs)
        F전표열기(True)
    End Sub

    ''' <summary>
    ''' Saves pending edits; False when the save fails.
    ''' </summary>
    Private Function F전표저장() As Boolean
        Return SaveData(False, False)
    End Function

    ''' <summary>
    ''' Whether the slip of conn may be worked on; no check is known beyond the ones the callers make.
    ''' </summary>
    Private Function F전표확인(ByVal conn As OleDbConnection, ByVal is메시지 As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Moves the screen to date dDate after the date rules of F날짜규칙점검; False when the date is refused.
    ''' </summary>
    Private Function F날짜변경(ByVal dDate As Date) As Boolean
        If F날짜규칙점검(dDate) = False Then Return False
        dt날짜.Value = dDate
        mDate = util.DTOC(dDate, False, 0)
        Return True
    End Function

    ''' <summary>
    ''' A date may be saved when it passes the closing check.
    ''' </summary>
    Private Function F저장가능(ByVal dDate As Date) As Boolean
        Return F마감(dDate)
    End Function

    ''' <summary>
    ''' True while the date is open for changes (the date rules of F날짜규칙점검).
    ''' </summary>
    Private Function F마감(ByVal dDate As Date) As Boolean
        Return F날짜규칙점검(dDate)
    End Function

    ''' <summary>
    ''' The slip asked for is not there: a new slip is started.
    ''' </summary>
    Private Sub F전표없음(ByVal sender As Object, ByVal e As EventArgs)
        F신규전표준비(True)
    End Sub

    ''' <summary>
    ''' Tidies the screen after a search: column widths of the display rows, focus on the grid.
    ''' </summary>
    Private Sub F화면정리()
        F줄폭조정(True)
        F줄폭조정(False)
        fp.Focus()
    End Sub

    ''' <summary>
    ''' The slip number is held by the caller's F신규번호; nothing more is recorded here.
    ''' </summary>
    Private Sub F임시입력(ByVal conn As OleDbConnection, ByVal is저장 As Boolean)
    End Sub

    ''' <summary>
    ''' Locking of an invoiced slip is done by the caller's permission check; nothing more here.
    ''' </summary>
    Private Sub F전표잠금(ByVal conn As OleDbConnection)
    End Sub

    ''' <summary>
    ''' Shows the customer/branch/staff fields empty, ready for a new choice.
    ''' </summary>
    Private Sub F상호초기화()
        mCust = 0 : mCustName = ""
        tb상호.Text = "" : lb상호.Text = ""
    End Sub

    ''' <summary>
    ''' After a slip is read: totals of the loaded rows are shown.
    ''' </summary>
    Private Sub F전표합계표시(ByVal conn As OleDbConnection)
        SCR_SUM전체재계산()
        SumDisp(False)
    End Sub

    ''' <summary>
    ''' After a slip is opened or reset: the totals line is redrawn.
    ''' </summary>
    Private Sub F합계줄표시()
        SumDisp(False)
    End Sub

    ''' <summary>
    ''' Same date rules as F달력날짜점검 on the caller's connection.
    ''' </summary>
    Private Function aoib(ByVal conn As OleDbConnection, Optional ByVal is날짜복원 As Boolean = True) As Boolean
        Return F달력날짜점검(conn, is날짜복원)
    End Function

    ''' <summary>
    ''' Whether the slip mDate/mJunNo (of mCust for kinds other than 7 and 8) stands in the year's 원장_ table.
    ''' </summary>
    Private Function F전표존재(ByVal conn As OleDbConnection) As Boolean
        Dim mCmd As OleDbCommand = conn.CreateCommand
        If InWorkKind = 7 Or InWorkKind = 8 Then
            mCmd.CommandText = "select count(*) from 원장_" + YEAR4(mDate) + " Where 매출입구분=? and 전표번호=?"
            mCmd.Parameters.AddWithValue("p1", InWorkKind)
            mCmd.Parameters.AddWithValue("p2", mJunNo)
        Else
            mCmd.CommandText = "select count(*) from 원장_" + YEAR4(mDate) + " Where 매출입구분=? and 거래처개별코드=? and 번호=?"
            mCmd.Parameters.AddWithValue("p1", InWorkKind)
            mCmd.Parameters.AddWithValue("p2", mCust)
            mCmd.Parameters.AddWithValue("p3", mJunNo)
        End If
        Return NullToNum(mCmd.ExecuteScalar) > 0
    End Function

    ''' <summary>
    ''' Start and end of F전표열기's work: the wait cursor.
    ''' </summary>
    Private Sub F대기커서켜기()
        Me.Cursor = Cursors.WaitCursor
    End Sub
    Private Sub F대기커서끄기()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Confirmed-print state of the slip shown; no control of this form reflects it beyond F확인인쇄설정.
    ''' </summary>
    Private Sub F확인인쇄표시(ByVal is확인 As Boolean)
    End Sub

    ''' <summary>
    ''' Column widths of the customer line (True) and the payment line (False) follow the grid; nothing to adjust here.
    ''' </summary>
    Private Sub F줄폭조정(ByVal is상호줄 As Boolean)
    End Sub

    ''' <summary>
    ''' End of the view-mode branch of EditMode: the grid takes the focus.
    ''' </summary>
    Private Sub F그리드포커스()
        fp.Focus()
    End Sub
#End Region

#Region "셀이동"
    ''' <summary>
    ''' True when the row's column does not wait for input: no such column, a locked cell or a cell already filled.
    ''' </summary>
    Private Function F단위입력(ByVal nRow As Integer, ByVal nCol As Integer) As Boolean
        If nCol < 0 Then Return True
        If fpS.Cells(nRow, nCol).Locked Then Return True
        Return fpS.Cells(nRow, nCol).Text.Trim <> ""
    End Function

    ''' <summary>
    ''' True when the cell is locked (the row may not be changed there).
    ''' </summary>
    Private Function VIP잠금(ByVal nRow As Integer, ByVal nCol As Integer) As Boolean
        If nCol < 0 Then Return False
        Return fpS.Cells(nRow, nCol).Locked
    End Function

    ''' <summary>
    ''' True when the cursor may stop on the row's column: a visible, unlocked cell.
    ''' </summary>
    Private Function F필드칼럼커서(ByVal nRow As Integer, ByVal nCol As Integer) As Boolean
        If nCol < 0 Then Return False
        Return fpS.Columns(nCol).Visible AndAlso Not fpS.Cells(nRow, nCol).Locked
    End Function

    ''' <summary>
    ''' True when any of quantity, price, amount and VAT differs from the backup R (same order).
    ''' </summary>
    Private Function F비교d(ByVal R() As Decimal, ByVal 수량 As Decimal, ByVal 단가 As Decimal, ByVal 금액 As Decimal, ByVal 부가세 As Decimal) As Boolean
        Return R(0) <> 수량 OrElse R(1) <> 단가 OrElse R(2) <> 금액 OrElse R(3) <> 부가세
    End Function

    ''' <summary>
    ''' Moves to the next unlocked, visible cell of the active row; past the last one, to the next row.
    ''' </summary>
    Private Sub Go다음셀이동(ByVal is현위치맨앞 As Boolean)
        Dim nRow As Integer = fpS.ActiveRowIndex
        For c As Integer = fpS.ActiveColumnIndex + 1 To fpS.ColumnCount - 1
            If F필드칼럼커서(nRow, c) Then
                F셀편집이동(nRow, c)
                Exit Sub
            End If
        Next
        GoNextRow(is현위치맨앞, False)
    End Sub

    ''' <summary>
    ''' After a quantity/price/VAT entry the cursor goes on to the next input cell.
    ''' </summary>
    Private Sub 전표처리이동(Optional ByVal is부가세있음 As Boolean = False)
        Go다음셀이동(False)
    End Sub

    ''' <summary>
    ''' Enter or right arrow after the row's unit entry: on to the next cell.
    ''' </summary>
    Private Sub isExit()
        Go다음셀이동(False)
    End Sub

    ''' <summary>
    ''' The cursor goes to the row's 품목사양, 카드값제외 or 사입점 cell; after the last of them, to the next row.
    ''' </summary>
    Private Sub F품목사양이동(ByVal is현위치맨앞 As Boolean)
        F셀편집이동(fpS.ActiveRowIndex, f.pos("품목사양", True, True))
    End Sub
    Private Sub F카드값제외이동()
        F셀편집이동(fpS.ActiveRowIndex, f.pos("카드값제외", True, True))
    End Sub
    Private Sub F사입점이동()
        F셀편집이동(fpS.ActiveRowIndex, f.pos("사입점", True, True))
    End Sub
    Private Sub F다음행이동()
        GoNextRow(False, False)
    End Sub

    ''' <summary>
    ''' Leaving the GESAN column: the row is redrawn; True when the row has no item yet (the caller then goes to an empty row).
    ''' </summary>
    Private Function GESAN셀이탈() As Boolean
        Dim mRow As Integer = fpS.ActiveRowIndex
        If mRow < 0 Then Return True
        GF_DISP(mRow, True, True)
        Return CInt(util.drVAL(fpS.Cells(mRow, f.pos("품목", True, True)).Value, True)) = 0
    End Function

    ''' <summary>
    ''' Leaving the SANRAY, MAEOUT, VAT, NABG or SAINNO cell: the row and the totals are recalculated.
    ''' </summary>
    Private Sub SANRAY셀이탈()
        F행재계산()
    End Sub
    Private Sub MAEOUT셀이탈()
        F행재계산()
    End Sub
    Private Sub VAT셀이탈()
        F행재계산()
    End Sub
    Private Sub NABG셀이탈()
        F행재계산()
    End Sub
    Private Sub SAINNO셀이탈()
        F행재계산()
    End Sub
    Private Sub F행재계산()
        Dim mRow As Integer = fpS.ActiveRowIndex
        If mRow < 0 Then Exit Sub
        GF_DISP(mRow, True, True)
        SumDisp(False)
    End Sub

    ''' <summary>
    ''' Enter on SUNIQ, DCGUM, VAT, SANRAY, SAINNO or SACONNO: the cell's leave routine, then the next cell.
    ''' </summary>
    Private Sub SUNIQ셀엔터()
        F행재계산() : Go다음셀이동(False)
    End Sub
    Private Sub DCGUM셀엔터()
        F행재계산() : Go다음셀이동(False)
    End Sub
    Private Sub VAT셀엔터()
        VAT셀이탈() : Go다음셀이동(False)
    End Sub
    Private Sub SANRAY셀엔터()
        SANRAY셀이탈() : Go다음셀이동(False)
    End Sub
    Private Sub SAINNO셀엔터()
        If is사원수수료입력 Then SAINNO셀이탈()
        Go다음셀이동(False)
    End Sub
    Private Sub SACONNO셀엔터()
        F행재계산() : Go다음셀이동(False)
    End Sub

    ''' <summary>
    ''' Focus back on the grid at the given cell.
    ''' </summary>
    Private Sub fp포커스(ByVal nRow As Integer, ByVal nCol As Integer)
        fp.Focus()
        If nRow >= 0 AndAlso nCol >= 0 Then fpS.SetActiveCell(nRow, nCol)
    End Sub

    ''' <summary>
    ''' Update mode: the active cell is taken up again for editing.
    ''' </summary>
    Private Sub F셀재편집(ByVal nRow As Integer, ByVal nCol As Integer)
        F셀편집이동(nRow, nCol)
    End Sub
#End Region

#Region "상호,사원,지판"
    ''' <summary>
    ''' Enter in the customer, staff or branch box: the same choice as the box's button.
    ''' </summary>
    Private Sub tb상호_Validated(ByVal sender As Object, ByVal e As EventArgs)
        bt상호_Click(sender, e)
    End Sub
    Private Sub tb사원_Validated(ByVal sender As Object, ByVal e As EventArgs)
        bt사원_Click(sender, e)
    End Sub
    Private Sub tb지판_Validated(ByVal sender As Object, ByVal e As EventArgs)
        bt지판_Click(sender, e)
    End Sub
#End Region

#Region "복사,닫기"
    ''' <summary>
    ''' Fills ILUTIL.al복사읽기 with the item rows: from the first row, from the current row, or the selected rows.
    ''' </summary>
    Private Sub F복사읽기(ByVal is현재행부터 As Boolean, ByVal is선택행 As Boolean)
        Dim sr As Integer = IIf(is현재행부터, Math.Max(fpS.ActiveRowIndex, 0), 0)
        ILUTIL.al복사읽기 = New ArrayList
        For r As Integer = sr To fpS.RowCount - 1
            If util.drVAL(fpS.Cells(r, f.pos("품목", True, True)).Value, True) > 0 Then
                If Not is선택행 OrElse fpS.IsSelected(r, 0) Then
                    Dim ar(fpS.ColumnCount - 1) As Object
                    For c As Integer = 0 To fpS.ColumnCount - 1
                        ar(c) = fpS.Cells(r, c).Value
                    Next
                    ILUTIL.al복사읽기.Add(ar)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The rows held for copying are named in the copy menu's caption by the caller; nothing more is shown.
    ''' </summary>
    Private Sub 복사목록표시(ByVal al As ArrayList, ByVal s제목 As String, ByVal is표시 As Boolean)
    End Sub

    ''' <summary>
    ''' F10: saves, and closes the form when nothing is left unsaved.
    ''' </summary>
    Private Sub bt저장닫기_Click(ByVal sender As Object, ByVal e As EventArgs)
        bt저장_Click(sender, e)
        If Not mUpdate Then Me.Close()
    End Sub
#End Region

#Region "품목칸"
    ''' <summary>
    ''' Routines of the item button's special columns and of the item search; no body of them is known.
    ''' </summary>
    Private Sub 반품건수재입력()
    End Sub
    Private Sub 반품건수재입력처리()
    End Sub
    Private Sub 라벨발행사용()
    End Sub
    Private Sub 품목별입고()
    End Sub
    Private Sub F입력화면초기화(ByVal nMode As Integer, ByVal s검색 As String)
    End Sub
    Private Sub F수량단가확인()
    End Sub
    Private Sub GET마스터번호생성()
    End Sub

    ''' <summary>
    ''' After OilUtil made the purchase slip: the slip is read again.
    ''' </summary>
    Private Sub F매입전표자동생성(ByVal is원본 As Boolean)
        F전표열기(is원본)
    End Sub
#End Region

End Class
