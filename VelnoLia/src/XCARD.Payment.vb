Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a gateway handle, passes in the encrypted request string, runs CARD_REQ and shows
    ''' one of three messages: 0 is success, -1000 is a communication error, anything else is
    ''' failure. It then returns a two-column Name/Value table with four rows read from the handle:
    ''' approval number, approved amount, tax-free amount and VAT. Exceptions are shown and
    ''' rethrown.
    ''' </summary>
    Private Function FirstData결제요청(ByVal 요청문 As String) As System.Data.DataTable
        Dim dt As New DataTable
        Dim fdk As Integer
        Dim ret As Integer = 0
        Try
            fdk = FirstDataDLL.FDK_Creat()
            FirstDataDLL.FDK_Input(fdk, "SERVER_ID", 요청문) '암호화된 결제요청문자열입력
            ret = FirstDataDLL.FDK_Execute(fdk, "CARD_REQ") '카드결제요청
            If ret = 0 Then  '결제성공또는실패시화면출력
                MsgBox("결제성공입니다")
            ElseIf ret = -1000 Then
                MsgBox("통신에러입니다")
            Else
                MsgBox("결제실패입니다")
            End If
            ' The table is built whatever the return code was, so a caller cannot rely on the
            ' table alone to tell success from failure.
            dt.Columns.Add(New System.Data.DataColumn("Name"))
            dt.Columns.Add(New System.Data.DataColumn("Value"))
            dt.Rows.Add("승인번호", FirstDataDLL.FDK_OutputSimple(fdk, "CARD_NO")) '실결제정보출력
            dt.Rows.Add("승인금액", FirstDataDLL.FDK_OutputSimple(fdk, "GD_MNY"))
            dt.Rows.Add("면세금액", FirstDataDLL.FDK_OutputSimple(fdk, "TAX_FREE_MNY"))
            dt.Rows.Add("부가세", FirstDataDLL.FDK_OutputSimple(fdk, "VAT_MNY"))


            ' The handle is destroyed only after all four outputs have been read from it, because
            ' FDK_OutputSimple reads from this handle.
            FirstDataDLL.FDK_Destroy(fdk)
            Return dt
        Catch ex As Exception
            MsgBox("FirstData에러" & ex.ToString)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Stores logo2.bmp from config.XDIR on the card reader under the name LOGO2. Card type 3 is
    ''' sent to a separate routine, and the 포스 setting chooses between two reader interfaces.
    ''' </summary>
    Private Sub bt로고저장_Click(sender As Object, e As EventArgs) Handles bt로고저장.Click

        ' Nothing is done on the master system.
        If util.IsMasterSystem Then Exit Sub


        Dim 카드기종 = util.cfg숫자("POS", "카드기종", "")


        If 카드기종 = 3 Then
            FirstData로고저장()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim msg As String
        Dim msg2 As String
        Dim LogoFILE As String
        Dim filename As String
        Dim 명령 As String
        Dim Result As Integer


        명령 = "LOGO2"
        filename = "LOGO2"

        LogoFILE = config.XDIR & "\logo2.bmp"

        ' Stops before any reader connection is made if the bitmap file is absent.
        If IO.File.Exists(LogoFILE) = False Then
            Cursor = Cursors.Arrow
            MsgBox("로고가 만들어지지 않았습니다.")
            Exit Sub
        End If

        ' Builds the request header from fixed control bytes, three zero bytes, the name LOGO2, a
        ' separator, then the bytes 0 and 1.
        msg = Chr(&H1C)
        msg &= Chr(&H45)
        msg &= Chr(0) & Chr(0) & Chr(0)
        msg &= "LOGO2"
        msg &= Chr(&H1C)
        msg2 &= Chr(&H42)
        msg &= Chr(0) & Chr(&H1)

        ' 포스 = 2 uses the KLoad/KReqPrint interface with a 4096-byte buffer. Any other value uses
        ' the epConnect/epReqPrint interface.
        If util.cfg숫자("POS", "포스", "") = 2 Then
            Dim bCandidate As Byte() = New Byte(4095) {}
            ' Loads the reader only once per session: the shared flag is set when KLoad returns 0
            ' or more, so later saves skip this step.
            If KiccDLL.is연결상태2015 = False Then
                Try

                    ' The configured port number plus one is passed, so a setting of 2 opens port
                    ' 3. The baud setting is converted through config.xKICCBaud.
                    Result = KiccDLL.KLoad(util.cfg숫자("xCOM", "포트", "") + 1, config.xKICCBaud(util.cfg숫자("xCOM", "보율", "")), bCandidate)

                    If Result >= 0 Then
                        KiccDLL.is연결상태2015 = True
                    Else
                        MsgBox("저장오류 - " & Result, MsgBoxStyle.Critical, "에러")
                        Cursor = Cursors.Arrow
                        Exit Sub
                    End If


                Catch er As Exception
                    MsgBox("연결오류 - " & er.Message, MsgBoxStyle.Critical, "에러")
                    Cursor = Cursors.Arrow
                    Exit Sub
                End Try
            End If

            명령 = "SAVE"
            ' The save request is sent twice. Only the second call's Result decides the message
            ' shown.
            Result = KiccDLL.KReqPrint(msg, 명령, filename, LogoFILE, bCandidate)
            명령 = "SAVE"
            Result = KiccDLL.KReqPrint(msg, 명령, filename, LogoFILE, bCandidate)

            Cursor = Cursors.Arrow
            If Result >= 0 Then
                MsgBox("로고 정보를 저장하였습니다.")
            Else
                MsgBox("로고 정보 저장실패. - " & Result)
            End If
        Else
            ' Connects, sends, disconnects, waits 3 seconds and repeats. In this interface only a
            ' Result of exactly 1 counts as success, not any value of 0 or more.
            Result = KiccDLL.epConnect(util.cfg숫자("XCOM", "포트", "") + 1, config.xKICCBaud(util.cfg숫자("XCOM", "보율", "")))
            명령 = "SAVE"
            Result = KiccDLL.epReqPrint(msg, util.prtLEN(msg), 명령, filename, LogoFILE)
            KiccDLL.epDisConnect()

            Threading.Thread.Sleep(3000)
            Result = KiccDLL.epConnect(util.cfg숫자("XCOM", "포트", "") + 1, config.xKICCBaud(util.cfg숫자("XCOM", "보율", "")))
            명령 = "SAVE"
            Result = KiccDLL.epReqPrint(msg, util.prtLEN(msg), 명령, filename, LogoFILE)
            KiccDLL.epDisConnect()
            Cursor = Cursors.Arrow
            If Result = 1 Then
                MsgBox("로고 정보를 저장하였습니다.")
            Else
                MsgBox("로고 정보 저장실패. - " & Result)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Treats the whole approved amount as tax-free, so the taxable amount and VAT are cleared.
    ''' </summary>
    Private Sub bt면세금액_Click(sender As Object, e As EventArgs) Handles bt면세금액.Click
        tb면세금액.Text = tb승인금액.Text
        tb과세금액.Text = ""
        tb부가세.Text = ""

    End Sub

    Private Sub bt과세금액_Click(sender As Object, e As EventArgs) Handles bt과세금액.Click
        tb면세금액.Text = ""

        Call 실행종료한다()

    End Sub

    ''' <summary>
    ''' Each click moves the VAT by 1 in the direction of the spinner. The taxable amount is then
    ''' recomputed as approved − tax-free − service charge − VAT. Example: 11000 approved, 0
    ''' tax-free, 0 service, VAT 1000; an up click gives VAT 1001 and taxable 9999.
    ''' </summary>
    Private Sub UpDown부가세_Click(sender As Object, e As EventArgs) Handles UpDown부가세.Click
        If util.IsMasterSystem Then Exit Sub


        ' A VAT of 0 is never nudged.
        If util.drVAL(tb부가세.Text, True) = 0 Then Exit Sub

        If UpDown부가세.Value > 0 Then
            tb부가세.Text = util.TRG(util.drVAL(tb부가세.Text, True) + 1, config.xxPICGUM, "")
        Else
            tb부가세.Text = util.TRG(util.drVAL(tb부가세.Text, True) - 1, config.xxPICGUM, "")
        End If

        Dim 과세금액 As Decimal = util.drVAL(tb승인금액.Text, True) - util.drVAL(tb면세금액.Text, True) - util.drVAL(tb봉사료.Text, True) - util.drVAL(tb부가세.Text, True)

        tb과세금액.Text = util.TRG(과세금액, config.xxPICGUM, "")
        ' Setting Value back to 0 makes the sign test on the next click reflect only that click.
        UpDown부가세.Value = 0

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so the cash-receipt group is shown exactly while the
    ''' cash-receipt option is checked.
    ''' </summary>
    Private Sub rd현금영수증_CheckedChanged(sender As Object, e As EventArgs) Handles rd신용카드.CheckedChanged, rd현금영수증.CheckedChanged


        gb현금영수증.Visible = rd현금영수증.Checked

    End Sub

    ''' <summary>
    ''' Zero-rated sale: VAT is set to 0 and the taxable amount becomes approved − tax-free −
    ''' service charge. Example: 11000 − 0 − 500 gives 10500.
    ''' </summary>
    Private Sub bt영세_Click(sender As Object, e As EventArgs) Handles bt영세.Click
        tb부가세.Text = 0

        Dim 과세금액 As Decimal = util.drVAL(tb승인금액.Text, True) - util.drVAL(tb면세금액.Text, True) - util.drVAL(tb봉사료.Text, True) - util.drVAL(tb부가세.Text, True)


        tb과세금액.Text = util.TRG(과세금액, config.xxPICGUM, "")

    End Sub

    ''' <summary>
    ''' Prints a receipt for the active grid row, but only when that row is a cancellation and an
    ''' approval number has been entered.
    ''' </summary>
    Private Sub bt미니영수증인쇄_Click(sender As Object, e As EventArgs) Handles bt미니영수증인쇄.Click
        If util.IsMasterSystem Then Exit Sub

        If fpS.RowCount = 0 Then Exit Sub


        Dim 선택행 = fpS.ActiveRowIndex


        If tb승인번호.Text.Trim = "" Then
            MsgBox("승인번호을 입력하셔야 합니다.", MsgBoxStyle.Critical, "에러")
            Exit Sub
        End If

        Dim 승인구분 As Object = fpS.Cells(선택행, atph.pos("승인구분", True, True)).Text

        If 승인구분 <> "취소" Then
            MsgBox("전표단위 인쇄는 취소정보만 가능합니다.", MsgBoxStyle.Information, "알림")
            Exit Sub

        End If

        ' The terminal object receives the slip date, slip number and seller from the row. Its
        ' flags limit printing to cancellation details for a composite approval. The card result
        ' carries only the approval number taken from the row.
        Dim page As C카드단말기 = New C카드단말기
        page.mDate = util.DTOC(dt승인일.Value, False, 0)
        page.mJunNo = util.drVAL(fpS.Cells(선택행, atph.pos("전표번호", True, True)).Text, True)
        page.p판매처 = util.drVAL(fpS.Cells(선택행, atph.pos("판매처", True, True)).Text, True)
        page.XCARD_승인_취소내역정보만인쇄 = True


        page.is복합결재승인only = True

        Dim result As sCardResult

        result.CARD_OK_NO = fpS.Cells(선택행, atph.pos("승인번호", True, True)).Text
        page.pCardResult = result


        ' With card type 2, the reader is connected first if the shared connection flag is still
        ' false.
        If util.cfg숫자("POS", "카드기종", "") = 2 AndAlso KiccDLL.is연결상태2015 = False Then
            Dim page2015 As New Kicc2015
            page2015.Connect()
        End If
        page.CARD영수증인쇄(True, False)

    End Sub

    ''' <summary>
    ''' Changes the business registration number on the right-clicked slip to one of the configured
    ''' multiple suppliers, after the user confirms.
    ''' </summary>
    Private Sub ctm사용사업자변경_Click(sender As Object, e As EventArgs) Handles ctm사용사업자변경.Click
        If util.IsMasterSystem Then Exit Sub
        Dim 선택행 = fpS.ActiveRowIndex
        ' Requires the active row to be selected at column 0; otherwise only a notice is shown.
        If fpS.IsSelected(선택행, 0) = False Then
            util.SIGN("오른쪽버튼을 클릭하실 경우, 행이 선택되고 실행가능합니다.", 2, "알림", True, False, True)
            Exit Sub
        End If
        ' CInt throws if the slip-number cell is empty or not numeric.
        Dim 전표번호 As Integer = CInt(fpS.Cells(선택행, atph.pos("전표번호", True, True)).Text)
        Dim 전표코드 = fpS.Cells(선택행, atph.pos("전표코드", True, True)).Text
        Dim 전표일자 = fpS.Cells(선택행, atph.pos("전표일자", True, True)).Text

        Dim f As New AskMuiltiSaup
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The number is the second element of the chosen entry in config.xl복수공급자. A blank
            ' value cancels the change.
            Dim 사업자 = config.xl복수공급자(f.cb복수공급자선택.SelectedIndex)(1).ToString.Trim

            If 사업자 = "" Then Exit Sub
            If MsgBox(전표코드 & "을 " & 사업자 & "로 변경하시겠습니까?", MsgBoxStyle.YesNo, "사용사업자변경") = MsgBoxResult.Yes Then

                Dim conn As New OleDb.OleDbConnection(config.ConnStr)
                Dim cmd As OleDb.OleDbCommand

                conn.Open()
                Try
                    cmd = conn.CreateCommand
                    ' Every buy row with this slip number is updated. The new number is passed as a
                    ' parameter, and the slip number is concatenated into the text.
                    cmd.CommandText = "update buy set 사업자등록번호=? where 전표번호=" & 전표번호
                    cmd.Parameters.AddWithValue("@사업자등록번호", 사업자)


                    cmd.ExecuteNonQuery()

                    로그작업(conn, 전표일자)
                Finally
                    ' Closed only after 로그작업 has used the same open connection with the slip date.
                    conn.Close()
                End Try

            End If

        End If

    End Sub

End Class
