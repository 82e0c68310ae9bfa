Imports Farpoint.Win.Spread

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a new date for the active row's ASPKEY record. With refresh True the date is the
    ''' server clock plus nine days; otherwise it is the date picked in dt1. It then rewrites
    ''' product, user limit and encrypted fields on the host, logs the action and calls 자료이동설치확인.
    ''' Rows with text in the 창고 column are refused here.
    ''' </summary>
    Private Sub fs신청(ByVal refresh As Boolean)
        Dim dbid As Integer
        Dim custName, custCode, serialNo, prodDate, lastRenew, product As String
        Dim newDate As String
        Dim warehouse As String

        Dim nRow As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub


        ' CInt throws if this cell is empty or not numeric, so the row must carry a DBID before
        ' anything is shown or written.
        dbid = CInt(FpS.Cells(nRow, ehz.pos(">>asp", True, True)).Text)
        custName = FpS.Cells(nRow, ehz.pos(">>이름", True, True)).Text
        custCode = FpS.Cells(nRow, ehz.pos(">>거래처코드", True, True)).Text
        serialNo = FpS.Cells(nRow, ehz.pos(">>제조번호", True, True)).Text
        prodDate = FpS.Cells(nRow, ehz.pos(">>생산일자", True, True)).Text

        newDate = ""
        lastRenew = FpS.Cells(nRow, ehz.pos(">>최종갱신일자", True, True)).Text
        warehouse = FpS.Cells(nRow, ehz.pos("창고", True, True)).Text
        product = eib(cb제품명.SelectedIndex)

        Dim userCount As Integer = CInt(up사용자수.Value)

        Dim protocolCount As String = FpS.Cells(nRow, ehz.pos(">>사용프로토콜수", True, True)).Text

        Dim lastSession As String
        Dim limitAmount As String = CStr(util.drVAL(FpS.Cells(nRow, ehz.pos(">>허용한도량", True, True)).Text, True))
        lastSession = FpS.Cells(nRow, ehz.pos(">>최종세션", True, True)).Text
        Dim recvDate As String = FpS.Cells(nRow, ehz.pos(">>수신일자", True, True)).Text

        ' Stops before any dialog or write when the server-clock text sorts after config.KEYLIMIT.
        ' This is a string comparison, so both sides must share the DTOC4 layout for dates to
        ' order as intended.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then

            MsgBox(">>서버시계가 제약허용을 넘어섰습니다.")
            Exit Sub

        End If

        ' Any non-blank text in 창고 after trimming blocks this path and only shows a critical
        ' message titled with the customer name.
        If warehouse.Trim.Length > 0 Then

            MsgBox(">>OEMmessage56", MsgBoxStyle.Critical, custName)

            Exit Sub


        End If


        ' In refresh mode the picker is ignored: a server clock on day 1 gives an expiry of day
        ' 10, whatever dt1 holds.
        If refresh = True Then


            '최종정보 갱신의 경우 서버시계 + 9일

            newDate = util.DTOC4(config.x서버시계.AddDays(9), False)


        Else

            newDate = util.DTOC4(Me.dt1.Value, False)


        End If


        Dim msg As String = _
        ">>comment888" & vbCrLf & _
        recvDate & vbCrLf & _
        "widename" & config.xJIGWON명 & vbCrLf & _
        ">>comment887" & protocolCount & vbCrLf & _
        ">>comment886" & product & vbCrLf & _
        "Limit : " & limitAmount & vbCrLf & _
        "Max Connect : " & userCount & vbCrLf & _
        "Date :" & util.DTOC4(dt1.Value, False) & vbCrLf & _
        ">>productnumber" & custCode


        ' Answering No leaves the host record, the log and the install check untouched.
        If MsgBox(msg, MsgBoxStyle.YesNo, "OEMmessage58" & _
                custName) = MsgBoxResult.No Then Exit Sub

        ' The connection is not opened here, because Fill and Update open and close a closed
        ' connection themselves.
        Dim dbc As New OleDb.OleDbConnection(config.HostConnStr)
        Dim sqlstr As String = "SELECT * FROM ASPKEY WHERE DBID =" & CStr(dbid)
        Dim da As New OleDb.OleDbDataAdapter(sqlstr, dbc)
        ' The builder derives the UPDATE used by da.Update from this single-table SELECT, so
        ' ASPKEY must expose a key that identifies the row.
        Dim cb As New OleDb.OleDbCommandBuilder(da)
        Dim tb As New DataTable

        da.Fill(tb)

        ' When no ASPKEY row matches the DBID nothing is written, but the log entry and 자료이동설치확인
        ' still run.
        If tb.Rows.Count > 0 Then '현재있을경우

            With tb.Rows(0)

                ' Refresh fills the All column from the sheet's >>lastupdate cell. The other path
                ' copies the last-renew cell into memo, and that new memo then feeds Connectspeed
                ' below.
                If refresh = True Then

                    .Item("All") = "OEMmessage62" & FpS.Cells(nRow, ehz.pos(">>lastupdate", True, True)).Text
                Else
                    .Item("memo") = FpS.Cells(nRow, ehz.pos(">>최종갱신일자", True, True)).Text
                End If


                .Item("date") = newDate
                .Item("deviceproduct") = product
                .Item("maxconnect") = userCount
                ' deviceproduct was just set to product, so the encrypted input is product, then
                ' product again through util.ASPACE, then userCount through util.drSTR with 3.
                .Item("category") = FEncry.F암호걸기(.Item("deviceproduct") & util.ASPACE(product, 1) & _
                            util.drSTR(userCount, 3), False)

                ' Built from status plus the current Connectspeed and memo, so each call chains
                ' onto the previous value. It must stay after the memo assignment.
                .Item("Connectspeed") = FEncry.F암호걸기(.Item("status") & .Item("Connectspeed") & _
                .Item("memo"), False)

                .Item("mp3status") = config.xCPU

                ' config.xJIGWON명 is joined by "!!" to config.x가상시계 formatted with the pattern
                ' shown.
                .Item("HCLpackage") = config.xJIGWON명 & "!!" & Format(config.x가상시계, "yyyy-mm-dd")

                ' Only this changed row is sent back through the generated command. If the update
                ' fails, it throws before the log entry is made.
                da.Update(tb)
            End With
        End If


        ' The log uses config.ConnStr, a different database from the host record, and is opened
        ' explicitly because F작업로그기록 is handed an open connection.
        Dim dbc0 As New OleDb.OleDbConnection(config.ConnStr)
        dbc0.Open()

        MainUt.F작업로그기록(dbc0, custName & ">>productnumber" & _
            dbid & ">>거래처코드" & recvDate & ">>comment8610" & _
           config.xJIGWON명 & ">>comment887" & protocolCount & _
          ">>comment886" & product & ">>comment885" & _
          limitAmount & ">>comment8855" & userCount & ">>comment884" & _
           util.DTOC4(dt1.Value, False) & ">>productstartdate" & custCode, _
           ">>승인처리", False, "", 0, ">>ASP")


        dbc0.Close()


        자료이동설치확인(dbid)

    End Sub

    ''' <summary>
    ''' Renews the active row's ASPKEY date from dt1 without writing product or user limit to the
    ''' host. A row with a target above zero and a non-blank name gets a short prompt and also
    ''' rebuilds status. Otherwise a blank 창고 is refused, and the rest get the full summary prompt;
    ''' in that case only the date, Connectspeed and stamps change.
    ''' </summary>
    Private Sub bt승인연장_Click(sender As Object, e As EventArgs) Handles bt승인연장.Click
        Dim dbid As Integer
        Dim targetAmount As Integer
        Dim custName, prodDate, custCode, serialNo, product, newDate As String
        Dim extend As Boolean
        Dim warehouse As String


        Dim nRow As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        dbid = CInt(FpS.Cells(nRow, ehz.pos(">>asp", True, True)).Text)
        custCode = FpS.Cells(nRow, ehz.pos(">>거래처코드", True, True)).Text
        prodDate = FpS.Cells(nRow, ehz.pos(">>생산일자", True, True)).Text
        serialNo = FpS.Cells(nRow, ehz.pos(">>제조번호", True, True)).Text
        warehouse = FpS.Cells(nRow, ehz.pos("창고", True, True)).Text


        product = eib(cb제품명.SelectedIndex)
        Dim userCount As Integer = CInt(up사용자수.Value)
        newDate = util.DTOC4(dt1.Value, False)
        ' Read from Value rather than Text. A target of zero or less routes the row away from the
        ' extend branch.
        targetAmount = CInt(FpS.Cells(nRow, ehz.pos(">>최종목표량", True, True)).Value)
        custName = FpS.Cells(nRow, ehz.pos(">>이름", True, True)).Text
        Dim recvDate As String = FpS.Cells(nRow, ehz.pos(">>수신일자", True, True)).Text

        Dim lastSession As String
        Dim limitAmount As String = CStr(util.drVAL(FpS.Cells(nRow, ehz.pos(">>허용한도량", True, True)).Text, True))
        lastSession = FpS.Cells(nRow, ehz.pos(">>최종세션", True, True)).Text
        Dim lastRenew As String = FpS.Cells(nRow, ehz.pos(">>최종갱신일자", True, True)).Text

        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then

            MsgBox("OEMmessage42")


            Exit Sub

        End If

        ' For example, target 5 with a name extends even when 창고 is blank, while target 0 with a
        ' blank 창고 is refused.
        If targetAmount > 0 And custName.Trim.Length > 0 Then


            Dim msg As String = "OEMmessage112" & lastSession & "OEMmessage35" & _
                              util.DTOC4(dt1.Value, False) & ") 및 " & prodDate
            If MsgBox(msg, MsgBoxStyle.YesNo, _
                      "사용불가 ASPKEY의 유효기간도 " & custCode & "(" & dbid & ")") = MsgBoxResult.No Then
                Exit Sub
            End If

            extend = True
        ElseIf warehouse.Trim.Length = 0 Then

            MsgBox("OEMmessage36" & _
                         "newkey" & vbCrLf & _
                         vbCrLf & "OEMmessage40", MsgBoxStyle.Critical, "[" & custCode & "(" & dbid & ")]")

            Exit Sub

        Else

            Dim msg As String = _
            ">>comment888" & vbCrLf & _
               lastRenew & vbCrLf & _
             "widename" & config.xJIGWON명 & vbCrLf & _
             ">>comment887" & recvDate & vbCrLf & _
             ">>comment886" & product & vbCrLf & _
             "Limit : " & limitAmount & vbCrLf & _
              "Max Connect : " & userCount & vbCrLf & _
              "Session : " & lastSession & vbCrLf & _
                    "Date" & util.DTOC4(dt1.Value, False) & vbCrLf & _
              ">>productnumber" & prodDate
            If MsgBox(msg, MsgBoxStyle.YesNo, _
                     "OEMmessage70" & custCode & "(" & dbid & ")") = MsgBoxResult.No Then Exit Sub
            extend = False

        End If


        Dim dbc As New OleDb.OleDbConnection(config.HostConnStr)

        Dim sqlstr As String = "SELECT * FROM ASPKEY WHERE DBID =" & CStr(dbid)

        Dim da As New OleDb.OleDbDataAdapter(sqlstr, dbc)
        Dim cb As New OleDb.OleDbCommandBuilder(da)
        Dim tb As New DataTable
        da.Fill(tb)

        If tb.Rows.Count > 0 Then '현재있을경우

            With tb.Rows(0)

                ' Unlike fs신청, the date here always comes from dt1; there is no nine-day refresh
                ' mode.
                .Item("date") = util.DTOC4(dt1.Value, False)

                ' Computed before status is replaced, so it chains the old status with the current
                ' Connectspeed and memo.
                .Item("Connectspeed") = FEncry.F암호걸기(.Item("status") & .Item("Connectspeed") & _
                .Item("memo"), False)

                If extend = True Then


                    ' Only the extend branch rebuilds status. It uses serialNo, recvDate through
                    ' util.ASPACE, and the allowance through CDec and util.drSTR with 3. CDec
                    ' throws if limitAmount is not numeric text.
                    .Item("status") = FEncry.F암호걸기(serialNo & _
                                                    util.ASPACE(recvDate, 1) & util.drSTR(CDec(limitAmount), 3), _
                                                    False)
                End If

                .Item("mp3status") = config.xCPU

                .Item("HCLpackage") = config.xJIGWON명 & "!!" & Format(config.x가상시계, "yyyy-mm-dd")

                da.Update(tb)
            End With
        End If

        ' As in fs신청, logging and the install check run whether or not the host row was found.
        Dim dbc0 As New OleDb.OleDbConnection(config.ConnStr)
        dbc0.Open()

        ' Logged under >>승인연장, and it also records the last-renew and session values alongside the
        ' confirmed summary.
        MainUt.F작업로그기록(dbc0, _
       custCode & ">>productnumber" & dbid & ">>거래처코드" & _
         lastRenew & ">>comment8610" & config.xJIGWON명 & _
          ">>comment887" & recvDate & ">>comment886" & product & ">>comment885" & _
          limitAmount & ">>comment8855" & userCount & ">>comment8856" & _
          lastSession & ">>comment884" & util.DTOC4(dt1.Value, False) & _
           ">>productstartdate" & prodDate, _
           ">>승인연장", False, "", 0, ">>ASP")


        dbc0.Close()

        자료이동설치확인(dbid)

    End Sub

End Class
