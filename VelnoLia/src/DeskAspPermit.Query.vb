Imports LormeLia

Imports FarPoint.Win.Spread

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a SQL query over G_deal from the form's filters (virtual SN pair, ERP-only, dealer,
    ''' customer text, status radio buttons, device checkboxes, sort choice), runs it through
    ''' UtilWebService.QryHome and fills the FpS grid row by row. While filling, it counts the
    ''' registered rows by 입금출금 kind, by same-day registration and by recent access, and colours
    ''' each row by its 접속제한만기일. It then writes the counts into lb등록업체 and lb금일접속, restores the
    ''' selection and calls 세부조회 for the selected row. OldS_sn is an ehk value whose row should be
    ''' reselected; nOld keeps the previous active row as a fallback.
    ''' </summary>
    Private Sub QryAfterSave(Optional ByVal OldS_sn As Integer = 0)

        Cursor = Cursors.WaitCursor '마우스가 모레시계로
        Dim sWHERE As String
        Dim nOld As Integer = FpS.ActiveRowIndex
        Dim OldR As Integer = -1
        sWHERE = ""

        ' Only when both virtual SN fields hold positive values does the query pin one exact
        ' id2/sn2 pair. Otherwise the base clause is either the ERP-only test or "1=1", so every
        ' later clause can start with " and ".
        If util.drVAL(tb가상SN1.Text) > 0 And util.drVAL(tb가상SN2.Text) > 0 Then
            sWHERE = " WHERE id2=" & util.drVAL(tb가상SN1.Text) & " and sn2=" & util.drVAL(tb가상SN2.Text) & " "

        Else

            If Me.ckERPonly.Checked = True Then
                sWHERE = " WHERE isnull(id2,0)=0 "
            Else
                sWHERE = " WHERE 1=1 "
            End If
        End If

        ' Index 0 of the dealer combo means no filter. Single quotes are doubled so the dealer
        ' name stays inside the SQL literal.
        If Me.cb딜러필터.SelectedIndex > 0 Then ' 딜러필터 있다면 
            sWHERE = sWHERE + " and 거래처='" + Me.cb딜러필터.Text.Replace("'", "''") + "' "

        End If

        ' A customer search matches 거래처 by substring, prefixed by whatever util.STRT returns. With
        ' no search text, only 출금 rows are kept.
        If tb거래처.Text <> "" Then '
            sWHERE = sWHERE + " and " + util.STRT(tb거래처.Text) + " (거래처 like '%" + tb거래처.Text.Trim.Replace("'", "''") + "%') "
        Else
            sWHERE = sWHERE + " and 입금출금='출금' "
        End If

        If Me.rd신청.Checked = True Then
            sWHERE = sWHERE + " and 신청일='1753-01-01' and serviceid is not null "

        ElseIf rd유효.Checked = True Then
            sWHERE = sWHERE + " and 허용만기일>='" + util.DTOC4(config.x서버시계) + "' and 입금출금='출금' and serviceid is not null "

        ElseIf rd무접.Checked = True Then
            sWHERE = sWHERE + " and serviceid is null "

        ElseIf rd불용.Checked = True Then
            ' The 불용 filter keeps permits whose 허용만기일 is more than 30 days before the server
            ' clock, not merely expired ones.
            Dim s30 As String = util.DTOC4(config.x서버시계.AddDays(-30))
            sWHERE = sWHERE + " and 허용만기일<'" + s30 + "' and 입금출금='출금' and serviceid is not null "

        ElseIf Me.rd삭제대상.Checked = True Then
            sWHERE = sWHERE + " and 입금출금='출금' and id2 in (select id3 from G_deal where serviceid is not null) "

        Else
            ' With 전체 selected together with a customer search or a full SN pair, no validity
            ' filter is added. Every other case lands here and keeps only 출금 rows whose 허용만기일 is
            ' strictly after today. For example, 전체 with empty search fields still hides expired
            ' permits.
            If Not (rd전체.Checked = True And (tb거래처.Text <> "" Or util.drVAL(tb가상SN1.Text) > 0 And util.drVAL(tb가상SN2.Text) > 0)) Then
                sWHERE = sWHERE + " and 입금출금='출금' and 허용만기일>'" + util.DTOC4(config.x서버시계) + "' "
            End If
        End If

        ' When the SN pair was used, the base clause did not include the ERP-only test, so it is
        ' appended here as well.
        If Me.ckERPonly.Checked = True Then
            sWHERE = sWHERE + " and isnull(id2,0)=0 "
        End If

        ' With both device boxes checked, the union of both prefix sets is used; with neither
        ' checked, no phone filter is added.
        If Me.ck아이폰.Checked = True And Me.ck안드로이드.Checked = True Then
            sWHERE = sWHERE + " and (phoneNO like '010%' or phoneNO like '+%' or phoneNO like '011%' or phoneNO like '016%' or phoneNO like '017%' or phoneNO like '018%' or phoneNO like '019%' ) "
        Else
            If Me.ck안드로이드.Checked = True Then
                sWHERE = sWHERE + " and (phoneNO like '010%' or phoneNO like '+%' ) "
            ElseIf Me.ck아이폰.Checked = True Then
                sWHERE = sWHERE + " and (phoneNO like '011%' or phoneNO like '016%' or phoneNO like '017%' or phoneNO like '018%' or phoneNO like '019%'  ) "

            End If
        End If


        ' The money-based orders break ties by 거래처. The two 거래처코드 choices actually order by 디비수정일.
        Dim sORDER As String = " ORDER BY "
        Select Case cb정렬.Text
            Case "허용만기일 과거"
                sORDER = " ORDER BY  허용만기일 DESC"
            Case "허용만기일 미래"
                sORDER = " ORDER BY  허용만기일"
            Case "거래처코드 큰것"
                sORDER = " ORDER BY  디비수정일 DESC"
            Case "거래처코드 작은것"
                sORDER = " ORDER BY  디비수정일"
            Case "외상금"
                sORDER = " ORDER BY  외상금 DESC, 거래처"
            Case "입금합계"
                sORDER = " ORDER BY  입금합계 DESC, 거래처"
            Case "출금"
                sORDER = " ORDER BY  출금 DESC, 거래처"


        End Select

        Dim sSQL As String = " select ehk,sn2,id2,거래처,거래처id,입금출금,허용구분,디비등록일,허용만기일,접속제한만기일,사용구분,phoneNO,사업장코드," + _
                           " 관리명,이름,입금합계,출금,사업자번호,대체번호,외상금,이월금액,대표자,수신전화,수신SMS,발신전화,사라질매출,사라질입금,사라질출금,사라질외상,메뉴구성,사용허가,이동설치,계약종료,Version,deviceType,디비수정일,서명정보,등록번호 " + _
                           " FROM G_deal " + _
                           sWHERE + " " + sORDER

        ' The whole result arrives as one DataTable, and its row count drives the title, the grid
        ' size and the loop.
        Dim asDS As DataTable = UtilWebService.QryHome(sSQL)
        '--------------------------------------------------------------------------

        Text = "리스트 " + asDS.Rows.Count.ToString + " 명"

        ' Setting RowCount to 0 first drops the previous load's rows, with their colours, before
        ' the new rows are created.
        FpS.RowCount = 0

        FpS.RowCount = asDS.Rows.Count
        ' The detail grid is emptied here and is filled again only through 세부조회 once a row is
        ' selected.
        FpS세부.RowCount = 0

        Dim i As Integer
        Dim nrows As Integer = asDS.Rows.Count - 1
        Dim tmpC As String
        Dim nCNT As Integer = 0
        Dim nMonth2 As Integer = 0
        Dim nMonth3 As Integer = 0
        Dim nMonth4 As Integer = 0
        Dim nMonth5 As Integer = 0
        Dim nToday As Integer = 0
        Dim n30 As Integer = 0

        Dim dr As DataRow
        For i = 0 To nrows
            dr = asDS.Rows(i)


            FpS.Cells(i, pos("-")).Text = util.NullToStr(dr.Item("ehk")) '-

            FpS.Cells(i, pos("sn2")).Text = util.NullToStr(dr.Item("sn2")) '--
            FpS.Cells(i, pos("id2")).Text = util.NullToStr(dr.Item("id2")) '--

            tmpC = util.NullToStr(dr.Item("입금출금"))
            FpS.Cells(i, pos("입금출금")).Text = tmpC
            Dim oArr As String() = New [String](1) {}
            oArr(0) = "출금"
            oArr(1) = "외상금"
            ' SearchString이 배열에 포함되어 있는지 확인
            If Array.IndexOf(oArr, tmpC) > -1 Then
                FpS.Cells(i, pos("외상금")).Text = util.NullToNum(dr.Item("외상금"))
            End If

            ' Only rows registered after 1870-01-01 are counted, get a formatted registration date
            ' and can be marked red.
            If util.DTOC4(dr.Item("디비등록일")) > "1870-01-01" Then

                ' The counters include only rows for which util.drAT on the lower-cased 허용구분
                ' returns 0.
                If util.drAT("허용구분", util.NullToStr(dr.Item("허용구분")).ToLower) = 0 Then
                    nCNT = nCNT + 1

                    ' tmpC still holds 입금출금, so these counters split registered rows by that
                    ' value. Any other value is counted in nCNT only.
                    Select Case tmpC
                        Case Is = "모바일"
                            nMonth5 = nMonth5 + 1
                        Case Is = "PC"
                            nMonth4 = nMonth4 + 1
                        Case Is = "모두"
                            nMonth3 = nMonth3 + 1
                        Case Is = "무한대"
                            nMonth2 = nMonth2 + 1
                    End Select

                    If util.DTOC4(dr.Item("디비등록일")) = util.DTOC4(config.x서버시계) Then
                        nToday = nToday + 1
                    End If

                    ' n30 counts rows whose 접속제한만기일 is no earlier than 30 days before the server
                    ' clock, including future dates.
                    If util.DTOC4(dr.Item("접속제한만기일")) >= util.DTOC4(config.x서버시계.AddDays(-30)) Then
                        n30 = n30 + 1
                    End If
                End If

                FpS.Cells(i, pos("디비등록일")).Text = util.StrIF(IsDBNull(dr.Item("디비등록일")), "", Format(dr.Item("디비등록일"), "yyyy-MM-dd HH:mm"))

                ' The date cell turns red when 접속제한만기일 lies 30 or more days in the past.
                If util.DTOC4(dr.Item("접속제한만기일")) <= util.DTOC4(config.x서버시계.AddDays(-30)) Then
                    FpS.Cells(i, pos("접속제한만기일")).ForeColor = Color.White
                    FpS.Cells(i, pos("접속제한만기일")).BackColor = Color.Red
                End If

            End If

            ' These fields are overwritten for every row, so after the loop they hold the last
            ' row's values.
            str허용만기일 = util.NullToStr(dr.Item("허용만기일"))
            str접속제한만기일 = util.NullToStr(dr.Item("접속제한만기일"))
            FpS.Cells(i, pos("길이A")).Text = str허용만기일
            FpS.Cells(i, pos("길이B")).Text = str접속제한만기일

            ' Dates are compared as strings, which orders correctly only when both sides share one
            ' fixed-width, year-first format. Case order matters: "2999-12-31" and empty are shown
            ' as 무한 before any comparison, then "1753-01-01" is greyed, then past dates as 만료.
            Select Case str접속제한만기일
                Case Is = "2999-12-31", ""
                    FpS.Cells(i, pos("상태")).Text = "무한"
                    FpS.Cells(i, pos("상태")).ForeColor = Color.White
                    FpS.Cells(i, pos("상태")).BackColor = Color.Green
                    FpS.Cells(i, 0, i, pos("접속제한만기일")).ForeColor = Color.Green

                Case Is = "1753-01-01"
                    FpS.Cells(i, 0, i, pos("접속제한만기일")).ForeColor = Color.Gray

                Case Is < util.DTOC4(config.x서버시계)
                    FpS.Cells(i, pos("상태")).Text = "만료"
                    FpS.Cells(i, pos("상태")).ForeColor = Color.White
                    FpS.Cells(i, pos("상태")).BackColor = Color.Red
                    FpS.Cells(i, 0, i, pos("접속제한만기일")).ForeColor = Color.Red

                ' This is reached only for dates from today onward, so it covers today through
                ' today plus 10 days. A date 11 days ahead gets no status.
                Case Is <= util.DTOC4(config.x서버시계.AddDays(10))
                    FpS.Cells(i, pos("상태")).Text = "입박"
                    FpS.Cells(i, pos("상태")).ForeColor = Color.White
                    FpS.Cells(i, pos("상태")).BackColor = Color.Blue
                    FpS.Cells(i, 0, i, pos("접속제한만기일")).ForeColor = Color.Blue
            End Select

            FpS.Cells(i, pos("디비수정일")).Text = util.NullToStr(dr.Item("디비수정일"))


            FpS.Cells(i, pos("수신전화")).Text = util.NullToStr(dr.Item("수신전화"))
            FpS.Cells(i, pos("수신SMS")).Text = util.NullToStr(dr.Item("수신SMS"))

            FpS.Cells(i, pos("사업장코드")).Text = util.NullToStr(dr.Item("사업장코드"))

            FpS.Cells(i, pos("입금합계")).Value = util.NullToNum(dr.Item("입금합계"))
            FpS.Cells(i, pos("출금")).Text = util.NullToStr(dr.Item("출금"))
            FpS.Cells(i, pos("이월금액")).Text = util.NullToStr(dr.Item("이월금액"))
            FpS.Cells(i, pos("외상금")).Value = util.NullToNum(dr.Item("외상금"))
            FpS.Cells(i, pos("대표자")).Text = util.NullToStr(dr.Item("대표자"))
            FpS.Cells(i, pos("메뉴구성")).Text = util.NullToStr(dr.Item("메뉴구성"))
            FpS.Cells(i, pos("사용허가")).Text = util.NullToStr(dr.Item("사용허가"))
            FpS.Cells(i, pos("계약종료")).Text = util.NullToStr(dr.Item("계약종료"))
            FpS.Cells(i, pos("phoneNO")).Text = util.NullToStr(dr.Item("phoneNO"))
            tmpC = FpS.Cells(i, pos("phoneNO")).Text
            ' A six-character prefix, or the four-character "zin_" prefix, is swapped for a one-letter
            ' code followed by the text after the prefix (util.SUBS from position 7, or 5 for "zin_").
            ' Rows with other prefixes leave edu_phoneNO unchanged.
            Select Case util.drLEFT(tmpC, 6)
                Case Is = "byzin_"
                    FpS.Cells(i, pos("edu_phoneNO")).Text = "Z" + util.SUBS(tmpC, 7)
                Case Is = "knzin_"
                    FpS.Cells(i, pos("edu_phoneNO")).Text = "L" + util.SUBS(tmpC, 7)
                Case Is = "clzin_"
                    FpS.Cells(i, pos("edu_phoneNO")).Text = "T" + util.SUBS(tmpC, 7)
                Case Is = "sjzin_"
                    FpS.Cells(i, pos("edu_phoneNO")).Text = "W" + util.SUBS(tmpC, 7)
                Case Is = "dzzin_"
                    FpS.Cells(i, pos("edu_phoneNO")).Text = "D" + util.SUBS(tmpC, 7)
                Case Else
                    If util.drLEFT(tmpC, 4) = "zin_" Then
                        FpS.Cells(i, pos("edu_phoneNO")).Text = "A" + util.SUBS(tmpC, 5)
                    End If
            End Select

            FpS.Cells(i, pos("version")).Text = util.NullToStr(dr.Item("version"))
            FpS.Cells(i, pos("structure")).Text = util.NullToStr(dr.Item("사용구분"))
            FpS.Cells(i, pos("signbody")).Text = util.NullToStr(dr.Item("서명정보"))
            FpS.Cells(i, pos("signhead")).Text = util.NullToStr(dr.Item("등록번호"))
            FpS.Cells(i, pos("deviceType")).Text = util.NullToStr(dr.Item("deviceType"))
            FpS.Cells(i, pos("거래처")).Text = util.NullToStr(dr.Item("거래처"))
            FpS.Cells(i, pos("관리명")).Text = util.NullToStr(dr.Item("관리명"))
            FpS.Cells(i, pos("이름")).Text = util.NullToStr(dr.Item("이름"))
            FpS.Cells(i, pos("대체번호")).Text = ""
            FpS.Cells(i, pos("이동설치")).Value = dr.Item("이동설치")

            ' With the default OldS_sn of 0, only a row whose ehk equals 0 would match.
            If OldS_sn = dr.Item("ehk") Then
                OldR = i
            End If

            dr = Nothing
        Next

        If nCNT > 0 Then
            ' The breakdown is shown in the order PC/모두/모바일/무한대.
            Me.lb등록업체.Text = CStr(nCNT) + " 명 " + CStr(nMonth4) + "/" + CStr(nMonth3) + "/" + CStr(nMonth5) + "/" + CStr(nMonth2) + " "

            ' Percentages are computed only when nCNT is above 0. For example, 3 today out of 40
            ' gives 7.5 and 12 recent gives 30, each passed through util.TRA.
            Me.lb금일접속.Text = "금일 " + CStr(nToday) + " " + util.TRA(nToday / nCNT * 100) + "% " + CStr(n30) + " " + util.TRA(n30 / nCNT * 100) + "%"
        Else

            Me.lb등록업체.Text = CStr(nCNT)
            Me.lb금일접속.Text = CStr(nToday)
        End If

        ' Selection falls back from the row matching OldS_sn, to the previous row index if it
        ' still exists, to the first row. The chosen row is centred and its details are loaded.
        If FpS.RowCount > 0 Then
            If OldR > -1 Then
                i = OldR
            ElseIf FpS.RowCount > nOld Then
                i = nOld
            Else
                i = 0
            End If
            FpS.SetActiveCell(i, 0)
            FpS.AddSelection(i, 0, 1, 1)
            Fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)


            세부조회(i) '

        End If

        ' b명단조회 is set only after the grid, labels and detail load are complete.
        b명단조회 = True
        Fp.Focus()
        Me.Cursor = Cursors.Arrow

    End Sub


    '-------------------------------------------------------------------------------------------------

End Class
