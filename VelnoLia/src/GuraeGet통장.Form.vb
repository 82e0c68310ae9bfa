''' <summary>
''' Loads one partner row into the form and lets the user edit it, then writes the changes back and
''' logs each field that differs. Loadcombo reads the row once. It fills the controls, unpacks extra
''' fields into CalsutGurae, and keeps two copies of the table. bt저장_Click then reloads the row for
''' CoCode, copies the control values back, and repacks CalsutGurae into JUSO2 before the update.
''' After the update it compares the new row with the snapshot taken at load. It also offers bank
''' and postcode lookups and opens a yearly transaction view. A failed save, or a row that cannot be
''' found, closes the form with Cancel.
''' </summary>
Public Class GuraeGet통장
    ''' <summary>
    ''' Set to True by the edit handlers once loading has finished, so it marks that the user
    ''' changed a field or the category.
    ''' </summary>
    Dim isComboChanged As Boolean
    Dim isLoading As Boolean
    Dim myCmd As OleDb.OleDbCommand
    Dim myCadr As OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' The table is refilled by both Loadcombo and bt저장_Click, so its contents depend on which of
    ''' them ran last.
    ''' </summary>
    Dim dt As DataTable
    Dim copydt As DataTable
    ''' <summary>
    ''' Snapshot of the row as it was loaded. It is compared column by column with the saved row to
    ''' build the change log.
    ''' </summary>
    Dim betadt As DataTable
    Dim myDa As OleDb.OleDbDataAdapter
    Dim pWORK As String
    Dim CoCode As Integer
    Dim multi As Integer
    ''' <summary>
    ''' The name as loaded. Save runs the duplicate check only when the name differs from this
    ''' value.
    ''' </summary>
    Dim myText As String
    Dim myUse As Integer
    Dim mySangho As String
    Dim myEmail As String
    Dim myJumin As String
    Dim myBirth As String
    Dim ime As System.Windows.Forms.ImeMode

    Dim X1 As Integer
    Dim Y1 As Integer
    Dim myPicEdit As PicEdit
    Dim ArrPicedit As ArrayList

    ''' <summary>
    ''' pWORK is the calling screen's mode, pCoCode the partner's code, pMulti the multi-connection
    ''' number (0 for the default connection).
    ''' </summary>
    Public Sub New(ByVal pWORK As String, ByVal pCoCode As Integer, ByVal pMulti As Integer)
        InitializeComponent()
        Me.pWORK = pWORK
        CoCode = pCoCode
        multi = pMulti
    End Sub


    ''' <summary>
    ''' Holds the branch, opening date, maturity date and interest rate, which are packed together
    ''' and saved as one encoded string in JUSO2.
    ''' </summary>
    Dim CalsutGurae As CGURAE_TAX

    ''' <summary>
    ''' Set only after a successful save, so the caller can read back the saved name and management
    ''' code.
    ''' </summary>
    Public c상호 As String
    Public c관리코드 As String
    Private Sub TxtBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Changes are ignored until Load sets isLoading to True, so the values written during
        ' loading do not mark the form as changed.
        If Not isLoading Then Return

        isComboChanged = True

    End Sub

    Private Sub GuraeGet통장_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A stored setting of 1 or 2 selects rd도로명검색5, and any other value selects rd지번검색.
        If cfg숫자("Gurae", "rd기본", "") = 1 Then
            rd도로명검색5.Checked = True

        ElseIf cfg숫자("Gurae", "rd기본", "") = 2 Then
            rd도로명검색5.Checked = True

        Else
            rd지번검색.Checked = True

        End If

        If multi > 0 Then
            ' With multi = 3 the title shows "03", followed by the third element of that
            ' connection entry.
            Me.Text = "ECAR" & pWORK & "  :  " & CoCode & "  " & STRZERO(multi, 2) & "   [" & config.al멀티커넥션(multi)(2)
        Else
            Me.Text = "ECAR" & pWORK & "  :  " & CoCode & " "

        End If

        Loadcombo()

        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                AddHandler c.TextChanged, AddressOf TxtBox_TextChanged
            End If
        Next

        ' Set only after Loadcombo has filled the controls, so that loading does not trigger the
        ' change flags.
        isLoading = True
        tb통장명.Focus()
        tb통장명.Focus()

    End Sub

    ''' <summary>
    ''' Passing True disables every editing control and both lookup buttons, and passing False
    ''' enables them again.
    ''' </summary>
    Private Sub EB_CONTROL_ENABLED(ByVal b As Boolean)


        Cb구분.Enabled = Not b
        dt등록.Enabled = Not b
        tb통장명.Enabled = Not b
        tb관리코드.Enabled = Not b
        tb계좌개설은행.Enabled = Not b
        btn은행찾기.Enabled = Not b
        tb지점.Enabled = Not b
        tb예금주.Enabled = Not b
        tb계좌번호.Enabled = Not b
        dt계좌개설일.Enabled = Not b
        tb이자율.Enabled = Not b
        dt만기일.Enabled = Not b
        tb전화.Enabled = Not b
        tb팩스.Enabled = Not b
        tb우편번호1.Enabled = Not b
        bt우편번호찾기1.Enabled = Not b
        tb주소1.Enabled = Not b
        tb비고4.Enabled = Not b


    End Sub


    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click

        Dim dtlen As Integer


        ' An empty or blank name stops the save without a message.
        If tb통장명.Text.Trim = "" Then
            tb통장명.Focus()
            Return
        End If


        If myText <> tb통장명.Text AndAlso Not F중복거래처검사(CoCode, tb통장명.Text, "") Then
            tb통장명.Focus()
            tb통장명.Select()

            Return
        End If

        Me.Cursor = Cursors.WaitCursor


        ' The save opens the same connection that Loadcombo used, chosen by multi.
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        If multi > 0 Then
            conn = New OleDb.OleDbConnection(config.al멀티커넥션(multi)(1))
        End If
        conn.Open()


        ' The command builder generates the update command from this SELECT, so the update only
        ' writes back to the first row returned for CoCode.
        myDa = New OleDb.OleDbDataAdapter("SELECT * FROM GURAE_TBL1 WHERE CCODE=" & CoCode, conn)

        myCadr = New OleDb.OleDbCommandBuilder(myDa)
        dt = New DataTable
        Try
            myDa.Fill(dt)
        Catch
            conn.Close()
            Throw
        End Try
        dtlen = dt.Rows.Count
        If dtlen = 0 Then
            conn.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox("저장할수 자료가 없습니다!!!", vbCritical)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        Else

            With dt.Rows(0)
                .Item("DATE1") = DTOC4(dt등록.Value, False)
                ' Each text value is passed through drLEFT with a length limit, for example 70 for
                ' SANGHO and 4000 for BiGo.
                .Item("SANGHO") = drLEFT(tb통장명.Text, 70)
                .Item("MANKEY") = drLEFT(tb관리코드.Text, 40)
                .Item("BankName") = drLEFT(tb계좌개설은행.Text, 20)
                CalsutGurae.지점명 = drLEFT(tb지점.Text, 20)
                .Item("Owner") = drLEFT(tb예금주.Text, 20)
                CalsutGurae.계좌개설일 = DTOC4(dt계좌개설일.Value, False)
                .Item("GHEJUNO") = drLEFT(tb계좌번호.Text, 20)
                CalsutGurae.만기일 = DTOC4(dt만기일.Value, False)
                CalsutGurae.이자율 = drVAL(tb이자율.Text, True)
                .Item("TEL") = drLEFT(tb전화.Text, 30)
                .Item("Fax") = drLEFT(tb팩스.Text, 30)
                .Item("Zipcode") = drLEFT(tb우편번호1.Text, 7)
                .Item("JUSO1") = drLEFT(tb주소1.Text, 150)
                .Item("BiGo") = drLEFT(tb비고4.Text, 4000)
                ' The branch, dates and rate are not written to their own columns; they reach the
                ' row only through this encoded string.
                .Item("JUSO2") = CalsutGurae.Encoding
                ' Turns the category code into the stored value. For example, "1003.…" gives 1003,
                ' which is saved as 12; codes outside 1002–1005 are saved unchanged.
                myUse = Before(Cb구분.Text, ".")
                Select Case myUse
                    Case 1002
                        myUse = 11

                    Case 1003
                        myUse = 12

                    Case 1004
                        myUse = 13

                    Case 1005
                        myUse = 14


                End Select
                .Item("SAUPCODE") = myUse

            End With

            Try
                myDa.Update(dt)
                Dim temp As String = ""
                ' Compares the two tables by column index, so betadt and dt must have the same
                ' column order.
                For 가로 = 0 To betadt.Columns.Count - 1
                    Dim dr2 As DataRow = betadt.Rows(0)
                    Select Case betadt.Columns(가로).DataType.ToString.ToUpper
                        Case "System.Double".ToUpper, "System.Int32".ToUpper, "System.Decimal".ToUpper
                            ' Numeric columns are compared with NullToNum, so a null and a 0 count
                            ' as equal and are not logged.
                            If NullToNum(dr2.Item(가로)) = NullToNum(dt.Rows(0).Item(가로)) Then
                                GoTo next01
                            Else
                                ' Adds a line such as "TEL 02-1=>02-2" to the log.
                                temp += vbCrLf & betadt.Columns(가로).Caption + " " + dr2.Item(가로).ToString + "=>" + dt.Rows(0).Item(가로).ToString
                            End If

                        Case Else
                            If dr2.Item(가로).ToString <> dt.Rows(0).Item(가로).ToString Then
                                temp += vbCrLf & betadt.Columns(가로).Caption + " " + dr2.Item(가로).ToString + "=>" + dt.Rows(0).Item(가로).ToString
                            End If
                    End Select

next01:
                Next


                ' The log entry is written only after the update has succeeded. The code and old
                ' name come first, then a tab, then the new name.
                F작업로그기록(conn, CoCode & " " & myText & vbTab & tb통장명.Text, pWORK, False, "", 0, temp.Trim)

            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message, vbCritical)
                ' On a failed update the form closes with Cancel, and the Finally block still
                ' closes the connection.
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
                Exit Sub
            Finally
                conn.Close()
            End Try

            ' Resets the shared recently-read codes to 0 once the save has succeeded.
            xGurae최근읽은코드 = 0
            xDaeche최근읽은코드 = 0
            c상호 = tb통장명.Text
            c관리코드 = tb관리코드.Text

        End If

        Me.Cursor = Cursors.Arrow
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub bt우편번호찾기my(ByVal sender As Object, ByVal e As EventArgs) Handles bt우편번호찾기1.Click
        ZipFind(tb우편번호1, tb주소1, True, False)

    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus along a fixed chain of fields chosen by the sender's name. The
    ''' last step runs the postcode lookup and then moves to the notes.
    ''' </summary>
    Private Sub btn옮기기(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles tb전화.KeyUp, tb팩스.KeyUp, tb계좌번호.KeyUp, tb통장명.KeyUp, tb지점.KeyUp,
                tb이자율.KeyUp, tb예금주.KeyUp, tb계좌개설은행.KeyUp, tb관리코드.KeyUp, tb주소1.KeyUp, tb우편번호1.KeyUp, tb비고4.KeyUp

        If e.KeyCode <> Keys.Enter Then Return
        Dim mySenderName As String = sender.Name.ToString
        If mySenderName = aywv(33557079) Then
            tb계좌번호.Focus()
        ElseIf mySenderName = aywv(33557097) Then
            tb계좌개설은행.Focus()
        ElseIf mySenderName = aywv(33557121) Then
            tb예금주.Focus()
        ElseIf mySenderName = aywv(33557155) Then
            tb지점.Focus()
        ElseIf mySenderName = aywv(33557181) Then
            tb관리코드.Focus()
        ElseIf mySenderName = aywv(33557205) Then
            tb이자율.Focus()
        ElseIf mySenderName = aywv(33557239) Then
            tb전화.Focus()
        ElseIf mySenderName = aywv(33557265) Then
            tb팩스.Focus()
        ElseIf mySenderName = aywv(33557291) Then
            tb우편번호1.Focus()
        ElseIf mySenderName = aywv(33557315) Then
            tb주소1.Focus()
        ElseIf mySenderName = aywv(33557345) Then
            ZipFind(tb우편번호1, tb주소1, True, False)
            tb비고4.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Stores the chosen search mode through cfg each time any of the three radio buttons changes.
    ''' </summary>
    Private Sub RadioBt_CheckedChanged(sender As Object, e As EventArgs) Handles rd도로명검색6.CheckedChanged, rd도로명검색5.CheckedChanged, rd지번검색.CheckedChanged
        If rd도로명검색6.Checked Then
            cfg(aywv(33557369), aywv(33557395))
        ElseIf rd도로명검색5.Checked Then
            cfg(aywv(33557421), aywv(33557447))

        Else
            cfg(aywv(33557473), aywv(33557499))

        End If

    End Sub

    Private Sub tb이자율_TextChanged(sender As Object, e As EventArgs) Handles tb이자율.TextChanged
        ' Allows 6 characters when the value contains a dot, as in "12.345", and 5 characters
        ' otherwise.
        If tb이자율.Text.Contains(".") Then
            tb이자율.MaxLength = 6
        Else
            tb이자율.MaxLength = 5
        End If
    End Sub

    Private Sub Loadcombo()
        Cb구분.Items.Clear()
        Cb구분.Items.Add(GURARR(11))
        Cb구분.Items.Add(GURARR(12))
        Cb구분.Items.Add(GURARR(13))
        Cb구분.Items.Add(GURARR(14))


        ' Index 1 is GURARR(12). It stays selected until the loaded value replaces it.
        Cb구분.SelectedIndex = 1
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        ' When multi is greater than 0, the row is read through the multi connection entry instead
        ' of ConnStr.
        If multi > 0 Then
            conn = New OleDb.OleDbConnection(config.al멀티커넥션(multi)(1))
        End If

        myDa = New System.Data.OleDb.OleDbDataAdapter(aywv(33557523) & CoCode, conn)

        dt = New DataTable
        myDa.Fill(dt)
        If dt.Rows.Count = 0 Then
            ' No row for CoCode means there is nothing to edit, so the form closes with Cancel.
            MsgBox(aywv(33557581), MsgBoxStyle.Critical)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Else

            copydt = New DataTable
            copydt = dt.Copy

            betadt = New DataTable
            betadt = dt.Copy

            Dim dr As DataRow = dt.Rows(0)
            ' Must run before the branch, date and rate controls below, because they read their
            ' values from CalsutGurae.
            CalsutGurae.Decoding(NullToStr(dr.Item(aywv(33557691))))

            dt등록.Value = CTOD(NullToStr(dr.Item(aywv(33557711))))
            tb통장명.Text = NullToStr(dr.Item(aywv(33557743)))
            tb관리코드.Text = NullToStr(dr.Item(aywv(33557783)))
            tb계좌개설은행.Text = NullToStr(dr.Item(aywv(33557819)))
            tb지점.Text = CalsutGurae.지점명
            tb예금주.Text = NullToStr(dr.Item(aywv(33557861)))
            dt계좌개설일.Value = CTOD(CalsutGurae.계좌개설일)
            tb계좌번호.Text = NullToStr(dr.Item(aywv(33557901)))
            dt만기일.Value = CTOD(CalsutGurae.만기일)
            tb이자율.Text = CalsutGurae.이자율


            tb전화.Text = NullToStr(dr.Item(aywv(33557941)))
            tb팩스.Text = NullToStr(dr.Item(aywv(33557967)))
            tb우편번호1.Text = NullToStr(dr.Item(aywv(33557995)))
            tb주소1.Text = NullToStr(dr.Item(aywv(33558027)))
            tb비고4.Text = NullToStr(dr.Item(aywv(33558063)))
            myUse = CInt(NullToNum(dr.Item(aywv(33558103))))
            Cb구분.Text = GURARR(myUse)

            myText = tb통장명.Text


            ' A stored value outside 1 to x계정최대인덱스 falls back to 12, the second item in the list.
            If Not (myUse >= 1 And myUse <= x계정최대인덱스) Then
                myUse = 12
                Cb구분.SelectedIndex = 1
            End If

        End If

    End Sub


    Private Sub btn은행찾기_Click(sender As Object, e As EventArgs) Handles btn은행찾기.Click
        Dim myText As String
        Dim myText2 As String

        myText = tb계좌개설은행.Text


        Dim bank As GuraeGet통장_opt = New GuraeGet통장_opt

        bank.ShowDialog()

        ' The bank name is copied only when the lookup dialog reports that it was saved.
        If bank.isSaved Then
            tb계좌개설은행.Text = bank.send은행명
            myText2 = tb계좌개설은행.Text

            If myText <> myText2 Then
                isComboChanged = True

            End If
        End If

    End Sub

    Private Sub cb구분_change(sender As Object, e As EventArgs) Handles Cb구분.SelectedIndexChanged

        If Not isLoading Then Return

        isComboChanged = True
    End Sub

    Private Sub GuraeGet통장_GotFocus(sender As Object, e As EventArgs)
        tb통장명.Focus()
    End Sub

    Private Sub bt연간거래_Click(sender As System.Object, e As System.EventArgs) Handles bt연간거래.Click


        ' When multi is greater than 0, SIGN is called and the yearly view is not opened.
        If multi > 0 Then
            SIGN("", 2, "", True, False, True)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim tGuraeGet3 As New GuraeGet3
        tGuraeGet3.c코드 = CoCode
        tGuraeGet3.c멀티커넥션 = multi
        tGuraeGet3.c이름 = tb통장명.Text
        ' The yearly view receives the current code, the connection number, the name as it appears
        ' in the form, and pWORK.
        tGuraeGet3.pWORK = pWORK

        tGuraeGet3.WORK = "연간거래"

        tGuraeGet3.ShowDialog()
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
