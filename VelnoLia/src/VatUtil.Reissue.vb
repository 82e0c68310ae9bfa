Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports DrNet.Framework
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Module VatUtil
	
    ''' <summary>
    ''' Counts 카드대장 rows for the voucher and returns True when at least one exists; when P_MACHINE =
    ''' 1 the body is empty, so it returns False.
    ''' </summary>
    Public Function F카드대장기록확인(ByVal ParamConn As OleDbConnection, ByVal mDate As String, ByVal n검사거래처 As Integer, ByVal mJunNo As Integer) As Boolean

#If P_MACHINE = 1 Then
#Else        'old:
        Dim CmdSelect As OleDbCommand
        CmdSelect = ParamConn.CreateCommand()

        CmdSelect.CommandText = "SELECT count(*) From 카드대장 Where 회계년월 = ?" & _
                                " AND 증빙일자 = ?" & _
                                " AND 전표번호 = " & mJunNo
        ' OleDb binds ? placeholders by position, so these two parameters must be added in the
        ' same order as the placeholders appear; 회계년월 is the first two characters of mDate.
        CmdSelect.Parameters.AddWithValue("@회계년월", If(drLEFT(mDate, 2), ""))
        CmdSelect.Parameters.AddWithValue("@증빙일자", If(mDate, ""))
        ' With Option Strict Off, the Object returned by ExecuteScalar is compared late-bound.
        If CmdSelect.ExecuteScalar > 0 Then
            F카드대장기록확인 = True
        Else
            F카드대장기록확인 = False
        End If
#End If
    End Function

	''' <summary>
	''' Returns False only when the stored supplier business number differs from the new one (or
	''' when P_MACHINE = 1); otherwise True, with the ByRef values filled.
	''' </summary>
	Public Function F계산서재발행(ByVal ParamConn As OleDbConnection, ByVal mDate As String, ByVal n검사거래처 As Integer, ByVal mJunNo As Integer, ByVal is메시지표시 As Boolean, ByRef eTAX_SEQ As Integer, ByRef eTAX_WAY As Integer, ByRef autokeyVAT As Integer, ByRef STATUS As String, ByVal dt재발행 As DataTable) As Boolean

#If P_MACHINE = 1 Then
#Else        'old:
        Dim nAutoKey As Integer

        Dim rowCur As DataRow

        Dim StrSql As String
        Dim n공급자대체거래처 As Integer
        n공급자대체거래처 = 0
        Dim s공급자사업자번호 As String
        s공급자사업자번호 = ""

        ' VB And does not short-circuit, so VIP유료 is called whenever this line runs; the
        ' substitute supplier stays 0 unless all three conditions hold.
        If n검사거래처 > 0 And ((svRCOMP > 0) And (VIP유료(False))) Then
            n공급자대체거래처 = GuraeRead("공급자대체거래처", n검사거래처, False, False)
        End If


        ' CDate throws if mDate is not a valid date.
        StrSql = "SELECT * From VAT" & _
                            " WHERE " & _
                            " 증빙일자 = '" & DTOC4(CDate(mDate), False) & "'" & _
                             " AND 거래처코드 = " & n검사거래처 & _
                             " AND 전표번호 = " & mJunNo


        Dim cmdfind As New OleDbDataAdapter(StrSql, ParamConn)

        ' Fill adds to any rows dt재발행 already holds, and only Rows(0) is read.
        cmdfind.Fill(dt재발행)
        If dt재발행.Rows.Count > 0 Then
            rowCur = dt재발행.Rows(0)
            nAutoKey = rowCur("AUTOKEY_VAT")
            autokeyVAT = nAutoKey
        Else
            ' With no VAT row, nAutoKey stays 0, and eTAX_SEQ keeps the caller's value for the
            ' status check below.
            GoTo EndRtn
        End If

        eTAX_SEQ = NullToNum((rowCur("ETAX_SEQ")))

        eTAX_WAY = NullToNum((rowCur("ETAX_WAY")))

        '기존에 전송한것의 공급자 사업자번호와 계산서의 사업자번호가 다른가 확인
        s공급자사업자번호 = NullToStr((rowCur("공급자사업자번호")))


        Dim NEW_공급자사업자번호 As String
        NEW_공급자사업자번호 = sv공급자대체("", "", "", False, n공급자대체거래처)
        ' A blank stored number skips the check; the comparison is exact, without trimming the new
        ' value.
        If s공급자사업자번호.Trim <> "" Then
            If Not s공급자사업자번호 = NEW_공급자사업자번호 Then
                MsgBox("기존에 전송된 사업자번호('" & s공급자사업자번호 & "')와 새로 전송할 사업자번호가 다르므로 전송이 불가능합니다.", MsgBoxStyle.Information, "전송이 불가능합니다. 새로 전송할 사업자번호 : " & NEW_공급자사업자번호)

                Return False
            End If
        End If
        rowCur = Nothing
EndRtn:
        ' The stored sequence is replaced by the electronic invoice record's seq, or reset to 0
        ' with an empty STATUS when none is found.
        If eTAX_SEQ > 0 Then

            Dim dt판단 As New DataTable
            dt판단 = P전자계산서SEQ레코드(eTAX_SEQ, eTAX_WAY, True)

            If dt판단.Rows.Count > 0 Then
                STATUS = NullToStr((dt판단.Rows(0)("status")))
                eTAX_SEQ = NullToNum((dt판단.Rows(0)("seq")))
            Else
                STATUS = ""
                eTAX_SEQ = 0
            End If

            autokeyVAT = nAutoKey
            F계산서재발행 = True
            Exit Function

        End If

        autokeyVAT = nAutoKey

#End If
        F계산서재발행 = True

    End Function
End Module
