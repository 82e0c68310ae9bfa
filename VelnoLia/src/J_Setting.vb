Public Class J_Setting
    ''' <summary>
    ''' Holds the cut-off rule as "ALL", "FIRSTDATE", "TODAY%" followed by a day count, or a date
    ''' string whose first eight characters Load reads as year, month and day.
    ''' </summary>
    Private mcprofilekey As String = "FK" ' 미래전표settings 프로필키명
    ''' <summary>
    ''' Holds five "|"-separated flags in the fixed order 거래처, 품목, 사원, 계정, 적요.
    ''' </summary>
    Private mcprofilekey2 As String = "FK2" ' 미래전표settings 일괄검색조건 프로필키명
    Private mcprofileDefault As String = ""
    Private mcprofileDefault2 As String = "1|1|1|1|Y"
    Private msetting_A검색일자 As String = "" 'config파일에서 읽어들인 A검색 버튼 클릭시 기준 일자
    Private msetting_A검색항목Checked As String = "" 'config파일에서 읽어들인 A검색 버튼 클릭시 검색항목 Checked 정보들

    ''' <summary>
    ''' Stays False unless the save button handler runs, so the caller can tell a saved close from
    ''' any other close.
    ''' </summary>
    Public isSaved As Boolean = False

    Private Sub J_Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Gives the day-count list a valid selection even when the stored rule is not a TODAY
        ' rule.
        Me.cb당일기준.SelectedIndex = 0
        '------------------------------------------------------------------------
        ' config파일로부터 '미래전표동작설정값' setting 프로필 읽어들여오기
        msetting_A검색일자 = cfgRead(mcprofilekey, mcprofileDefault, "")
        If msetting_A검색일자.Trim = "" Then
            msetting_A검색일자 = mcprofileDefault
        End If
        ' The checks run in a fixed order: an exact "ALL", then any string containing "TODAY",
        ' then "FIRSTDATE", and anything else is parsed as a date. A parse failure, such as a
        ' string shorter than eight characters, lands in the Catch.
        Try
            If msetting_A검색일자 = "ALL" Then
                rb모든.Checked = True
            ElseIf msetting_A검색일자.Contains("TODAY") Then
                rb당일기준.Checked = True
                Dim lcArr As String()
                ' For "TODAY%3", the part after "%" is "3", which becomes list index 3.
                lcArr = drSPLIT(msetting_A검색일자, "%", 2, 1000)
                cb당일기준.SelectedIndex = lcArr(1)
            ElseIf msetting_A검색일자.Contains("FIRSTDATE") Then
                rb조회기간동일.Checked = True
            Else
                rb기간설정.Checked = True
                ' Characters 0–3 give the year, 4–5 the month and 6–7 the day.
                dt가수금.Value = New Date(CInt(drVAL(msetting_A검색일자.Substring(0, 4), True)), CInt(drVAL(msetting_A검색일자.Substring(4, 2), True)), CInt(drVAL(msetting_A검색일자.Substring(6, 2), True)))
            End If
        Catch ex As Exception
            Me.dt가수금.Value = Date.Today
        End Try
        '------------------------------------------------------------------------
        ' config파일로부터 '일괄검색값기억설정값' setting 프로필 읽어들여오기
        msetting_A검색항목Checked = cfgRead(mcprofilekey2, mcprofileDefault2, "")
        If msetting_A검색항목Checked.Trim = "" Then
            msetting_A검색항목Checked = mcprofileDefault2
        End If
        Dim larr As String()
        Try
            ' If the stored string cannot be split, the default flags are split instead.
            larr = drSPLIT(msetting_A검색항목Checked, "|", 5, 1000)
        Catch ex As Exception
            larr = drSPLIT(mcprofileDefault2, "|", 5, 1000)
        End Try
        ' Each of the first four fields must parse as an integer; zero clears the box and any
        ' other number checks it.
        If Convert.ToInt32(larr(0)) = 0 Then
            Me.chk거래처_기억.Checked = False
        Else
            Me.chk거래처_기억.Checked = True
        End If

        If Convert.ToInt32(larr(1)) = 0 Then
            Me.chk품목_기억.Checked = False
        Else
            Me.chk품목_기억.Checked = True
        End If

        If Convert.ToInt32(larr(2)) = 0 Then
            Me.chk사원_기억.Checked = False
        Else
            Me.chk사원_기억.Checked = True
        End If

        If Convert.ToInt32(larr(3)) = 0 Then
            Me.chk계정_기억.Checked = False
        Else
            Me.chk계정_기억.Checked = True
        End If

        If NullToNum(larr(4)) = 0 AndAlso larr(4) <> "Y" Then
            Me.chk적요.Checked = False
        Else
            Me.chk적요.Checked = True
        End If

        If chk거래처_기억.Checked AndAlso chk품목_기억.Checked AndAlso chk사원_기억.Checked AndAlso chk계정_기억.Checked AndAlso chk적요.Checked Then
            Me.btn전체선택.Text = "전체취소"
        End If

        Me.bt더미.Focus()   '컨트롤 포커스 받아서 radio버튼 클릭되게 하는 경우 method호출 방지용

    End Sub
    Private Sub hitSave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' config파일로부터 동작설정값 산출 및 config파일 저장
        Dim lcSV As String = ""
        ' The final Else also covers the case where no radio button is checked. For example,
        ' selecting index 2 saves "TODAY%2", which Load reads back through its TODAY branch.
        If Me.rb모든.Checked Then
            lcSV = "ALL"
        ElseIf Me.rb기간설정.Checked Then
            lcSV = J_config.J_DTOC(Me.dt가수금.Value, True, 0)
        ElseIf Me.rb조회기간동일.Checked Then
            lcSV = "FIRSTDATE"
        Else
            lcSV = "TODAY%" & cb당일기준.SelectedIndex.ToString
        End If
        ' The value is written only when it differs from the one read at load.
        If lcSV <> Me.msetting_A검색일자 Then
            cfg(mcprofilekey, lcSV)
        End If
        ' config파일로부터 일괄검색값기억설정값 산출
        If Me.chk거래처_기억.Checked = False Then
            lcSV = "0|"
        Else
            lcSV = "1|"
        End If

        If Me.chk품목_기억.Checked = False Then
            lcSV = lcSV & "0|"
        Else
            lcSV = lcSV & "1|"
        End If

        If Me.chk사원_기억.Checked = False Then
            lcSV = lcSV & "0|"
        Else
            lcSV = lcSV & "1|"
        End If

        If Me.chk계정_기억.Checked = False Then
            lcSV = lcSV & "0|"
        Else
            lcSV = lcSV & "1|"
        End If

        If Me.chk적요.Checked = False Then
            lcSV = lcSV & "0|"
        Else
            lcSV = lcSV & "Y|"
        End If
        '내부적으로 읽어들여온 설정값과 다른 경우에	update
        If Me.msetting_A검색항목Checked <> lcSV Then
            cfg(mcprofilekey2, lcSV)
        End If
        ' The flag is set before closing so the caller can read it once the dialog is gone.
        Me.isSaved = True
        Me.Close()

    End Sub

    Private Sub Onoff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb모든.CheckedChanged, rb기간설정.CheckedChanged

    End Sub

    Private Sub btn전체선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn전체선택.Click
        ' The caption itself holds the toggle state, so these strings must match the caption set
        ' in Load exactly.
        If Me.btn전체선택.Text = "전체선택" Then
            Me.btn전체선택.Text = "전체취소"
            Me.chk거래처_기억.Checked = True
            Me.chk품목_기억.Checked = True
            Me.chk사원_기억.Checked = True
            Me.chk계정_기억.Checked = True
            Me.chk적요.Checked = True
        Else
            Me.btn전체선택.Text = "전체선택"
            Me.chk거래처_기억.Checked = False
            Me.chk품목_기억.Checked = False
            Me.chk사원_기억.Checked = False
            Me.chk계정_기억.Checked = False
            Me.chk적요.Checked = False
        End If
    End Sub
End Class
