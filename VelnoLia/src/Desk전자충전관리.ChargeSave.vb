Imports System.Data.OleDb

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after both the iMSN row and the 거래처 row were written. Every False path
    ''' after the connection opens closes it, resets the cursor and leaves the reason in ipt.
    ''' </summary>
    Private Function 충전하기() As Boolean
        Dim do2 As OleDbDataAdapter
        Dim doS As OleDbDataAdapter
        Dim dc2 As OleDbCommandBuilder
        Dim dcS As OleDbCommandBuilder

        Dim dt2 As DataTable
        Dim dtS As DataTable

        Dim cust2 As Integer
        Dim conn As OleDbConnection
        Dim sql As String
        Dim jcon As Integer

        jcon = read거래처정보("DAGUK")
        ' A DAGUK value of 100 or more needs confirmation. Answering No returns False before any
        ' connection is opened.
        If jcon >= 100 Then
            If MsgBox("거래처의 다구성(" & jcon & ")은 1개가 아닙니다." & vbCrLf & "그래도 설정하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then
                ipt = "User Cancelled"
                Return False
            End If
        End If
        ' cust2 picks the table suffix for the 거래처 query further down.
        cust2 = drVAL(read거래처정보("VCODE"), True)
        conn = New OleDbConnection(HostConnStr)
        dtS = New DataTable
        dt2 = New DataTable

        conn.Open()

        '주거래처 정보 변경
        sql = "select 번호, 다구성, 입금여부, 충전정보, 충전기존 from iMSN" & 현재주문순번
        doS = New OleDbDataAdapter(sql, conn)
        dcS = New OleDbCommandBuilder(doS)

        Try
            doS.Fill(dtS)
        Catch ex As Exception
            conn.Close()
            Cursor = Cursors.Arrow
            ipt = sql & vbCrLf & ex.Message
            Return False
        End Try

        If dtS.Rows.Count > 0 Then
            With dtS.Rows(0)

                ipd = NullToStr(.Item("다구성"))
                ' 다구성 is only decoded here. The re-encoded result goes into 충전정보, so 다구성 itself is
                ' left as it was.
                현재주문.Decoding(ipd)

                ' A nonzero 충전기존 already in the data is kept; only a zero value is replaced from
                ' JCHARGE.
                If 현재주문.충전기존 = 0 Then
                    현재주문.충전기존 = drVAL(read거래처정보("JCHARGE"), True)
                End If
                현재주문.충전코드 = "1"
                현재주문.충전수 = drVAL(read거래처정보("CHARGE"), True)
                dtS.Rows(0).Item("충전정보") = 현재주문.Encoding
            End With

            doS.Update(dtS)
        Else
            conn.Close()
            Cursor = Cursors.Arrow
            ipt = "iMSN Table 을 Update 하지 못했습니다.               없음."
            Return False
        End If



        '충전 화일에 충전
        sql = "select * from 거래처" & cust2
        do2 = New OleDbDataAdapter(sql, conn)
        dc2 = New OleDbCommandBuilder(do2)
        do2.Fill(dt2)

        ' Example: 충전기존 5000 and 충전수 3000 give zOldAmt 8000 and retAmt "금액 5000(기존) + 3000(충전) =
        ' 8000". The sum is written to 충전화일; 기존잔액 is selected but not changed.
        Dim zOldAmt = 현재주문.충전기존 + 현재주문.충전수
        Dim retAmt = "금액 " + 현재주문.충전기존.ToString + "(기존) + " + 현재주문.충전수.ToString +
                        "(충전) = " + zOldAmt.ToString

        If dt2.Rows.Count > 0 Then
            dt2.Rows(0).Item("충전화일") = zOldAmt
            do2.Update(dt2)
        Else
            conn.Close()
            Cursor = Cursors.Arrow
            ipt = "거래처화일을 Update 하지 못했습니다. // 없음"
            Return False
        End If
        conn.Close()
        '주거래처의 잔액을 계산해준다.
        F충전버튼상태()
        ' The label is blue with the amount only when 충전수 is positive. Zero or less shows the red
        ' prepaid text, yet the method still returns True because both updates already ran.
        If 현재주문.충전수 > 0 Then
            lb안내.Text = "충전했습니다.                          " + retAmt
            lb안내.ForeColor = Color.Blue
        Else
            lb안내.Text = "        선불충전되어있음.                   "
            lb안내.ForeColor = Color.Red
        End If
        ipt = lb안내.Text
        Return True


    End Function
    ''' <summary>
    ''' Decodes row 0's 다구성 into a fresh COrderMsn rather than 현재주문, changes the one field named by
    ''' 항목, encodes it and saves it. When iregister is True, F선택행읽기 reruns after the save.
    ''' </summary>
    Private Sub hidenChange(ByVal 항목 As String, ByVal 값 As String, Optional ByVal iregister As Boolean = True)
        Dim do2 As OleDbDataAdapter
        Dim dc2 As OleDbCommandBuilder
        Dim dt2 As DataTable

        Dim conn As OleDbConnection
        Dim sql As String
        conn = New OleDbConnection(HostConnStr)
        sql = "select  * from iMsn" & 현재주문순번
        do2 = New OleDbDataAdapter(sql, conn)
        dc2 = New OleDbCommandBuilder(do2)
        dt2 = New DataTable
        Try
            Dim msn As COrderMsn
            do2.Fill(dt2)
            ipd = NullToStr(dt2.Rows(0).Item("다구성"))
            msn = New COrderMsn
            msn.Decoding(ipd)

            ' Numeric items change only when drVAL gives more than zero, so hidenChange("VAT",
            ' "0") keeps the old VAT. PAPER and PaperYn always set both fields, even to zero.
            Select Case 항목
                Case "입금여부"
                    msn.입금여부 = 값
                Case "고객코드"
                    If drVAL(값, True) > 0 Then msn.고객코드 = drVAL(값, True)
                Case "V고객코드"
                    If drVAL(값, True) > 0 Then msn.V고객코드 = drVAL(값, True)
                Case "dNo"
                    If drVAL(값, True) > 0 Then msn.dNo = drVAL(값, True)
                Case "VAT"
                    If drVAL(값, True) > 0 Then msn.VAT = drVAL(값, True)
                Case "계산서발행여부"
                    ' The number passed for 계산서발행여부 is stored in SEQ, while the flag itself
                    ' becomes "일반".
                    If drVAL(값, True) > 0 Then
                        msn.계산서발행여부 = "일반"
                        msn.SEQ = drVAL(값, True)
                    End If
                Case "PAPER"
                    msn.용지승인여부 = "승인"
                    msn.PAPER = drVAL(값, True)
                Case "PaperYn"
                    msn.용지승인여부 = "승인안함"
                    msn.PAPER = drVAL(값, True)

                Case "FWORK"
                    If drVAL(값, True) > 0 Then
                        msn.FWORK = drVAL(값, True)
                    End If
                ' An unknown 항목 shows a message and leaves without saving; the Finally block still
                ' resets the cursor.
                Case Else
                    MsgBox(항목 + " 이 없습니다.")
                    Exit Sub

            End Select

            ipd = msn.Encoding
            dt2.Rows(0).Item("다구성") = ipd
            do2.Update(dt2)
            If iregister Then
                F선택행읽기()
            End If

        Catch ex As Exception
            util.F에러리포트("칸막이칸수정.hidenChange:" & sql + vbCrLf + vbCrLf & ex.Message, "hidenChange", False)

        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        ' Only the picker value changes in this handler; no search is run here.
        dt1.Value = dt1.Value.AddDays(-1)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        is강제갱신 = True
        F선택행읽기()
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        F목록새로고침(-4)
    End Sub

    Private Sub ctm팩스상호등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm팩스상호등록.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim ifp As Integer
        Dim osk As XBROW
        Dim retbox As String
        Dim a As Boolean
        Dim chasu As String
        Dim custcode As String
        ifp = fpS.ActiveRowIndex
        ' The handler acts only on a selected active row whose 시간표시 text starts with "배달약속".
        If Not fpS.IsSelected(ifp, 0) Or drLEFT(fpS.Cells(ifp, fpS유틸.pos("시간표시", True, True)).Text, 4) <> "배달약속" Then
            SIGN("거래처 지정을 할 수 없습니다.", 2, "취소", True, False, True)
            Exit Sub
        End If

        '검색
        ck자동갱신.Checked = False
        osk = New XBROW("기존거래처찾기", False, "", "")

        If osk.ShowDialog() = DialogResult.OK Then
            Dim arg As String()
            arg = {osk.retArr(0, 0), osk.retArr(0, 1), osk.retArr(0, 2)}
            ' Column 0 of the first result row is the customer code. A code of zero or less leaves
            ' without any change.
            If CDbl(arg(0)) <= 0 Then Exit Sub
            Dim 지번 As String = arg(1)
            chasu = GuraeRead("DAGUK", CInt(arg(0)), True, False)
            custcode = GuraeRead("VCODE", CInt(arg(0)), False, False)

            Dim ibu As Integer
            ' The hidden smsState cell supplies the 번호 key of the iMSN row to update.
            ibu = fpS.Cells(ifp, fpS유틸.pos("smsState", True, True)).Value
            '마지막 칸에 직접 hiden change
            F선택행읽기()
            현재주문.고객코드 = drVAL(arg(0), True)
            ipd = 현재주문.Encoding
            ' Single quotes are doubled so each value stays inside its SQL literal; ibu is
            ' appended as a number.
            retbox = "update iMSN set 지번 = '" + Replace(지번, "'", "''") +
                "', box = '" + Replace(chasu, "'", "''") +
                "', VCODE = '" + Replace(custcode, "'", "''") +
                "', 다구성 = '" + Replace(ipd, "'", "''") +
                "' where 번호 = " & ibu    '주거래처 변경
            a = UtilWebService.NoneQryHome(retbox, "")
            ' The grid is queried again whatever NoneQryHome returned.
            F선택행읽기()


        End If

    End Sub

    ''' <summary>
    ''' Clearing a link needs a non-empty 구분 cell. Only 다구성 is rewritten, with 고객코드 set to 0, so 지번,
    ''' box and VCODE keep their values.
    ''' </summary>
    Private Sub ctm거래처지정해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처지정해제.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim ifp As Integer
        Dim retbox, vcode, tcode As String
        ifp = fpS.ActiveRowIndex
        tcode = fpS.Cells(ifp, fpS유틸.pos("구분", True, True)).Text
        vcode = fpS.Cells(ifp, fpS유틸.pos("배달약속", True, True)).Text
        Dim ibu As Integer
        ibu = fpS.Cells(ifp, fpS유틸.pos("smsState", True, True)).Value
        If tcode = "" Then
            MsgBox("배달/팩스 가 아닙니다.")
            Exit Sub
        End If
        ' The confirmation box uses the row's 구분 text as its title.
        If MsgBox("지정해제", MsgBoxStyle.YesNo, tcode) = MsgBoxResult.No Then Exit Sub


        F선택행읽기()
        현재주문.고객코드 = 0
        vcode = 현재주문.Encoding
        retbox = "update iMSN set 다구성 = '" + Replace(vcode, "'", "''") +
            "' where 번호 = " & ibu    '주거래처 변경
        Dim a As Boolean
        a = UtilWebService.NoneQryHome(retbox, "")
        F선택행읽기()
    End Sub

End Class
