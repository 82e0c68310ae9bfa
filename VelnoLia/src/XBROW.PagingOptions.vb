Imports System.Data.OleDb
Imports System.IO
Imports FarPoint.Win.Spread

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Result of F두자리숫자 on the row's 서명 column text. Any value above zero blocks the signature
    ''' image.
    ''' </summary>
    Dim m_signState As Integer
    ''' <summary>
    ''' Reset to 1 whenever new paging options are saved.
    ''' </summary>
    Private m_currentPage As Integer
    ''' <summary>
    ''' Rows per page, kept as a string. It seeds the paging dialog and is passed to util.cfg
    ''' when changed.
    ''' </summary>
    Private m_recordPerPage As String
    ''' <summary>
    ''' When False, the page-range check on the page text box is skipped entirely.
    ''' </summary>
    Private TEXTBOXNUMBERonly As Boolean
#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region


    ''' <summary>
    ''' An empty box short-circuits the comparison. Trimming the last character raises
    ''' TextChanged again, so the check repeats until the value fits. Example: with 12 pages,
    ''' pasting "150" trims to "15", which re-fires and trims to "1". Non-numeric text, or an
    ''' empty page count, makes Convert.ToInt32 throw. The catch then shows the range message
    ''' without trimming.
    ''' </summary>
    Private Sub KCURRENTNUMTEXTCHANGEDEVENT(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCurrentPageNum.TextChanged
        Try
            If TEXTBOXNUMBERonly And Not tbCurrentPageNum.Text = "" AndAlso Convert.ToInt32(tbCurrentPageNum.Text) > Convert.ToInt32(lbTotalPage.Text) Then
                tbCurrentPageNum.Text = tbCurrentPageNum.Text.Substring(0, tbCurrentPageNum.Text.Length - 1)
                tbCurrentPageNum.SelectAll()
            End If
        Catch ex As Exception
            MsgBox("입력된 페이지는 범위를 넘었습니다.")
            tbCurrentPageNum.SelectAll()
        End Try
    End Sub

    Private Sub ctm페이징옵션_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm페이징옵션.Click


        ' The dialog is modal, so the saved value is read only after it closes.
        Dim pagingForm As New XBROW_paging()

        pagingForm.send라인수 = m_recordPerPage
        pagingForm.ShowDialog()
        ' On cancel nothing changes, and the list keeps its current page and size.
        If pagingForm.isSaved Then
            m_recordPerPage = pagingForm.send라인수
            util.cfg("m_한페이지레코드수", m_recordPerPage)

            ' The page box is cleared and the page reset to 1, because the old page number may
            ' not exist under the new page size.
            tbCurrentPageNum.Text = ""
            m_currentPage = 1

            ' The list is rebuilt in this order: ItemForm, then DataLoad(False), then Display.
            ItemForm()
            DataLoad(False)
            Display()

            ' Guarded so an empty list gets no active cell or selection.
            If lstitem.RowCount > 0 Then
                lstitem.SetActiveCell(0, 0)
                lstitem.AddSelection(0, 0, 1, 1)
                FpItem.ShowCell(0, 0, 0, 0, VerticalPosition.Top, HorizontalPosition.Left)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs five count queries, one per tab. key is base SQL whose first row must carry a
    ''' COUNTING column. Passes 1–4 narrow by 항목구분5. Example: pass 2 appends " AND ( 항목구분5=2 or
    ''' 항목구분5=0) ", so rows marked 0 are counted on every filtered tab. With a non-empty subKey,
    ''' that filter is not added; subKey is joined with "and" instead.
    ''' </summary>
    Private Sub KCLEARTABCOUNT(ByVal key As String, ByVal subKey As String, ByVal connectionString As String)
        Dim SqlClause As String
        Dim newSqlClause As String = ""
        Dim i As Integer
        Dim resultCount As Integer
        Dim objAdo As OleDbDataAdapter
        Dim objConn As OleDbConnection
        Dim dt As DataTable
        Dim str As String

        SqlClause = key

        Try
            For i = 0 To 4
                newSqlClause = SqlClause


                If i = 0 Then
                    str = ""
                Else
                    str = " AND ( 항목구분5=" & i & " or 항목구분5=0) "
                End If

                If subKey = "" Then
                    newSqlClause = SqlClause + str
                Else
                    newSqlClause = CStr(SqlClause & " and " & subKey & " ")
                End If

                ' Each pass builds its own connection and DataTable, so no result carries over
                ' between tabs.
                objConn = New OleDbConnection(connectionString)
                dt = New DataTable
                ' The SQL is logged before Fill and again after it, so each query's duration
                ' can be read from the log timestamps.
                DebugToFile(Format(Now, "yyyy-MM-dd HH:mm:ss") & "    " & newSqlClause, False)
                objAdo = New OleDbDataAdapter(newSqlClause, objConn)
                objAdo.Fill(dt)
                DebugToFile(Format(Now, "yyyy-MM-dd HH:mm:ss") & "    Complete ", False)

                ' If the query returns no rows, that tab keeps its previous caption.
                If dt.DefaultView.Count > 0 Then
                    Dim rowView As DataRowView
                    rowView = dt.DefaultView.Item(0)
                    ' COUNTING goes through util.NullToNum before the integer conversion.
                    resultCount = Convert.ToInt32(util.NullToNum(rowView("COUNTING")))
                    If i = 0 Then
                        tabControl.TabPages(0).Text = Str_만 + resultCount.ToString + Str_개
                    ElseIf i = 1 Then
                        tabControl.TabPages(1).Text = Str_수납중 + resultCount.ToString + Str_개
                    ElseIf i = 2 Then
                        tabControl.TabPages(2).Text = Str_입원 + resultCount.ToString + Str_개
                    ElseIf i = 3 Then
                        tabControl.TabPages(3).Text = Str_퇴원 + resultCount.ToString + Str_개
                    Else
                        tabControl.TabPages(4).Text = Str_사용중지 + resultCount.ToString + Str_개
                    End If
                    rowView = Nothing
                End If

            Next i
        Catch e As Exception
            MsgBox(e.Message)
        End Try

    End Sub


    Private Sub 처방화면로드전_KCIDBUTTONCLICKEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles KCID전화걸기.Click
        ' Warns and stops when the list is empty, since there is no active row to read a code
        ' from.
        If lstitem.RowCount = 0 Then
            util.SIGN(Str_선택된_항목이_없습니다, 2, Str_경고창, True, False, True)
            Return
        End If

        Dim row As Integer
        Dim mobileNo, mobileNo2 As String
        Dim msg As String
        Dim 환자명 As String
        Dim 마지막_SMS내역_수신문자 As String
        Dim colCode As Integer

        row = lstitem.ActiveRowIndex
        ' The item code is taken from the active row at column posCODE.
        colCode = CInt(lstitem.Cells(row, posCODE).Value)

        mobileNo = ""
        mobileNo2 = ""
        msg = ""
        환자명 = ""
        마지막_SMS내역_수신문자 = ""

        Dim command As OleDbCommand
        Dim conn As OleDbConnection
        Dim reader As OleDbDataReader

        Select Case WORK
            Case ORDER

                환자명 = CStr(colCode)

                ' In this branch all three values come from the same GuraeRead call with
                ' identical arguments, so they receive the same result.
                mobileNo = DBUtil.GuraeRead("처방코드", colCode, False, False)
                mobileNo2 = DBUtil.GuraeRead("처방코드", colCode, False, False)

                마지막_SMS내역_수신문자 = DBUtil.GuraeRead("처방코드", colCode, False, False)

            Case 문서
                mobileNo = DBUtil.SaRead("문서코드", colCode, False)
                mobileNo2 = DBUtil.SaRead("문서코드", colCode, False)
                마지막_SMS내역_수신문자 = DBUtil.GuraeRead("문서코드", colCode, False, False)


            Case 약품

                conn = New OleDbConnection(config.ConnStr)
                reader = Nothing
                Try
                    conn.Open()

                    command = conn.CreateCommand
                    ' colCode is an Integer, so the filter value is always a bare number.
                    command.CommandText = "Select * from " + DBInfo.TABLE_NAMES.약품 + " where 약품코드 =" & CStr(colCode)
                    reader = command.ExecuteReader
                    ' If no row matches, both numbers and the message stay empty.
                    If reader.Read Then
                        mobileNo = util.NullToStr(reader(DBInfo.전화번호))
                        mobileNo2 = util.NullToStr(reader(DBInfo.핸드폰번호))
                        마지막_SMS내역_수신문자 = DBUtil.GuraeRead("약품코드", colCode, False, False)
                    End If
                Finally
                    If Not reader Is Nothing Then reader.Close()
                    conn.Close()
                End Try
        End Select

        ' The list is replaced on every click. It always holds mobileNo2 at index 0 and the
        ' last message at index 1; mobileNo is not stored.
        config.xSMS메시지_전화걸기 = New ArrayList
        config.xSMS메시지_전화걸기.Add(mobileNo2)
        config.xSMS메시지_전화걸기.Add(마지막_SMS내역_수신문자)

        F에러리포트(Str_수신전화 + mobileNo2 + ", " + 마지막_SMS내역_수신문자, Str_문서_정보, False)

    End Sub

    Private Sub ctm서명조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm서명조회.Click

        If lstitem.RowCount = 0 Then
            Return
        End If

        Dim row As Integer
        row = lstitem.ActiveRowIndex
        Now항목코드 = CInt(lstitem.Cells(row, posCODE).Value)
        ' The 서명 column index is looked up through f.pos on each click.
        m_signState = F두자리숫자(lstitem.Cells(row, f.pos(Str_서명, True, True)).Text)

        If Now항목코드 = 0 Then
            util.SIGN(Str_약조회한_항목이_없습니다, 2, Str_경고창, True, False, True)
            Return
        End If
        If m_signState > 0 Then
            util.SIGN("서명을보실수없습니다", 2, Str_경고창, True, False, True)
            Return
        End If


        ' The Finally block closes this connection on every path, including the early Return
        ' when no image is stored.
        Dim connection As New OleDbConnection(config.ConnStr)
        Try
            connection.Open()
            Dim sql As String = "SELECT ITEM_SIGN FROM " & TABLE_NAMES.항목 & _
                            " WHERE " & DBInfo.처방코드 & "=" & CStr(Now항목코드)

            Dim command As New OleDbCommand(sql, connection)
            ' ExecuteScalar returns the first column of the first row. With no row, the result
            ' is Nothing and the no-image message appears; a DBNull value gives Nothing too.
            Dim bitmapImage As Byte() = TryCast(command.ExecuteScalar, Byte())

            Dim result As Image = Nothing

            If Not bitmapImage Is Nothing AndAlso bitmapImage.Length <> 0 Then

                Using strm As New MemoryStream(bitmapImage, 0, bitmapImage.Length)
                    strm.Write(bitmapImage, 0, bitmapImage.Length)
                    strm.Position = 0
                    result = Image.FromStream(strm, True)

                    ' The image is shown in a modal ZoomImage window.
                    Dim dg As New ZoomImage(result)
                    dg.Text = "이미지보기"
                    dg.ShowDialog()
                End Using

            Else

                MsgBox("저장된 이미지 자료가 없습니다.")
                Return


            End If


        Catch ex As Exception
            MsgBox("서명 이미지를 불러오는 중 오류가 발생했습니다.")
        Finally
            connection.Close()
        End Try

    End Sub


End Class
