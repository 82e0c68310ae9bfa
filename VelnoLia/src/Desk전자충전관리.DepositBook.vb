Option Strict Off
Option Explicit On
Imports VelnoLia.ilMODULE
Imports VelnoLia.util

Partial Public Class Desk전자충전관리
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the deposit was already booked or was booked now. Returns False when
    ''' nothing is selected, when a refund prompt or continue prompt is declined, or when a required
    ''' setting is missing.
    ''' </summary>
    Private Function F입금처리() As Boolean
        If fpS.RowCount = 0 Then Return False
        Dim R As Int32 = fpS.ActiveRowIndex

        ' Or evaluates both operands, so IsSelected is called even when ipq is empty.
        If (ipq.Count = 0) Or Not fpS.IsSelected(R, 0) Then
            SIGN("SS입금리스트2", 2, "한건이상 선택되지 않았습니다", True, False, True)
            Return False
        End If

        ' The account number comes from cell (3,2) of the account sheet and becomes the settlement
        ' line's 손익거래처코드.
        Dim accno As Int32 = drVAL(fpAIS.Cells(3, 2).Text, True)

        Dim 주문일자 As String = util.SUBS(현재주문.입금일자4자리DOT, 3, 10000000)

        Dim D As New IL91_BIGO2

        Dim 출고거래인 As String = read거래처정보("S회사코드")
        Dim 입금거래인 As String = read거래처정보("S입금거래처")

        Dim cn = New Data.OleDb.OleDbConnection(config.ConnStr) : cn.Open()

        '.동일성 검사
        Dim Sql As String
        ' A nonzero dNo means an earlier call assigned a number. If that date and number already
        ' exist in the ledger, F입금처리 returns True without booking a second time.
        If 현재주문.dNo > 0 Then
            Sql = "SELECT 입금번호,금액,비고원장,손익원장 FROM 원장" & util.drLEFT(주문일자, 2) & " WHERE 출도='" & 주문일자 & "' AND 입금번호=" & 현재주문.dNo
            Dim ad As New Data.OleDb.OleDbDataAdapter(Sql, cn)
            Dim dt As New DataTable : ad.Fill(dt)
            If dt.Rows.Count > 0 Then
                ipu = "입금번호 = " & YEAR4(주문일자) & "-" & 현재주문.dNo : cn.Close() : Return True
            End If
        End If

        Dim dt2 As New DataTable
        ' Both yearly ledgers fill the same table, current year first, so Rows(0) is the current
        ' year's earliest match when one exists.
        For year As Integer = config.x서버시계.Year To config.x서버시계.Year - 1 Step -1
            Sql = "SELECT * FROM 원장" & cYY(year) & " WHERE 거래처코드=" & config.x가수금거래처 & " AND 예금주=? ORDER BY 출도"
            Dim da = New Data.OleDb.OleDbDataAdapter(Sql, cn)
            da.SelectCommand.Parameters.AddWithValue("예금주", "" & 현재주문.예금주)
            da.Fill(dt2)
        Next

        If dt2.Rows.Count > 0 Then
            Dim dr2 = dt2.Rows(0)
            ' Yes opens the earlier entry in TIOSHEET and booking continues afterwards. No aborts
            ' with ipu set.
            If MsgBox("입금일자 = " & dr2("출도") & vbTab & dr2("상호") & " " & " " & "건 환급?", MsgBoxStyle.YesNo, 현재주문.예금주) = MsgBoxResult.Yes Then
                Dim DBF As String = dr2("DBF")
                Dim DNO As Int32 = dr2("입금번호")
                Dim f As New TIOSHEET(DBF, DNO)
                f.ShowDialog()
            Else
                cn.Close() : ipu = "입금백지."
                Return False
            End If
            dr2 = Nothing
        End If

        Dim O회사거래처코드 As Int32 = drVAL(read거래처정보("S회사코드"), True)
        ' These guards run in order: sales code, then date, then company code. The first one that
        ' fails sets ipu and closes the connection.
        If config.cfg영업고정코드 = 0 Then
            cn.Close() : ipu = "영업사원 필요" : Return False
        End If

        If 주문일자 = "" Then
            cn.Close() : ipu = "날자 ?" : Return False
        End If

        If O회사거래처코드 = 0 Then
            cn.Close() : ipu = "출납장부 ?" : Return False
        End If
        Dim 입금번호 As Integer
        ' 입금번호 has not been assigned yet and still holds 0, so this query looks for rows booked
        ' under number 0.
        Sql = "SELECT * FROM 원장" & util.drLEFT(주문일자, 2) & " WHERE 출도='" & 주문일자 & "' AND 입금번호=" & 입금번호 & " AND 상품코드=" & O회사거래처코드 & " AND 거래처코드=" & O회사거래처코드

        Dim Dad = New Data.OleDb.OleDbDataAdapter(Sql, cn) : dt2 = New DataTable : Dad.Fill(dt2)
        Dim dtROWS As Int32 = dt2.Rows.Count
        If dtROWS > 0 Then
            Dim SS As String = ""
            For R = 0 To dt2.Rows.Count - 1
                SS = SS & "상품 = " & read거래처정보("O회사거래처코드") & " " &
                    dt2.Rows(R)("상품명") & "x" & vbCr
            Next
            ' Answering No stops the booking with a request to settle the earlier cash first.
            If MsgBox(SS & "계속?" & vbCr & vbCr, MsgBoxStyle.YesNo, "전날 할인판매지급 " & util.YEAR4(주문일자)) = MsgBoxResult.No Then
                cn.Close() : ipu = "전거래처-현금 정리요청." : Return False
            End If
        End If

        '----------------.. HACK.2018.12.01.에서 DBF 를 분리하다
        Dim dbf회사 As String = "원장" & util.drLEFT(주문일자, 2)

        ' One command and parameter set serves both inserts. Between the two executes, only the
        ' changed values are reassigned.
        Dim cmd As Data.OleDb.OleDbCommand = cn.CreateCommand
        cmd.Parameters.Clear()
        cmd.Parameters.Add("입금번호", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("수량", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("출도", Data.OleDb.OleDbType.VarWChar, 8)
        cmd.Parameters.Add("상품코드", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("거래처코드", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("손익거래처코드", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("상품명", Data.OleDb.OleDbType.VarWChar, 255)
        cmd.Parameters.Add("계정", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("세액", Data.OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("출고금액", Data.OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("비고원장", Data.OleDb.OleDbType.VarWChar, 255)
        cmd.Parameters.Add("잔액", Data.OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("직원코드", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("입금", Data.OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("대차구분", Data.OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("거래처직원", Data.OleDb.OleDbType.Integer)
        cmd.Parameters.Add("비고손익", Data.OleDb.OleDbType.VarWChar, 255)

        Dim Y출고 = "INSERT INTO " & dbf회사 & " (입금번호,수량,출도,상품코드,거래처코드,손익거래처코드,상품명,"
        Dim Y출고S = " 계정,세액,출고금액,비고원장,잔액,직원코드,입금,대차구분,거래처직원,비고손익)"
        Sql = Y출고 & Y출고S & " VALUES (@입금번호,@수량,@출도,@상품코드,@거래처코드,@손익거래처코드,@상품명,@계정,@세액,@출고금액,@비고원장,@잔액,@직원코드,@입금,@대차구분,@거래처직원,@비고손익)"
        cmd.CommandText = Sql

        '.지정된 입금번호랑 리턴
        입금번호 = ILUTIL.F신규번호(cn, 주문일자)
        ' Storing the number in dNo makes a repeated call stop at the duplicate check above.
        현재주문.dNo = 입금번호
        cmd.Parameters("입금번호").Value = 입금번호
        cmd.Parameters("수량").Value = 1
        cmd.Parameters("출도").Value = 주문일자
        cmd.Parameters("상품코드").Value = ipo(0) '.현금수금품목
        cmd.Parameters("거래처코드").Value = O회사거래처코드
        cmd.Parameters("손익거래처코드").Value = 3
        ' With 충전기존 30 and 충전수 20, 입출 is 50 and the text becomes "30 + 20 = 50".
        Dim 입출 As Int32 = 현재주문.충전기존 + 현재주문.충전수
        Dim 비고원장 = 현재주문.충전기존 &
                    " + " &
                    현재주문.충전수 & " = " &
                    입출

        cmd.Parameters("상품명").Value = 비고원장

        cmd.Parameters("계정").Value = ipq(0)
        cmd.Parameters("세액").Value = ipp(0)
        ' Only the first selected item is booked. For example, price 5000 times quantity 2 gives
        ' ipr 10000, and ips is then 10% of that, 1000.
        ipr = ipp(0) * ipq(0)  '.작업분데
        ips = ipr * 0.1
        cmd.Parameters("출고금액").Value = ipr
        cmd.Parameters("입금").Value = ips
        cmd.Parameters("잔액").Value = config.cfg영업고정코드
        cmd.Parameters("직원코드").Value = 0
        cmd.Parameters("대차구분").Value = 0
        cmd.Parameters("거래처직원").Value = 0
        Dim d1 = New IL91_BIGO2
        d1.Decoding("")
        d1.TimeStamp = TimeStamp()
        cmd.Parameters("비고원장").Value = d1.Encoding
        cmd.Parameters("비고손익").Value = ""

        ' The first insert is the sale line under the company code.
        cmd.ExecuteNonQuery()

        cmd.Parameters("입금").Value = 0
        cmd.Parameters("거래처직원").Value = config.xKIND.대입
        cmd.Parameters("대차구분").Value = 16
        cmd.Parameters("직원코드").Value = 12

        ' The second line keeps the number, date, item and amounts of the first line. It switches
        ' the account code and payer and sets the depositor, date and deposit amount as its note.
        cmd.Parameters("거래처코드").Value = config.x계좌거래처

        '.결제자
        cmd.Parameters("손익거래처코드").Value = accno

        '.비고코드
        cmd.Parameters("입금").Value = 0
        cmd.Parameters("비고손익").Value = 현재주문.예금주 & " " & 주문일자 & " " & 현재주문.입금액.ToString
        cmd.ExecuteNonQuery()

        ' An empty Cash ID shows a bare prompt, but both ledger lines stay written.
        If 현재주문.ID1 = "" Then
            MsgBox("?")
        Else
            Sql = "SELECT * FROM Cash WHERE ID = ?"
            ' The command builder derives the UPDATE statement that ad.Update uses to save the
            ' edited Cash row.
            Dim ad As New Data.OleDb.OleDbDataAdapter(Sql, cn) : Dim cbd As New Data.OleDb.OleDbCommandBuilder(ad)
            ad.SelectCommand.Parameters.AddWithValue("ID", 현재주문.ID1)
            Dim dt As New DataTable : ad.Fill(dt)
            If dt.Rows.Count > 0 Then
                dt.Rows(0)("입금번호") = 입금번호
                dt.Rows(0)("비고") = 주문일자 & "☞DY☜ " & util.DTOC(config.x가상시계, False, 0) & " " & Format(config.x가상시계, "HH:mm") &
                    " " & 입금거래인 & " " & fpAIS.Cells(3, 1).Text & " " & 현재주문.입금액 & " " & config.xID
                ad.Update(dt)
                ' The refresh flag is raised only when a matching Cash row was found and updated.
                config.OCommMsgBank.계좌조회갱신요청 = True
            End If
        End If
        cn.Close()

        isv("입금번호", 입금번호, False)
        isv("거래처코드", O회사거래처코드, True)

        ' Reports the outcome as the four-digit year of the order date, a hyphen and the new
        ' deposit number.
        ipu = "입금일자 = " & YEAR4(주문일자) & "-" & 입금번호
        Return True

    End Function

End Class
