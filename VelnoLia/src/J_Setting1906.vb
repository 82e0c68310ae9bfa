''' <summary>
''' Loads the default inquiry period, the remembered lookup fields and the default voucher type
''' indices for one of three screens, shows them, and writes any changed values back to the
''' configuration. The caller sets whichForm to "전표", "선수금" or "외상매출금" before showing the form. Load
''' picks the config keys for that screen, reads each value (falling back to its PW counterpart when
''' blank) and keeps the loaded strings in fields. bt저장_Click rebuilds the same string formats,
''' writes only the values that differ from those fields, sets isSaved and closes.
''' </summary>
Public Class J_Setting1906
    Dim 조회기간PW, 조회기간ID, 조회기간설정 As String
    Dim 거래처_기억PW, 거래처_기억ID, 거래처_기억 As String
    Dim 전표구분PW, 전표구분ID, 전표구분1 As String
    Dim 선수금_조회기간ID As String
    Dim 선수금_거래처_기억PW, 선수금_거래처_기억ID, 선수금_거래처_기억 As String
    Dim 선수금_전표구분PW, 선수금_전표구분ID, 선수금_전표구분 As String
    Dim 받을카드_조회기간ID As String
    Dim 받을카드_거래처_기억PW, 받을카드_거래처_기억ID, 받을카드_거래처_기억 As String
    Dim 받을카드_PW_전표구분, 받을카드_ID_전표구분, 받을카드_전표구분 As String
    Public isSaved As Boolean
    Public whichForm As String

    Private Sub J_Setting1906_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Gives the 당일기준 combo a valid selection even when the stored period is not of the 당일기준
        ' form.
        cb당일기준.SelectedIndex = 0
        ' An unset caller value is treated as the voucher screen, so every later Select Case has a
        ' branch to take.
        If whichForm = "" Then whichForm = "전표"
        Select Case whichForm
            Case "전표"
                Text = "전표입력 조회기간 및 기준설정"
                lb전표1.Text = "전표구분 1,2"

                ' The designer list is replaced here, so the indices saved for this screen refer
                ' to these four items, not the six set in the designer.
                cb전표구분1.Items.Clear()
                cb전표구분1.Items.Add("발생,결제")
                cb전표구분1.Items.Add("예정(만기),결제")
                cb전표구분1.Items.Add("받을어음,거래취소")
                cb전표구분1.Items.Add("지급어음,발행취소")

                cb전표구분2.Items.Clear()
                cb전표구분2.Items.Add("발생,결제")
                cb전표구분2.Items.Add("예정(만기),결제")
                cb전표구분2.Items.Add("받을어음,거래취소")
                cb전표구분2.Items.Add("지급어음,발행취소")
                cb전표구분2.Items.Add("기타,조정")

                전표구분1 = util.cfgRead(전표구분ID, 전표구분PW, "")
                If 전표구분1.Trim = "" Then 전표구분1 = 전표구분PW
                ' The stored value holds two combo indices separated by a comma, e.g. "1,3"
                ' selects the second item in cb전표구분1 and the fourth in cb전표구분2.
                Dim s = util.drSPLIT(전표구분1, ",", 2, 1000)

                cb전표구분1.SelectedIndex = CInt(util.drVAL(s(0), True))
                cb전표구분2.SelectedIndex = CInt(util.drVAL(s(1), True))

                조회기간설정 = util.cfgRead(조회기간ID, 조회기간PW, "")
                If 조회기간설정.Trim = "" Then 조회기간설정 = 조회기간PW

            Case "선수금"
                Text = "거래처선수금입력 조회기간 및 기준설정"
                chk받을카드.Visible = False
                ' With the label cleared and the second combo hidden, the first combo moves left
                ' into the empty space.
                cb전표구분1.Location = New Point(19, 33)
                lb전표1.Text = ""
                lb전표2.Visible = False
                cb전표구분2.Visible = False

                cb전표구분1.Items.Clear()
                cb전표구분1.Items.Add("발생")
                cb전표구분1.Items.Add("예정(만기)")
                cb전표구분1.Items.Add("결제")
                선수금_전표구분 = util.cfgRead(선수금_전표구분ID, 선수금_전표구분PW, "")
                If 선수금_전표구분.Trim = "" Then 선수금_전표구분 = 선수금_전표구분PW
                cb전표구분1.SelectedIndex = CInt(util.drVAL(선수금_전표구분, True))
                조회기간설정 = util.cfgRead(선수금_조회기간ID, 조회기간PW, "")
                If 조회기간설정.Trim = "" Then 조회기간설정 = 조회기간PW

            Case "외상매출금"
                Text = "거래처외미출금입력 조회기간 및 기준설정"
                chk받을카드.Visible = True
                cb전표구분1.Location = New Point(19, 33)
                lb전표1.Text = ""
                lb전표2.Visible = False
                cb전표구분2.Visible = False

                cb전표구분1.Items.Clear()
                cb전표구분1.Items.Add("외상매출금")
                cb전표구분1.Items.Add("받을카드")
                받을카드_전표구분 = util.cfgRead(받을카드_ID_전표구분, 받을카드_PW_전표구분, "")
                If 받을카드_전표구분.Trim = "" Then 받을카드_전표구분 = 받을카드_PW_전표구분
                cb전표구분1.SelectedIndex = CInt(util.drVAL(받을카드_전표구분, True))


                조회기간설정 = util.cfgRead(받을카드_조회기간ID, 조회기간PW, "")
                If 조회기간설정.Trim = "" Then 조회기간설정 = 조회기간PW
        End Select

        If 조회기간설정.Trim = "" Then 조회기간설정 = 조회기간PW
        Try
            ' "모든" must match exactly, while the two markers are found with Contains, and any
            ' other string is read as a date.
            If 조회기간설정 = "모든" Then
                rb모든.Checked = True
            ElseIf 조회기간설정.Contains("당일기준") Then
                rb당일기준.Checked = True
                Dim s = util.drSPLIT(조회기간설정, ",", 2, 1000)
                ' For "당일기준,2" the third entry, "금주", is selected. An index outside 0 to 5 throws
                ' and lands in the Catch below.
                cb당일기준.SelectedIndex = CInt(s(1))
            ElseIf 조회기간설정.Contains("전전달수금내역만조회") Then
                rb조회기간동일.Checked = True
            Else
                rb기간설정.Checked = True
                ' Reads the year from characters 0 to 3, the month from 4 to 5 and the day from 6
                ' to 7. A shorter string or an impossible date throws.
                dt가수금.Value = New DateTime(CInt(util.drVAL(조회기간설정.Substring(0, 4), True)), CInt(util.drVAL(조회기간설정.Substring(4, 2), True)), CInt(util.drVAL(조회기간설정.Substring(6, 2), True)))
            End If
        Catch ex As Exception
            ' On any parse failure only the date picker is reset. A radio button already checked
            ' above stays checked.
            dt가수금.Value = CDate(조회기간PW)
        End Try
        Dim s1() As String
        Select Case whichForm
            Case "전표" : 거래처_기억 = util.cfgRead(거래처_기억ID, 거래처_기억PW, "")
                If 거래처_기억.Trim = "" Then 거래처_기억 = 거래처_기억PW
            Case "선수금" : 선수금_거래처_기억 = util.cfgRead(선수금_거래처_기억ID, 선수금_거래처_기억PW, "")
                If 선수금_거래처_기억.Trim = "" Then 선수금_거래처_기억 = 선수금_거래처_기억PW
            Case "외상매출금" : 받을카드_거래처_기억 = util.cfgRead(받을카드_거래처_기억ID, 받을카드_거래처_기억PW, "")
                If 받을카드_거래처_기억.Trim = "" Then 받을카드_거래처_기억 = 받을카드_거래처_기억PW
        End Select

        If whichForm = "외상매출금" Then
            Try
                ' The receivables string has six fields, with the extra one for 받을카드. The other
                ' two screens use five.
                s1 = util.drSPLIT(받을카드_거래처_기억, ",", 6, 1000)
            Catch ex As Exception
                s1 = util.drSPLIT(받을카드_거래처_기억PW, ",", 6, 1000)   '0 거래처
            End Try
            ' The caption becomes "전체선택" only when every field is "00". Otherwise it keeps its
            ' designer text.
            If 받을카드_거래처_기억 = "00,00,00,00,00,00" Then
                btn전체선택.Text = "전체선택"
            End If
        ElseIf whichForm = "선수금" Then
            Try
                s1 = util.drSPLIT(선수금_거래처_기억, ",", 5, 1000)
            Catch ex As Exception
                s1 = util.drSPLIT(선수금_거래처_기억PW, ",", 5, 1000)   '0 거래처
            End Try
            If 선수금_거래처_기억 = "00,00,00,00,00" Then
                btn전체선택.Text = "전체선택"
            End If
        ElseIf whichForm = "전표" Then
            Try
                s1 = util.drSPLIT(거래처_기억, ",", 5, 1000)
            Catch ex As Exception
                s1 = util.drSPLIT(거래처_기억PW, ",", 5, 1000)   '0 거래처
            End Try
            If 거래처_기억 = "00,00,00,00,00" Then
                btn전체선택.Text = "전체선택"
            End If
        End If
        ' Fields 0, 1, 2 and 4 drive the checkboxes. Field 3 is never read, and the save always
        ' writes it as "00".
        If Convert.ToInt32(s1(0)) = 0 Then chk거래처_기억.Checked = False Else chk거래처_기억.Checked = True    '0 거래처
        If Convert.ToInt32(s1(1)) = 0 Then chk품목_기억.Checked = False Else chk품목_기억.Checked = True   '1 품목
        If Convert.ToInt32(s1(2)) = 0 Then chk사원_기억.Checked = False Else chk사원_기억.Checked = True '2 사원
        If util.NullToNum(s1(4)) = 0 Then chk적요.Checked = False Else chk적요.Checked = True
        If whichForm = "외상매출금" Then
            If util.NullToNum(s1(5)) = 0 Then chk받을카드.Checked = False Else chk받을카드.Checked = True
        End If
        bt더미.Focus()
    End Sub

    Private Sub bt저장_Click(sender As Object, e As EventArgs) Handles bt저장.Click
        Dim s As String = ""

        If rb모든.Checked Then
            s = "모든"
        ElseIf rb기간설정.Checked Then
            ' The picker date is stored in the form returned by J_config.J_DTOC, which the Load
            ' parser reads back by character position.
            s = J_config.J_DTOC(dt가수금.Value, True, 0)
        ElseIf rb조회기간동일.Checked Then
            s = "전전달수금내역만조회"
        Else
            s = "당일기준," & cb당일기준.SelectedIndex.ToString
        End If

        Select Case whichForm
            ' The comparison is against the string loaded in Load, so an unchanged setting causes
            ' no config write.
            Case "전표" : If 조회기간설정 <> s Then util.cfg(조회기간ID, s)
            Case "선수금" : If 조회기간설정 <> s Then util.cfg(선수금_조회기간ID, s)
            Case "외상매출금" : If 조회기간설정 <> s Then util.cfg(받을카드_조회기간ID, s)
        End Select

        ' Builds "11" or "00" per field. For example, 거래처 checked, 품목 unchecked, 사원 checked and 적요
        ' checked give "11,00,11,00,11".
        If chk거래처_기억.Checked = False Then
            s = "00,"
        Else s = "11,"
        End If
        If chk품목_기억.Checked = False Then
            s = s & "00,"
        Else s = s & "11,"
        End If
        If chk사원_기억.Checked = False Then
            s = s & "00,"
        Else s = s & "11,"
        End If
        s = s & "00,"
        If chk적요.Checked = False Then
            s = s & "00"
        Else s = s & "11"
        End If
        ' Only the receivables screen gets the sixth field, matching the six-field split in Load.
        If whichForm = "외상매출금" Then
            If chk받을카드.Checked = False Then
                s = s & ",00"
            Else s = s & ",11"
            End If
        End If

        Select Case whichForm
            Case "전표" : If 거래처_기억 <> s Then util.cfg(거래처_기억ID, s)
            Case "선수금" : If 선수금_거래처_기억 <> s Then util.cfg(선수금_거래처_기억ID, s)
            Case "외상매출금" : If 받을카드_거래처_기억 <> s Then util.cfg(받을카드_거래처_기억ID, s)
        End Select
        Select Case whichForm
            Case "전표"
                ' Saves the two indices in the "a,b" form that Load splits. For example, the first
                ' item and the fifth item give "0,4".
                s = cb전표구분1.SelectedIndex.ToString & "," & cb전표구분2.SelectedIndex.ToString
                If 전표구분1 <> s Then util.cfg(전표구분ID, s)
            Case "선수금"
                s = cb전표구분1.SelectedIndex.ToString
                If 선수금_전표구분 <> s Then util.cfg(선수금_전표구분ID, s)
            Case "외상매출금"
                s = cb전표구분1.SelectedIndex.ToString
                If 받을카드_전표구분 <> s Then util.cfg(받을카드_ID_전표구분, s)
        End Select

        ' Set just before closing, so the caller can tell an applied dialog from one closed any
        ' other way.
        isSaved = True

        Me.Close()
    End Sub

    Private Sub rb_CheckedChanged(sender As Object, e As EventArgs) Handles rb모든.CheckedChanged, rb기간설정.CheckedChanged

    End Sub

    ''' <summary>
    ''' The toggle is driven by the button caption. Any caption other than "전체선택", including the
    ''' designer's initial one, takes the clear branch.
    ''' </summary>
    Private Sub btn전체선택_Click(sender As Object, e As EventArgs) Handles btn전체선택.Click
        If btn전체선택.Text = "전체선택" Then
            btn전체선택.Text = "전체해제"
            chk거래처_기억.Checked = True
            chk품목_기억.Checked = True
            chk사원_기억.Checked = True
            chk적요.Checked = True
            chk받을카드.Checked = True
        Else
            btn전체선택.Text = "전체선택"
            chk거래처_기억.Checked = False
            chk품목_기억.Checked = False
            chk사원_기억.Checked = False
            chk적요.Checked = False
            chk받을카드.Checked = False
        End If
    End Sub

End Class
