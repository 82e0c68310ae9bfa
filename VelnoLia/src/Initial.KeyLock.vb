Imports VelnoLia.KeyLock
Imports VelnoLia.util
Partial Module Initial

    ''' <summary>
    ''' Checks the licence at startup, choosing a path by the leftmost character of cMainParameter,
    ''' upper-cased: a database registration lookup, a device key, a demo-mode dialog, or a network
    ''' lease. It sets the shared MAINWORK, XUSERS, MainKey, config.is임시사용승인 and demo flags, and
    ''' issues KeyCommand calls. Every path either falls through to Step_0 and returns, or calls
    ''' End, which stops the process at once without unwinding to callers.
    ''' </summary>
    Public Sub ReadKeyLock()
        ' When this check returns True, the method returns before any file, key or database step,
        ' so none of the shared mode or user-count values are set here.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10564) Then Exit Sub
        ' If the first file exists, it is copied over the second path, overwriting it, and then
        ' deleted, which acts as a move that replaces the older file.
        If IO.File.Exists(Application.StartupPath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1925932)) Then
            IO.File.Copy(Application.StartupPath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1925960), Application.StartupPath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1925988), True)
            IO.File.Delete(Application.StartupPath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926038))
        End If
        ' The program stops unless the required file exists and FAT returns exactly 155648.
        ' Because of OrElse, FAT is not called when the file is missing.
        If Not IO.File.Exists(Application.StartupPath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926066)) OrElse FAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926116), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926164)) <> 155648 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926176), MsgBoxStyle.OkOnly)
            End
        End If

        Dim vs확인 As String
        Dim is임시사용승인 As Boolean = False
        Dim vi As Integer
        Dim ts As New Text.StringBuilder
        ' Only the first character matters, so parameters that differ after it take the same Case.
        ' Some branches later search the whole parameter with drAT to pick a mode.
        vs확인 = DrLeft(cMainParameter, 1).ToUpper
        Select Case vs확인
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926202), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926208)
                Dim ds코드 As DataTable
                Dim str코드 As String
                Dim vs코드, vs코드유효일자From, vs코드유효일자To As String
                Dim vi사용자수, vi차수 As Integer
                Try
                    str코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926214) & STRT(cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926284), "", ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926302), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926308)
                    ' Any exception while building the query or reading from the database shows a
                    ' critical message and ends the program, so ds코드 is always assigned below.
                    ds코드 = QryHome(str코드, True)
                Catch ex As Exception
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926364), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926408))
                    End
                End Try

                ' Only row 0 is read. Having no rows at all ends the program with a message that
                ' includes a configuration value.
                If ds코드.Rows.Count > 0 Then

                    vs코드유효일자From = NullToStr(ds코드.Rows.Item(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926434)))
                    vs코드유효일자To = ""
                    vs코드 = NullToStr(ds코드.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926448)))
                    ' CInt on this column throws if the value is DBNull, unlike the neighbouring
                    ' columns, which go through NullToStr or NullToNum.
                    vi사용자수 = CInt(ds코드.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926460)))
                    vi차수 = Convert.ToInt32(NullToNum(ds코드.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926478))))

                    is임시사용승인 = False
                    ' A provisional approval is considered only when a start date is recorded and
                    ' the code column is empty. A filled-in code skips this block, leaving
                    ' is임시사용승인 False, so the program ends below.
                    If (vs코드유효일자From <> "") And (vs코드 = "") Then
                        ' The window runs from the start date to ten days after it, inclusive at
                        ' both ends, so it covers eleven calendar days. These are string
                        ' comparisons, which order correctly only while DTOC4 gives both sides the
                        ' same fixed-width form.
                        vs코드유효일자To = DTOC4(CTOD(vs코드유효일자From).AddDays(10), False)
                        If DTOC4(x가상시계, False) >= vs코드유효일자From And
                               DTOC4(x가상시계, False) <= vs코드유효일자To Then
                            Try
                                ' The update records today's virtual date and increments the
                                ' counter, so a stored 3 is written back as 4, along with the user
                                ' count just read.
                                str코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926498) & DTOC4(x가상시계, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926556) & vi차수 + 1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926582) & vi사용자수
                                NoneQryHome(str코드, "")
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                            is임시사용승인 = True
                            MsgBox(vs코드유효일자To & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926616), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926650))
                        End If
                    End If
                Else
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926670), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926726) & cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926754), "", ""))
                    End
                End If

                ' A non-approved result here covers both a non-empty code and a date outside the
                ' window. Either case ends the program.
                If is임시사용승인 Then
                    config.is임시사용승인 = True
                    ' The first drAT match wins. If neither search string is in the parameter, the
                    ' default mode is chosen and the user count is fixed at 5.
                    If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926772), cMainParameter, False) > 0 Then
                        MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926778)
                        KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926784), "")
                    ElseIf drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926794), cMainParameter, False) > 0 Then
                        MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926800)
                        KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926806), "")
                    Else
                        MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926816)
                        XUSERS = 5
                        KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926822), "")
                        KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926834), "")
                    End If
                Else

                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926844), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926882) & cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926904), "", ""))
                    End

                End If

            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926922), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926928), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926934)
                vi = ReadKeyASP()
                ' Any result other than -1 jumps straight to Step_0, skipping the demo dialog and
                ' every assignment in this branch.
                If vi <> -1 Then GoTo Step_0

                Dim dlg As Ask체험판
                dlg = New Ask체험판
                dlg.lb상호.Text = STRT(sv데모실상호, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926940), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926946) & sv데모실사업번호
                dlg.ShowDialog()
                ' Closing the dialog without a selection leaves nResult empty, and the program
                ' ends.
                If dlg.nResult = "" Then End
                MAINWORK = dlg.nResult
                MAINWORK데모 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926954) & dlg.nResult
                x데모용 = True
                KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926960), "")
                ' These calls pass a series of looked-up keys, with only one carrying an argument:
                ' the two-digit form of the virtual clock's year from cYY.
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926970), "")
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926980), "")
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926988), "")
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1926996), "")
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927006), cYY(x가상시계.Year))
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927014), "")
                is데모용량카운트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927022), "")
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927030)
                ' The key is read from slot 9. If the value does not match, the expected value is
                ' written and read back once. A second mismatch goes to Step_100. The same pattern
                ' is repeated below with slots 7 and 8.
                NRead_sio(9, 1, ts)
                If ts.ToString = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927036) Then
                    GoTo next_5
                Else
                    NWrite_sio(9, 1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927050))
                    NRead_sio(9, 1, ts)
                    If ts.ToString = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927064) Then GoTo next_5
                End If
                GoTo Step_100
next_5:
                MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927078)
                KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927084), "")
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927094)
                ' vi is reused here as the slot number, so this branch no longer holds
                ' ReadKeyASP's result.
                vi = 7
                NRead_sio(vi, 1, ts)
                If ts.ToString = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927100) Then
                    GoTo next_7
                Else
                    NWrite_sio(vi, 1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927114))
                    NRead_sio(vi, 1, ts)
                    If ts.ToString = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927128) Then GoTo next_7
                End If
                GoTo Step_100
next_7:
                MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927142)
                KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927148), "")
                If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927158), cMainParameter, False) > 0 Then
                    MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927164)
                End If

            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927170)
                MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927176)
                KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927182), "")

            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927192)
                Dim vs장소 As String
                Dim vlOK As Boolean
                vlOK = NRead_sio(8, 1, ts)
                If ts.ToString = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927198) Then
                    GoTo next_8
                Else
                    NWrite_sio(8, 1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927212))
                    NRead_sio(8, 1, ts)
                    If ts.ToString = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927226) Then GoTo next_8
                End If
                GoTo Step_100
next_8:
                MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927240)
                ' The lease string is read by position. Characters 1–6 form year, month and day
                ' parts, 7–8 the counter, and 9–20 a 12-character value compared with xCPU.
                vs장소 = Wing랜정보읽기()
                vs장소 = STRT(vs장소.Trim, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927246), "")
                Dim now사용일자 As String = YEAR4(SUBS(vs장소, 1, 2)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927252) & SUBS(vs장소, 3, 2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927258) & SUBS(vs장소, 5, 2)
                Dim now차수 As String = SUBS(vs장소, 7, 2)
                Dim now사용자수 As String = SUBS(vs장소, 9, 12)
                ' All three tests must pass: the expiry is not before DayStart, it is not before
                ' today's virtual date, and the counter exceeds 2. For example, "05" passes and
                ' gives XUSERS = 5, while "02" fails and leaves XUSERS at 2 without any prompt.
                If now사용일자 >= DayStart And
                        now사용일자 >= DTOC4(x가상시계, False) And
                        drVAL(now차수, True) > 2 Then
                    Dim xOK, xYesNo As Boolean

                    xOK = now사용자수 = xCPU
                    ' A match on these eight characters of xCPU accepts the lease whatever value
                    ' is stored in it.
                    If SUBS(xCPU, 5, 8) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927264) Then xOK = True
                    xYesNo = False
                    If xOK Then
                        XUSERS = Val(now차수)
                        ' The user is asked only when the expiry falls within the next ten days.
                        ' Answering Yes calls F네트워크승인 with the current expiry date.
                        If now사용일자 < DTOC4(x가상시계.AddDays(10), False) Then
                            If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927284) & now사용일자 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927304), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927394)) = MsgBoxResult.Yes Then xYesNo = True
                        End If
                    Else
                        ' When the machine value does not match, the user count drops to 2
                        ' whatever the answer. Yes still calls F네트워크승인.
                        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927418), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927554)) = MsgBoxResult.Yes Then xYesNo = True
                        XUSERS = 2
                    End If
                    If xYesNo Then
                        F네트워크승인(True, now사용일자)
                    End If
                Else
                    XUSERS = 2
                End If

                KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927584), "")
                KeyCommand(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927596), "")

                ' These checks run after the KeyCommand calls, so they change only MAINWORK and
                ' not what those calls already did.
                If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927606), cMainParameter, False) > 0 Then
                    MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927612)
                ElseIf drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927618), cMainParameter, False) > 0 Then
                    MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927624)
                End If
            Case Else
                ' An unrecognised first character, including an empty parameter, ends the program.
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927630), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927684))
                End
        End Select
        ' Every branch that succeeds reaches this jump, so Step_100 runs only through an explicit
        ' GoTo from a failed key check.
        GoTo Step_0

Step_100:
        ' MainKey is set before the message, and the message title shows the leftmost character of
        ' the parameter that failed.
        MainKey = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927706)
        MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927726), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1927790) & DrLeft(cMainParameter, 1))
        End
Step_0:
    End Sub

End Module
