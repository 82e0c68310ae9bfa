Imports dNet
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' cfgS holds the raw layout string that F폼조정Main reads. It stays as text and is sliced into
    ''' fixed-width fields by character position.
    ''' </summary>
    Private cfgS As String
    ''' <summary>
    ''' str_FORMCFG turns the number read for 이동체크 into the config key of the saved layout. F폼조정Main
    ''' indexes it directly, so the array must be filled and long enough for that number before the
    ''' call.
    ''' </summary>
    Private str_FORMCFG() As String

    ''' <summary>
    ''' Only Ctrl combinations are handled. F3 opens 대용라벨_단가표 modally, but only when cfgFWORK equals
    ''' 38. F8 runs Hot쫑 only when ChkPass returns True. Other keys, and keys pressed without Ctrl,
    ''' do nothing here.
    ''' </summary>
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.Control Then
            Select Case e.KeyCode
                Case Keys.F3

                    If cfgFWORK = 38 Then
                        Dim f As New 대용라벨_단가표
                        f.ShowDialog()
                    End If

                Case Keys.F8
                    If ChkPass("90007", 49, "") = True Then
                        Hot쫑()
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' StatusBarPanel1 is stretched to the form width minus 140 pixels, which leaves that room for
    ''' the clock panel. For example, a 1000-pixel form gives an 860-pixel panel. At 140 pixels or
    ''' less the panel keeps its old width, so no zero or negative width is ever assigned.
    ''' </summary>
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.Width - 140 > 0 Then
            StatusBarPanel1.Width = Me.Width - 140
        End If
        ' n메인로고폼 may not exist yet when early resize events fire, so the call is guarded.
        If n메인로고폼 IsNot Nothing Then n메인로고폼.OnOff컨트롤()

    End Sub
    ''' <summary>
    ''' Every grouped menu handler below funnels into this method with its Text.
    ''' MainMenuExcuter is therefore the single place where a command string becomes an action. The
    ''' wait cursor is shown only for the length of that call.
    ''' </summary>
    Public Sub MainMenuSender(ByVal cMenu As String)
        Me.Cursor = Cursors.WaitCursor
        MainMenuExcuter(cMenu)
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' sender is typed as Object, so Text is resolved late-bound at run time. The Text that F메뉴이름적용
    ''' sets from the Initial lists is the command that MainMenuExcuter looks up.
    ''' </summary>
    Private Sub Menu판매4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매4.Click, Menu판매8.Click, Menu판매10.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu고객1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu고객1.Click, Menu고객2.Click, Menu고객4.Click, Menu고객3.Click, Menu고객8.Click, Menu고객7.Click
        MainMenuSender(sender.Text)
    End Sub
    Private Sub Menu재고_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu재고1.Click, Menu재고5.Click, Menu재고6.Click, Menu재고7.Click, Menu재고8.Click, Menu재고2.Click
        MainMenuSender(sender.Text)
    End Sub
    Private Sub Menu원장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu원장1.Click, Menu원장3.Click, Menu원장4.Click, Menu원장6.Click, Menu원장7.Click, Menu원장8.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu어음_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu어음1.Click, Menu어음2.Click, Menu어음3.Click, Menu어음4.Click, Menu어음5.Click, Menu어음6.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu기타_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu기타1.Click, Menu기타3.Click, Menu기타2.Click, Menu기타4.Click, Menu기타7.Click, Menu기타8.Click, Menu기타9.Click
        MainMenuSender(sender.Text)
    End Sub

    ''' <summary>
    ''' Unlike the other menu items, Menu기타10 closes the main window directly and does not go
    ''' through MainMenuSender.
    ''' </summary>
    Private Sub Menu기타10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu기타10.Click
        Me.Close()
    End Sub

    Private Sub Menu판매1_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매1_1.Click, Menu판매1_2.Click, Menu판매1_3.Click, Menu판매1_4.Click, Menu판매1_5.Click, Menu판매1_6.Click, Menu판매1_7.Click, Menu판매1_8.Click, Menu판매1_9.Click, Menu판매1_10.Click, Menu판매1_11.Click, Menu판매1_12.Click, Menu판매1_13.Click, Menu판매1_14.Click, Menu판매1_15.Click, Menu판매1_16.Click, Menu판매1_17.Click, Menu판매1_18.Click, Menu판매1_19.Click, Menu판매1_20.Click, Menu판매1_21.Click, Menu판매1_22.Click, Menu판매1_23.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu판매2_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매2_1.Click, Menu판매2_2.Click, Menu판매2_3.Click, Menu판매2_4.Click, Menu판매2_5.Click
        MainMenuSender(sender.Text)
    End Sub


    Private Sub Menu판매3_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매3_1.Click, Menu판매3_2.Click, Menu판매3_3.Click, Menu판매3_4.Click, Menu판매3_5.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu판매5_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매5_1.Click, Menu판매5_2.Click, Menu판매5_3.Click, Menu판매5_4.Click, Menu판매5_5.Click, Menu판매5_6.Click, Menu판매5_7.Click, Menu판매5_8.Click, Menu판매5_9.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu판매6_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매6_1.Click, Menu판매6_2.Click, Menu판매6_3.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu판매7_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매7_1.Click, Menu판매7_2.Click, Menu판매7_3.Click, Menu판매7_4.Click, Menu판매7_5.Click, Menu판매7_6.Click, Menu판매7_7.Click, Menu판매7_8.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu판매9_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu판매9_1.Click, Menu판매9_2.Click, Menu판매9_3.Click, Menu판매9_4.Click, Menu판매9_5.Click, Menu판매9_6.Click, Menu판매9_7.Click, Menu판매9_8.Click, Menu판매9_9.Click, Menu판매9_10.Click, Menu판매9_11.Click, Menu판매9_12.Click, Menu판매9_13.Click, Menu판매9_14.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu고객5_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu고객5_1.Click, Menu고객5_2.Click, Menu고객5_3.Click, Menu고객5_4.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu고객6_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu고객6_1.Click, Menu고객6_2.Click, Menu고객6_3.Click, Menu고객6_4.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu고객9_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu고객9_1.Click, Menu고객9_2.Click, Menu고객9_3.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu재고3_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu재고3_1.Click, Menu재고3_2.Click, Menu재고3_3.Click, Menu재고3_5.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu원장2_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu원장2_1.Click, Menu원장2_2.Click, Menu원장2_3.Click, Menu원장2_4.Click, Menu원장2_5.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu원장5_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu원장5_1.Click, Menu원장5_2.Click, Menu원장5_3.Click, Menu원장5_4.Click, Menu원장5_5.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu원장9_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu원장9_1.Click, Menu원장9_2.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu원장10_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu원장10_1.Click, Menu원장10_2.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu재고4_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu재고4_1.Click, Menu재고4_2.Click, Menu재고4_3.Click, Menu재고4_4.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu재고9_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu재고9_1.Click, Menu재고9_2.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu재고10_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu재고10_1.Click, Menu재고10_2.Click
        MainMenuSender(sender.Text)
    End Sub

    ''' <summary>
    ''' GEJONG_EDIT is shown modally, so the main window stays blocked until it closes.
    ''' </summary>
    Private Sub ctm계정과목변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm계정과목변경.Click
        Dim f As New GEJONG_EDIT
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' isF회계계정확대 acts as a gate. When it returns False, the GEIWOL_EDIT dialog is never created or
    ''' shown.
    ''' </summary>
    Private Sub ctm계정전기이월수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm계정전기이월수정.Click

        If isF회계계정확대() = False Then Return


        Dim f As New GEIWOL_EDIT
        If f.ShowDialog() = DialogResult.OK Then
            ' 적용버튼 누른 거

        End If
    End Sub

    Private Sub Menu기타5_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu기타5_1.Click, Menu기타5_2.Click, Menu기타5_3.Click, Menu기타5_5.Click, Menu기타5_6.Click, Menu기타5_7.Click, Menu기타5_8.Click, Menu기타5_9.Click, Menu기타5_10.Click, Menu기타5_11.Click, Menu기타5_12.Click, Menu기타5_13.Click, Menu기타5_14.Click, Menu기타5_15.Click, Menu기타5_16.Click
        MainMenuSender(sender.Text)
    End Sub

    Private Sub Menu기타6_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu기타6_1.Click, Menu기타6_2.Click, Menu기타6_3.Click, Menu기타6_4.Click, Menu기타6_5.Click, Menu기타6_6.Click, Menu기타6_7.Click, Menu기타6_8.Click, Menu기타6_9.Click, Menu기타6_10.Click, Menu기타6_11.Click, Menu기타6_12.Click, Menu기타6_13.Click, Menu기타6_14.Click, Menu기타6_15.Click, Menu기타6_16.Click, Menu기타6_17.Click, Menu기타6_18.Click, Menu기타6_19.Click, Menu기타6_20.Click, Menu기타6_21.Click, Menu기타6_22.Click, Menu기타6_23.Click, Menu기타6_24.Click, Menu기타6_25.Click, Menu기타6_26.Click, Menu기타6_27.Click, Menu기타6_28.Click, Menu기타6_29.Click, Menu기타6_30.Click, Menu기타6_31.Click, Menu기타6_32.Click, Menu기타6_33.Click
        MainMenuSender(sender.Text)
    End Sub

    ''' <summary>
    ''' The saved window layout is restored here. util.cfg숫자 gives an index into str_FORMCFG, and
    ''' util.cfgRead returns one fixed-width string. SUBS reads four fields from it at positions 1,
    ''' 5, 9 and 14, with lengths 4, 4, 5 and 5: height, width, Y and X. For example,
    ''' "060008000010000050" gives H=600, W=800, Y=100 and X=50.
    ''' </summary>
    Public Sub F폼조정Main()

        Dim cfgFC As Int32
        cfgFC = Convert.ToInt32(util.cfg숫자(이동체크, "", ""))

        Dim H As Integer
        Dim W As Integer
        Dim X As Int32
        Dim Y As Int32


        cfgS = util.cfgRead(str_FORMCFG(cfgFC), "", "")

        H = Val(SUBS(cfgS, 1, 4))
        W = Val(SUBS(cfgS, 5, 4))
        Y = Val(SUBS(cfgS, 9, 5))
        X = Val(SUBS(cfgS, 14, 5))


        ' The loops below collect screen widths and the smallest working-area height across all
        ' monitors. None of the sizing steps that follow read these totals.
        Dim CntMonitor As Integer
        Dim TotalW, TotalH As Integer
        ' start by getting all the screens
        Dim arScrn() As System.Windows.Forms.Screen
        arScrn = System.Windows.Forms.Screen.AllScreens

        TotalW = 0
        For CntMonitor = 0 To arScrn.GetUpperBound(0)
            TotalW += arScrn((arScrn.Length - 1)).WorkingArea.Width
        Next
        TotalH = arScrn(0).WorkingArea.Height
        For CntMonitor = 0 To arScrn.GetUpperBound(0)

            If arScrn(CntMonitor).WorkingArea.Height < TotalH Then TotalH = arScrn(CntMonitor).WorkingArea.Height

        Next

        ' A height or width under 50 counts as unset, and the designer size is kept. A field that
        ' Val reads as 0 lands here. For example, H=600 with W=30 leaves the size unchanged.
        If H < 50 Or W < 50 Then
        Else
            Me.Size = New Size(W, H)
        End If

        ' F독립폼유효XY decides whether the saved point can be used. If it returns False, the window
        ' goes to (0, 0) instead.
        If Not F독립폼유효XY(X, Y) Then
            Me.Location = New Point(0, 0)
        Else
            Me.Location = New Point(X, Y)
        End If
        ' The maximize option is applied last, so it wins over the restored size and position. It
        ' reads n메인로고폼 without a Nothing check, so that form must already exist when this method
        ' runs.
        If n메인로고폼.ctm최대화면으로시작.Checked _
        = True Then
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub

    ''' <summary>
    ''' While x절전모드 is True the whole tick is skipped. Neither clock advances and the status text
    ''' stays frozen.
    ''' </summary>
    Private Sub tm가상시계_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm가상시계.Tick
        If x절전모드 = True Then Exit Sub

        ' When is서버시계읽기 is set, both clocks are advanced by one second per tick rather than read
        ' again. The shown time keeps pace with real time only if the timer fires once a second.
        If is서버시계읽기 Then
            x가상시계 = x가상시계.AddSeconds(1)
            x서버시계 = x서버시계.AddSeconds(1)
        End If
        ' Both branches build the same text: the date, the day name from util.YOIL, then the time
        ' in 24-hour HH:mm:ss form. The morning/afternoon split has no effect on the output.
        If x가상시계.Hour >= 12 Then
            StatusBarPanel2.Text = Format(x가상시계, "yyyy년 MM월 dd일") & " " & util.YOIL(x가상시계, False) & " " & Format(x가상시계, "HH:mm:ss") & ""
        Else
            StatusBarPanel2.Text = Format(x가상시계, "yyyy년 MM월 dd일") & " " & util.YOIL(x가상시계, False) & " " & Format(x가상시계, "HH:mm:ss") & ""
        End If
        ' When svTM_SERVER is 1, an empty Date서버 means the server time was never obtained. The
        ' timer is stopped first, so the modal prompt is not reopened on every later tick while it
        ' waits for an answer.
        If svTM_SERVER = 1 Then
            If Date서버 = "" Then
                Me.tm가상시계.Enabled = False
                ' Yes calls util.F시계동기화 with both flags True and restarts the timer. No ends the
                ' whole program with End, which skips the normal form-closing path. Before ending,
                ' KeyCommand "77" is sent unless MAINWORK is "닥터상조".
                If MsgBox("네트워크 서버 시계에 연결하지 못했습니다." & NEW_LINE & "보조 서버시계를 읽을 수 없습니다." & NEW_LINE & "확인을 누르면 서버시계 동기화를 하지 않고 내부컴퓨터 시계를 사용합니다.", MsgBoxStyle.YesNo, "기능실행자") = MsgBoxResult.Yes Then
                    util.F시계동기화(True, True)
                    tm가상시계.Enabled = True
                Else
                    If MAINWORK <> "닥터상조" Then
                        KeyCommand("77", "")
                    End If
                    End
                End If
            End If
        End If
    End Sub
End Class
