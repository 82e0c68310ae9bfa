Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Returns True only after the licence row has been saved, or after the user confirms a
    ''' reinstall on a row that already matches; every False path has either shown a message or
    ''' followed the user's No.
    ''' </summary>
    Public Function F제품번호인증() As Boolean
        Dim SQL As String

        ' alkv ends up holding the joined product number, which must be exactly 12 characters
        ' after STRT below.
        alkv = tb제품번호1.Text.Trim & tb제품번호2.Text.Trim & tb제품번호3.Text.Trim
        alkv = STRT(alkv, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106556), "")

        ' The personal checkbox takes the business number from a single box; otherwise the three
        ' boxes are joined with separators and checked by SAUPCHK.
        If ck개인용.Checked = True Then
            alkx = tb사업번호1.Text.Trim
            alkx = STRT(alkx, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106562), "")
            ' Applies only to the single-box form. A value that passes this 10-character check
            ' still meets the stricter length test further down.
            If alkx.Length < 10 Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106568), MsgBoxStyle.Information, alkx)
                Return False
            End If
        Else
            alkx = tb사업번호1.Text.Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106598) & tb사업번호2.Text.Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106604) & tb사업번호3.Text.Trim
            ' A failed SAUPCHK does not block by itself; answering Yes continues with the number
            ' as typed.
            If Not SAUPCHK(alkx) Then
                If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106610), MsgBoxStyle.YesNo, alkx) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End If

        ' Uses Or, not OrElse, so all three tests always run. For example, 11 product characters
        ' fail here even if the business number and trade name are fine.
        If (alkv.Length <> 12) Or (alkx.Length < 12) Or (tb상호.Text.Trim.Length < 1) Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106662), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106744))
            Return False
        End If

        ' Last chance to cancel before any network or database work.
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106756), MsgBoxStyle.YesNo, alkx) <> MsgBoxResult.Yes Then
            Return False
        End If

        ' Runs before the query because allc is put into the SQL text and into every stamp below.
        If Not F시계동기화() Then Return False

        ' Single quotes in alkv are doubled so the value cannot end the SQL string literal early.
        SQL = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106822) & alkv.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3106982) & Util.DTOC4(allc, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107016)

        Dim king As New OleDb.OleDbConnection(config.HostConnStr)
        Dim dta As New OleDb.OleDbDataAdapter(SQL, king)
        Dim dtb As New DataTable

        Dim dr As DataRow
        ' The command builder derives the insert and update commands from the select, so
        ' dta.Update at the end can write back the changed and added rows.
        Dim Cb As New OleDb.OleDbCommandBuilder(dta)
        ' Fill opens and closes the connection itself; nothing is written until Update.
        dta.Fill(dtb)

        If dtb.Rows.Count = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107104), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107156))
            Return False
        End If

        ' Only the first row decides the case; the row count matters only for the move and error
        ' branches.
        dr = dtb.Rows(0)
        alkt = NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107172)))
        alku = NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107184)))
        alkw = NullToNum(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107198)))

        alky = NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107212)))  'REGNO

        ' A blank stored column means a first activation. The row is filled with the business
        ' number, trade name, allb, OS2() and the date, then sealed with three values passed
        ' through F암호걸기.
        If NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107230))).Trim = "" Then
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107248)) = alkx
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107260)) = tb상호.Text.Trim
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107278)) = allb
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107296)) = OS2()
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107304)) = Util.DTOC4(allc, False)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107318)) = allc
            ' The three sealed values build on each other's inputs: the first uses ASPACE(alkt, 1)
            ' and drSTR(alku, 3), and the third adds a six-place drSTR of another column.
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107334)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107354)) & util.ASPACE(alkt, 1) & drSTR(alku, 3), False)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107364)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107386)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107400)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107416)), False)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107428)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107450)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107468)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107484)) & util.drSTR(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107496)), 6), False)
        ElseIf NullToStr(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107510))).Trim = allb Then
            ' Same stored value as allb and the same business number counts as a reinstall:
            ' nothing is updated, and Yes returns True straight away.
            If dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107528)) = alkx Then
                If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107540), MsgBoxStyle.YesNo, alkx) = MsgBoxResult.No Then
                    Return False
                End If
                Return True
            Else
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107588), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107662))
                Return False
            End If
        ElseIf dtb.Rows.Count = 1 Then
            ' Reached only with exactly one row whose stored value differs from allb. Yes moves
            ' the licence; No returns False with nothing saved.
            If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107680), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107764) + alkx) = MsgBoxResult.Yes Then
                ' The clock is synced again because the user may have waited at the prompt, and
                ' allc must be fresh for the stamps.
                If Not F시계동기화() Then Return False
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107778)) = allc '동의일
                ' Sets a date three days after allc, for example day 10 becomes day 13, and
                ' reseals the old row's three values.
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107794)) = Util.DTOC4(allc.AddDays(3), False)
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107810)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107830)) & util.ASPACE(alkt, 1) & drSTR(alku, 3), False)
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107840)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107862)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107876)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107892)), False)
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107904)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107926)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107944)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107960)) & util.drSTR(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107972)), 6), False)

                ' The new row copies ten columns from the old row, then gets its own dates, allb,
                ' OS2() and a composed text that holds three of the old row's values.
                Dim drn As DataRow = dtb.NewRow

                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3107986)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108004))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108022)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108034))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108046)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108056))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108066)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108078))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108090)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108104))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108118)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108128))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108138)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108154))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108170)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108180))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108190)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108206))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108222)) = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108236))

                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108250)) = Util.DTOC4(allc, False)
                ' The second date is 30 years after allc.
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108264)) = Util.DTOC4(allc.AddYears(30), False)
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108280)) = allc
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108296)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108308) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108332)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108350) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108356)) & _
                        ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108374) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108380))
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108398)) = allb
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108416)) = OS2()
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108424)) = FEncry.F암호걸기(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108444)) & util.ASPACE(alkt, 1) & drSTR(alku, 3), False) 'key1
                ' key2 and key3 mix the new row's just-set columns with the old row's, so the
                ' column assignments above must come first.
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108454)) = FEncry.F암호걸기(drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108476)) & drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108490)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108506)), False) 'key2
                drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108518)) = FEncry.F암호걸기(drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108540)) & drn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108558)) & dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108574)) & util.drSTR(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108586)), 6), False) 'key3

                ' Both the changed old row and this added row are written by the single Update
                ' below.
                dtb.Rows.Add(drn)
            Else
                Return False
            End If
        Else
            ' Two or more rows with no match end here, with the row count shown in the title.
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108600), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108642) & dtb.Rows.Count)
            Return False
        End If

        Try
            ' A failed write shows the exception message and returns False. The in-memory changes
            ' stay unsaved on the host.
            dta.Update(dtb)
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108660))
            Return False
        End Try

        dr = Nothing

        Return True
    End Function


    ''' <summary>
    ''' Performs the whole installation in order: licence settings, server check, unpacking the
    ''' program, then unpacking data and writing configuration for the chosen database type.
    ''' </summary>
    Private Sub bt설치시작_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt설치시작.Click
        ' Nothing in the handler runs unless e6EgGHlmH(16608) returns True.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(16608) Then
            If Not F소프트웨어약관동의체크() Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            Dim bDB존재체크 As Boolean
            Dim sb As New System.Text.StringBuilder

            bDB존재체크 = True

            If rd경영박사ERP클라이언트.Checked Then
                alkr = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108676)
                alks = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108682)
            ElseIf rd경영박사ERP.Checked Then
                alkr = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108706)
                alks = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108712)
            End If

            ' The SQL Server connection is tested before any file is deleted or unpacked, so a bad
            ' server leaves the install folder untouched.
            If rdMSSQL.Checked Then
                If Not F서버테스트(False) Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108734), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108800))
                    Exit Sub
                End If
            End If

            ' Removes an existing file of this name in the install folder before the program is
            ' unpacked.
            If IO.File.Exists(lb설치폴더.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108812)) Then
                IO.File.Delete(lb설치폴더.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108836))
            End If

            ' Every early exit after this point calls allz(True), the counterpart of this
            ' allz(False).
            allz(False)
            allg()

            'ripple 압축을 풀어서 실행폴더로 이동하기
            If Not F프로그램압축풀기() Then
                Me.Cursor = Cursors.Arrow
                allz(True)
                Exit Sub
            End If

            '자료가 없는 DB가 존재할 경우 여기서 내려 보낸다.
            If Not alla Then
                ' If BeTable reports the table already exists, bDB존재체크 becomes False, so unpacking
                ' the data and the later data steps are skipped.
                If BeTable(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108860)) Then bDB존재체크 = False

                If bDB존재체크 AndAlso Not F자료압축풀기() Then
                    Me.Cursor = Cursors.Arrow
                    allz(True)
                    Exit Sub
                End If
            End If

            If rdMDB.Checked = True Then
                If bDB존재체크 AndAlso Not alla Then 'mdb 존재여부
                    ' For Access, data is expected, so a missing database file in the chosen
                    ' folder stops the install.
                    If Not IO.File.Exists(lbMDB폴더.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108872)) Then
                        Me.Cursor = Cursors.Arrow
                        MsgBox(lbMDB폴더.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108888), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108928))
                        allz(True)
                        Exit Sub
                    End If
                End If

                ' After allr, cfg writes the Access database type and folder.
                allr()

                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108942), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108952))
                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108962), lbMDB폴더.Text)

                If Not alla Then  '자료가 없는 DB는 여기에서 내려 보낸다.
                    ' Settings through sv are written only when data is being installed. Product
                    ' and licence values are added only for the full ERP product, not the client.
                    sv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3108978), 2000)

                    If rd경영박사ERP.Checked Then
                        ' alkx, alkv, alkw, alkt and alku are set only in F제품번호인증; if it has not
                        ' run, these settings get the fields' default values.
                        sv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109000), alkx)
                        sv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109016), tb상호.Text.Trim)
                        sv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109034), alkv)
                        sv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109050), alkw)
                        sv(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109070), FEncry.F암호걸기(util.ASPACE(alkt, 1) & drSTR(alku, 3) & alkv, False))
                    End If
                End If
            Else
                ' For SQL Server, cfg stores the type, data source, database name and login; the
                ' password is passed through F인코드 first.
                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109090), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109100))
                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109114), tb데이타소스.Text)
                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109136), tb데이타베이스.Text)
                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109160), tb아이디.Text)
                cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3109174), FEncry.F인코드(tb패스워드.Text))

                ' Data setup runs only when the database table was not found and alla is False.
                If bDB존재체크 AndAlso Not alla Then
                    allo()
                    allp()

                    ' allq runs on its own thread after allo and allp. Exit Sub means this path
                    ' skips F설치결과 and the cursor reset below, so the wait cursor stays.
                    alkl = New Threading.Thread(AddressOf allq)
                    alkl.Start()
                    ' The tmBar timer is started with a 300 ms interval.
                    tmBar.Interval = 300
                    tmBar.Enabled = True
                    Exit Sub
                End If
            End If

            '설치 완료후 처리
            F설치결과()

            ' F설치결과 has just run the after-install steps; this line restores the cursor on every
            ' path except the SQL Server thread path.
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

End Class
