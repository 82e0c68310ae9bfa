Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every checked row is checked before anything is written, and the first row that fails stops
    ''' the whole run with a message naming its row number, so F세금계산서전송 runs only when all checked
    ''' rows pass and the user confirms.
    ''' </summary>
    Private Sub bt국세청전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt국세청전송.Click
        '--

        If Not VatUtil.config전자계산서_서버정상() Then Exit Sub

        If fpS.RowCount = 0 Then Exit Sub

        ' Only the two transmission tabs list rows this action applies to; any other tab exits
        ' before any row is read.
        If rdtab전자계산서.Checked = False And rdtab전자미전송.Checked = False Then
            MsgBox("전자전송여부를 구문하기위해 '국세청전송' 탭이나 '전자미전송' 탭에서만 선택가능합니다", MsgBoxStyle.Information, "전자세금계산서")
            Exit Sub
        End If

        Dim w작성일자 As Integer, w승인번호 As Integer
        Dim SAUPJA_NO, JumSin사번, JumSin일자, JumSin상태 As String
        '-----
        Dim 상태 As String
        Dim Int수정 As Integer

        Dim I As Integer
        Dim JumSin거래처코드 As String

        ' Column 0 holds the selection checkbox, and Int해당건수 counts the checked rows that are
        ' reached.
        Dim Int해당건수 As Integer = 0
        For I = 0 To fpS.RowCount - 1
            If fpS.Cells(I, 0).Value = True Then
                If Int해당건수 = 0 Then
                    i재선택행 = I
                End If
                Int해당건수 = Int해당건수 + 1

                ' Each value is found by header text through f.pos, so columns can be moved as
                ' long as the header names stay the same.
                SAUPJA_NO = drLEFT(FpS.Cells(I, f.pos("사업자번호", 1, 1)).Text, 12)
                JumSin사번 = FpS.Cells(I, f.pos("거래처", 1, 1)).Text
                JumSin거래처코드 = FpS.Cells(I, f.pos("거래처코드", 1, 1)).Text
                JumSin일자 = FpS.Cells(I, f.pos("거래처명", 1, 1)).Text
                JumSin상태 = FpS.Cells(I, f.pos("상태", 1, 1)).Text
                ' Only the first character of the 수정 cell is turned into a number, so for example
                ' a cell starting with "1" gives 1.
                Int수정 = CInt(drVAL(drLEFT(FpS.Cells(I, f.pos("수정", 1, 1)).Text, 1), True))
                w작성일자 = CInt(drVAL(FpS.Cells(I, f.pos("전표번호", 1, 1)).Text, True))
                상태 = FpS.Cells(I, f.pos("상태", 1, 1)).Text
                w승인번호 = CInt(drVAL(FpS.Cells(I, f.pos("승인번호%", 1, 1)).Text, True))
                '--
                JumSin사번 = VatUtil.F확실한싱크(w승인번호, w작성일자, Int수정, SAUPJA_NO, JumSin사번)
                ' Both sides are compared as strings, so the order matches date order only while
                ' JumSin일자 has the same fixed-width digit form that DTOC4 returns.
                If JumSin일자 > DTOC4(config.x서버시계, False) OrElse JumSin일자 <= "20040101" Then  ' 고정일자를 다른 이유 : dtp에러, 토요일 등 Dr기본값에러 회피
                    MsgBox("날자가 잘못 되었습니다(2004년 이후만 가능합니다)", MsgBoxStyle.Information, "전자세금계산서 " & CStr(I + 1) & ":" & JumSin사번)
                    Exit Sub
                End If

                '--
                If drLEFT(상태, 10) <> DTOC4(config.x서버시계, False) AndAlso drLEFT(상태, 10) <> DTOC4(config.x서버시계.AddDays(-1), False) Then
                    MsgBox("승인일자가 오늘이나 어제가 아닙니다", MsgBoxStyle.Information, "전자세금계산서 " & CStr(I + 1) & ":" & JumSin사번)
                    Exit Sub
                End If

                If StrASCAN({"0", "1"}, JumSin사번) > -1 Then MsgBox("표준사번을 사용하시면 않됩니다.", MsgBoxStyle.Information, "전자세금계산서 " & CStr(I + 1) & ":" & JumSin사번) : Exit Sub
                ' A row passes (Continue For) only when w작성일자 and Int수정 are nonzero, 사번 and 거래처코드
                ' are not blank, and 사번 is not in the reserved list; any other case, for example
                ' Int수정 = 0, falls through to the message and stops.
                If w작성일자 <> 0 AndAlso Int수정 <> 0 Then
                    If JumSin사번.Trim() <> "" Then
                        If JumSin거래처코드.Trim() <> "" Then
                            If StrASCAN({"00", "01", "02", "03", "0000000", "1111111", "9999999", "0000001"}, JumSin사번) <= -1 Then Continue For
                        End If
                    End If
                End If
                MsgBox("해당사번이 Dr에 없습니다", MsgBoxStyle.Information, "전자세금계산서 " & CStr(I + 1) & ":" & JumSin사번)
                Exit Sub
            End If
        Next

        If Int해당건수 = 0 Then
            Me.Cursor = Cursors.Arrow
            SIGN("전송대상 거래처가 안 구문되었습니다", 2, "전송대상", True, False, True)
            Exit Sub
        Else
            ' Answering No leaves the data unchanged.
            If MsgBox(Int해당건수 & "건을 국세청으로 전송합니다", MsgBoxStyle.YesNo, "전자세금계산서") = MsgBoxResult.Yes Then
                F세금계산서전송()
            End If
        End If
    End Sub
    ''' <summary>
    ''' For each checked row this runs an UPDATE on THSJUMH that sets DOCU_ISSU_FLAG='Y' and blanks
    ''' the approval, issue, status and error fields, then writes a "전송해제" work-log entry through
    ''' the local connection; at the end it reloads the grid and reports the count.
    ''' </summary>
    Private Sub F세금계산서전송()
        '----------
        Dim Conn As Data.OleDb.OleDbConnection
        ' An xTaxWay of 1 uses the new host string; any other value shows a warning and then
        ' carries on with the old host string.
        Select Case config.xTaxWay ' 국세청접속방법
            Case 1
                Conn = New Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
            Case Else
                MsgBox("정상적이지 않은 경우입니다", MsgBoxStyle.Critical, "전자세금계산서")
                Conn = New Data.OleDb.OleDbConnection(config.HostTaxOldConnStr)
        End Select

        '// (1) Dr DB OlE ============================================================================
        Dim ConnDr As New Data.OleDb.OleDbConnection(config.ConnStr)
        ' The local connection is used for the work log and the tax host connection for the
        ' UPDATE; both stay open for the whole loop.
        ConnDr.Open()
        Try
            Conn.Open()
        Catch exErr As Exception
            ConnDr.Close()
            MsgBox(exErr.Message, MsgBoxStyle.Critical, "전자세금계산서")
            Exit Sub
        End Try
        '// (2) ...   =================================================================================
        Dim Comm As Data.OleDb.OleDbCommand
        Comm = Conn.CreateCommand()
        '==========================================================================================
        Dim I, JumSin전표번호 As Integer
        Dim Int해당많 As Integer = 0
        For I = 0 To fpS.RowCount - 1
            If fpS.Cells(I, 0).Value = True Then
                ' The count goes up before the Try, so the final total also includes rows whose
                ' UPDATE raised an error.
                Int해당많 = Int해당많 + 1


                JumSin전표번호 = CInt(drVAL(FpS.Cells(I, f.pos("전표번호", 1, 1)).Text, True))
                Try
                    ' 전표번호 is an Integer when it is joined into the SQL, so only digits enter the
                    ' statement text.
                    Comm.CommandText = "UPDATE THSJUMH " &
                        " SET DOCU_ISSU_FLAG='Y',ISSU_YMD='', APPR_NO='', ISSURCODE='', ISSUDATE= '', PERMITCODE= '', BKUP_FLG='', STAT= '', ERR_MSG='', " &
                        " DUPM_PRINT='', DUPO_PRINT='', DUPB_PRINT = '', TOUR_BCLT1= '', TOUR_BCLT2='', TOUR_BCLT3= '', BUSI_DUPM_YN='', BUSI_DUPO_YN='' where " &
                        " 전표번호 =" & JumSin전표번호
                    Comm.ExecuteNonQuery()

                    '-------------작업로그
                    MainUt.F작업로그기록(ConnDr, fpS.Cells(I, f.pos("거래처코드", 1, 1)).Text _
                        & "#" & fpS.Cells(I, f.pos("거래처명", 1, 1)).Text _
                        & "#" & fpS.Cells(I, f.pos("사업자번호", 1, 1)).Text _
                        & "#" & fpS.Cells(I, f.pos("상태", 1, 1)).Text, "매출번호: " & JumSin전표번호, False, "", 0, "전송해제")
                Catch exErr As Exception
                    ' A failing row shows its error and the loop moves on to the next checked row.
                    MsgBox(exErr.Message, MsgBoxStyle.Critical, "전자세금계산서")
                End Try

            End If
        Next
        Conn.Close()
        '
        ConnDr.Close()
        '----
        F읽기("")
        ' The grid has already been reloaded by F읽기, so this count comes from the loop counter,
        ' not from the refreshed rows.
        MsgBox("전송해제 결과 : " & Int해당많 & "건 전송해제 완료", MsgBoxStyle.Information, "전자계산서")
    End Sub

    Private Sub bt수정사유등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정사유등록.Click '- 구분(수정)을 선택한 경우 수정원인을 등록해야합니다.
        ' The date from dt수정사유 and a fixed reason text are put in front of the existing text in
        ' cell (11,4), so each click adds one more entry ahead of the earlier ones.
        FpS매출.Cells(11, 4).Text = DTOC4(Me.dt수정사유.Value, False) & " 거래처착오기재 " & FpS매출.Cells(11, 4).Text
    End Sub

    ''' <summary>
    ''' The first pass checks every checked row and counts them, and any failure exits before the
    ''' database changes; after confirmation, the VatUtil counts are adjusted and a second pass
    ''' changes the tax host rows according to each row's state.
    ''' </summary>
    Private Sub bt승인취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인취소.Click
        Dim SW As Integer
        '--
        If fpS.RowCount = 0 Then Exit Sub

        Dim w승인번호실패건 As Integer

        Dim Conn As New Data.OleDb.OleDbConnection(config.ConnStr)
        avkq(Conn, True, False)
        Dim I As Integer
        Dim JumSin전표번호 As Integer
        Dim JumSin거래처코드 As String = Nothing
        Dim JumSin거래처명 As String
        Dim 상태1w As String
        Dim JumSin상태 As String
        Dim JumSin승인번호 As String
        Dim JumSin승인일자 As String

        For I = 0 To fpS.RowCount - 1
            If fpS.Cells(I, 0).Value = True Then
                JumSin전표번호 = CInt(drVAL(FpS.Cells(I, f.pos("전표번호", 1, 1)).Text, True))
                JumSin거래처코드 = FpS.Cells(I, f.pos("거래처코드", 1, 1)).Text
                JumSin거래처명 = FpS.Cells(I, f.pos("거래처명", 1, 1)).Text
                상태1w = FpS.Cells(I, f.pos("상태", 1, 1)).Text
                ' P전자계산서상태 maps the raw 상태 text to a state name that the lists below compare
                ' against.
                JumSin상태 = VatUtil.P전자계산서상태(상태1w, True)
                JumSin승인일자 = FpS.Cells(I, f.pos("승인일자", 1, 1)).Text
                JumSin승인번호 = FpS.Cells(I, f.pos("승인번호", 1, 1)).Text

                avju = avjt.DefaultView.Find(JumSin전표번호)
                If avju = -1 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("문제의 레코드가 존제하지않습니다. " & CStr(I + 1), MsgBoxStyle.Critical, "전자세금계산서 " & JumSin거래처코드)
                    Exit Sub
                End If
                If 상태1w.Trim() = "" Then MsgBox("전송해야 할 건이 아닙니다, " & CStr(I + 1), MsgBoxStyle.Critical, "전자세금계산서") : Exit Sub


                ' Only these five states can be cancelled; any other state stops the run.
                If StrASCAN({"전송실패", "승인시도", "승인요청중", "승인", "발행완료"}, JumSin상태) = -1 Then MsgBox("승인취소가 불가능한 상태입니다. " & CStr(I + 1), MsgBoxStyle.Critical, "전자세금계산서 " & 상태1w) : Exit Sub
                ' When an approval number exists, its approval date (first 10 characters) must be
                ' today by the server clock.
                If JumSin승인번호 <> "없음" AndAlso DTOC4(config.x서버시계, False) <> drLEFT(JumSin승인일자, 10) Then
                    MsgBox("매입매출일자는 승인일자와 같아야합니다." & CStr(I + 1), MsgBoxStyle.Critical, "전자세금계산서 " & drLEFT(JumSin승인일자, 10))
                    Exit Sub
                End If
                ' Every allowed state except 전송실패 is counted here, and this count drives the
                ' adjustments made after confirmation.
                If StrASCAN({"승인", "승인요청중", "승인시도", "발행완료"}, JumSin상태) > -1 Then
                    w승인번호실패건 = w승인번호실패건 + 1
                End If
                SW = SW + 1
            End If
        Next
        If SW = 0 Then
            MsgBox("전송할 행들을 선택하세요", MsgBoxStyle.Critical, "전자세금계산서")
            Exit Sub
        Else
            ' The prompt names the 거래처코드 of the last checked row, even when several customers are
            ' selected.
            If MsgBox("선택한 " & JumSin거래처코드 & " 거래처의 " & SW & "건을 취소하시겠습니까?", MsgBoxStyle.YesNo, "전자세금계산서(" & SW & "건)") = MsgBoxResult.No Then
                Exit Sub
            Else
                '--승인번호 실패 원복
                If VatUtil.P전자계산서인증(IntIF(w승인번호실패건 = 0, -1, w승인번호실패건 * -1), 0, False, "", True) = False Then
                    Exit Sub
                End If
                If w승인번호실패건 > 0 Then
                    ' The sent count is changed only when at least one row was counted.
                    If VatUtil.P전자계산서송신건수(w승인번호실패건, 0, "") = False Then Exit Sub
                End If
                '--
                Conn.Open()
                '-
                Dim ConnDr As New Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
                Try
                    ConnDr.Open()
                Catch exErr As Exception
                    Conn.Close()
                    MsgBox(exErr.Message, MsgBoxStyle.Critical, "전자세금계산서")
                    Exit Sub
                End Try
                '--
                Dim CommDr As Data.OleDb.OleDbCommand
                CommDr = ConnDr.CreateCommand()
                '--
                For I = 0 To fpS.RowCount - 1
                    If fpS.Cells(I, 0).Value = True Then
                        JumSin거래처코드 = FpS.Cells(I, f.pos("거래처코드", 1, 1)).Text
                        JumSin거래처명 = FpS.Cells(I, f.pos("거래처명", 1, 1)).Text
                        상태1w = FpS.Cells(I, f.pos("상태", 1, 1)).Text
                        JumSin상태 = VatUtil.P전자계산서상태(상태1w, True)
                        JumSin전표번호 = CInt(drVAL(FpS.Cells(I, f.pos("전표번호", 1, 1)).Text, True))

                        '-------------작업로그
                        MainUt.F작업로그기록(Conn, JumSin거래처코드 & "#" & JumSin거래처명, "매출번호 :" & JumSin전표번호 & " ", False, "", 0, "승인취소")

                        ' 전송실패 removes the hcrec row and 승인 or 승인요청중 updates hcimp, both keyed by
                        ' AUTOKEY = 전표번호; 승인시도 and 발행완료 go to Case Else and get only the log
                        ' entry.
                        Try
                            Select Case JumSin상태
                                Case "전송실패", "발행취소진행중", "전송취소실패"
                                    CommDr.CommandText = "delete from hcrec where autokey=" & JumSin전표번호
                                    CommDr.ExecuteNonQuery()
                                Case "승인", "승인요청중" ' 정의된 기준상태값중에서 다른값을 가질수 있어서 간결하게 구문
                                    ' 전송실패 -> (구문실패) 오토키삭제 -> 발행취소대기(2)중 --> 발행취소완료(4)
                                    CommDr.CommandText = "update hcimp set TR_CODE=2 where AUTOKEY=" & JumSin전표번호
                                    CommDr.ExecuteNonQuery()
                                Case Else
                                    ' 오토키 생성되지 않은 상태
                            End Select
                        Catch exErr As Exception
                            MsgBox(exErr.Message, MsgBoxStyle.Critical, "전자세금계산서 " & CStr(I + 1))
                        End Try
                    End If
                Next
                ConnDr.Close()
                Conn.Close()
                '---------------------------------------------------------------------------------------------------------------

                MsgBox("전자세금계산서승인취소 진행 완료", MsgBoxStyle.Information, "전자세금계산서")

                F읽기("")
            End If
        End If
    End Sub

    Private Sub bt기타_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt기타.Click
        ' The menu opens at (5,5) relative to the button's top-left corner.
        ContextMenu1.Show(Me.bt기타, New System.Drawing.Point(5, 5))
    End Sub

    Private Sub ctm인증서업로드_Click(sender As Object, e As EventArgs) Handles ctm인증서업로드.Click
        Dim frm = New DemoRSA_UpLoad
        ' ShowDialog keeps this form blocked until the upload window is closed.
        frm.ShowDialog()
        frm.Dispose()
    End Sub

End Class
