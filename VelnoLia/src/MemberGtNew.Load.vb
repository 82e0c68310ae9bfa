Option Strict Off
Option Explicit On
Imports LormeLia.cimp
Partial Public Class MemberGtNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing is blocked when 이메일체크 returns False. When text has been edited (is수정됨) and the result
    ''' is not OK, a Yes/No prompt appears and No keeps the form open. bt저장 sets OK before Close, so
    ''' a successful save closes without asking, while bt취소 and a failed save still prompt.
    ''' </summary>
    Private Sub MemberGtNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If 이메일체크() = False Then e.Cancel = True : Exit Sub
        If is수정됨 = True AndAlso Me.DialogResult <> DialogResult.OK Then
            If MsgBox("변경된 사항이 있습니다", MsgBoxStyle.YesNo, MUV("VqhPkCjA")) = MsgBoxResult.No Then
                e.Cancel = True : Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' When Mdi_Main.bWebServer is "1", the method returns at once: no record is loaded, no change
    ''' handlers are attached, and agtm stays False.
    ''' </summary>
    Private Sub MemberGtNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Mdi_Main.bWebServer = "1" Then Exit Sub
        Me.KeyPreview = True
        Me.cb이메일.SelectedIndex = 0
        ' The order of this array matters because the gender column stores cb성별.SelectedIndex: 0
        ' is 남 and 1 is 여.
        cb성별.DataSource = New String() {"남", "여"}
        Me.Text = "회원정보 [" & agtn & "] - " & n회원번호 & "번 회원"
        ' The record loads before the TextChanged handlers are attached and before agtm is set, so
        ' filling the fields does not mark the form as changed.
        LoadMember()
        Dim con As Control
        ' Only controls placed directly on the form are walked, so text boxes inside a container
        ' never get ChangeCheck.
        For Each con In Me.Controls
            If TypeOf con Is TextBox Then
                AddHandler con.TextChanged, AddressOf ChangeCheck
            End If
        Next
        ' From here on, any edit in a hooked text box sets is수정됨.
        agtm = True
    End Sub

    ''' <summary>
    ''' Edits are ignored until Load has finished. Once is수정됨 is set, FormClosing asks before
    ''' discarding changes. Nothing shown here resets it to False.
    ''' </summary>
    Private Sub ChangeCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        If agtm = False Then Exit Sub
        is수정됨 = True
    End Sub

    Private Sub LoadMember()
        If Mdi_Main.bWebServer = "1" Then Exit Sub
        ' The MUV result is joined with the record number n회원번호 to form the select text. Fill opens
        ' and closes conn자료 itself.
        da자료 = New OleDb.OleDbDataAdapter(MUV("uemvMFRA") & n회원번호, conn자료)
        dt자료 = New DataTable
        da자료.Fill(dt자료)
        ' When no row matches n회원번호, the message is shown and the form closes with Cancel.
        If dt자료.Rows.Count = 0 Then
            MsgBox(MUV("aZdOPv3p/ODet9xsPf3hOFt8HN4vDGLVs7waOenokPlhKF7ysoIva18a"), MsgBoxStyle.Critical, Nothing)
            Me.DialogResult = DialogResult.Cancel : Me.Close()
        Else
            With dt자료.Rows(0)
                tb성명.Text = util.NullToStr(.Item(MUV("WACs")))
                tb관리코드.Text = util.NullToStr(.Item(MUV("CFyXUjEm")))
                tb직장.Text = util.NullToStr(.Item(MUV("XVwwMz7tNQ==")))

                tb부서.Text = util.NullToStr(.Item(MUV("Zd9ktw==")))
                tb직책.Text = util.NullToStr(.Item(MUV("3TiA9A==")))
                tb직위.Text = util.NullToStr(.Item(MUV("3TiABw==")))

                tb전화.Text = util.NullToStr(.Item(MUV("kRNqNHP8")))                    '전화
                tb휴대폰.Text = util.NullToStr(.Item(MUV("eIb2zi7AzyQ=")))                 '휴대폰
                tb팩스.Text = util.NullToStr(.Item(MUV("bOqybS7/uj8=")))                   '팩스

                tb특이사항.Text = util.NullToStr(.Item(MUV("VKTHZwv6F7Mo2U8QpROf")))            '가족관계

                ' Dates are stored as text and parsed with util.CTOD. When the value differs from
                ' the current one, assigning dt결혼 and dt생일 fires their ValueChanged handlers.
                dt등록.Value = util.CTOD(util.NullToStr(.Item(MUV("UTy24y3wOYH/wuzrLD+T4A=="))))
                dt결혼.Value = util.CTOD(util.NullToStr(.Item(MUV("SuYhr3SYbs7CRNB+xTNPTQ=="))))           '결혼일

                ' Setting dt생일 makes dt생일_ValueChanged write a computed lunar date into tb생일음력.
                ' The stored lunar text assigned further down then replaces that computed value.
                dt생일.Value = util.CTOD(util.NullToStr(.Item(MUV("SuYhr361YIw="))))
                tb이메일.Text = util.NullToStr(.Item(MUV("1+x0RQbJyLc=")))

                ' NullToNum's result is assigned straight to Text; with Option Strict Off it is
                ' converted implicitly.
                tb가족수.Text = util.NullToNum(.Item(MUV("WjdIVQ==")))                         '가족수
                tb자녀수.Text = util.NullToNum(.Item(MUV("4b1dxQ==")))                         '자녀수
                tb자녀나이.Text = util.NullToNum(.Item(MUV("4b1dxTdhKA==")))                     '자녀나이

                tb우편번호1.Text = util.NullToStr(.Item(MUV("/+YDR8XxwYQzbQ==")))                   '우편번호
                tb우편번호2.Text = util.NullToStr(.Item(MUV("/+YDR8XxwYQzQAk=")))                  '우편번호2

                tb주소1.Text = util.NullToStr(.Item(MUV("35ccSQ==")))                     '주소1
                tb주소2.Text = util.NullToStr(.Item(MUV("35ccSSk=")))                     '주소2

                tb메모.Text = util.NullToStr(.Item(MUV("ZdAYzA==")))                                    '메모

                tb비고1.Text = util.NullToStr(.Item(MUV("iAaE6D3Ry9c=")))
                tb비고2.Text = util.NullToStr(.Item(MUV("iAaE6D3Ty9c=")))
                tb비고3.Text = util.NullToStr(.Item(MUV("iAaE6D3Uy9c=")))
                tb비고4.Text = util.NullToStr(.Item(MUV("iAaE6D3Vy9c=")))

                tb위치.Text = util.NullToStr(.Item(MUV("3USH1DLXV/Y=")))

                tb생일음력.Text = util.NullToStr(.Item(MUV("SuYhr3R8MQ==")))                      '생일음력

                ' The stored ages are loaded first so that CalcAge can compare them and rewrite
                ' the boxes only if they differ.
                tb나이.Text = util.NullToNum(.Item(MUV("/0h7")))                            '나이
                tb나이2.Text = util.NullToNum(.Item(MUV("/0h723")))                           '나이2

                ' The stored number must be a valid index for the two-item list, either 0 or 1, or
                ' -1 for no selection.
                cb성별.SelectedIndex = Convert.ToInt32(util.NullToNum(.Item(MUV("3yYqUw=="))))
                ' agtq is read here and written back unchanged on save. A positive value also sets
                ' agtx to False.
                agtq = Convert.ToInt32(util.NullToNum(.Item(MUV("xDefcw=="))))
                If agtq > 0 Then
                    agtx = False
                End If
            End With

            ' CalcAge and CalcMarriageYears run once more explicitly, because the date handlers
            ' only fire when a picker's value actually changed.
            CalcAge()
            CalcMarriageYears()

            If tb위치.Text.Length > 0 Then
                ' Any exception from setting the picture location is swallowed, so a bad path
                ' leaves the picture empty without stopping the load.
                Try
                    pb품목사진.ImageLocation = tb위치.Text
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The birthday is formatted with util.DTOC4 and passed to MainUt.NAI twice, with modes 1 and
    ''' 2, to fill tb나이 and tb나이2.
    ''' </summary>
    Private Sub CalcAge()
        '   나이계산 적용
        Dim dateBirthday As String = util.DTOC4(dt생일.Value, False)
        Dim age As Integer
        Dim age2 As Integer
        age = MainUt.NAI(dateBirthday, 1)
        age2 = MainUt.NAI(dateBirthday, 2)

        ' Val of an empty box is 0. When both values already match, the boxes are left untouched.
        ' For example, stored 35 and 34 against computed 35 and 34 writes nothing.
        If age = Val(tb나이.Text) And age2 = Val(tb나이2.Text) Then
            Exit Sub
        End If

        ' The integers are converted to text implicitly.
        tb나이.Text = age
        tb나이2.Text = age2

    End Sub

    ''' <summary>
    ''' Mode 1 and mode 2 of MainUt.NAI on the marriage date are each formatted by util.TRA and then
    ''' joined. tb결혼후 is display only and is never saved.
    ''' </summary>
    Private Sub CalcMarriageYears()
        Dim sDa As String = util.DTOC4(dt결혼.Value, False)
        tb결혼후.Text = util.TRA(MainUt.NAI(sDa, 1), MUV("DA=="), MUV("solUKQ=="), TriState.True, TriState.True) & MUV("6AE=") & util.TRA(MainUt.NAI(sDa, 2), MUV("DA=="), MUV("soh5GQA="), TriState.True, TriState.True)
    End Sub

    ''' <summary>
    ''' Text boxes use ReadOnly, while date pickers, the combo box and buttons use Enabled, so those
    ''' take the inverse of v_bool. True locks every editable field; tb결혼후 is not included.
    ''' </summary>
    Private Sub SetReadOnly(ByVal v_bool As Boolean)
        If Mdi_Main.bWebServer = "1" Then Exit Sub
        tb성명.ReadOnly = v_bool
        tb관리코드.ReadOnly = v_bool
        tb직장.ReadOnly = v_bool

        tb부서.ReadOnly = v_bool
        tb직책.ReadOnly = v_bool
        tb직위.ReadOnly = v_bool

        tb전화.ReadOnly = v_bool
        tb휴대폰.ReadOnly = v_bool
        tb팩스.ReadOnly = v_bool

        tb특이사항.ReadOnly = v_bool

        dt등록.Enabled = Not v_bool
        dt결혼.Enabled = Not v_bool
        dt생일.Enabled = Not v_bool
        tb생일음력.ReadOnly = v_bool
        tb이메일.ReadOnly = v_bool

        tb나이.ReadOnly = v_bool
        tb나이2.ReadOnly = v_bool

        tb가족수.ReadOnly = v_bool
        tb자녀수.ReadOnly = v_bool
        tb자녀나이.ReadOnly = v_bool
        cb성별.Enabled = Not v_bool

        tb우편번호1.ReadOnly = v_bool
        tb주소1.ReadOnly = v_bool
        tb주소2.ReadOnly = v_bool
        tb우편번호2.ReadOnly = v_bool

        tb메모.ReadOnly = v_bool

        tb비고1.ReadOnly = v_bool
        tb비고2.ReadOnly = v_bool
        tb비고3.ReadOnly = v_bool
        tb비고4.ReadOnly = v_bool

        tb위치.ReadOnly = v_bool

        bt중복검사.Enabled = Not v_bool

        bt우편번호1.Enabled = Not v_bool
        bt우편번호2.Enabled = Not v_bool

        bt사진찾기.Enabled = Not v_bool
        bturl입력.Enabled = Not v_bool
        bt사진삭제.Enabled = Not v_bool

    End Sub

    ''' <summary>
    ''' Any birthday change refreshes both the lunar text and the ages.
    ''' </summary>
    Private Sub dt생일_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt생일.ValueChanged
        tb생일음력.Text = util.SunToMoon(dt생일.Value)
        CalcAge()
    End Sub

    Private Sub dt결혼_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt결혼.ValueChanged
        CalcMarriageYears()
    End Sub

    Private Sub tb생일음력_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb생일음력.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter converts the lunar text to a solar date. Assigning the picker then
            ' fires dt생일_ValueChanged, which rewrites tb생일음력 from the new date, so the typed text
            ' is replaced by its converted form.
            dt생일.Value = util.CTOD(util.MoonToSun(tb생일음력.Text))
            CalcAge()
        End If
    End Sub

    ''' <summary>
    ''' The Cancel result still lets FormClosing prompt when there are unsaved edits.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel : Me.Close()
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' A blank name moves focus to tb성명 and saves nothing.
        If Mdi_Main.bWebServer = "1" Then Exit Sub ' 사내에서는 통과
        '20070213
        If tb성명.Text.Trim = "" Then tb성명.Focus() : Exit Sub

        '20210220 중복사원 점검 후 추가
        If ItemUT.F중복사원명함검사("", n회원번호, tb성명.Text, Me.CHAIN_CUST항목추가) = False Then
            ' Saving stops when the duplicate check on name and n회원번호, with CHAIN_CUST항목추가 as the
            ' last argument, returns False.
            Exit Sub
        Else
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The row is fetched again with a fresh adapter. The OleDbCommandBuilder derives the
        ' update command from this select, and that needs the select to return the table's key
        ' column.
        da자료 = New OleDb.OleDbDataAdapter(MUV("eYmNR7ZFLTDYUFUCCqK4U9IKLch5VRQBz5I=") & n회원번호, conn자료)
        cb자료 = New OleDb.OleDbCommandBuilder(da자료)
        dt자료 = New DataTable
        da자료.Fill(dt자료)
        If dt자료.Rows.Count = 0 Then
            MsgBox(MUV("aZdOPv3p/ODet9xsPf3hOFt8HN4vDGLVs7waOenokPlhKF7ysoIva18a"), MsgBoxStyle.Critical, Nothing)
            Me.Cursor = Cursors.Default
            Me.DialogResult = DialogResult.Cancel : Me.Close()
            Exit Sub
        Else
            With dt자료.Rows(0)
                ' Each value is cut with util.drLEFT to a fixed length before storing, for example
                ' 40 for the name and 4000 for the memo.
                .Item(MUV("WACs")) = util.drLEFT(tb성명.Text, 40)
                .Item(MUV("CFyXUjEm")) = util.drLEFT(tb관리코드.Text, 40)
                .Item(MUV("XVwwMz7tNQ==")) = util.drLEFT(tb직장.Text, 40)

                .Item(MUV("Zd9ktw==")) = util.drLEFT(tb부서.Text, 19)
                .Item(MUV("3TiA9A==")) = util.drLEFT(tb직책.Text, 8)
                .Item(MUV("3TiABw==")) = util.drLEFT(tb직위.Text, 8)

                .Item(MUV("kRNqNHP8")) = util.drLEFT(tb전화.Text, 30)                     '전화
                .Item(MUV("eIb2zi7AzyQ=")) = util.drLEFT(tb휴대폰.Text, 30)                  '휴대폰

                .Item(MUV("bOqybS7/uj8=")) = util.drLEFT(tb팩스.Text, 16)                    '팩스
                .Item(MUV("VKTHZwv6F7Mo2U8QpROf")) = util.drLEFT(tb특이사항.Text, 20)            '가족관계


                ' The email first has the MUV text replaced by an empty string, and is then cut to
                ' 30.
                .Item(MUV("1+x0RQbJyLc=")) = util.drLEFT(util.STRT(tb이메일.Text, MUV("T+k="), ""), 30)             '이메일


                .Item(MUV("/+YDR8XxwYQzbQ==")) = util.drLEFT(tb우편번호1.Text, 7)               '우편번호
                .Item(MUV("/+YDR8XxwYQzQAk=")) = util.drLEFT(tb우편번호2.Text, 7)               '우편번호2

                .Item(MUV("35ccSQ==")) = util.drLEFT(tb주소1.Text, 80)                  '주소1
                .Item(MUV("35ccSSk=")) = util.drLEFT(tb주소2.Text, 80)                  '주소2

                '20040808
                .Item(MUV("ZdAYzA==")) = util.drLEFT(tb메모.Text, 4000)                               '메모

                .Item(MUV("iAaE6D3Ry9c=")) = util.drLEFT(tb비고1.Text, 60)                 '회사전화
                .Item(MUV("iAaE6D3Ty9c=")) = util.drLEFT(tb비고2.Text, 60)                 '회사팩스
                .Item(MUV("iAaE6D3Uy9c=")) = util.drLEFT(tb비고3.Text, 60)                '배우자
                .Item(MUV("iAaE6D3Vy9c=")) = util.drLEFT(tb비고4.Text, 4000)        '취미

                .Item(MUV("3USH1DLXV/Y=")) = util.drLEFT(tb위치.Text, 255)             '사진위치

                .Item(MUV("SuYhr3R8MQ==")) = util.drLEFT(tb생일음력.Text, 10)                                      '생일음력
                ' The gender column receives the list index, matching the array order set in Load.
                .Item(MUV("3yYqUw==")) = cb성별.SelectedIndex '성별선택추가

                .Item(MUV("UTy24y3wOYH/wuzrLD+T4A==")) = util.DTOC4(dt등록.Value, False)   '등록일 20050208
                .Item(MUV("SuYhr3SYbs7CRNB+xTNPTQ==")) = util.DTOC4(dt결혼.Value, False)   '결혼일 20050208
                .Item(MUV("SuYhr361YIw=")) = util.DTOC4(dt생일.Value, False)    '생일

                ' util.drVAL turns the number boxes back into numeric values.
                .Item(MUV("WjdIVQ==")) = util.drVAL(tb가족수.Text, True)               '가족수
                .Item(MUV("4b1dxQ==")) = util.drVAL(tb자녀수.Text, True)               '자녀수
                .Item(MUV("4b1dxTdhKA==")) = util.drVAL(tb자녀나이.Text, True)           '자녀나이
                .Item(MUV("/0h7")) = util.drVAL(tb나이.Text, True)                    '나이
                .Item(MUV("/0h723")) = util.drVAL(tb나이2.Text, True)                   '나이2

                .Item(MUV("xDefcw==")) = agtq        '사내코드
            End With

            Try
                ' When the update throws, the error is shown and the form closes with Cancel.
                ' Since is수정됨 is set, FormClosing still asks whether to discard the edits.
                da자료.Update(dt자료)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
                Me.DialogResult = DialogResult.Cancel : Me.Close()
                Exit Sub
            End Try

            ' After a successful update, the saved name and management code are exposed through
            ' c명함 and c관리코드.
            c명함 = tb성명.Text
            c관리코드 = tb관리코드.Text
        End If
        Me.DialogResult = DialogResult.OK : Me.Close()

    End Sub

    ''' <summary>
    ''' Counts matching records for the typed name apart from record n회원번호. Single quotes are doubled
    ''' so the name fits inside a quoted SQL literal.
    ''' </summary>
    Private Sub bt중복검사_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt중복검사.Click
        '전체 중복 검사
        '  확인 체크
        If Mdi_Main.bWebServer = "1" Then Exit Sub
        conn자료.Open()
        cmd자료 = conn자료.CreateCommand
        cmd자료.CommandText = MUV("q9VrqA6FtPkhiGkjrbf0McIsynfKjSTB/0DtgMgcZ1pNUyygICrTDYZei7ZyJI/1ONo8CsMAiXzur+KU") & CStr(n회원번호) & MUV("/n1fvL88mhNOydF6eoMyk54NNn8=") & Me.tb성명.Text.Replace("'", "''") & MUV("iCU=")
        ' When CHAIN_CUST항목추가 is -1 or lower, the first query is used. Otherwise it is replaced by
        ' a query that also appends that value.
        If CHAIN_CUST항목추가 > -1 Then '입점업체 항목 추가 체크
            cmd자료.CommandText = MUV("q9VryhqFm9snpnZ76hsV0bk8e+ZL1ij9OJWgJtR2hGRWS3HIJzvpEYRgo6N5bL/3HdpjFcEQgGvf+ZSHd1FFiQ==") & CStr(n회원번호) & MUV("4U61qK+0naarI1AkXAhb5AAD8BqwOlWX5wyooD8iMAK8W02mZjF9kRdryo8QJIPng+9uVseiV6+fmCY=") & Me.tb성명.Text.Replace("'", "''") & MUV("yig=") & CStr(CHAIN_CUST항목추가)
        End If
        ' ExecuteScalar returns an Object, and with Option Strict Off it is compared to 0
        ' late-bound. Any positive count reports a duplicate.
        If cmd자료.ExecuteScalar > 0 Then
            MsgBox(MUV("q9VrqA6FtPkhiGkjrbf0McIsynfKjSTB/0DtgMgcAAOiQw=="), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MUV("iBzvsVfswCM="))
        Else
            MsgBox(MUV("q9VrqA6FtPkhiGkjrfGvMpvD8gTDyJD2qD22qtA2AKsRkhPKr3ZzKcAQTTq6oQ=="), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MUV("iBzvsVfsxyM="))
        End If
        conn자료.Close()
    End Sub

    ''' <summary>
    ''' Both statements run in one transaction, and the scalar from the second one is returned as
    ''' the new id. Any failure rolls back and returns 0, so 0 means nothing was added.
    ''' </summary>
    Function DbAppend(ByVal p명함명 As String) As Integer
        Dim iId As Integer
        conn자료.Open() : cmd자료 = conn자료.CreateCommand : Dim tran As OleDb.OleDbTransaction = conn자료.BeginTransaction : cmd자료.Transaction = tran
        Try
            cmd자료.CommandText = MUV("q9VrqA6FtPkhiGkjrbf0McIsynfKjSTB/0DtgMgcn9/Mzyygx7/IkL8p1tfXCVZ4WA42inR0yugkWIwVuoIcrPmF8zI=")
            cmd자료.ExecuteNonQuery()
            cmd자료.CommandText = MUV("q9VrqA6FtPkhiGkjrbf011dnrgIiouUt34lvJMDEl9YX+bq/rJCTpY7Q2JVk6Ri+HLleeKuVvAgbdVkHVXEfexq9wkLeeK9+")
            iId = cmd자료.ExecuteScalar
            tran.Commit()
        Catch e As Exception
            Try
                tran.Rollback()
            Catch ex As Exception
                ' When the rollback itself fails, the original exception type and the rollback
                ' error are only written to the console.
                If Not tran.Connection Is Nothing Then
                    Dim ts As Type = e.GetType
                    Console.WriteLine(MUV("rsCxEYx40raP4nc0ZTuQLFpVOEE=") + ts.ToString + MUV("r7tDYDhZqcCJGac="))
                End If
                Console.WriteLine(MUV("elTKXsBf76Gkxk/2KA==") + ex.ToString + MUV("EjCMSi1bA0eLj6NOO9I="))
            End Try
            iId = 0
        End Try
        conn자료.Close()
        Return iId
    End Function

End Class
