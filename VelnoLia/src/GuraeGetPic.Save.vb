Imports dzinternet
Imports System.Management
Imports System.Data.OleDb
Imports System.Math


Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form


    '************* 버튼 클릭 *************
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' The business number is tested twice through util.IDCHECK, once with False and once with
        ' True as the first argument. Only when both calls fail is the user warned, and answering
        ' Yes lets the save go on anyway.
        If tb사업자번호.Text.Trim <> "" Then
            If util.IDCHECK(False, tb사업자번호.Text, False) = False AndAlso util.IDCHECK(True, tb사업자번호.Text, False) = False Then
                If MsgBox("실존하지 않는 사업자 번호입니다." & vbCrLf & "그래도 저장하겠습니까?", vbYesNo, config.xAppName) = MsgBoxResult.No Then
                    tb사업자번호.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' An empty name stops the save without a message; focus just moves to the name box.
        If tb상호.Text.Trim = "" Then tb상호.Focus() : Exit Sub

        ' The duplicate check runs only when the name or the business number differs from s원상호 or
        ' s원사업자번호. A False result from F중복거래처검사 aborts the save.
        If s원상호 <> tb상호.Text Or s원사업자번호 <> tb사업자번호.Text Then
            If F중복거래처검사(n거래처코드, tb상호.Text, tb사업자번호.Text) = False Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim oConn As New OleDbConnection(config.ConnStr)
        ' The row is saved to the database 초기화1 read it from: the multi-connection entry when one is set.
        If n멀티커넥션 > 0 Then
            oConn = New OleDbConnection(CStr(config.al멀티커넥션(n멀티커넥션)(1)))
        End If
        Dim sSQL As String
        oConn.Open()

        sSQL = "SELECT * FROM CODE_GURAE WHERE CODE=" & n거래처코드
        da거래처 = New OleDbDataAdapter(sSQL, oConn)
        ' The command builder derives the UPDATE command from this SELECT, which is what lets
        ' da거래처.Update at the save step write the edited row back. The builder needs the selected
        ' table to expose a key column.
        tqc = New OleDbCommandBuilder(da거래처)
        dt거래처정보 = New DataTable
        Try
            da거래처.Fill(dt거래처정보)
        Catch
            oConn.Close()
            Throw
        End Try

        ' With no matching row, only the message is shown. The connection is closed and the
        ' method returns without setting DialogResult, so the form stays open.
        If dt거래처정보.Rows.Count = 0 Then
            oConn.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox("해당 코드의 거래처 정보가 없습니다.", vbCritical)
            Exit Sub
        Else
            Dim r As DataRow = dt거래처정보.Rows(0)

            ' Every text field passes through util.drLEFT with its own per-column length limit.
            r.Item("CODE_NAME") = util.drLEFT(tb상호.Text, 70)
            r.Item("CODE_NIQ") = util.drLEFT(tb비고4.Text, 4000)
            r.Item("CODE_IPADDR") = util.drLEFT(tb우편번호1.Text, 7)
            r.Item("CODE_URL") = util.drLEFT(tb주소1.Text, 150)
            r.Item("CODE_FILE") = util.drLEFT(tb주소2.Text, 150)
            r.Item("CODE_POS") = util.drLEFT(tb우편번호2.Text, 7)
            r.Item("CODE_KAME") = util.drLEFT(tb계좌.Text, 20)
            r.Item("CODE_LOGIN") = util.drLEFT(tb통장명.Text, 20)
            r.Item("CODE_SERVER") = util.drLEFT(tb예금주.Text, 20)
            r.Item("CODE_LASTLOG") = util.drLEFT(tb대표.Text, 40)
            r.Item("CODE_STOP") = util.drLEFT(tb부서.Text, 40)
            r.Item("CODE_ID") = util.drLEFT(tb담당.Text, 40)
            r.Item("CODE_PROBLEM") = util.drLEFT(tb업태.Text, 40)
            r.Item("CODE_SOLVE") = util.drLEFT(tb종목.Text, 40)
            r.Item("CODE_CAU") = util.drLEFT(tb팩스.Text, 30)
            r.Item("CODE_XX") = util.drLEFT(tb전화.Text, 30)
            r.Item("CODE_YY") = util.drLEFT(tb전화2.Text, 30)
            r.Item("CODE_ZZ") = util.drLEFT(tb사업자번호.Text, 14)
            r.Item("CODE_AA") = util.drLEFT(tb종번.Text, 4)

            ' The length limit for CODE_BB depends on config.xJIGWON: 100 when it is "지원",
            ' otherwise 14.
            If config.xJIGWON = "지원" Then
                r.Item("CODE_BB") = util.drLEFT(tb주민번호.Text, 100)
            Else
                r.Item("CODE_BB") = util.drLEFT(tb주민번호.Text, 14)
            End If

            r.Item("CODE_ORDER") = util.drLEFT(tb관리코드.Text, 40)
            r.Item("CODE_COMMENU") = util.drLEFT(tb이메일.Text, 255)
            r.Item("CODE_DAB") = util.drLEFT(tb휴대폰.Text, 30)
            r.Item("CODE_MONEY") = util.drVAL(tb황외상.Text, True)
            r.Item("CODE_MONEY1") = util.drVAL(tb적외상.Text, True)
            r.Item("CODE_PLUS") = util.DTOC4(dt등록.Value, False)
            r.Item("CODE_ETC") = cb디엠.SelectedIndex
            r.Item("CODE_ALC") = cb디엠발송지.SelectedIndex
            r.Item("CODE_JP") = cb부가세입력.SelectedIndex
            r.Item("CODE_JG") = cb발수주처리.SelectedIndex

            ' Columns not edited on this form are copied unchanged from the first row of dt거래처사본, so
            ' dt거래처사본 must hold at least one row.
            r.Item("CODE_ARP") = n거래처구분
            r.Item("CODE_ETC1") = dt거래처사본.Rows(0)("최근계약일")
            r.Item("CODE_ETC2") = dt거래처사본.Rows(0)("존속시작일")
            r.Item("CODE_ETC3") = dt거래처사본.Rows(0)("존속만료일")
            r.Item("CODE_ETC4") = dt거래처사본.Rows(0)("임대만료")
            r.Item("CODE_ETC5") = dt거래처사본.Rows(0)("대대료율")
            r.Item("CODE_ETC6") = dt거래처사본.Rows(0)("대수수료율")
            r.Item("CODE_ETC8") = util.NullToNum(dt거래처사본.Rows(0)("선수금"))
            r.Item("CODE_ETC9") = dt거래처사본.Rows(0)("최근수금일")
            r.Item("CODE_ETC10") = dt거래처사본.Rows(0)("최근갱신월")
            r.Item("CODE_IO") = dt거래처사본.Rows(0)("기타")
            r.Item("CODE_GUN") = dt거래처사본.Rows(0)("비고2")
            r.Item("CODE_GUNM") = dt거래처사본.Rows(0)("비고3")
            r.Item("CODE_GUNT") = dt거래처사본.Rows(0)("지급방법")

            r.Item("CODE_ETC11") = dt거래처사본.Rows(0)("대당비고")
            r.Item("CODE_ETC12") = dt거래처사본.Rows(0)("최종접속일")
            r.Item("CODE_ETC13") = util.NullToNum(dt거래처사본.Rows(0)("선수금1"))
            r.Item("CODE_ETC14") = util.NullToNum(dt거래처사본.Rows(0)("대대금1"))
            r.Item("CODE_ETC15") = util.NullToNum(dt거래처사본.Rows(0)("대당비고1"))
            r.Item("CODE_ETC16") = dt거래처사본.Rows(0)("유지보수기본료")
            r.Item("CODE_ETC17") = dt거래처사본.Rows(0)("유지보수만기일")
            r.Item("CODE_ETC18") = dt거래처사본.Rows(0)("유지보수계약금")

            r.Item("CODE_ETC19") = dt거래처사본.Rows(0)("유지보수수금일")
            r.Item("CODE_ETC20") = dt거래처사본.Rows(0)("유지보수적용월")
            r.Item("CODE_ETC21") = dt거래처사본.Rows(0)("소모품적용월")

            ' Copies 면1..면20 into CODE_Q1..CODE_Q20. For example, i = 3 maps 면3 to CODE_Q3.
            For i As Integer = 1 To 20
                r.Item("CODE_Q" + i.ToString) = dt거래처사본.Rows(0)("면" + i.ToString)
            Next

            ' In "수정" mode, this replaces the CODE_ETC12 value copied from dt거래처사본 above with the
            ' server clock, formatted as text.
            If s작업 = "수정" Then r.Item("CODE_ETC12") = Format(x서버시계, "yyyy년MM월dd일")
            ' The grade is stored one-based, so combo index 0 is saved as 1. The settings string
            ' below uses the same +1.
            r.Item("CODE_CODE") = cb단가등급.SelectedIndex + 1
            r.Item("CODE_GUBUN") = cb단가처리법.SelectedIndex
            r.Item("CODE_ETC22") = dt거래처사본.Rows(0)("연결계정")
            ' Any exception from setting CODE_LOCK is swallowed, so the rest of the save proceeds
            ' without that column.
            Try
                r.Item("CODE_LOCK") = util.drLEFT(tb위치.Text, 255)
            Catch ex As Exception
            End Try
            r = Nothing

            Try
                da거래처.Update(dt거래처정보)
                Dim sWL1 As String = ""
                ' After the update, the change log compares the first row of dt거래처원본 with the saved
                ' row column by column, by index. This only works if dt거래처원본 has the same column order
                ' as dt거래처정보.
                For a As Integer = 0 To dt거래처원본.Columns.Count - 1
                    Dim r1 As DataRow = dt거래처원본.Rows(0)
                    Select Case dt거래처원본.Columns(a).DataType.ToString.ToUpper
                        ' Numeric columns are compared as numbers after util.NullToNum instead of
                        ' as text. As a result, a decimal shown as "5.00" in one row and "5" in
                        ' the other is not logged as a change.
                        Case "SYSTEM.DECIMAL".ToUpper, "SYSTEM.INT32".ToUpper, "SYSTEM.DOUBLE".ToUpper
                            Dim s As String = r1(a).ToString
                            Dim s0 As String = dt거래처정보.Rows(0)(a).ToString
                            If util.NullToNum(r1(a)) <> util.NullToNum(dt거래처정보.Rows(0)(a)) Then
                                ' Each change appends "* [caption]-[old]-->[new" with no separator
                                ' between entries. For example, a name changed from A to B adds "*
                                ' [상호]-[A]-->[B".
                                sWL1 = sWL1 & "* " & "[" & dt거래처원본.Columns(a).Caption & "]" & "-[" & r1(a).ToString & "]-->[" & dt거래처정보.Rows(0)(a).ToString
                            End If
                        Case Else
                            If r1(a).ToString <> dt거래처정보.Rows(0)(a).ToString Then
                                sWL1 = sWL1 & "* " & "[" & dt거래처원본.Columns(a).Caption & "]" & "-[" & r1(a).ToString & "]-->[" & dt거래처정보.Rows(0)(a).ToString
                            End If
                    End Select
                    r1 = Nothing
                Next
                ' The log is written on the same open connection, before the Finally block closes
                ' it.
                F작업로그기록(oConn, n거래처코드 & "번 변경:" & s원상호 & "-" & tb상호.Text, "거래처" & s작업, False, "", 0, sWL1.Trim)
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message, vbCritical) : DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close() : Exit Sub
            Finally
                oConn.Close()
            End Try

            ' Both recently-read codes are reset to 0 after a successful save.
            xGurae최근읽은코드 = 0
            xDaeche최근읽은코드 = 0
            c상호 = tb상호.Text
            c관리코드 = tb관리코드.Text

            Dim sCfg As String = ""
            ' The remembered options are built as one string in a fixed order: the four combo
            ' indexes, the one-based grade, the checkbox value, then n지점선택, n사원고정 and n거래처구분. The whole
            ' string is stored under the key tqp.
            sCfg = util.TRA(cb디엠.SelectedIndex, , , -1, -1) & _
                   util.TRA(cb디엠발송지.SelectedIndex, , , -1, -1) & _
                   util.TRA(cb부가세입력.SelectedIndex, , , -1, -1) & _
                   util.TRA(cb발수주처리.SelectedIndex, , , -1, -1) & _
                   util.TRA(cb단가등급.SelectedIndex + 1, , , -1, -1)

            sCfg = sCfg & util.StrIF(ck선택사항기억.Checked, , )
            sCfg = sCfg & util.TRA(n지점선택, , , -1, -1)
            sCfg = sCfg & util.TRA(n사원고정, , , -1, -1)
            sCfg = sCfg & util.TRA(n거래처구분, , , -1, -1)

            util.cfg(tqp, sCfg)
        End If

        Me.Cursor = Cursors.Arrow
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' The count skips the record's own code, so keeping the current name does not count as a
    ''' duplicate. The name is passed as a parameter, while the code is concatenated into the SQL.
    ''' </summary>
    Private Sub bt중복검사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt중복검사.Click
        Dim oConn As New OleDbConnection(config.ConnStr)
        If n멀티커넥션 > 0 Then
            oConn = New OleDbConnection(CStr(config.al멀티커넥션(n멀티커넥션)(1)))
        End If
        oConn.Open()
        cmd거래처생성 = oConn.CreateCommand
        cmd거래처생성.CommandText = "SELECT COUNT(*) FROM CODE_GURAE WHERE CODE <> " & n거래처코드 & " AND CODE_NAME=?"
        cmd거래처생성.Parameters.AddWithValue("@CODE_NAME", tb상호.Text)
        ' Any count above zero means another record already uses this name.
        If cmd거래처생성.ExecuteScalar > 0 Then
            MsgBox("해당 코드의 거래처명은 이미 존재하므로 사용할 수 없습니다.")
        Else
            MsgBox("해당 거래처명은 다른 코드에 존재하지 않는 유니크한 값이므로, 사용할 수 있습니다.")
        End If
        oConn.Close()
    End Sub

    ''' <summary>
    ''' Both lookup buttons call the same routine; only the postal-code box and address box it fills
    ''' differ.
    ''' </summary>
    Private Sub 주소ENTER(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt우편번호찾기1.Click
        MAINUT3.ZipFind(tb우편번호1, tb주소1, True, False)
    End Sub

    Private Sub 주소ENTER2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt우편번호찾기2.Click
        MAINUT3.ZipFind(tb우편번호2, tb주소2, True, False)
    End Sub
    '**********************************************************************
End Class
