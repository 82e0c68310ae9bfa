' Works on the checked, visible rows of the fps grid. The bulk account-change handler maps the
' clicked menu caption to a restore code. It checks every selected row against the closed, split
' and duplicate conditions, then updates the detail and master tables, logs the change, and
' refreshes the search. The shipping-ledger handler joins the selected rows into one SQL condition
' and prints it through a WONJANG form. The remote-send handler opens a configured remote
' connection and a local one, then passes each unsent selected row to FF원격전표전송, stopping at the
' first failure.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports system.Data.OleDb

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the remote connection setting. F원격전표전송 reads it from config, reduces it with
    ''' util.STRT, decrypts it, and then opens it.
    ''' </summary>
    Dim s원격연결 As String

    Private Sub F계정일괄변경(ByVal a As Object, ByVal b As EventArgs) Handles ctm계정일괄변경.Click, ctm계정일괄변경2.Click
        ' The sender's Text is the menu caption. Its first four characters select the mode, and
        ' the full text appears in the confirm message, the log entry and the final message.
        Dim mCmd As String = CStr(a.Text)

        Dim mCmd2 As OleDbCommand
        Dim ds As String
        Dim new년월 As String

        Dim mJung As ArrayList = New ArrayList
        Dim mJunTitle As String
        If fps.RowCount = 0 Then Exit Sub
        Dim r As Int32
        For r = 0 To fps.RowCount - 1
            If fps.Cells(r, 0).Value = True AndAlso fps.Rows(r).Visible Then
                ' mJunNo is a form-level field and is overwritten here. mJunTitle keeps the title
                ' of the last checked row, and only that one title is shown in the confirm message
                ' and written to each log entry.
                mJunNo = util.drVAL(fps.Cells(r, fp그리드유틸.pos(fc_전표번호, True, True)).Text, True)
                mJunTitle = fps.Cells(r, fp그리드유틸.pos(fc_전표명, True, True)).Text
                mJung.Add(mJunNo)
            End If
        Next
        If mJung.Count = 0 Then MsgBox(fc_전표를선택하세요, MsgBoxStyle.Critical, fc_계정일괄변경) : Exit Sub
        If MsgBox(fc_다음_건의전표명을 & mJung.Count & fC_건 & mJunTitle & fc_의계정을 & mCmd & fc_하시겠습니까, MsgBoxStyle.YesNo, fc_확인) = MsgBoxResult.No Then Exit Sub
        Dim mFrom As Integer
        ' An unknown prefix exits before any row is touched. For example, a caption starting with
        ' fc_원장복원 gives mFrom 3, and that number is written into both tables below.
        Dim mCodeYN As String = util.drLEFT(mCmd, 4)
        If mCodeYN = fc_코드복원 Then
            mFrom = 1
        ElseIf mCodeYN = fc_거래처복원 Then
            mFrom = 2
        ElseIf mCodeYN = fc_원장복원 Then
            mFrom = 3
        ElseIf mCodeYN = fc_입력자복원 Then
            mFrom = 4
        ElseIf mCodeYN = fc_미수대분류복원 Then
            mFrom = 17
        ElseIf mCodeYN = fc_미수매출복원 Then
            mFrom = 18
        ElseIf mCodeYN = fc_처리지URL복원 Then
            mFrom = 22
        ElseIf mCodeYN = fc_관리처복원 Then
            mFrom = 23
        Else
            Exit Sub
        End If
        Dim TS As New TIOSHEET
        Dim s, Jno, Bun, 미수대분류 As Integer
        Dim mReader As OleDbDataReader
        ' The second pass checks each row and updates it immediately. A stop on a later row leaves
        ' the rows before it already changed and logged.
        For s = 0 To fps.RowCount - 1
            If fps.Cells(s, 0).Value = True AndAlso fps.Rows(s).Visible Then
                If fps.Cells(s, fp그리드유틸.pos(FC_마감, True, True)).Value = True Then
                    MsgBox(fc_마간된전표는작업할수없습니다)
                    Exit Sub
                End If
                ' ds is the source cell text from position 3 on. Its first two characters name the
                ' detail table, and util.YEAR4(ds) selects the master year.
                ds = util.SUBS(fps.Cells(s, fp그리드유틸.pos(fc_소스, True, True)).Text, 3, 10000000)
                Bun = util.drVAL(fps.Cells(s, fp그리드유틸.pos(fc_번호, True, True)).Text, True)
                Jno = util.drVAL(fps.Cells(s, fp그리드유틸.pos(fc_전표번호2, True, True)).Text, True)
                미수대분류 = util.drVAL(fps.Cells(s, fp그리드유틸.pos(fc_미수대분류, True, True)).Text, True)
                mCmd2 = ParamConn.CreateCommand
                mCmd2.CommandText = "select 순표번호 from " & ds & fc_where순표번호 & Bun
                mReader = mCmd2.ExecuteReader
                ' Any row returned means the voucher is split. Its two fields are shown and the
                ' whole run stops.
                If mReader.Read Then
                    MsgBox(ds & fc_의 & Bun & fc_전표의순표거래번호에_ & mReader.Item(C_순표번호) & fc_분리된전표입니다_수정불가 _
                     & vbCr & fc_순표거래번호 & util.NullToStr(mReader.Item(C_순표거래번호)) & fc_입니다 & vbCr _
                     & fc_순표전표를먼저복원한후 & fc_다시작업하세요 & fc_작업취소, MsgBoxStyle.Critical, fC_계정일괄변경)
                    mReader.Close() : Exit Sub
                End If
                mReader.Close()

                mCmd2.CommandText = "select slipno,adddate from " & util.drLEFT(ds, 2) & FC_WHERE_JUKYO & ds & FC_AND_BUN & Bun _
                         & FC_AND_SLIPNO & Jno & FC_AND_ORDERNO & 미수대분류 & FC_END
                ' ExecuteScalar yields the first column of the first row. A positive value stops
                ' the run.
                If mCmd2.ExecuteScalar > 0 Then
                    MsgBox(fc_신규생성할전표가이미수정된순표전표와_중복됩니다_작업취소, MsgBoxStyle.Critical, fc_신규전표중복확인 & Bun)
                    Exit Sub
                End If
                mCmd2.CommandText = FC_SELECT_ORGDATE & util.YEAR4(ds) & FC_WHERE_BUN & Bun _
                         & FC_AND_ORDERNO & 미수대분류 & FC_AND_SLIPNO & Jno
                mReader = mCmd2.ExecuteReader
                If mReader.Read Then
                    new년월 = util.NullToStr(mReader.Item(0))
                    mReader.Close()

                    ' A blank value or a missing row skips both count checks. Otherwise each count
                    ' must be 0 to continue.
                    If new년월.Trim <> "" Then
                        mCmd2.CommandText = FC_SELECT_COUNT_ORGDATE & new년월 & FC_END
                        If mCmd2.ExecuteScalar > 0 Then
                            MsgBox(fc_신규생성할전표가기존존재하는전표와_중복됩니다_작업취소, MsgBoxStyle.Critical _
                             , fc_신규전표중복확인 & Bun & fc_년월 & new년월)
                            Exit Sub
                        End If
                        mCmd2.CommandText = FC_SELECT_COUNT_ORGDATE2 & new년월 & FC_END
                        If mCmd2.ExecuteScalar > 0 Then
                            MsgBox(fc_신규생성할전표가기존존재하는원장과_중복됩니다_작업취소, MsgBoxStyle.Critical _
                             , fc_신규전표중복확인 & Bun & fc_년월 & new년월)
                            Exit Sub
                        End If
                    End If
                Else
                    mReader.Close()
                End If

                ' The detail update and the master update use the same Bun and Jno. Both run with
                ' no transaction, then the log is written, all before the next row is checked.
                mCmd2.CommandText = "update " & util.drLEFT(ds, 2) & FC_SET & mFrom _
                         & FC_WHERE_JUKYO & ds & FC_AND_BUN & Bun _
                         & FC_AND_SLIPNO & Jno & FC_END
                mCmd2.ExecuteNonQuery()
                mCmd2.CommandText = FC_UPDATE_MASTER_SET & mFrom & FC_WHERE_YEAR & util.YEAR4(ds) _
                           & FC_AND_BUN & Bun & FC_AND_SLIPNO & Jno
                mCmd2.ExecuteNonQuery()

                MainUt.F작업로그기록(ParamConn, ds & fc_순표 & Bun & fc_번_ & mJunTitle & fc_를_ & mCmd, fc_계정일괄변경, False, "", 0, fc_로그구분)
                MainUt.MISUCHECK("", ds, Nothing)
            End If
        Next

        ' The search is re-run once, after all rows, so the grid shows the changed accounts.
        FFF검색(False)
        MsgBox(mCmd & fC_작업완료, MsgBoxStyle.Information, fC_계정일괄변경)
    End Sub

    Private Sub F화면설정(ByVal a As Object, ByVal b As EventArgs)
        If is단순전표번호찾기 Then
            bt거래표.Visible = False
            bt기타.Visible = False
        End If
        Fp.Focus()
    End Sub

    Private Sub F출고대장(ByVal a As Object, ByVal b As EventArgs) Handles bt출고대장.Click
        Dim mDongan As String
        Dim f As WONJANG
        Dim i, mBun As Integer
        Dim Sqlcondi외부 As String = ""
        If fps.RowCount = 0 Then Exit Sub
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True AndAlso fps.Rows(i).Visible Then
                mDongan = util.SUBS(fps.Cells(i, fp그리드유틸.pos(fc_소스, True, True)).Text, 3, 10000000)
                mBun = util.drVAL(fps.Cells(i, fp그리드유틸.pos(fc_번호, True, True)).Text, True)
                ' Each selected row adds one clause followed by the connector fc_조건연결.
                Sqlcondi외부 = Sqlcondi외부 & fc_and_소스 & mDongan & fC_번 & mBun & fc_조건연결
            End If
        Next
        ' An empty condition means no row was checked, and no report is opened.
        If Sqlcondi외부 = "" Then MsgBox(fC_전기할자료가없습니다_전기를중단합니다, MsgBoxStyle.Critical, fc_출고대장보기) : Exit Sub

        ' The last three characters are dropped before fc_where is put in front and ")" is added.
        ' The connector's length must stay in step with this 3.
        Sqlcondi외부 = fc_where & util.SUBS(Sqlcondi외부, 1, Sqlcondi외부.Length - 3) & ")"

        ' The report form is set to the sales-ledger mode over this form's date range. It gets the
        ' external condition and title, then prints. The selection is cleared afterwards.
        f = New WONJANG
        f.F로딩초기화()
        f.rd매출장.Checked = True
        f.dt1.Value = dt1.Value
        f.dt2.Value = dt2.Value
        f.ck동일품명합산_brinoVia.Checked = True
        f.cb출고대장_동일품명규격화.SelectedIndex = 0

        f.sqlCONDI외부 = Sqlcondi외부
        f.p외부제목 = "출  고  대  장"
        f.p외부제목SubTitle = ""
        f.F인쇄()
        F선택행체크해제(a, b)
    End Sub

    Private Sub F원격전표전송(ByVal a As Object, ByVal b As EventArgs) Handles ctm원격전표전송.Click, ctm원격전표전송2.Click
        Dim jukyo As String
        Dim slipno As Integer

        Dim ii, bun As Integer
        Dim suREM As Integer
        For ii = 0 To fps.RowCount - 1        ' 전표 선택여부를 먼저 확인
            ' Rows whose remote-send cell is already checked are left out. If every checked row
            ' was sent before, the count is 0 and the handler stops.
            If fps.Cells(ii, 0).Value = True AndAlso fps.Rows(ii).Visible AndAlso fps.Cells(ii, fp그리드유틸.pos(fc_원격전표전송, True, True)).Value = False Then
                suREM += 1
            End If
        Next
        If suREM = 0 Then MsgBox(fc_이전표들은이미재전송되었기때문에_재선택해야합니다_취소합니다, MsgBoxStyle.OkOnly) : Exit Sub
        If MsgBox(fc_다음_건을원격전표로전송합니다_재전송은가능하나_비정상적사용을防遏위해_부분건은재전송되지않습니다 + _
                suREM.ToString + fc_작업을지속하시겠습니까_답변_아니오이면중단합니다, MsgBoxStyle.YesNo, fc_원격전표지속확인) = MsgBoxResult.No Then Exit Sub
        Dim m As MenuItem = a
        ' The caption chooses which config key supplies the remote connection. The second menu
        ' entry reads fc_Aozy, and the other reads fc_Aozy_web_2.
        If m.Text = fc_원격전표전송2 Then
            s원격연결 = util.cfgRead(fc_Aozy, "", "")
        Else
            s원격연결 = util.cfgRead(fc_Aozy_web_2, "", "")
        End If
        Dim cnAozy As OleDbConnection = New OleDbConnection(config.ConnStr)

        ' An empty setting stops the handler before either connection is opened.
        If s원격연결 = "" Then MsgBox(fc_전송SERVER가없습니다_환경설정후다시작업, MsgBoxStyle.OkOnly) : Exit Sub
        Dim cnRemot As OleDbConnection
        Try

            ' The stored value goes through util.STRT with the markers "Provider=" and ";", and
            ' then through F암호풀기, before it is used as a connection string.
            s원격연결 = util.STRT(s원격연결, "Provider=", ";")
            s원격연결 = FEncry.F암호풀기(s원격연결)
            cnRemot = New OleDbConnection(s원격연결)


            cnRemot.Open()
            cnAozy.Open()
        Catch EX As Exception
            MsgBox(fc_서버연결이실패했습니다_작업취소 & vbCr & s원격연결 & vbCr & EX.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Me.Cursor = Cursors.WaitCursor
        ' bun starts at 0 and is passed to FF원격전표전송 for every row. Its value at the end is the
        ' first number shown in the closing message.
        bun = 0
        Dim mjno As Integer
        For ii = 0 To fps.RowCount - 1
            If fps.Cells(ii, 0).Value = True AndAlso fps.Rows(ii).Visible AndAlso fps.Cells(ii, fp그리드유틸.pos(fc_원격전표전송, True, True)).Value = False Then
                jukyo = util.SUBS(fps.Cells(ii, fp그리드유틸.pos(fc_소스, True, True)).Text, 3, 10000000)
                mJunNo = util.drVAL(fps.Cells(ii, fp그리드유틸.pos(fc_전표번호, True, True)).Text, True)
                mjno = util.drVAL(fps.Cells(ii, fp그리드유틸.pos(fc_순번, True, True)).Text, True)
                slipno = util.drVAL(fps.Cells(ii, fp그리드유틸.pos(fc_마스터번호, True, True)).Text, True)
                ' A False result stops the loop at that row. Later rows are not sent, and the
                ' search is not refreshed.
                If Not FF원격전표전송(jukyo, mJunNo, mjno, slipno, cnAozy, cnRemot, bun) Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
        Next
        Me.Cursor = Cursors.Arrow
        FFF검색(False)

        MsgBox(bun & fc_건PIM_SALES_10초간격으로원격전표테이블로전송_전송작업총건은_ & suREM & fc_입니다, MsgBoxStyle.Information, _
               fc_원격전표전송확인)

    End Sub

End Class
