Imports system.data.oledb
Imports system.data
Imports ADOX

Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branch code in use: 0 means all branches, otherwise the OUTARR entry at the combo index; it
    ''' feeds the SQL text and the final row test.
    ''' </summary>
    Private n지점코드 As Integer
    Private n입출구분 As Integer
    Private n출고지점 As Integer
    Private n입고지점 As Integer
    Private d원가 As Decimal
    Private d원가2 As Decimal
    Private yzt() As String
    Private yzu() As String
    Private yzv() As String
    Private yzw() As String
    Private yzx() As String
    Private yzy() As String
    Private yzz() As String
    Private zaa() As String
    Private zab() As String
    Private zac() As String
    Private zad() As String
    Private zae() As String
    Private zaf() As String
    Private zag() As String
    Private zah() As String
    Private zai() As String
    Private zaj() As String
    Private zak() As String
    Private zal() As String
    Private zam() As String
    Private zan() As Integer
    Private zao() As Integer
    Private zap() As Integer
    Private zaq() As Integer
    Private zar() As Integer
    Private zas() As Decimal
    Private zat() As Decimal
    Private zau() As Decimal
    Private zav() As Decimal
    Private zaw() As Decimal
    Private zbi As Boolean
    ''' <summary>
    ''' Starts as SUM(PYUN) of earlier vouchers, then moves by WONGA per line kind.
    ''' </summary>
    Private zbk As Decimal
    ''' <summary>
    ''' Starts as the IOWON total of outgoing rows, then moves by WONGA per kind and branch.
    ''' </summary>
    Private zbl As Decimal
    Private zbm As Decimal
    Private zbn As Decimal
    ''' <summary>
    ''' Starts as the IOWON total of incoming rows, then gets both the zbk-style and zbl-style
    ''' moves, using WONGA2.
    ''' </summary>
    Private zbo As Decimal
    Private zbp() As Decimal
    Private zbq As Decimal
    Private zbr As Decimal
    Private zbs As Decimal
    Private zbt As Decimal
    Private zbu As Decimal
    ''' <summary>
    ''' Must already hold a view whose table has the columns read below; its RowFilter is replaced
    ''' on every call.
    ''' </summary>
    Private dv판매목록 As DataView

    ''' <summary>
    ''' iJEPNO is joined into the SQL text as a number, while JEPCODE and PCODE go in as positional
    ''' parameters.
    ''' </summary>
    Private Sub sbREAD_ITEMINOUT(ByVal iJEPNO As Integer)
        Dim i As Integer
        Dim j As Integer

        Dim dt입고, dt출고, dt, dtINOUT As DataTable
        Dim adpt As OleDbDataAdapter
        Dim conn As OleDbConnection
        Dim SQL, sWHERE As String

        Dim sJEPCODE As String

        zbi = True
        zbk = 0
        zbl = 0
        zbm = 0
        zbn = 0
        zbo = 0
        zbq = 0
        zbr = 0
        zbs = 0
        zbt = 0
        zbu = 0
        AFILL(zbp, 0D)

        ' JEPCODE is taken from yyw through drLEFT with length 2, while the full yyw is later
        ' bound as PCODE.
        sJEPCODE = drLEFT(yyw, 2)
        conn = New OleDbConnection(ConnStr)

        sWHERE = ""
        conn.Open()
        Try
        ' JEPNO < iJEPNO keeps only vouchers before this one, so zbk opens with the earlier
        ' movement total.
        SQL = "SELECT SUM(PYUN) as cntINOUT FROM ITEMINOUT WHERE JEPCODE = ? AND JEPNO < " & CStr(iJEPNO)
        adpt = New OleDbDataAdapter(SQL, conn)
        adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
        dt = New DataTable
        adpt.Fill(dt)
        If dt.Rows.Count > 0 Then
            zbk = util.NullToNum(dt.Rows(0).Item("cntINOUT"))
        End If

        ' Clears zbl again so the IOWON sums below start from zero.
        zbl = 0

        If cb지점.SelectedIndex = 0 Then  '모든지점의 합이면
            n지점코드 = 0

            ' Collects every positive branch code in OUTARR slots 1 to 300 into a comma-joined
            ' list for the IN clauses.
            For j = 1 To 300
                If OUTARR(j) > 0 Then
                    sWHERE = sWHERE & CStr(OUTARR(j)) & ", "
                End If
            Next

            sWHERE = sWHERE.TrimEnd(","c, " "c)

            dt출고 = New DataTable
            dt입고 = New DataTable

            ' With no branch codes, only the unfiltered incoming table is filled. The outgoing
            ' table stays empty, so zbl gets nothing from IOWON.
            If sWHERE = "" Then
                SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                      "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                      "WHERE JEPSELLIST.JEPCODE = ? AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                              "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                      "ORDER BY JEPSELLIDX"
                adpt = New OleDbDataAdapter(SQL, conn)
                adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
                adpt.Fill(dt입고)
            Else
                ' Outgoing rows are matched on INPUTPOS and incoming rows on IPGO, each against
                ' the same branch list.
                SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                      "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                      "WHERE JEPSELLIST.JEPCODE = ? AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                              "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                              "AND INPUTPOS IN (" & sWHERE & ") " &
                              "ORDER BY JEPSELLIDX"
                adpt = New OleDbDataAdapter(SQL, conn)
                adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
                adpt.Fill(dt출고)
                SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                      "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                      "WHERE JEPSELLIST.JEPCODE = ? AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                              "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                              "AND IPGO IN (" & sWHERE & ") " &
                      "ORDER BY JEPSELLIDX"

                adpt = New OleDbDataAdapter(SQL, conn)
                adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
                adpt.Fill(dt입고)

            End If

            ' This query is only built here and run after the If. It adds PCODE = ?, so two
            ' parameters are needed.
            SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                  "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                  "WHERE JEPSELLIST.JEPCODE = ? AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                          "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                  "AND PCODE = ? " &
                  "ORDER BY JEPSELLIDX"
        Else

            ' For a single branch, the code comes from OUTARR at the combo's index, so list order
            ' and OUTARR slots must line up.
            n지점코드 = OUTARR(cb지점.SelectedIndex)


            SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                  "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                  "WHERE JEPSELLIST.JEPCODE = ? AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                          "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                          "AND INPUTPOS = " & CStr(n지점코드)
            adpt = New OleDbDataAdapter(SQL, conn)
            adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
            dt출고 = New DataTable
            adpt.Fill(dt출고)

            SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                  "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                  "WHERE JEPSELLIST.JEPCODE = ? AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                          "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                          "AND IPGO = " & CStr(n지점코드)
            adpt = New OleDbDataAdapter(SQL, conn)
            adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
            dt입고 = New DataTable
            adpt.Fill(dt입고)


            ' For one branch, the line query keeps rows where the branch is the source or
            ' destination and also matches INPUTPOS and PCODE.
            SQL = "SELECT JEPSELLIST.*, ITEMSTOCK.STOCKIDX, OUTSTOCKNO, OUTKIND, WONGA, DANGA, PYUN, WONGA2, DANGA2 " &
                  "FROM JEPSELLIST, ITEMINOUT, ITEMSTOCK " &
                  "WHERE JEPSELLIST.JEPCODE = ? AND (CHULGO = " & CStr(n지점코드) & " OR IPGO = " & CStr(n지점코드) & ") " &
                          "AND JEPSELLNO = " & CStr(iJEPNO) & " " &
                          "AND JEPSELLIST.JEPCODE = ITEMINOUT.JEPCODE AND JEPSELLIST.JEPSELLNO = ITEMINOUT.JEPSELLNO AND JEPSELLIST.JEPSELLIDX = ITEMINOUT.JEPSELLIDX AND ITEMSTOCK.STOCKSEQ = ITEMINOUT.STOCKSEQ " &
                          "AND PCODE = ? AND INPUTPOS = " & CStr(n지점코드) & " " &
                  "ORDER BY JEPSELLIDX"
        End If

        ' Outgoing IOWON feeds zbl and incoming IOWON feeds zbo, before any per-kind changes.
        For j = 0 To dt출고.Rows.Count - 1
            zbl += dt출고.Rows(j).Item("IOWON")
        Next
        For j = 0 To dt입고.Rows.Count - 1
            zbo += dt입고.Rows(j).Item("IOWON")
        Next

        dtINOUT = New DataTable
        ' OLE DB binds ? by position, so JEPCODE must be added before PCODE to match the order in
        ' the SQL.
        adpt = New OleDbDataAdapter(SQL, conn)
        adpt.SelectCommand.Parameters.AddWithValue("@JEPCODE", If(sJEPCODE, ""))
        adpt.SelectCommand.Parameters.AddWithValue("@PCODE", If(yyw, ""))
        adpt.Fill(dtINOUT)

        ' Every query has run by now, and the rest works only on the in-memory tables and dv판매목록.
        Finally
            conn.Close()
        End Try

        For i = 0 To dtINOUT.Rows.Count - 1
            With dtINOUT.Rows(i)

                ' The JEPINOUT kind picks the branch of each Select below; kinds not listed leave
                ' the totals unchanged.
                n입출구분 = CInt(.Item("JEPINOUT"))
                d원가 = CDec(.Item("WONGA"))
                d원가2 = CDec(.Item("WONGA2"))

                Select Case n입출구분
                    Case 1, 3
                        ' Kinds 1 and 3 with negative WONGA are skipped when svBANIB = 1. Example:
                        ' WONGA -500 leaves zbk as is when svBANIB is 1, and adds 500 when it is
                        ' 0.
                        If d원가 < 0 And svBANIB = 1 Then
                        Else
                            zbk -= d원가
                        End If
                    Case 17, 99
                        zbk -= d원가
                    Case 2, 4, 10, 15, 16, 18
                        zbk += d원가
                End Select

                ' For all branches, the sign depends only on the kind, since moves between
                ' branches are all inside the total.
                If cb지점.SelectedIndex = 0 Then  '모든지점의 합이면
                    Select Case n입출구분
                        Case 18, 19, 22, 98
                            zbl -= d원가
                        Case 17, 20, 23, 27
                            zbl += d원가
                    End Select
                Else  '전체 지점이 아니면
                    ' For one branch, a row counts as leaving when CHULGO matches and as arriving
                    ' when IPGO matches. Kind 26 with both equal to n지점코드, WONGA 300: -300 then
                    ' +300, net 0.
                    n출고지점 = CInt(.Item("CHULGO"))
                    n입고지점 = CInt(.Item("IPGO"))

                    If n출고지점 = n지점코드 Then
                        Select Case n입출구분
                            Case 18, 19, 22, 26, 98
                                zbl -= d원가
                            Case 17, 23, 27
                                zbl += d원가
                        End Select
                    End If
                    If n입고지점 = n지점코드 Then
                        Select Case n입출구분
                            Case 20, 26
                                zbl += d원가
                        End Select
                    End If
                End If

                ' This repeats the zbk and zbl rules, but with WONGA2 added to zbo. A change to
                ' one rule set needs the same change here.
                Select Case n입출구분
                    Case 1, 3
                        If d원가 < 0 And svBANIB = 1 Then
                        Else
                            zbo -= d원가2
                        End If
                    Case 17, 99
                        zbo -= d원가2
                    Case 2, 4, 10, 15, 16, 18
                        zbo += d원가2
                End Select

                If cb지점.SelectedIndex = 0 Then  '모든지점의 합이면
                    Select Case n입출구분
                        Case 18, 19, 22, 98
                            zbo -= d원가2
                        Case 17, 20, 23, 27
                            zbo += d원가2
                    End Select
                Else  '전체 지점이 아니면
                    n출고지점 = CInt(.Item("CHULGO"))
                    n입고지점 = CInt(.Item("IPGO"))

                    If n출고지점 = n지점코드 Then
                        Select Case n입출구분
                            Case 18, 19, 22, 26, 98
                                zbo -= d원가2
                            Case 17, 23, 27
                                zbo += d원가2
                        End Select
                    End If
                    If n입고지점 = n지점코드 Then
                        Select Case n입출구분
                            Case 20, 26
                                zbo += d원가2
                        End Select
                    End If
                End If
            End With
        Next

        ' yzt becomes an empty array, while the other lists are erased to Nothing; all are rebuilt
        ' by the loop below.
        yzt = New String() {}
        Erase yzu, yzv, yzw, yzx, yzy, yzz, zaa, zab, zac, zad, zae, zaf, zag, zah, zai, zaj, zak, zal, zam
        Erase zan, zao, zap, zaq
        Erase zas, zat, zau, zav, zaw
        Erase zar

        ' The filter compares JEPSELLNO as a number, so only this voucher's rows stay in view.
        dv판매목록.RowFilter = "JEPSELLNO = " & CStr(iJEPNO)

        For i = 0 To dv판매목록.Count - 1
            With dv판매목록(i)

                n진행값 = n진행값 + 1

                ' With n지점코드 0 every row is kept; otherwise a row stays only if the branch is its
                ' source or destination.
                If n지점코드 = 0 Or n지점코드 = .Item("CHULGO") Or n지점코드 = .Item("IPGO") Then  '모든 지점의 합이거나 같으면

                    ' Entry k of every list describes the same row, so all of these adds must stay
                    ' together and in step.
                    arrStrADD(yzt, CStr(.Item("OUTDATE")))
                    AADD(zan, CInt(.Item("CHULGO")))
                    AADD(zao, CInt(.Item("IPGO")))
                    ' Columns 0 to 2 are read by position, so they depend on the column order of
                    ' dv판매목록's table.
                    arrStrADD(yzu, NullToStr(.Item(0)))
                    arrStrADD(yzx, NullToStr(.Item(1)))
                    arrStrADD(yzy, NullToStr(.Item(2)))
                    arrStrADD(zaa, NullToStr(.Item("JEPSELLIDX")))
                    arrStrADD(zad, NullToStr(.Item("PCODE")))
                    arrStrADD(zae, NullToStr(.Item("NAME")))
                    arrStrADD(zab, NullToStr(.Item("MODEL")))
                    arrStrADD(zac, NullToStr(.Item("WONGA")))
                    arrStrADD(zag, NullToStr(.Item("DANGA")))
                    arrStrADD(zaj, NullToStr(.Item("WONGA2")))
                    arrStrADD(zak, NullToStr(.Item("DANGA2")))
                    arrStrADD(zah, NullToStr(.Item("STOCKIDX")))
                    arrStrADD(zai, NullToStr(.Item("OKIND")))
                    arrStrADD(zaf, NullToStr(.Item("BUSE")))
                    arrStrADD(zal, NullToStr(.Item("OUTMEMO")))
                    AADD(zaq, CInt(.Item("JEPSELLIDX")))
                    arrStrADD(yzz, CStr(.Item("STOCKSEQ")))
                    arrStrADD(zam, NullToStr(.Item("WDATE")))
                    ' zat and zav both get WONGA2, and zau and zaw both get DANGA2, so each pair
                    ' starts equal.
                    arrDecADD(zas, CDec(.Item("PYUN")))
                    arrDecADD(zat, CDec(.Item("WONGA2")))
                    arrDecADD(zau, CDec(.Item("DANGA2")))
                    arrDecADD(zav, CDec(.Item("WONGA2")))
                    arrDecADD(zaw, CDec(.Item("DANGA2")))
                    AADD(zar, CInt(.Item("PDTLNO")))
                End If
            End With
        Next
    End Sub

End Class
