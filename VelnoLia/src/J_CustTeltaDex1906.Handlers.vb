' Handles grid editing, input reset, period totals and a version gate for the account-transaction
' form. Backspace in the grid clears linked cell pairs and the matching slots of the shared 거래정보
' array, so grid text and that array stay in step. The input-reset button passes each checked row,
' or only the active row, to Fp입력. 합계 reads the period's transactions through OleDb and writes
' counts and sums into the total labels. chk_JFuncVer returns False when the configured version
' value compares greater than VER_NO_SUB.
Imports VelnoLia.config
Imports VelnoLia.util
Imports System.IO
Imports System.Data.OleDb

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    Private xls유틸 As fp유틸

    Private strTable계좌 As String
    Private strTable As String

    Private colB입금 As Integer
    Private colB출금 As Integer
    Private colB적요 As Integer
    Private colB적요2 As Integer
    Private bl거래처등록 As Boolean
    Private clor기본 As Color
    ''' <summary>
    ''' Holds per-row transaction values that fp_KeyDown clears; indexes 0 to 7 are written there,
    ''' so it must be allocated with at least eight elements before Backspace reaches those cases.
    ''' </summary>
    Private 거래정보() As Object

    ''' <summary>
    ''' These flags are set only by dontDeleteResultTxt and dontSaveDB from whether a file exists,
    ''' so they reflect the disk only as of the last call.
    ''' </summary>
    Private bl프로그램종료여부 As Boolean
    Private bl거래내역DB반영여부 As Boolean

    Private Sub fp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyDown
        Dim row As Integer
        Dim col As Integer
        Dim e_keycode As Keys
        Dim clr초기 As System.Drawing.Color

        row = fpS.ActiveRowIndex
        col = fpS.ActiveColumnIndex
        e_keycode = e.KeyCode

        With fpS
            ' Only Backspace acts; every other key leaves the grid and 거래정보 untouched.
            If e_keycode = Keys.Back Then
                Select Case col
                    ' Deposit and withdrawal are cleared as a pair together with the customer code
                    ' and name, and 거래정보 slots 0, 1, 6 and 7 are reset to match.
                    Case colB입금, colB출금
                        .Cells(row, colB입금).Text = ""
                        .Cells(row, colB입금).BackColor = clor기본
                        .Cells(row, colB출금).Text = ""
                        거래정보(0) = ""
                        거래정보(1) = ""
                        .Cells(row, xls유틸.pos(colH0_거래처코드, True, True)).Text = ""
                        .Cells(row, xls유틸.pos(colH0_거래처명, True, True)).Text = ""
                        거래정보(6) = ""
                        거래정보(7) = ""
                        ' The 거래처등록 cell is unlocked again only for rows whose income type equals
                        ' 건별.
                        If .Cells(row, xls유틸.pos(col거래소득구분, True, True)).Text = col거래소득구분의값.건별 Then
                            .Cells(row, xls유틸.pos("거래처등록", True, True)).Locked = False
                            .Cells(row, xls유틸.pos("거래처등록", True, True)).BackColor = clr초기
                        End If
                        If Not bl거래처등록 Then
                            .Cells(row, xls유틸.pos("거래처코드", True, True)).BackColor = clr초기
                            .Cells(row, xls유틸.pos(colH0_거래처코드, True, True)).Locked = False
                        End If

                    Case colB적요, colB적요2
                        .Cells(row, colB적요).Text = ""
                        .Cells(row, colB적요2).Text = ""
                        거래정보(2) = ""
                        거래정보(3) = ""

                    ' These case values are computed on each key press, and Select Case takes the
                    ' first match, so if a computed position equals a colB column the earlier case
                    ' wins.
                    Case xls유틸.pos(colH0_거래처코드, True, True), xls유틸.pos(colH0_거래처명, True, True)
                        .Cells(row, xls유틸.pos(colH0_적요명, True, True)).Text = ""

                    ' Clearing the account code or its name also clears the counter-account name
                    ' and 거래정보 slots 4 and 5.
                    Case xls유틸.pos(col술게임계정코드, True, True), xls유틸.pos(col술게임계정코드명, True, True)
                        .Cells(row, xls유틸.pos(col회계전표상대계정명, True, True)).Text = ""
                        거래정보(4) = ""
                        거래정보(5) = ""

                End Select
            End If
        End With
    End Sub

    Private Sub btn입력초기화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn입력초기화.Click
        Dim i, i_선택 As Integer
        Dim row As Integer
        Dim bl_체크 As Boolean

        ' In multi-select mode nothing is processed unless at least one row's check cell is True;
        ' otherwise a message is shown and the method returns.
        If chk다중선택.Checked Then
            For row = 0 To fpS.RowCount - 1
                If fpS.Cells(row, xls유틸.pos("", True, True)).Value = True Then
                    bl_체크 = True
                End If
            Next

            If bl_체크 = False Then
                MsgBox(systemMessage.Item(2726))
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, xls유틸.pos("", True, True)).Value = True Then
                    Call Fp입력(i)
                End If
            Next

            MsgBox(systemMessage.Item(2727))

            ' After processing, the header check cell and column 0 of every row are reset to
            ' False, so the next run starts with no selection.
            fpS.ColumnHeader.Cells(1, 0).Value = False
            For i_선택 = 0 To fpS.RowCount - 1
                fpS.Cells(i_선택, 0).Value = False
            Next
            Me.Cursor = Cursors.Default
        Else
            ' Without multi-select only the active row is processed.
            Call Fp입력(fpS.ActiveRowIndex)
            MsgBox(systemMessage.Item(2731))
        End If
    End Sub

    ''' <summary>
    ''' Sets bl프로그램종료여부 True only when the file named by strResult_Txt122 exists under the
    ''' application directory.
    ''' </summary>
    Sub dontDeleteResultTxt()
        Dim cafDeleteResultTxt1 As String = My.Application.Info.DirectoryPath & strResult_Txt122

        If File.Exists(cafDeleteResultTxt1) Then
            bl프로그램종료여부 = True
        Else
            bl프로그램종료여부 = False
        End If
    End Sub


    ''' <summary>
    ''' Applies the same existence check to a fixed file name and sets bl거래내역DB반영여부.
    ''' </summary>
    Sub dontSaveDB()
        Dim cafSaveDB As String = My.Application.Info.DirectoryPath & "\select프로그램종료.txt"

        If File.Exists(cafSaveDB) Then
            bl거래내역DB반영여부 = True
        Else
            bl거래내역DB반영여부 = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the WHERE text from the date range and strTable, reads the selected account's rows,
    ''' then accumulates totals in one pass. All counters start at zero, so an empty result shows
    ''' zero in every label.
    ''' </summary>
    Private Sub 합계()
        Dim oda As OleDbDataAdapter
        Dim ocb As OleDbCommandBuilder
        Dim objCon As OleDbConnection
        Dim dt As DataTable
        Dim strQuery, strWhere, str계좌번호 As String
        Dim dec입금액 As Decimal
        Dim str시작일, str종료일 As String
        Dim dec가수금, dec가수금_건수, dec가지급금, dec가지급금_건수, dec총건수, dec입금_건수, dec총입금액, dec출금_건수, dec총출금액 As Decimal
        Dim dec출금액 As Decimal
        Dim iRow As Integer

        ' The dates come from dt1 and dt2, and the account number is the part of cb은행명's text
        ' returned by util.After.
        str시작일 = J_config.J_DTOC(dt1.Value, True, 0)
        str종료일 = J_config.J_DTOC(dt2.Value, True, 0)
        str계좌번호 = util.After(cb은행명.Text, "")
        oda = New OleDbDataAdapter()
        objCon = New OleDbConnection(config.ConnStr)

        If strTable = "" Then
            strWhere = "" & str시작일 & "" & str종료일 & "" & str종료일 & ""
        ElseIf strTable = "" Then
            strWhere = "" & str시작일 & "" & str종료일 & ""
        Else
            strWhere = "" & str시작일 & "" & str종료일 & "" & strTable & "" & str종료일 & "" & strTable & ""
        End If

        strQuery = "" & strWhere & "" & strTable계좌 & "" & str계좌번호 & ""
        oda = New OleDbDataAdapter(strQuery, objCon)
        ocb = New OleDbCommandBuilder(oda)
        dt = New DataTable()
        oda.Fill(dt)

        If dt.DefaultView.Count > 0 Then
            For iRow = 0 To dt.DefaultView.Count - 1
                Dim odr As DataRowView = dt.DefaultView.Item(iRow)
                dec입금액 = util.NullToNum(odr.Item(""))
                dec출금액 = util.NullToNum(odr.Item(""))
                dec총입금액 += dec입금액
                dec총출금액 += dec출금액
                dec총건수 += 1
                ' A row counts as a deposit when its first amount is positive, otherwise as a
                ' withdrawal when its second amount is positive; a row with both amounts zero adds
                ' only to 총건수. For example, rows (100, 0) and (0, 50) give one deposit of 100 and
                ' one withdrawal of 50.
                If dec입금액 > 0 Then
                    dec입금_건수 += 1
                    ' A deposit whose two further fields are at most 0 and exactly 0 is also
                    ' counted as 가수금; withdrawals use the same test for 가지급금.
                    If util.NullToNum(odr.Item("")) <= 0 And util.NullToNum(odr.Item("")) = 0 Then
                        dec가수금_건수 += 1
                        dec가수금 += dec입금액
                    End If
                ElseIf dec출금액 > 0 Then
                    dec출금_건수 += 1
                    If util.NullToNum(odr.Item("")) <= 0 And util.NullToNum(odr.Item("")) = 0 Then
                        dec가지급금_건수 += 1
                        dec가지급금 += dec출금액
                    End If
                End If
                odr = Nothing
            Next
        End If

        lb총입금액.Text = util.TRA(dec총입금액, "", "", -1, -1).Trim()
        lb총입금_건수.Text = util.TRA(dec입금_건수, "", "", -1, -1).Trim()
        lb총출금액.Text = util.TRA(dec총출금액, "", "", -1, -1).Trim()
        lb총출금_건수.Text = util.TRA(dec출금_건수, "", "", -1, -1).Trim()
        lb총가수금.Text = util.TRA(dec가수금, "", "", -1, -1).Trim()
        lb총가수금_건수.Text = util.TRA(dec가수금_건수, "", "", -1, -1).Trim()
        lb총가지급금.Text = util.TRA(dec가지급금, "", "", -1, -1).Trim()
        lb총가지급금_건수.Text = util.TRA(dec가지급금_건수, "", "", -1, -1).Trim()
        lb총건수.Text = util.TRA(dec총건수, "", "", -1, -1).Trim()
    End Sub

    Public Function chk_JFuncVer() As Boolean
        Dim newVER As String
        newVER = ""

        '버전정보 체크
        If Not dt_drconfig.Rows.Count() <= 0 Then
            With dt_drconfig.DefaultView
                ' The RowFilter stays set on the shared DefaultView after this method returns, so
                ' later readers of that view see only the matching rows.
                .RowFilter = ("type_010 Like '" & "18060626" & "'")
                If .Count > 0 Then
                    newVER = NullToStr(.Item(0).Item("type_011"))
                End If
            End With
        End If

        '디비 버전정보 있으면서, 프로그램버전 더 높을 경우
        If newVER <> "" AndAlso newVER > VER_NO_SUB Then
            ' When a version value is found and compares greater than VER_NO_SUB, the user is
            ' shown a message and False is returned; a missing or empty value passes.
            MsgBox(systemMessage.Item(2779))
            Return False
        End If

        Return True
    End Function
End Class
