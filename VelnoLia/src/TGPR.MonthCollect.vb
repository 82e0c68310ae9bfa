Option Strict Off
Option Explicit On

Imports VelnoLia.util
Imports System.Data.OleDb
Partial Public Class TGPR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals one customer's cash collections for PDATE's month from CM_JUN ledger rows. One query
    ''' fetches each entry naming the customer on either side, within PDATE's month and no later
    ''' than PDATE, ordered by date and voucher code. The loop drops entries past voucher PJUNNO,
    ''' then adds each amount to a cash or deposit running total by JUNTYPE and by which side the
    ''' customer is on. The cash total is returned as a string.
    ''' </summary>
    Function F금월수금누계(ByVal PCUST As Integer, ByVal PDATE As String, ByVal PJUNNO As Integer) As String

        Dim cnn As New OleDbConnection(config.ConnStr)
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim i As Integer
        Dim STR As String

        Dim PAYCHL As Integer
        Dim DBCUST As Integer
        Dim CRCUST As Integer
        Dim PAYAMT As Decimal
        Dim ADJAMT As Decimal
        Dim R_CSH As Decimal
        Dim R_ACB As Decimal

        ' The five-character prefix test already implies the two-character one; with PDATE
        ' "24/05/10", rows must start with "24/05" and sort no later than "24/05/10".
        STR = " " & _
        "SELECT JUNTYPE, DECODE(JUNTYPE, 1, '현금', 5, '현금', 11, '현금', 2, '예금', 6, '예금', 7, '예금', 8, '최종', 9, '최종', 30,'차변',31,'대변','' ) AS TYPENM," & vbCrLf & _
        "       COD_CREDIT, COD_DEBIT," & vbCrLf & _
        "        PAYAMT,FACTDAT, ADJAMT," & vbCrLf & _
        "        CM_JUN.PICCODE AS PICCODE, " & vbCrLf & _
        "        CM_JUN.FACTCD AS FACTCD," & vbCrLf & _
        "        CM_JUN.GEGCODE AS GEGCODE " & vbCrLf & _
        "   FROM CM_JUN " & vbCrLf & _
        " WHERE LEFT(FACTDAT,2) = ?" & vbCrLf & _
        "   AND (COD_CREDIT = " & PCUST & " OR COD_DEBIT = " & PCUST & ") " & vbCrLf & _
        "   AND LEFT(FACTDAT,5) = ? " & vbCrLf & _
        "   AND FACTDAT <= ? " & vbCrLf & _
        " ORDER BY FACTDAT," & vbCrLf & _
        "        FACTCD," & vbCrLf & _
        "        GEGCODE," & vbCrLf & _
        "        PICCODE"

        If config.XDB = gcORA Then
            STR = STRT(STR, "Now()", "SYSDATE + (1 / 24 / 60 / 60 / 10 / 10) * (9 * 0)")
        End If

        da = New OleDbDataAdapter(STR, cnn)
        ' OleDb binds ? placeholders by position, so these three must be added in the same order
        ' as the WHERE clause.
        da.SelectCommand.Parameters.AddWithValue("@p1", drLEFT(PDATE, 2))
        da.SelectCommand.Parameters.AddWithValue("@p2", drLEFT(PDATE, 5))
        da.SelectCommand.Parameters.AddWithValue("@p3", PDATE)
        dt = New DataTable
        da.Fill(dt)

        For i = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                ' Joins the date and voucher code into one string so that entries dated PDATE
                ' count only up to voucher PJUNNO, while earlier dates in the same format always
                ' sort lower.
                If .Item("FACTDAT") + drSTR(.Item("FACTCD"), 4) <= PDATE + drSTR(PJUNNO, 4) Then
                    PAYCHL = .Item("JUNTYPE")
                    CRCUST = .Item("COD_CREDIT")
                    DBCUST = .Item("COD_DEBIT")
                    PAYAMT = .Item("PAYAMT")
                    ADJAMT = .Item("ADJAMT")
                    If PCUST = CRCUST Then '매출액
                        Select Case PAYCHL
                            Case 1, 5, 11 '현금매출
                                R_CSH = R_CSH + PAYAMT + ADJAMT
                            Case 2, 6, 7 '예금매출
                                R_ACB = R_ACB + PAYAMT + ADJAMT
                            Case 12 '수금매입
                                R_ACB = R_ACB + PAYAMT
                            Case 28, 29 '수금/지불
                                R_ACB = R_ACB + PAYAMT
                            Case 30, 31
                                R_CSH = R_CSH + PAYAMT
                        End Select

                    End If

                    ' A row with the customer on both sides passes both checks, so type 11 adds to
                    ' cash above and to deposit here.
                    If PCUST = DBCUST Then '매입액
                        Select Case PAYCHL
                            Case 11, 31
                                R_ACB = R_ACB + PAYAMT
                            Case 12 '매입전환
                                R_CSH = R_CSH + PAYAMT + ADJAMT
                            Case 28
                                R_CSH = R_CSH + PAYAMT
                        End Select
                    End If

                End If
            End With
        Next i


        ' Both totals start at zero, so no matching rows returns zero.
        F금월수금누계 = TRA(R_CSH, config.xxPICGUM, "", -1, -1)
    End Function

End Class
