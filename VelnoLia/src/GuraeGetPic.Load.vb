' A partial form for viewing or editing a customer (거래처) record. DbAppend inserts a new record on
' its own connection and transaction, and returns the number read back by a follow-up scalar
' query, or 0 on failure. The Load handler first sets colors, combo sources and visibility from
' config, then calls 초기화1 to fill the controls. It then hooks TextChanged on the top-level text
' boxes. After loading, any text edit sets is수정됨, and FormClosing uses that flag to ask before
' discarding changes.
Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Event_textBox_TextChanged once loading is done. FormClosing reads it to decide
    ''' whether to prompt.
    ''' </summary>
    Private is수정됨 As Boolean
    ''' <summary>
    ''' Stays False until the end of the Load handler, so text filled during setup does not count as
    ''' an edit.
    ''' </summary>
    Private is로드완료 As Boolean
    Private cmd거래처생성 As System.Data.OleDb.OleDbCommand
    Private s작업 As String
    Private n거래처코드 As Integer
    Private n멀티커넥션 As Integer
    ''' <summary>
    ''' A settings string stored under the key tqp. DbAppend reads it as fixed-position slices
    ''' through util.SUBS(start, length).
    ''' </summary>
    Private s환경값 As String
    Private tqp As String

    ''' <summary>
    ''' Returns 0 when anything inside the transaction throws; otherwise returns the scalar result
    ''' read after the insert.
    ''' </summary>
    Public Function DbAppend(ByVal p거래처명 As String, Optional ByVal p전화 As String = "", Optional ByVal p관리코드 As String = "", Optional ByVal p우편번호 As String = "", Optional ByVal p주소 As String = "", Optional ByVal p휴대폰 As String = "", Optional ByVal p이메일 As String = "", Optional ByVal whichTab As Integer = 0) As Integer
        Dim xIDX_R As Integer = CInt(util.cfg숫자("", "", ""))
        s환경값 = util.cfgRead(tqp, "", "")
        If s환경값 = "" Then s환경값 = ""
        ' The slices used are position 1, 2 and 4 (one character each), 5 (two), 7 (one), 8
        ' (three), 11 (six) and 17 (four).
        Dim xTableON거래처명 As Integer = CInt(util.drVAL(util.SUBS(s환경값, 1, 1), True))
        Dim xTableON직원 As Integer = CInt(util.drVAL(util.SUBS(s환경값, 2, 1), True))
        Dim xTableON특이사항 As Integer = xIDX_R
        Dim xTableON거래처구분 As Integer = CInt(util.drVAL(util.SUBS(s환경값, 4, 1), True))
        Dim xTableON지번 As Integer = CInt(util.drVAL(util.SUBS(s환경값, 5, 2), True))

        Dim xAUTO_DMA2H As Integer = CInt(util.drVAL(util.SUBS(s환경값, 7, 1), True))
        Dim xDMA2H_CUST_TYPE As Integer = CInt(util.drVAL(util.SUBS(s환경값, 8, 3), True))
        Dim xDMA2H_G단가구분 As Integer = CInt(util.drVAL(util.SUBS(s환경값, 11, 6), True))
        Dim xPAY_T As Integer = CInt(util.drVAL(util.SUBS(s환경값, 17, 4), True))

        ' A xPAY_T of 10 or more, or a xAUTO_DMA2H of 0, resets the flags to defaults. For
        ' example, xPAY_T = 12 with whichTab = 2 ends as xPAY_T = 1, while whichTab = 4 gives 0.
        If (xPAY_T >= 10 OrElse xAUTO_DMA2H = 0) Then
            xTableON거래처명 = 0
            xTableON직원 = 0
            xTableON특이사항 = 0
            xTableON거래처구분 = 0
            xTableON지번 = 6
            xDMA2H_CUST_TYPE = 0
            xDMA2H_G단가구분 = 0
            xPAY_T = If(whichTab = 4, 0, 1)
        End If
        ' This repeats the reset for xAUTO_DMA2H = 0 but leaves xPAY_T as the previous block set
        ' it.
        If Not (xAUTO_DMA2H = 0) Then
        Else
            xTableON거래처명 = 0
            xTableON직원 = 0
            xTableON특이사항 = 0
            xTableON거래처구분 = 0
            xTableON지번 = 6
            xDMA2H_CUST_TYPE = 0
            xDMA2H_G단가구분 = 0
        End If
        If (xTableON지번 <= 0) Then xTableON지번 = 6
        ' When this setting is 1, the customer type and grade come from config.xProFile (positions
        ' 1 and 6, five characters each) instead of the settings string.
        If (util.cfg숫자("", "", "") = 1) Then
            xDMA2H_CUST_TYPE = CInt(util.drVAL(util.SUBS(config.xProFile, 1, 5), True))
            xDMA2H_G단가구분 = CInt(util.drVAL(util.SUBS(config.xProFile, 6, 5), True))
        End If
        Dim v_conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        v_conn.Open()
        cmd거래처생성 = v_conn.CreateCommand()

        Dim tran As System.Data.OleDb.OleDbTransaction
        ' Start a local transaction
        tran = v_conn.BeginTransaction()
        ' Assign transaction object for a pending local transaction
        cmd거래처생성.Transaction = tran

        Dim xIdx_NO As Integer
        Try
            ' When util.drAT returns a positive value for the name, a message is shown and the
            ' name is rewritten through util.STRT before the insert.
            If util.drAT("", p거래처명, False) > 0 Then
                MsgBox("", MsgBoxStyle.Critical) : p거래처명 = util.STRT(p거래처명, "", "")
            End If
            ' The numeric settings are concatenated into the command text. The user values are
            ' bound positionally, so the AddWithValue calls must follow the order of the "?"
            ' placeholders.
            cmd거래처생성.CommandText = "" & "?" & "" & "?" _
                    & "" & xPAY_T & "" & xIDX_R _
                    & "" & xTableON거래처명 & "" & xTableON직원 & "" & xTableON거래처구분 & "" & xTableON지번 & "" & "?" _
                    & "" & "?" & "" & "?" & "" & "?" & "" & "?" _
                    & "" & xDMA2H_CUST_TYPE & "" & xDMA2H_G단가구분 & ""
            ' If(x, "") turns a Nothing argument into an empty string.
            cmd거래처생성.Parameters.AddWithValue("?", If(p거래처명, ""))
            cmd거래처생성.Parameters.AddWithValue("?", If(p관리코드, ""))
            cmd거래처생성.Parameters.AddWithValue("?", If(p전화, ""))
            cmd거래처생성.Parameters.AddWithValue("?", If(p우편번호, ""))
            cmd거래처생성.Parameters.AddWithValue("?", If(p주소, ""))
            cmd거래처생성.Parameters.AddWithValue("?", If(p휴대폰, ""))
            cmd거래처생성.Parameters.AddWithValue("?", If(p이메일, ""))
            cmd거래처생성.ExecuteNonQuery()
            ' The parameters are cleared so the same command, still in the transaction, can run
            ' the follow-up scalar query; that query runs before the commit.
            cmd거래처생성.Parameters.Clear()
            cmd거래처생성.CommandText = ""
            ' A DBNull or Nothing result makes CInt throw, which rolls back the insert and returns
            ' 0.
            xIdx_NO = CInt(cmd거래처생성.ExecuteScalar())
            tran.Commit()
        Catch ex As Exception
            ' Rollback has its own Try, so a rollback failure is only written to the console.
            Try
                MsgBox(ex.Message)
                tran.Rollback()
            Catch ex2 As Exception
                If Not tran.Connection Is Nothing Then
                    Console.WriteLine("" & ex.GetType().ToString() & "")
                End If
                Console.WriteLine("" & ex2.ToString() & "")
            End Try
            xIdx_NO = 0
        End Try
        v_conn.Close()
        Return xIdx_NO
    End Function

    ''' <summary>
    ''' Closing is blocked when 이메일체크 returns False. It is also blocked when there are edits, the
    ''' result is not OK, and the user answers No.
    ''' </summary>
    Private Sub FormClosing이벤트_검사등(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If 이메일체크() = False Then
            e.Cancel = True
            Exit Sub
        End If
        If (is수정됨 = True AndAlso DialogResult <> System.Windows.Forms.DialogResult.OK) _
                AndAlso MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub Load이벤트_속성등(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        config.x모달창카운트 += 1
        If (config.cfgFCOLOR = 0) Then
            BackColor = System.Drawing.SystemColors.Control
        Else
            BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(BackColor, bt구분찾기, bt기타, bt연간거래, bt우편번호찾기1, bt우편번호찾기2 _
                        , bt저장, bt중복검사, bt취소 _
                        , bt사진찾기, bturl입력, bt사진확대, bt사진삭제)
        End If
        cb디엠.DataSource = New String() {"", "", ""}
        cb디엠발송지.DataSource = New String() {"", ""}
        cb부가세입력.DataSource = config.a부가세구분
        cb발수주처리.DataSource = New String() {"", ""}
        cb단가등급.DataSource = config.a단가등급
        cb단가처리법.Items.Clear()
        cb단가처리법.Items.Add("")
        If MainUt.F특수업종(5) AndAlso util.cfg숫자("", "", "") = 1 Then
            For i As Integer = 0 To config.a단가처리법.Length - 1
                cb단가처리법.Items.Add(config.a단가처리법(i))
            Next
        Else
            cb단가처리법.Items.Add("")
        End If
        bt관리카드.Visible = MainUt.F특수업종(11)
        tb황외상.Visible = util.BooIF(util.cfg숫자("", "", "") = 0, True, False)
        tb적외상.Visible = util.BooIF(util.cfg숫자("", "", "") = 0, True, False)
        s환경값 = util.cfgRead(tqp, "", "")
        If s환경값 = "" Then s환경값 = ""
        ck선택사항기억.Checked = util.BooIF(util.SUBS(s환경값, 7, 1) = "", True, False)

        If util.cfg숫자("", "", "") = 1 Then
            rd도로명검색5.Checked = True
        ElseIf util.cfg숫자("", "", "") = 2 Then
            rd도로명검색5.Checked = True
        Else
            rd지번검색.Checked = True
        End If
        If n멀티커넥션 > 0 Then
            Me.Text = "" & s작업 & "" & n거래처코드 & "" & util.STRZERO(n멀티커넥션, 2) & "" & config.al멀티커넥션(n멀티커넥션)(2)
        Else
            Me.Text = "" & s작업 & "" & n거래처코드 & ""
        End If
        초기화1()
        gb직원.Visible = False
        F필드명표시() : tqz()
        If util.cfg숫자("", "", "") = 1 AndAlso MainUt.F특수업종(11) Then ctm거래관리카드팝업_Click(sender, e)

        '거래처 입력화면에서 텍스트가 변경 되었는지 체크
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                AddHandler ctrl.TextChanged, AddressOf Event_textBox_TextChanged
            Else

            End If
        Next
        is로드완료 = True
    End Sub

    Private Sub Event_textBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If is로드완료 = False Then Exit Sub
        is수정됨 = True
    End Sub
End Class
