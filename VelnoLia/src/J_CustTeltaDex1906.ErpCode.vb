Imports System.Data.OleDb
Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves erpCode on the customer's ALDAVEL_CUST1 row, then, if the twelfth field of the
    ''' "||"-joined custKey is blank, queries a single ledger value and passes it to F행채우기 to refresh
    ''' the row.
    ''' </summary>
    Private Sub F거래처ERP코드저장(ByVal rowIndex As Integer,
           ByVal erpCode As Integer,
           ByVal custKey As String)
        ' Nothing is saved or looked up unless 변경 is True.
        If 변경 = True Then
            Dim custCode As String = fpS.Cells(rowIndex, aapd.pos("거래처코드", True, True)).Text
            Dim custConn As OleDbConnection = New OleDbConnection(ConnStr)
            custConn.Open()
            Dim custSql As String = "SELECT * FROM ALDAVEL_CUST1 WHERE 거래처코드=?"
            Dim custCmd As OleDbCommand = New OleDbCommand(custSql, custConn)
            custCmd.Parameters.AddWithValue("?", custCode)
            Dim custAdapter As OleDbDataAdapter = New OleDbDataAdapter(custCmd)
            Dim custBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(custAdapter)
            Dim custTable As DataTable = New DataTable
            ' The command builder derives the update from this SELECT, so only the first matching
            ' customer row is changed and saved.
            custAdapter.Fill(custTable)
            If custTable.Rows.Count > 0 Then
                With custTable.Rows(0)
                    .Item("ERP차변코드") = erpCode
                    ' A zero code clears the name, saves the cleared row and returns before the
                    ' ledger lookup below.
                    If erpCode = 0 Then
                        .Item("ERP차변명") = ""
                        custAdapter.Update(custTable)
                        custConn.Close()
                        Exit Sub
                    End If
                    fpS.Cells(rowIndex, aapd.pos("ERP차변명", True, True)).Text = erpCode
                    custAdapter.Update(custTable)
                End With
            End If
            custConn.Close()

            ' Fields are read by position: 0 is the transaction date, 3 the category, 4 the signed
            ' amount and 7 the customer code.
            Dim fields() As String = drSPLIT(custKey, "||", 12, 1000)
            If fields(11) = "" Then
                Dim tranDate As String = fields(0)
                Dim gureConn As OleDbConnection = New OleDbConnection(ConnStr)
                gureConn.Open()
                Dim scalar As String
                Try
                Dim gureCmd As OleDbCommand = gureConn.CreateCommand
                Dim sql As String

                '여기서부터 거래처보정내역 가져오기
                If fields(7) = "" Then '거래처코드가 공란인경우 -->신규거래처임
                    Dim gurCode As String

                    ' The amount's sign picks the credit or debit code, for example "-1500" gives
                    ' GURARR(126). Zero leaves gurCode Nothing, which the later binding turns into
                    ' an empty string, and a non-numeric amount makes CDbl throw.
                    If CDbl(fields(4)) > 0 Then
                        gurCode = GURARR(16) '대변
                    ElseIf CDbl(fields(4)) < 0 Then
                        gurCode = GURARR(126)   '차변
                    End If


                    Dim splitFields() As String = drSPLIT(custKey, "||", 12, 1000)
                    sql = ""

                    sql = "SELECT NVL(STR,'@')"
                    sql = sql & " FROM "
                    sql = sql & ""
                    sql = sql & ""
                    sql = sql & ""
                    ' erpCode is written into the SQL text while the other values are bound. OLE
                    ' DB binds ? markers by position, so each AddWithValue must keep the same
                    ' order as its marker in the text.
                    sql = sql & " WHERE 년월일=? AND 금액=" & erpCode & ""
                    gureCmd.Parameters.AddWithValue("?", tranDate)
                    sql = sql & ""
                    sql = sql & ""
                    sql = sql & " AND 거래분류=?"
                    gureCmd.Parameters.AddWithValue("?", fields(3))
                    sql = sql & "" & "?" & "" & "?" & " AND CU1NAME=? AND CU2NAME=? AND 계좌번호=?"
                    gureCmd.Parameters.AddWithValue("?", splitFields(0))
                    gureCmd.Parameters.AddWithValue("?", splitFields(1))
                    gureCmd.Parameters.AddWithValue("?", splitFields(4))
                    gureCmd.Parameters.AddWithValue("?", splitFields(5))
                    gureCmd.Parameters.AddWithValue("?", splitFields(6))
                    sql = sql & " AND 금액=" & erpCode & " AND 거래처코드=?"
                    gureCmd.Parameters.AddWithValue("?", custCode)
                    sql = sql & ""
                    sql = sql & ""
                    sql = sql & ""
                    sql = sql & "" & "?" & "" & erpCode & ""
                    gureCmd.Parameters.AddWithValue("?", tranDate)
                    sql = sql & "" & "?" & "" & erpCode & ""
                    gureCmd.Parameters.AddWithValue("?", tranDate)
                    sql = sql & " AND 거래처ID=? AND 차변코드=?"
                    ' 거래처ID is matched against the whole custKey string, not a single field of it.
                    gureCmd.Parameters.AddWithValue("?", custKey)
                    gureCmd.Parameters.AddWithValue("?", If(gurCode, ""))
                    sql = sql & " AND 금액=" & erpCode & " AND 거래처코드=?"
                    gureCmd.Parameters.AddWithValue("?", custCode)

                    sql = sql & " AND 거래처='' "

                    sql = sql & " AND 거래처코드='' "

                ElseIf fields(7) <> "" Then

                    ' A row that already has a customer code only needs its ID, amount and code to
                    ' match.
                    sql = ""
                    sql = " SELECT NVL(STR,'@')"
                    sql = sql & " WHERE 거래처ID=?"
                    gureCmd.Parameters.AddWithValue("?", custKey)
                    sql = sql & " AND 금액=" & erpCode & " AND 거래처코드=?"
                    gureCmd.Parameters.AddWithValue("?", custCode)
                    sql = sql & ""
                Else
                    MsgBox("수정할 적요내역 원본파일이 없습니다.({971B4186-930D-4528-B5C2-07AB34992C70})")
                End If

                gureCmd.CommandText = sql
                ' NVL makes a null STR come back as '@'. If no row matches, ExecuteScalar gives
                ' Nothing, and that is passed on to F행채우기 as it is.
                scalar = gureCmd.ExecuteScalar
                Finally
                    gureConn.Close()
                End Try
                F행채우기(fpS, rowIndex, scalar)


            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs only after the screen has finished loading. It hides the legend once no cell in column
    ''' aaqx has the aari colour, which includes the case of an empty sheet.
    ''' </summary>
    Private Sub F범례표시갱신()
        If 화면로딩완료 Then

            Dim dupFound As Object = False

            If fpS.RowCount > 0 Then
                ' A single highlighted row keeps the legend visible. The loop does not stop early,
                ' so every row is checked.
                For i As Integer = 0 To fpS.RowCount - 1
                    If fpS.Cells(i, aaqx).BackColor = aari Then
                        dupFound = True
                    End If
                Next
            End If

            If dupFound = False Then

                lbColor거래처중복.Visible = False
                lb거래처중복.Visible = False
            End If
        End If
    End Sub


End Class
