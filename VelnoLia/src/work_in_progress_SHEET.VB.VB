Partial Public Class TIOSHEET

    Inherits System.Windows.Forms.Form

    Private aofl As Integer
    Private aofp As String
    Private aofq As Integer

    Public Delegate Sub SetTextCallback(ByVal txt As String)

    Private Sub 최근검색목록만들기()

        Dim str가져온최근전표번호() As String = drSPLIT(cfgRead(configFile, "", ""), "◆ᵢ◆", 10, 1000)
        For i As Integer = 0 To 9
            al최근검색메뉴(i).Text = str가져온최근전표번호(i)
        Next

    End Sub


    Private Sub 최근검색수치정리(ByVal nJunNo As Integer, ByVal strPRTNM As String)

        If config.x실험중 = True Then

            Dim sPrtNm As String = STRZERO(nJunNo, 6) & "◆ᵢ◆" & strPRTNM

            Call 최근검색목록만들기()

            If ctm최근검색1.Text = sPrtNm Then Exit Sub

            For i As Integer = 9 To 1 Step -1

                al최근검색메뉴(i).Text = al최근검색메뉴(i - 1).Text

            Next

            ctm최근검색1.Text = sPrtNm

            Dim allstr As String = ""
            For i As Integer = 0 To 9

                allstr = allstr & al최근검색메뉴(i).Text & "¿"

            Next

            cfg(configFile, allstr)

        End If

    End Sub


    Private Sub ctm전표내품명검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전표내품명검색.Click

        Me.ctm전표내품명검색.Checked = Not Me.ctm전표내품명검색.Checked

        Me.pn전표내품명검색.Visible = Me.ctm전표내품명검색.Checked
        Me.tb전표내품명검색.SelectAll()
        Me.tb전표내품명검색.Focus()

    End Sub

    Private Sub bt전표내품명검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전표내품명검색.Click, bt전표내품명검색반복.Click, bt전표내품명검색종료.Click

        Dim nowRow As Integer = OilUtil.F전표품명검색(sender.Tag)

        If nowRow > -1 Then

            Call F셀편집이동(nowRow, 0)
            Me.fp.EditMode = False
            Me.bt전표내품명검색반복.Focus()

        End If

    End Sub

    Private Sub tb전표내품명검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb전표내품명검색.KeyUp

        If e.KeyCode = Keys.Return Then

            Me.bt전표내품명검색_Click(sender, e)

        End If

    End Sub

    Private Sub ctm계좌조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm계좌조회.Click

        F독립폼관리(New CustTeltaDex, "", False, False)

    End Sub


    Private Sub ctm발수주강제완료처리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm발수주강제완료처리.Click

        If config.x실험중 Then

            Call bt저장_Click(sender, e)

            Dim oilStatus As String = ""

            If ILUTIL.is매출계정(InWorkKind) = True Then

                oilStatus = "발주_매출완료"

            ElseIf ILUTIL.is매입계정(InWorkKind) = True Then

                oilStatus = "수주_매입완료"

            End If

            If oilStatus = "" Then

                MsgBox("해당전표는 매입매출형태가 아닙니다." & vbCrLf & vbCrLf & _
                       "이러한 경우에 해당하는 전표로는 제본작업, 물품거래, 세금계산서거래 전표가 있습니다.")
                Exit Sub

            End If

            Dim cn As New OleDb.OleDbConnection(ConnStr)
            cn.Open()

            Dim cm As OleDb.OleDbCommand = cn.CreateCommand()

            cm.CommandText = "UPDATE TIOBALTN SET Oil건강화로그='" & oilStatus & "', " & _
                                                  "ORDDT='" & DTOC(x가상시계, False, 0) & "' " & _
                             "WHERE gongnum=? AND Oil건강화로그=''"
            cm.Parameters.AddWithValue("@gongnum", Me.tb주문번호.Text.Trim)
            'Oil건강화로그: '' -> Oil건강화로그 컬럼이 비어있는 경우, 다른 프로세스에서 주문번호:jun_no=1, 넣었다면 수정불가. 

            cm.ExecuteNonQuery()

            cn.Close()

            MsgBox("주문번호 " & Me.tb주문번호.Text, MsgBoxStyle.Information, "강제완료처리")

        End If

    End Sub

    Private Sub ctm최근이메일발송내역조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm최근이메일발송내역조회.Click

        F최근이메일발송내역조회()

    End Sub


    Private Sub ctm달력폭고정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm달력폭고정.Click

        If Me.isFormLoad = False Then Exit Sub

        Me.ctm달력폭고정.Checked = Not Me.ctm달력폭고정.Checked
        cfg(configFile, StrIF(Me.ctm달력폭고정.Checked, "달력폭고정On", "달력폭고정Off"))

    End Sub

    Private Sub bt되돌리기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt되돌리기.Click

        Call F복사쓰기(Me.al되돌리기행, "", True)
        Me.al되돌리기행 = New ArrayList
        Me.bt되돌리기.Visible = False

    End Sub

    Private Sub fp_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp.TextTipFetch

        '-- Nothing Return

        If Me.fpS.RowCount = 0 Or e.Column <> f.pos("내품명", True, True) Then Exit Sub

        e.TipText = "내품명 : " & vbLf & Me.fpS.Cells(e.Row, e.Column).Text

        e.WrapText = True                 '-- 텍스트 줄바꿈의 여부를 나타냅니다.
        e.TipWidth = 500                  '-- 툴팁 박스의 너비를 설정합니다.
        e.ShowTip = True                  '-- 툴팁을 사용할것인지의 여부를 설정합니다.

    End Sub

    Private Sub ctm서명조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm서명조회.Click

        If config.x실험중 Then

            Dim cn As New OleDb.OleDbConnection(ConnStr)

            Try
                cn.Open()

                Dim query = "SELECT 전자서명" & _
                            " FROM 전표마스터" & _
                            " WHERE 전표번호=" & mJunNo & _
                            " AND ILJA=#" & YEAR4(mDate) & "#"

                Dim cm As New OleDb.OleDbCommand(query, cn)
                Dim rdata As Byte() = DirectCast(cm.ExecuteScalar(), Byte())
                Dim bi As Image = Nothing

                If rdata Is Nothing OrElse rdata.Length = 0 Then
                    MsgBox("서명 데이타가 없습니다.", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                Using ms As New System.IO.MemoryStream(rdata, 0, rdata.Length)
                    ms.Write(rdata, 0, rdata.Length)
                    bi = Image.FromStream(ms, True)

                End Using

                Dim frm As New ZoomImage(bi)
                frm.Text = "서명"
                frm.ShowDialog()

            Catch ex As Exception
                MsgBox("서명 출력 오류 발생..!", MsgBoxStyle.OkOnly)
            Finally
                cn.Close()
            End Try

        End If

    End Sub

    Private Sub ctm매입전표자동생성_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm매입전표자동생성.Click


        If Not MainUt.VIPnew유료(False) Then

            MsgBox("유료서비스입니다. " & _
                   "확인메뉴: <관리자모드>-<고객지원(365일연중무휴)>-<결제및서비스관련게시판>", MsgBoxStyle.OkOnly)

            Exit Sub

        End If

        Cursor = Cursors.WaitCursor

        If OilUtil.ctm매입전표자동생성() = True Then

            Me.F매입전표자동생성(True)

        End If

        Cursor = Cursors.Arrow

    End Sub

    Private Sub ctm실시간모든계좌조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm실시간모든계좌조회.Click

        If MainUt.다운로드_스크래핑모듈() = False Then Exit Sub

        F독립폼관리(New J_CustTeltaDex, "", False, False)

    End Sub

    Private Sub ctm경영박사온라인주문서_직원용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm경영박사온라인주문서_직원용.Click

        If Me.SaveData(False, False) = False Then

            Me.GoNextRow(True, True)

            Exit Sub ' 저장실패

        End If

        Dim s As String = ""

        s = "http://order.shop.example/erp_regist.asp?sdate=" & mDate & "&sno=" & mJunNo

        Process.Start("IExplore", s)

    End Sub


    Private Sub ctm카드내역조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm카드내역조회.Click

        If MainUt.다운로드_스크래핑모듈() = False Then Exit Sub

        F독립폼관리(New J_LandefenCard, "", False, False)

    End Sub

    Private Sub ctm단가재계산할인율_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm단가재계산할인율.Click

        Dim f할인율 As New Ask단가할인율

        If f할인율.ShowDialog() = DialogResult.OK Then

            If drVAL(f할인율.tb할인율.Text, True) > 0 Then

                Dim cn As New OleDb.OleDbConnection(ConnStr)

                cn.Open()

                Call F작업로그기록(cn, "할인율: " & f할인율.tb할인율.Text, "유통할인율 수정", False, mDate, mJunNo, "")

                cn.Close()

                Call OilUtil.F단가재계산할인율(CDec(drVAL(f할인율.tb할인율.Text, True)))

            End If

        End If

    End Sub

    Private Sub ctmDrTAX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmDrTAX.Click

        DrTAX부가세신고()

    End Sub

    Private Sub 베이스정보복사()

        aofl = InWorkKind
        aofp = InWork
        aofq = cb입력구분.SelectedIndex

    End Sub

    Private Sub 베이스정보붙여넣기()

        If config.x실험중 = True Then

            InWorkKind = aofl
            InWork = aofp
            aode = False
            cb입력구분.SelectedIndex = aofq

            Call GET마스터번호생성()

            aode = True
            Call F헤더버튼설정()

            mCust = CInt(CInt(mJi = mSa) = 0)

            Me.lb상호.Text = ""
            Me.lb지판.Text = ""
            Me.lb사원.Text = ""

        End If

    End Sub

End Class
