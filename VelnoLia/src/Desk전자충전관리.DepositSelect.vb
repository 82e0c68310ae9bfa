Imports System.Windows.Forms
Imports System.Linq
Imports System.ServiceProcess
Imports LormeLia
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key (순번) of the current order's row in TB예약수신. Both payment handlers load that single row by
    ''' this value.
    ''' </summary>
    Dim 현재주문순번 As Integer
    ''' <summary>
    ''' Raw 수신문자 text read from the order row. The cancel handler overwrites it with the re-encoded
    ''' text it writes back.
    ''' </summary>
    Dim ipd As String
    ''' <summary>
    ''' Decoded current order. Its fields are checked before cancelling or applying a deposit, but
    ''' changes are written to a fresh decode of the stored text.
    ''' </summary>
    Dim 현재주문 As COrderMsn
    ''' <summary>
    ''' Maps column names to column indexes in Fp계좌조회S. Every use passes True for both flags.
    ''' </summary>
    Dim fp계좌조회유틸 As fp유틸

    ''' <summary>
    ''' Clears a recorded deposit. The order must be selected, and paper approval and invoice fields
    ''' must be non-empty. After confirmation, the stored message is decoded, its four deposit
    ''' fields are reset, and it is re-encoded into the same row.
    ''' </summary>
    Private Sub ctm입금취소_Click(sender As Object, e As EventArgs) Handles ctm입금취소.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim espr As OleDb.OleDbDataAdapter
        Dim ecmb As OleDb.OleDbCommandBuilder
        Dim edt As DataTable
        Dim ecnt As OleDb.OleDbConnection
        Dim F입금충전요약 As String
        Dim inm As COrderMsn
        Dim ir As Integer
        ir = fpS.ActiveRowIndex
        ' Selection of column 0 in the active row is what confirms that the user picked this
        ' order.
        If fpS.IsSelected(ir, 0) = False Then
            SIGN("체크 버튼 클릭해주세요", 2, "입금취소", True, False, True)
            Exit Sub
        End If
        If 현재주문.용지승인여부 = "" Or 현재주문.계산서발행여부 = "" Then
            MsgBox("용지 승인, 계산서 처리 필요합니다")
            Exit Sub
        End If

        ' Auto-refresh is unchecked before the confirmation dialog and stays unchecked even if the
        ' user answers No.
        ck자동갱신.Checked = False

        If MsgBox("입금완료 취소 후 입금요청 상태로 변환합니다." & vbCrLf & read거래처정보("상호") & vbCrLf & "ㅇㅇ" _
                  & vbCrLf & read거래처정보("전화번호") _
                  & vbCrLf & "해제금액 : " & 현재주문.입금액,
                  vbYesNo, "계좌송금 완료 취소 ") = vbNo Then Exit Sub
        ecnt = New OleDb.OleDbConnection(config.HostConnStr)
        ' The command builder generates the UPDATE from this SELECT, so the selected table needs a
        ' key column for Update to succeed.
        F입금충전요약 = "SELECT * FROM TB예약수신 WHERE 순번= " & 현재주문순번

        espr = New OleDb.OleDbDataAdapter(F입금충전요약, ecnt)
        ecmb = New OleDb.OleDbCommandBuilder(espr)
        edt = New DataTable
        Try
            espr.Fill(edt)

            ' If no row matches 현재주문순번, Rows(0) throws, and the empty Catch leaves the stored text
            ' unchanged.
            ipd = NullToStr(edt.Rows(0)("수신문자"))

            '  소스에서 필드 다시 씀. 
            inm = New COrderMsn
            ' Decoding the stored text, rather than reusing 현재주문, keeps whatever else the row holds
            ' now. Only deposit status, payer, date and amount are reset, with the amount set to
            ' 0.
            inm.Decoding(ipd)
            inm.입금여부 = ""
            inm.예금주 = ""
            inm.입금일자 = ""
            inm.입금액 = 0
            ipd = inm.Encoding

            edt.Rows(0)("수신문자") = ipd
            espr.Update(edt)
            ' Runs only after a successful Update, because any exception jumps straight to the
            ' Catch.
            F선택행읽기()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the active bank record in Fp계좌조회S to the current order. It marks the order paid and
    ''' stores payer, date, amount and ID1 in the order's stored message.
    ''' </summary>
    Private Sub bt입금선택_Click(sender As System.Object, e As System.EventArgs) Handles bt입금선택.Click
        If Fp계좌조회S.RowCount = 0 Then Exit Sub
        Dim wp As String
        Dim espr As OleDb.OleDbDataAdapter
        Dim ecmb As OleDb.OleDbCommandBuilder
        Dim edt As DataTable
        Dim ecnt As OleDb.OleDbConnection
        Dim is수신 As String
        Dim inm As COrderMsn
        Dim ina As Integer
        Dim id1, id2, id3, id4 As String
        Dim in거래처ID As Integer
        in거래처ID = CInt(read거래처정보("거래처ID"))
        ' Customer IDs of 100 or more need an extra Yes before any deposit is applied.
        If in거래처ID >= 100 Then
            If MsgBox("이 데이터 입금은 거래처ID가" & in거래처ID & "입니다" _
                  & vbCrLf & "계속할까요?",
                  vbYesNo, "전산 확인") = vbNo Then Exit Sub
        End If
        ina = Fp계좌조회S.ActiveRowIndex
        id1 = Fp계좌조회S.Cells(ina, fp계좌조회유틸.pos("ID1", True, True)).Text '입금자명 입금일자 순으로 위쪽에.
        id2 = Fp계좌조회S.Cells(ina, fp계좌조회유틸.pos("입금유무", True, True)).Text
        id3 = Fp계좌조회S.Cells(ina, fp계좌조회유틸.pos("거래처상호", True, True)).Text
        id4 = Fp계좌조회S.Cells(ina, fp계좌조회유틸.pos("입금액", True, True)).Text.Trim
        ' A non-blank 입금일자 on the loaded order means a payment is already recorded, so the prompt
        ' warns that it will be replaced.
        If 현재주문.입금일자.Trim <> "" Then
            If MsgBox("오더에 입금정보가 있습니다" & vbLf & _
                       "기존입금자 : " & id2 & vbLf & _
                       "신규입금자 : " & id3 & vbLf & _
                       "입금금액 : " & id4 & vbLf & _
                       vbLf & _
                       "처리할까요?", vbYesNo, " 입금주문번호 : " & read거래처정보("순위") & " 금액 입금") = vbNo Then Exit Sub
        Else
            If MsgBox(id2 & vbLf & _
                        "거래처명 : " & id3 & vbLf & _
                        "입금금액 : " & id4 & vbLf & _
                        vbLf & _
                        "입금처리할까요?", vbYesNo, "주문번호 : " & read거래처정보("순위") & " 입금") = vbNo Then Exit Sub
        End If

        ecnt = New OleDb.OleDbConnection(config.HostConnStr)
        wp = "SELECT * FROM TB예약수신 WHERE 순번= " & 현재주문순번
        espr = New OleDb.OleDbDataAdapter(wp, ecnt)
        ecmb = New OleDb.OleDbCommandBuilder(espr)
        edt = New DataTable
        Try
            espr.Fill(edt)
            is수신 = NullToStr(edt.Rows(0)("수신문자"))
            inm = New COrderMsn
            inm.Decoding(is수신)
            inm.입금여부 = "입금완료"
            inm.예금주 = id3
            inm.입금일자 = SUBS(STRT(drLEFT(id2, 10), "-", ""), 3, 6) '기존 예약은 YYMMDD 6으로 저장
            ' Commas are stripped before CInt, so "12,000" becomes 12000. Text that is still not
            ' numeric throws and is reported below.
            inm.입금액 = CInt(STRT(id4.Trim, ",", ""))
            inm.ID1 = id1.Trim
            is수신 = inm.Encoding
            edt.Rows(0)("수신문자") = is수신
            espr.Update(edt)

            F선택행읽기()
        Catch ex As Exception
            ' Reports any failure, including a missing row, together with the SQL text. Update is
            ' the final step, so the row is not written on failure.
            F에러리포트("시트 계좌조회 TB예약수신에 변경 명령" & vbCrLf & _
                        wp & vbCrLf & _
                        "에러 : " & ex.Message, "입금선택", False)
        End Try

    End Sub

    Private Sub Fp계좌조회_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp계좌조회.CellClick
        If Fp계좌조회S.RowCount = 0 Then Exit Sub


        Dim iz As Integer
        Dim yz As Integer

        yz = e.Row
        iz = e.Column

        ' Only the clicked row is used; the clicked column is ignored.
        ip계좌선택(yz)

    End Sub

    ''' <summary>
    ''' Compares the amount in bank row yz with the order's 입금액, both parsed through drVAL before
    ''' CInt. When they match, the label is left untouched, so an earlier red warning stays visible.
    ''' </summary>
    Private Sub ip계좌선택(yz As Integer)
        Dim in거래처입금금액 As Integer
        Dim in입금액 As Integer
        in입금액 = CInt(drVAL(Fp계좌조회S.Cells(yz, fp계좌조회유틸.pos("입금액", True, True)).Text, True))
        in거래처입금금액 = CInt(drVAL(read거래처정보("입금액"), True))

        ' Acts as an equality test. Bank 50000 against order 50000 returns at once, while 50000
        ' against 55000 shows the warning box and sets lb안내 to red.
        Select Case (in입금액)
            Case (in거래처입금금액)
                Return
            Case Else
                Dim is입금액 As String
                is입금액 = "입금액 상이" & vbCrLf &
                    "입금액 : " & TRG(in입금액, xxPICGUM, " ").Trim & vbCrLf &
                    "주문오더 입금액" & TRG(in거래처입금금액, xxPICGUM, " ").Trim & vbCrLf &
                    "입금액을 확인하세요"
                MsgBox(is입금액)
                lb안내.Text = is입금액
                lb안내.ForeColor = Color.Red

        End Select


    End Sub

    ''' <summary>
    ''' Shared by two menu items. It flips the clicked item's check mark, then reruns bt새로고침_Click with the
    ''' same arguments.
    ''' </summary>
    Private Sub ctm제외보기_Click(sender As Object, e As EventArgs) Handles ctm제외보기.Click, ctm충전완료제외.Click
        Dim mi2 As Windows.Forms.MenuItem

        ' The assignment assumes the sender is a MenuItem.
        mi2 = sender
        mi2.Checked = Not mi2.Checked
        bt새로고침_Click(sender, e)
    End Sub

    Private Sub bt검색지우기_Click(sender As Object, e As EventArgs) Handles bt검색지우기.Click
        tb검색.Text = ""
    End Sub

#Region "Windows Form Designer generated code"

#End Region

End Class
