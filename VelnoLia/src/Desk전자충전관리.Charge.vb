Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the charge button. It first checks that a line is selected and that the chosen
    ''' business matches iow's second field. It then clears four message strings and runs isu, F입금처리,
    ''' itc, F입금계산서발행 and 충전하기 in turn, and lb안내 reports the first step that fails or, when all
    ''' pass, the charge with the other steps' notes. F충전버튼상태 sets the charge,
    ''' sales-slip and invoice buttons from 현재주문's counts. iss pulls one text segment out of iow.
    ''' </summary>
    Dim iow$
    Dim ipt$
    Dim ipu$
    Dim ipv$
    Dim ipw$

    Private Sub bt충전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt충전.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim row% = fpS.ActiveRowIndex
        If fpS.IsSelected(row, 0) = False Then
            util.SIGN("선택된 電話가 없습니다." & vbCr & vbCr & "확인후 選擇하십시요", 2, "注意:", True, False, True)
            Exit Sub
        End If

        Dim tt$() = util.drSPLIT(iow, "|", 2, 1000)
        Dim nm$ = read거래처정보("거래처명")
        ' The match is rejected only when tt(1) is nonblank and drAT returns 0.
        If (tt(1).Trim.Length > 0 AndAlso util.drAT(util.drLEFT(nm, 3), tt(1), False) = 0) Then
            MsgBox("선택된 업체의 연결선이 아닙니다", MsgBoxStyle.Critical, nm & " : " & tt(1))
            Exit Sub
        End If

        ' These are cleared so that values from an earlier click do not show up in the message
        ' that every branch below builds.
        ipt = ""
        ipu = ""
        ipv = ""
        ipw = ""
        ' The checks short-circuit: the first one that returns False picks the message, and the
        ' checks after it never run. Only when all four pass does 충전하기 charge.
        If isu() = False Then
            F충전결과답변(True) : lb안내.Text = ipt & "난 아직 電算에 연결되지않습니다. " & ipu & ", " & ipv & ", " & ipw
        ElseIf F입금처리() = False Then
            F충전결과답변(True) : lb안내.Text = ipt & "난 아직 카드프린터에 연결되지않습니다. " & ipu & ", " & ipv & ", " & ipw
        ElseIf itc() = False Then
            F충전결과답변(True) : lb안내.Text = ipt & "난 아직 서버에 연결되지않습니다. " & ipu & ", " & ipv & ", " & ipw
        ElseIf F입금계산서발행() = False Then
            F충전결과답변(True) : lb안내.Text = ipt & "난 아직 서버에 연결되지않습니다. " & ipu & ", " & ipv & ", " & ipw
        ElseIf 충전하기() = False Then
            F충전결과답변(True) : lb안내.Text = ipt & "주인님, 서버가 아직 연결되지않습니다. " & ipu & ", " & ipv & ", " & ipw
        Else
            F충전결과답변(True) : lb안내.Text = ipt & " " & ipu & ", " & ipv & ", " & ipw
        End If
    End Sub
    Private Sub F충전버튼상태()
        ' F충전버튼상태 does nothing unless the charge button is enabled and its text starts with "充电" or "충전".
        If bt충전.Enabled = False Then Exit Sub
        If util.drLEFT(bt충전.Text, 2) <> "充电" AndAlso util.drLEFT(bt충전.Text, 2) <> "충전" Then Exit Sub

        ' For example, 충전수 = 0 resets the button to a green "충전", and 충전수 > 0 with dNo = 0 marks
        ' the slip button "매출전표*" in pink.
        If 현재주문.충전수 > 0 Then
            If 현재주문.dNo > 0 Then
                bt매출전표.Text = "매출전표"
                bt매출전표.ForeColor = SystemColors.ControlText
                If read거래처정보("거래처명") <> "" Then
                    bt전자계산서.Enabled = True
                    ' `And` evaluates both sides, and "완료" needs both VAT and SEQ to be positive.
                    If 현재주문.VAT > 0 And 현재주문.SEQ > 0 Then
                        bt전자계산서.Text = "계산서(完了)"
                        bt전자계산서.ForeColor = SystemColors.ControlText
                    Else
                        bt전자계산서.Text = "계산서발행"
                    End If
                End If
            Else
                bt매출전표.Text = "매출전표*"
                bt매출전표.ForeColor = Color.DeepPink
            End If
            bt충전.Text = "充电中"
            bt충전.ForeColor = SystemColors.ControlText
            bt매출전표.Enabled = True
        Else
            bt충전.Text = "충전"
            bt충전.ForeColor = Color.Green
        End If
    End Sub

    Private Function iss$()
        ' The result is the part after "|닉네임:" and before "|구분:", with vbCr제거 applied, "|시간:"
        ' replaced and whitespace trimmed.
        Dim aa$() = util.drSPLIT(iow, "|닉네임:", 2, 1000)
        Dim bb$() = util.drSPLIT(aa(1), "|구분:", 2, 1000)
        Return util.STRT(util.vbCr제거(bb(0)), "|시간:", "").Trim
    End Function
End Class
