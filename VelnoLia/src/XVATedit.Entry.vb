Imports System.Data.OleDb

Partial Public Class XVATedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch values for one grid row in avud's loop; after the loop they hold the last row's
    ''' amounts.
    ''' </summary>
    Dim d수량, d단가, d공급가, d세액 As Decimal
    ''' <summary>
    ''' Reset to False by Enter in tb거래처 just before bt거래처_Click is called.
    ''' </summary>
    Dim avsj As Boolean
    '----------------무인
    '--------------------
    ''' <summary>
    ''' Checked against the 영수/청구 sign rules and stored as k7 and k8; avud reads them right after
    ''' calling aVAT합계.
    ''' </summary>
    Dim avtd, avte As Decimal
    ''' <summary>
    ''' Holds the last id read back by avud.
    ''' </summary>
    Dim avtf As Integer

    Private Function avud(ByVal oFps As FarPoint.Win.Spread.SheetView, ByVal 구분 As String) As Integer
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim 날짜 As String
        Dim 변환 As String()
        Dim 결과 As Integer
        Dim 구분값 As Integer
        Dim 종목 As String
        Dim 순번 As Integer

        aVAT합계(oFps)
        종목 = oFps.Cells(2, 20).Text
        '--------------------------------정합성 체크
        구분값 = drVAL(drLEFT(oFps.Cells(10, 25).Text, 1), True)
        ' 구분값 is the first character of cell (10,25); 1 and other values skip every check below.
        Select Case 구분값
            Case 0 '영수
                ' 영수 forbids negative totals, e.g. avtd = -500 gives the message and -1.
                If avtd < 0 Or avte < 0 Then
                    MsgBox("영수일경우 공급가액 또는 세액이 0보다 작을수 없습니다.", MsgBoxStyle.Critical, "거래처 자료 확인요망")
                    Return -1
                End If
            Case 2, 3, 4
                ' Code 2 skips the sign check; 3 and 4 reject positive totals, e.g. 구분값 3 with
                ' avte = 100 returns -1.
                If 구분값 <> 2 Then
                    If avtd > 0 Or avte > 0 Then
                        MsgBox("청구경우 공급가액 또는 세액이 0보다 클수 없습니다.", MsgBoxStyle.Critical, oFps.Cells(10, 25).Text)
                        Return -1
                    End If
                End If
                ' For codes 2 to 4, a number shorter than 10 characters, e.g. 9 digits, stops the
                ' save.
                If oFps.Cells(11, 4).Text.Length < 10 Then
                    MsgBox("주민번호(사업자번호)가 입력되지 않았습니다.", MsgBoxStyle.Critical, oFps.Cells(11, 4).Text)
                    Return -1
                End If
        End Select


        ' Opened only after validation, so the early returns above leave no connection open.
        conn = New OleDbConnection(ConnStr)
        conn.Open()
        Try

        cmd = conn.CreateCommand

        ' OLE DB binds "?" placeholders by position, so the order of these Add calls decides which
        ' value goes to which column; the names only serve for lookup in this method.
        cmd.Parameters.Add("@V3", OleDbType.VarChar, 10)
        cmd.Parameters.Add("@Scode", OleDbType.Integer)
        cmd.Parameters.Add("@Rcode", OleDbType.Integer)
        cmd.Parameters.Add("@k7", OleDbType.Decimal)
        cmd.Parameters.Add("@k8", OleDbType.Decimal)
        cmd.Parameters.Add("@V4", OleDbType.VarChar, 5)
        cmd.Parameters.Add("@bigo", OleDbType.VarChar, 5)
        cmd.Parameters.Add("@tel", OleDbType.VarChar, 13)
        cmd.Parameters.Add("@frontdate", OleDbType.Integer)
        cmd.Parameters.Add("@k22", OleDbType.VarChar, 70)
        cmd.Parameters.Add("@k6", OleDbType.VarChar, 20)
        cmd.Parameters.Add("@k3", OleDbType.VarChar, 40)
        cmd.Parameters.Add("@k4", OleDbType.VarChar, 40)
        cmd.Parameters.Add("@k10", OleDbType.VarChar, 150)
        cmd.Parameters.Add("@y10", OleDbType.VarChar, 40)
        cmd.Parameters.Add("@y9", OleDbType.Integer)
        cmd.Parameters.Add("@K6_9", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_10", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_11", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_12", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_13", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_14", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_15", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_16", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_17", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_18", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@K6_19", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@v24_k18", OleDbType.VarChar, 255)
        ' One group of eight parameters for each of the four item rows, with names suffixed by
        ' PSTR(순번).
        For 순번 = 1 To 4
            cmd.Parameters.Add("@k9seq" & PSTR(순번), OleDbType.VarChar, 10)
            cmd.Parameters.Add("@v24" & PSTR(순번), OleDbType.VarChar, 50)
            cmd.Parameters.Add("@v26" & PSTR(순번), OleDbType.VarChar, 30)
            cmd.Parameters.Add("@k12" & PSTR(순번), OleDbType.Decimal)
            cmd.Parameters.Add("@k14" & PSTR(순번), OleDbType.Decimal)
            cmd.Parameters.Add("@j9" & PSTR(순번), OleDbType.Decimal)
            cmd.Parameters.Add("@k13" & PSTR(순번), OleDbType.Decimal)
            cmd.Parameters.Add("@k15" & PSTR(순번), OleDbType.VarChar, 50)
        Next 순번
        ' These have no size set, unlike the earlier text parameters.
        cmd.Parameters.Add("@roginame", OleDbType.VarChar)
        cmd.Parameters.Add("@k18", OleDbType.VarChar)
        cmd.Parameters.Add("@lastdate", OleDbType.VarChar)
        cmd.Parameters.Add("@bigo2", OleDbType.VarChar)
        cmd.Parameters.Add("@k29", OleDbType.Integer)
        cmd.Parameters.Add("@k23", OleDbType.VarChar, 255)
        cmd.Parameters.Add("@k6_jaesa", OleDbType.VarChar, 50)
        cmd.Parameters.Add("@k6_jaesaju", OleDbType.VarChar, 50)
        cmd.Parameters.Add("@k28", OleDbType.Integer)
        cmd.Parameters.Add("@수정전표기간", OleDbType.VarChar)
        cmd.Parameters.Add("@수정전표번호", OleDbType.Integer)

        cmd.Parameters("@V3").Value = oFps.Cells(10, 0).Text
        cmd.Parameters("@frontdate").Value = DBNull.Value
        cmd.Parameters("@k6_jaesaju").Value = DBNull.Value
        ' 구분 picks the customer code: mCust for "세금계산서", i거래처코드 otherwise.
        cmd.Parameters("@Scode").Value = IntIF(구분 = "세금계산서", mCust, i거래처코드)
        cmd.Parameters("@Rcode").Value = WORK
        cmd.Parameters("@k7").Value = avtd
        cmd.Parameters("@k8").Value = avte
        cmd.Parameters("@V4").Value = oFps.Cells(0, 26).Text
        cmd.Parameters("@bigo").Value = oFps.Cells(0, 29).Text
        cmd.Parameters("@tel").Value = oFps.Cells(1, 26).Text
        ' Cell (17,29) is filled by rd공란CheckedChanged from the radio captions, so "영수" gives 0,
        ' "청구" gives 1, and a blank cell or any other text gives 2.
        Select Case oFps.Cells(17, 29).Text
            Case "영수" : cmd.Parameters("@y9").Value = 0
            Case "청구" : cmd.Parameters("@y9").Value = 1
            Case Else : cmd.Parameters("@y9").Value = 2
        End Select
        cmd.Parameters("@k22").Value = oFps.Cells(3, 20).Text '업태
        cmd.Parameters("@k6").Value = 종목 '종목
        cmd.Parameters("@k3").Value = oFps.Cells(5, 20).Text
        cmd.Parameters("@k4").Value = oFps.Cells(5, 27).Text
        cmd.Parameters("@k10").Value = oFps.Cells(4, 20).Text
        cmd.Parameters("@y10").Value = oFps.Cells(3, 27).Text
        ' For a non-tax invoice k28 follows the radio buttons: 과세 1, 면세 2, 영세 4, none checked 3.
        If 구분 = "세금계산서" Then
            cmd.Parameters("@k28").Value = p과세면세
        Else
            If rd과세.Checked Then
                cmd.Parameters("@k28").Value = 1
            ElseIf rd면세.Checked Then
                cmd.Parameters("@k28").Value = 2
            ElseIf rd영세.Checked Then
                cmd.Parameters("@k28").Value = 4
            Else
                cmd.Parameters("@k28").Value = 3
            End If
        End If
        cmd.Parameters("@k23").Value = oFps.Cells(11, 4).Text
        ' k29 stores the same first character of cell (10,25) that 구분값 was taken from.
        cmd.Parameters("@k29").Value = drLEFT(oFps.Cells(10, 25).Text, 1)
        ' Both branches set the same parameters from the same cells, only in a different order, so
        ' WORK does not change what is stored here.
        If WORK = 1 Then
            cmd.Parameters("@roginame").Value = oFps.Cells(2, 11).Text '담당자
            cmd.Parameters("@k18").Value = oFps.Cells(6, 4).Text '지난담당자
            cmd.Parameters("@bigo2").Value = oFps.Cells(6, 11).Text '지난전화
            cmd.Parameters("@lastdate").Value = STRT(oFps.Cells(7, 4).Text, G_NULLDATE, "") '지난수정날짜
            cmd.Parameters("@k6_jaesa").Value = oFps.Cells(8, 4).Text

            cmd.Parameters("@K6_9").Value = oFps.Cells(2, 27).Text
            cmd.Parameters("@K6_10").Value = oFps.Cells(6, 20).Text
            cmd.Parameters("@K6_11").Value = oFps.Cells(6, 27).Text
            cmd.Parameters("@K6_12").Value = STRT(oFps.Cells(7, 20).Text, G_NULLDATE, "")
            cmd.Parameters("@K6_13").Value = oFps.Cells(8, 20).Text
        Else
            cmd.Parameters("@K6_9").Value = oFps.Cells(2, 27).Text
            cmd.Parameters("@K6_10").Value = oFps.Cells(6, 20).Text
            cmd.Parameters("@K6_11").Value = oFps.Cells(6, 27).Text
            cmd.Parameters("@K6_12").Value = STRT(oFps.Cells(7, 20).Text, G_NULLDATE, "")
            cmd.Parameters("@K6_13").Value = oFps.Cells(8, 20).Text

            cmd.Parameters("@roginame").Value = oFps.Cells(2, 11).Text '담당자
            cmd.Parameters("@k18").Value = oFps.Cells(6, 4).Text '지난담당자
            cmd.Parameters("@bigo2").Value = oFps.Cells(6, 11).Text '지난전화
            cmd.Parameters("@lastdate").Value = STRT(oFps.Cells(7, 4).Text, G_NULLDATE, "") '지난수정날짜
            cmd.Parameters("@k6_jaesa").Value = oFps.Cells(8, 4).Text
        End If

        ' Item 순번 reads grid row 13 + 순번 - 1, so item 1 is row 13 and item 4 is row 16.
        For 순번 = 1 To 4
            날짜 = oFps.Cells(13 + 순번 - 1, 0).Text + oFps.Cells(13 + 순번 - 1, 1).Text 'DATE
            d수량 = drVAL(oFps.Cells(13 + 순번 - 1, i수량열).Text, True)
            d단가 = drVAL(oFps.Cells(13 + 순번 - 1, i단가열).Text, True)
            d공급가 = drVAL(oFps.Cells(13 + 순번 - 1, i공급가열).Text, True)
            d세액 = drVAL(oFps.Cells(13 + 순번 - 1, i세액열).Text, True)
            ' A row counts as filled when its date text is non-blank or any of its four amounts is
            ' nonzero; an empty row stores an empty k9seq.
            If 날짜.Trim <> "" Or d수량 <> 0 Or d단가 <> 0 Or d공급가 <> 0 Or d세액 <> 0 Then
                ' Dates are converted for every tax invoice, and for other types only when the
                ' omit-date box is unchecked.
                If 구분 = "세금계산서" Or ck작성일자생략.Checked = False Then
                    변환 = F날짜변환(oFps, 순번)
                    ' When the second element of F날짜변환's result is "가능", -1 is returned and the
                    ' Finally closes the connection; otherwise the first element becomes k9seq.
                    If 변환(1) = "가능" Then
                        Return -1
                    Else : cmd.Parameters("@k9seq" & PSTR(순번)).Value = 변환(0)
                    End If
                Else : cmd.Parameters("@k9seq" & PSTR(순번)).Value = ""
                End If
            Else : cmd.Parameters("@k9seq" & PSTR(순번)).Value = ""
            End If
            cmd.Parameters("@v24" & PSTR(순번)).Value = oFps.Cells(13 + 순번 - 1, 2).Text
            cmd.Parameters("@v26" & PSTR(순번)).Value = oFps.Cells(13 + 순번 - 1, 8).Text
            cmd.Parameters("@k12" & PSTR(순번)).Value = d수량
            cmd.Parameters("@k14" & PSTR(순번)).Value = d단가
            cmd.Parameters("@j9" & PSTR(순번)).Value = d공급가
            cmd.Parameters("@k13" & PSTR(순번)).Value = d세액
            cmd.Parameters("@k15" & PSTR(순번)).Value = oFps.Cells(13 + 순번 - 1, 30).Text
        Next 순번
        ' Totals from row 18, columns 5, 10, 15 and 20.
        cmd.Parameters("@K6_14").Value = drVAL(oFps.Cells(18, 5).Text, True)
        cmd.Parameters("@K6_15").Value = drVAL(oFps.Cells(18, 10).Text, True)
        cmd.Parameters("@K6_16").Value = drVAL(oFps.Cells(18, 15).Text, True)
        cmd.Parameters("@K6_17").Value = drVAL(oFps.Cells(18, 20).Text, True)
        If ck작성일자생략.Checked Then
            cmd.Parameters("@K6_18").Value = 2
        Else : cmd.Parameters("@K6_18").Value = 1
        End If
        cmd.Parameters("@K6_19").Value = oFps.Cells(2, 4).Text
        cmd.Parameters("@v24_k18").Value = tb당초승인번호2.Text.Trim
        cmd.Parameters("@수정전표기간").Value = 원본전표기간
        ' With no original period, 수정전표번호 becomes 0 under the SQLOLEDB provider and DBNull under
        ' any other provider.
        If 원본전표기간.Trim.Length = 0 Then
            If XDB = "SQLOLEDB" Then cmd.Parameters("@수정전표번호").Value = 0 Else cmd.Parameters("@수정전표번호").Value = DBNull.Value
        Else
            cmd.Parameters("@수정전표번호").Value = drVAL(원본전표번호, True)
        End If
        cmd.CommandText =
            "INSERT INTO TK (k1, k2, k3, k4, k5, k6, k6_jaesa, k6_jaesaju, k7, k8, k9, v1, v2, v3, v3y, v4, k15, bigo, v5, k10, bigo2, " &
            "v24, v26, k11, k12, k13, k14, k16, k9seq,k16_1,k16_2,k16_3,k16_4,  j1, j2, j3, j4, j5,j9,j9_1,j9_2,j9_3,j9_4,  k17, k18, k19, k20" &
            ", lastdate, k22, tel, k23, k3seq, k6_1, k6_2, k6_3, k6_4, k6_5, k6_6, k6_7, k6_8, k6_9" &
            ", k6_10, k6_11, k6_12, k6_13, k29, k6_14, k6_15, k6_16, k6_17, k6_18, k6_19, k28, v24_k18, 수정전표기간, 수정전표번호) Values ( " & REPL("?,", 68) & " ?)"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Return -1
        End Try
        ' @@Identity is read on the same open connection, so it returns the id generated by the
        ' INSERT just run.
        cmd.CommandText = "SELECT @@Identity"

        ' The id is kept in avtf as well as being returned.
        avtf = cmd.ExecuteScalar

        결과 = avtf
        Return 결과
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' The Cancel result lets a caller using ShowDialog tell that nothing was saved.
    ''' </summary>
    Private Sub bt입력취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt입력취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' All three radio buttons share this handler; nothing is written to the grid while avsp is
    ''' False.
    ''' </summary>
    Private Sub rd영수청구_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd영수.CheckedChanged, rd청구.CheckedChanged, rd공란.CheckedChanged
        '----------------------무인
        If avsp = False Then Exit Sub
        '--------------------------------------------------------------------------------------
        rd공란CheckedChanged(Fp수정2S)
    End Sub

    ''' <summary>
    ''' Copies the checked radio caption into cell (17,29), or clears it, and avud later maps that
    ''' text to y9.
    ''' </summary>
    Public Sub rd공란CheckedChanged(ByVal oFps As FarPoint.Win.Spread.SheetView)
        If rd영수.Checked = True Then
            oFps.Cells(17, 29).Text = rd영수.Text
        ElseIf rd청구.Checked = True Then
            oFps.Cells(17, 29).Text = rd청구.Text
        Else
            oFps.Cells(17, 29).Text = ""
        End If

    End Sub

    Private Sub tb거래처_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyDown
        ' Handled = True stops the Enter key's default handling, and avsj is cleared before bt거래처_Click
        ' gets the same sender and event args.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            avsj = False
            bt거래처_Click(sender, e)
        End If
    End Sub
End Class
