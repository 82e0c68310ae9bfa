Imports System.Data.OleDb
Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' dt1_ValueChanged does nothing while this is False, so changing the date picker before it is
    ''' set does not trigger a save.
    ''' </summary>
    Dim bLoadFlag As Boolean '화면변수로드완료 true 
    ''' <summary>
    ''' When this equals 1, F현재고조정 uses the JAMFILE table and writes every grid count back row by
    ''' row; any other value selects JANFILE and skips that write-back.
    ''' </summary>
    Dim n전체수정 As Integer
    ''' <summary>
    ''' Supplies the year suffix of the TIOJAN table in the branch path of the terminal conversion,
    ''' independent of the year shown in dt1.
    ''' </summary>
    Dim n작업연도 As Integer
    ''' <summary>
    ''' Holds the NCODEB value of the chosen grid row, not a row index; zero means no usable row,
    ''' and the item and sales views then refuse to open.
    ''' </summary>
    Dim n수정중행 As Integer

    ''' <summary>
    ''' nCase is logged and decides whether slip lines are inserted ("전표발행"). Returns False if the
    ''' user declines or a statement throws; on success it logs, runs MISUCHECK for the count date,
    ''' reloads the grid and keeps the selected category row.
    ''' </summary>
    Private Function F현재고조정(ByVal nCase As String) As Boolean
        Dim nYY, nHH, nSeq, nDBIDX As Integer
        Dim sTableNM As String
        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection
        Dim n지점코드, nGB2, Ret, i As Integer
        Dim dSILSA, dCHAQT, dOLDCHA As Decimal
        Dim c전표 As TIOSHEET

        ' The question comes before any connection or write, so answering No changes nothing.
        If MsgBox("자료의 재고변환 처리를 진행하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Return False
        ' The table year comes from dt1, so a count dated in another year reads and writes that
        ' year's tables.
        nYY = dt1.Value.Year
        If n전체수정 = 1 Then
            sTableNM = "JAMFILE" & util.cYY(nYY)
        Else
            sTableNM = "JANFILE" & util.cYY(nYY)
        End If

        cnn = New OleDbConnection(config.ConnStr)
        cnn.Open()

        '''''''''''''조정 수정 및 추가'''''''''''''''''''''''
        If n전체수정 = 1 Then
            '해당 연도 장부에 수정분 업데이트
            cmd = cnn.CreateCommand
            ' The parameter is added once and reused; only its value and the command text change
            ' per row.
            cmd.Parameters.Add("@QT", OleDbType.Decimal)    '조정수량 변환
            For i = 0 To fpS.RowCount - 1
                ' nHH holds the row key NDBIDX here, so each update targets exactly one ledger
                ' row.
                nHH = util.drVAL(fpS.Cells(i, mFp유틸.pos("Fjan.NDBIDX", True, True)).Text, True)
                dSILSA = util.drVAL(fpS.Cells(i, mFp유틸.pos("Fjan.NQTRECP", True, True)).Text, True)
                cmd.Parameters("@QT").Value = dSILSA
                cmd.CommandText = "update " & sTableNM & " set NQTRECP= @QT where NDBIDX=" & nHH
                ' The first failing row ends the loop and returns False; rows updated before it
                ' keep their new NQTRECP.
                Try
                    cmd.ExecuteNonQuery()
                Catch exp As Exception
                    MsgBox(exp.Message)
                    Return False
                End Try

            Next
        End If

        ''''''''''''판매 전표 처리''''''''''''''''''''
        If nCase = "전표발행" Then
            '/***************    
            '*     전표 추가
            '****************/
            If rd지점.Checked Then
                ' Branch counts write GB2 27 and the branch code from config.OUTARR at combo index
                ' plus one; head office writes 10 with code 0.
                nGB2 = 27
                n지점코드 = config.OUTARR(cb지점.SelectedIndex + 1)
            Else
                nGB2 = 10
                n지점코드 = 0
            End If
            ' One new number is taken for the whole run, so every inserted difference line shares
            ' the same HH.
            c전표 = New TIOSHEET
            '새전표번호 부여 후  저장
            nSeq = c전표.F신규번호(cnn, util.DTOC(dt1.Value, False, 0), "", "", True)
            ' Only the number from F신규번호 is needed, so the object is disposed straight away.
            c전표.Dispose()

            ' A fresh command with its own parameter set; the values are reassigned for every grid
            ' row.
            cmd = cnn.CreateCommand
            cmd.Parameters.Add("@HH", OleDbType.Integer)
            cmd.Parameters.Add("@GB1", OleDbType.Integer)
            cmd.Parameters.Add("@TRDT", OleDbType.VarChar, 8)
            cmd.Parameters.Add("@GUBUN", OleDbType.Integer)
            cmd.Parameters.Add("@NCODE", OleDbType.Integer)
            cmd.Parameters.Add("@GB2", OleDbType.Integer)
            cmd.Parameters.Add("@SAUPJA", OleDbType.VarChar, 255)
            cmd.Parameters.Add("@MQTSEL", OleDbType.Decimal)
            cmd.Parameters.Add("@NPRICEB", OleDbType.Decimal)
            cmd.Parameters.Add("@NSILAV", OleDbType.Decimal)
            cmd.Parameters.Add("@NQTTTOT", OleDbType.Decimal)
            cmd.Parameters.Add("@NQTYOQL", OleDbType.Integer)
            cmd.Parameters.Add("@NGUNHO", OleDbType.Integer)
            cmd.Parameters.Add("@NAMTOT", OleDbType.Decimal)
            cmd.Parameters.Add("@NVAT", OleDbType.VarChar, 255)
            cmd.Parameters.Add("@NCODEB", OleDbType.Integer)
            For i = 0 To fpS.RowCount - 1
                nDBIDX = util.drVAL(fpS.Cells(i, mFp유틸.pos("Fjan.NDBIDX", True, True)).Text, True)
                dSILSA = util.drVAL(fpS.Cells(i, mFp유틸.pos("Fjan.NQTRECP", True, True)).Text, True)
                dOLDCHA = util.drVAL(fpS.Cells(i, mFp유틸.pos("Fjan.NQTTTOT", True, True)).Text, True)   ' 원장 기존 차변 총수량
                ' dCHAQT comes from the NPRICEB column and is written as MQTSEL and used as the
                ' multiplier for NSILAV.
                dCHAQT = util.drVAL(fpS.Cells(i, mFp유틸.pos("Fjan.NPRICEB", True, True)).Text, True)
                cmd.Parameters("@HH").Value = nSeq
                cmd.Parameters("@GB1").Value = 0
                cmd.Parameters("@TRDT").Value = util.DTOC(dt1.Value, False, 0)
                cmd.Parameters("@GUBUN").Value = nDBIDX
                cmd.Parameters("@NCODE").Value = n지점코드
                cmd.Parameters("@GB2").Value = nGB2
                cmd.Parameters("@SAUPJA").Value = ""
                cmd.Parameters("@MQTSEL").Value = dCHAQT
                ' Difference is ledger quantity minus counted quantity: with NQTTTOT 10, count 7
                ' and NPRICEB 1500, NPRICEB gets 3 and NSILAV gets 4500; a surplus count of 12
                ' gives -2 and -3000.
                cmd.Parameters("@NPRICEB").Value = dOLDCHA - dSILSA
                cmd.Parameters("@NSILAV").Value = dCHAQT * (dOLDCHA - dSILSA)
                cmd.Parameters("@NQTTTOT").Value = 0
                cmd.Parameters("@NQTYOQL").Value = 0
                cmd.Parameters("@NGUNHO").Value = 0
                cmd.Parameters("@NAMTOT").Value = 0
                ' NVAT is filled with util.TimeStamp() for each line.
                cmd.Parameters("@NVAT").Value = util.TimeStamp()
                cmd.Parameters("@NCODEB").Value = 0
                ' Rows whose NPRICEB cell is zero insert nothing, even when the counted quantity
                ' differs from the ledger.
                If cmd.Parameters("@MQTSEL").Value <> 0 Then
                    ' WDATE is stamped by the database's FORMAT(NOW,...) at insert time, not from
                    ' dt1.
                    cmd.CommandText = "INSERT INTO TIOJAN" & util.cYY(nYY) & " (TRDT,GUBUN,GB,HH,NBKCODE,BIGO,NQTTTOT,NAMT,NPRICEB,MQTSEL,NSILAV,SAUPJA,NQTYOQL,USERID,WDATE,NGUNHO,NCODE,NCODEB,NVAT )" _
                    & " SELECT @TRDT, @GUBUN,@GB1,@HH,@NBKCODE, " & util.REPL("'", 15) & ",@NQTTTOT,@NAMTOT,@NPRICEB,@MQTSEL,@NSILAV,@SAUPJA,@NQTYOQL,USERID,FORMAT(NOW,'YYYYMMDDHHMMSS'),@NGUNHO,@NCODE,@NCODEB, @NVAT"
                    Try
                        cmd.ExecuteNonQuery()
                    Catch exp As Exception
                        MsgBox(exp.Message & vbCr & "~.[F현재고조정]")
                        Return False
                    End Try
                End If
            Next

        End If
        ' The log entry combines nCase with the current category name.
        MainUt.F작업로그기록(cnn, nCase & vbCr & "  " & lb대분류명.Text)
        cnn.Close()

        ' MISUCHECK runs after the connection is closed, with the count date as its date argument.
        MainUt.MISUCHECK("", util.DTOC(dt1.Value, False, 0), Nothing)

        ' The active category row is saved before F자료저장(False) reloads the data and restored after
        ' it, so the user stays on the same category.
        Ret = Fps대분류.ActiveRowIndex
        F자료저장(False)
        Fps대분류.SetActiveCell(Ret, 0)
        F실사목록읽기()
        Return True
    End Function

    ''' <summary>
    ''' Runs only the write-back path; no slip lines, and the success message appears only when True
    ''' is returned.
    ''' </summary>
    Private Sub ctm현재고반영_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ctm현재고반영.Click
        F실사목록읽기()
        If F현재고조정("현재고반영") Then MsgBox("정상적으로 처리되었습니다!")
    End Sub

    Private Sub bt실사처리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles bt실사처리.Click
        ' The button itself does nothing but open the context menu at its own top-left corner.
        cm실사초기화.Show(bt실사처리, New Point(0, 0))
    End Sub

    ''' <summary>
    ''' Escape on the detail grid closes the form.
    ''' </summary>
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                MyBase.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Escape on the category grid closes the form too.
    ''' </summary>
    Private Sub Fp대분류_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Fp대분류.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                MyBase.Close()
        End Select
    End Sub

    ''' <summary>
    ''' No Handles clause here; the key is marked handled before closing so it goes no further.
    ''' </summary>
    Private Sub F닫기키입력(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                MyBase.Close()
        End Select
    End Sub

    ''' <summary>
    ''' After loading, a date change saves with True, then disables the slip button and the detail
    ''' grid.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles dt1.ValueChanged
        If bLoadFlag = False Then Exit Sub
        F자료저장(True)
        bt전표발행.Enabled = False
        fp.Enabled = False
    End Sub

    ''' <summary>
    ''' Needs a selected row with a nonzero NCODEB; opens ITEMWON modally for that code, passing the
    ''' branch index (combo index plus one) or -1 for head office.
    ''' </summary>
    Private Sub ctm품목원장_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ctm품목원장.Click
        F선택행확인()
        If n수정중행 = 0 Then
            MsgBox("선택된 자료가 없습니다.")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim a품목 As New ITEMWON

        a품목.al품목코드기억.Add(n수정중행)

        If rd지점.Checked Then
            a품목.n본지점지정 = cb지점.SelectedIndex + 1
        Else
            a품목.n본지점지정 = -1
        End If

        a품목.is모달폼 = True

        a품목.MinimizeBox = False

        a품목.ShowDialog()

        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same selection check as the item ledger, then opens ITEM_HIS for the selected code as a
    ''' dialog.
    ''' </summary>
    Private Sub ctm품목최근거래_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm품목최근거래.Click
        F선택행확인()
        If n수정중행 = 0 Then
            MsgBox("선택된 자료가 없습니다.")
            Exit Sub
        End If
        Dim 품목 As ITEM_HIS

        Cursor.Current = Cursors.WaitCursor

        품목 = New ITEM_HIS(n수정중행)
        품목.MinimizeBox = False
        품목.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reads the active row directly instead of calling F선택행확인, so an empty grid exits without any
    ''' message.
    ''' </summary>
    Private Sub ctm최근판매현황_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm최근판매현황.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim ACT As Integer
        ACT = fpS.ActiveRowIndex
        n수정중행 = fpS.Cells(ACT, mFp유틸.pos("Fjan.NCODEB", True, True)).Value
        If n수정중행 = 0 Then
            MsgBox("선택된 자료에서는 실행하실 수 없습니다.")
            Exit Sub
        End If

        ItemUT.F품목최근판매현황(n수정중행)
    End Sub

    ''' <summary>
    ''' Any click records the row's NCODEB; a right click also moves the active cell and selection
    ''' there, so the context menu acts on the clicked row.
    ''' </summary>
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount = 0 Then Exit Sub
        Dim ROW As Integer
        ROW = e.Row
        n수정중행 = fpS.Cells(ROW, mFp유틸.pos("Fjan.NCODEB", True, True)).Value
        If e.Button = MouseButtons.Right Then
            fpS.SetActiveCell(ROW, 0)
            fpS.AddSelection(ROW, 0, 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' An empty grid forces zero, which makes callers show their no-selection message instead of
    ''' reading a missing row.
    ''' </summary>
    Private Sub F선택행확인()
        Dim ACT As Integer
        ACT = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then
            n수정중행 = 0
            Exit Sub
        End If
        n수정중행 = fpS.Cells(ACT, mFp유틸.pos("Fjan.NCODEB", True, True)).Value
    End Sub

    ''' <summary>
    ''' Delegates entirely to MainUt.F핸디터미널수신.
    ''' </summary>
    Private Sub ctm핸디터미널수신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm핸디터미널수신.Click
        MainUt.F핸디터미널수신()
    End Sub

    ''' <summary>
    ''' Keeps only lines with exactly five fields whose first field is "A" and second matches n조사방;
    ''' with n조사방 12, fields A,12,x,5,y are kept while B,12,... or A,13,... are dropped.
    ''' </summary>
    Private Sub ctm핸디터미널변환_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm핸디터미널변환.Click
        If MsgBox("이 작업을 실행하시겠습니까?", MsgBoxStyle.YesNo, "재고조정변환") = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim arl실사자료 As New ArrayList
        Dim sr As System.IO.StreamReader

        Dim ln As String
        Dim dataArr() As String

        sr = New System.IO.StreamReader(COMPANY.sPath실사파일지점)

        Dim bOK As Boolean
        Dim n조사방 As Integer


        ' Head office counts match 0; branches take the code from lb거래처코드 and use the number
        ' returned by DBUtil.GuraeRead.
        If rd본사.Checked Then
            n조사방 = 0
        Else
            n조사방 = util.drVAL(lb거래처코드.Text, True)
            n조사방 = util.drVAL(CStr(DBUtil.GuraeRead(lb거래처코드.Text, n조사방, False, False)), True)
        End If

        Do While sr.Peek() >= 0

            ln = sr.ReadLine
            dataArr = Split(ln, COMPANY.CODE규칙분리기호)
            If dataArr.Length = 5 Then

                bOK = False

                Select Case dataArr(0)
                    Case "A"
                        If n조사방 = util.drVAL(dataArr(1), True) Then
                            bOK = True
                        Else
                            bOK = False
                        End If
                    Case Else
                        bOK = False
                End Select


                If bOK Then arl실사자료.Add(ln)

            End If

        Loop
        sr.Close()

        ' With no matching lines the cursor is restored and no connection is opened.
        If arl실사자료.Count = 0 Then
            MsgBox("저장된 실사파일이 없습니다. 작업을 취소합니다.")
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Dim cnn As New OleDbConnection(config.ConnStr)
        cnn.Open()
        Dim da As OleDbDataAdapter
        Dim ds금액 As System.Data.DataTable
        Dim dv금액 As DataView

        Dim ds재고 As System.Data.DataTable
        Dim dv재고 As DataView

        Dim cmd As OleDbCommand

        Dim nRow, i, nCODEB, nACT, nDBIDX As Integer
        Dim dSILSA As Decimal

        Dim sql2, sPREFIX1 As String

        ' TIOSHEET rows with GB=0 for n조사방, sorted by NDBIDX so that Find can match field index 2
        ' of each line against it.
        sql2 = "SELECT NCODE, NDBIDX, NQTRECP FROM TIOSHEET" & util.cYY(dt1.Value.Year) & " " & _
            " WHERE GB=0 AND NCODE=" & n조사방
        da = New OleDbDataAdapter(sql2, cnn)
        ds금액 = New DataTable
        da.Fill(ds금액)
        dv금액 = New DataView(ds금액)
        dv금액.RowStateFilter = DataViewRowState.CurrentRows
        dv금액.Sort = "NDBIDX"

        ' nCODEB comes from the label text and filters the branch stock rows by NGUNHO.
        nCODEB = util.drVAL(lb거래처코드.Text, True)

        If rd본사.Checked Then

        Else
            ' Branch stock rows are sorted by GUBUN so they can be found by the NDBIDX matched
            ' above.
            sPREFIX1 = "TIOJAN" + util.cYY(n작업연도)

            sql2 = "SELECT GUBUN, NQTTTOT FROM " & sPREFIX1 & " " & _
                " WHERE GB=0 AND NGUNHO=" & nCODEB
            da = New OleDbDataAdapter(sql2, cnn)
            ds재고 = New DataTable
            da.Fill(ds재고)
            dv재고 = New DataView(ds재고)
            dv재고.RowStateFilter = DataViewRowState.CurrentRows
            dv재고.Sort = "GUBUN"
        End If

        cmd = cnn.CreateCommand

        For i = 0 To arl실사자료.Count - 1

            dataArr = Split(arl실사자료(i), COMPANY.CODE규칙분리기호)
            ' Field index 2 is looked up and field index 3 is the counted quantity; lines with no
            ' match are skipped silently.
            nRow = dv금액.Find(dataArr(2))
            dSILSA = util.drVAL(dataArr(3), True)

            If nRow > -1 Then

                nDBIDX = dv금액.Item(nRow).Item("NDBIDX")

                If rd본사.Checked Then
                    cmd.CommandText = "UPDATE " & sPREFIX1 & " SET NQTRECP=" & dSILSA & _
                    " WHERE NDBIDX=" & nDBIDX
                Else
                    ' When a GUBUN match exists, its NQTTTOT value is read into nACT and used in
                    ' the update's WHERE clause.
                    nRow = dv재고.Find(nDBIDX)
                    If nRow > -1 Then
                        nACT = dv재고.Item(nRow).Item("NQTTTOT")
                        cmd.CommandText = "UPDATE " & sPREFIX1 & " SET NQTRECP=" & dSILSA & _
                            " WHERE NGUNHO=" & nCODEB & _
                            " AND NQTTTOT=" & nACT
                    Else
                        cmd.CommandText = "UPDATE " & sPREFIX1 & " SET NQTRECP=" & nCODEB & _
                        " WHERE NGUNHO=" & dSILSA & _
                        " AND NCODEB=" & nDBIDX & _
                        " AND NQTTTOT=0"
                    End If
                End If
                ' A failed update is shown but the loop continues, unlike F현재고조정, which stops at
                ' its first failure.
                Try
                    cmd.ExecuteNonQuery()
                Catch exp As Exception
                    MsgBox(exp.Message & "[SILSA]")
                End Try

            End If
        Next

        ' One log entry is written for the whole conversion, after the loop.
        MainUt.F작업로그기록(cnn, "조사자료 변환", "조사자료 변환")
        cnn.Close()

        MsgBox("변환이 완료되었습니다.")

        F실사목록읽기()

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles bt도움말.Click
        ' The help window opens modeless with the address returned by url_Help(151).
        Dim c As New QNAhelp
        c.url = UtilWebService.url_Help(151)
        c.Show()
    End Sub

End Class
