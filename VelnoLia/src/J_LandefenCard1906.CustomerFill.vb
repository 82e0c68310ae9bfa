Imports System.Data.OleDb
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only slot 8 is used here: S기초값 sets it equal to 원장데이터(8) after copying a fee rate.
    ''' </summary>
    Private 차감데이터() As Object
    ''' <summary>
    ''' Slot 8 receives the grid's 수수료율 text in S기초값, but only when 카드정보str(4) is 1.
    ''' </summary>
    Private 원장데이터() As Object
    ''' <summary>
    ''' Element 4 must convert to an integer. A value of 1 is what enables the fee-rate copy in
    ''' S기초값.
    ''' </summary>
    Private 카드정보str() As String '테이블에선언순서
    Private fp1 As fp유틸
    ''' <summary>
    ''' Written into the get카드사명 query text as the 속성 value rather than bound as a parameter.
    ''' </summary>
    Private D카드사명정보 As Integer
    ''' <summary>
    ''' Column index. A row with any text in this column is skipped by automatic matching.
    ''' </summary>
    Private 거래처찾기열 As Integer
    ''' <summary>
    ''' Gate for S기초값. Every cell leave sets it, and it is cleared after a ledger row is saved, so a
    ''' call made while it is False does nothing.
    ''' </summary>
    Private Do1수정 As Boolean
    ''' <summary>
    ''' Reset to 0 at the start of each matching run. Its final value chooses the closing message
    ''' and fills in its count.
    ''' </summary>
    Private D이전행 As Integer
    ''' <summary>
    ''' Also reset on each run. When true and D이전행 is positive, the closing message speaks of
    ''' matched customers instead of stock entries.
    ''' </summary>
    Private cp매칭 As Boolean

    ''' <summary>
    ''' For every row whose 거래처명 cell is empty, reads a code from the credit or deposit column and
    ''' loads the 거래처원장 row with that 거래처코드. It then sets that row's 거래처명 from the grid cell and
    ''' saves it with a command-builder UPDATE.
    ''' </summary>
    Private Sub S기초값(Optional ByVal a As Boolean = True)

        ' The flag is checked only here. Clearing it inside the loop after a save does not stop
        ' the loop, which still runs to the last row.
        If Not Do1수정 Then
            Exit Sub
        End If
        Dim dr原 As DataRow
        Dim da原 As OleDbDataAdapter
        Dim cb原 As OleDbCommandBuilder
        Dim conn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim dt原 As DataTable
        Dim i As Integer
        Dim Str1 As String
        Dim str2 As String
        Str1 = ""
        str2 = ""

        ' Scans every row on each call, so one cell leave can rewrite several ledger rows.
        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, fp1.pos(mi.svr거래처명, True, True)).Text = "" Then
                ' Both branches build the same query; only the grid column that supplies the code
                ' differs.
                If rb여신.Checked Then
                    Str1 = "select * from 거래처원장 where 거래처코드=?"
                    str2 = fpS.Cells(i, fp1.pos(mi.svr기초여신E, True, True)).Text
                Else
                    Str1 = "select * from 거래처원장 where 거래처코드=?"
                    str2 = fpS.Cells(i, fp1.pos(mi.svr기초예금E, True, True)).Text
                End If

                da原 = New OleDbDataAdapter(Str1, conn)
                ' OLE DB binds "?" by position, so this single parameter fills the one
                ' placeholder.
                da原.SelectCommand.Parameters.AddWithValue("?", str2)
                cb原 = New OleDbCommandBuilder(da原)
                dt原 = New DataTable
                da原.Fill(dt原)

                ' A code with no ledger row is passed over silently, and its grid row is left
                ' unchanged.
                If dt原.Rows.Count > 0 Then
                    dr原 = dt原.Rows(0)
                    dr原.Item("거래처명") = fpS.Cells(i, fp1.pos(mi.svr거래처명, True, True)).Text
                    ' Convert.ToInt32 throws on non-numeric text, so element 4 must hold a number
                    ' before a matching row can be saved.
                    If Convert.ToInt32(카드정보str(4)) = 1 Then
                        원장데이터(8) = fpS.Cells(i, fp1.pos(mi.svr수수료율, True, True)).Text
                        If 차감데이터(8) <> 원장데이터(8) Then
                            차감데이터(8) = 원장데이터(8)
                        End If
                    End If
                    dr原 = Nothing
                    ' The command builder generates the UPDATE from the select, which needs 거래처원장
                    ' to return a primary key. Releasing dr原 beforehand does not discard the edit
                    ' held in the table.
                    da原.Update(dt原)
                    Do1수정 = False
                    ' Runs only after a save, so a blank 거래처코드 cell follows each written row.
                    fpS.Cells(i, fp1.pos(mi.svr거래처코드, True, True)).Text = ""
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Every cell leave sets the flag and runs the writeback at once, so edits reach the ledger as
    ''' soon as the user moves off a cell.
    ''' </summary>
    Private Sub mfp_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        Do1수정 = True
        S기초값()
    End Sub

    ''' <summary>
    ''' Inserts one row into 카드 from positional strings: 0 kind, 1 card code (also stored as
    ''' 전가맹점번호), 2 매입율, 3 전화번호, 4 휴대폰번호, 5 annual fee, 6 우편번호, 7 account number, 8 입금내역, 9 정산내역, 10
    ''' bank name, 11 결제주기. Fewer than 12 elements raises IndexOutOfRangeException.
    ''' </summary>
    Private Sub s카드자료등록(ByVal ParamArray 카드정보array() As String)

        Me.Cursor = Cursors.WaitCursor
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection = New OleDbConnection(ConnStr)
        ' Opened before the Try, so a failure to open is not reported by its message box.
        conn.Open()
        cmd = conn.CreateCommand
        cmd.Parameters.Add(mi.svr전가맹점번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr은행명, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr계좌번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr예금주, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr사업자번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr카드코드, OleDbType.VarChar, 10)
        cmd.Parameters.Add(mi.svr매입율, OleDbType.Integer)
        cmd.Parameters.Add(mi.svr구분, OleDbType.Integer)
        cmd.Parameters.Add(mi.svr연회비, OleDbType.Integer)
        cmd.Parameters.Add(mi.svr전화번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr휴대폰번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr결제주기, OleDbType.Integer)
        cmd.Parameters.Add(mi.svr포인트적립율, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr뒷계좌번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr이메일, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr주소, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr우편번호, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr정산내역, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr입금내역, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr결제야중주말, OleDbType.Integer)
        cmd.Parameters.Add(mi.svr결제연체일, OleDbType.Integer)
        cmd.Parameters.Add(mi.svr사용가능한도, OleDbType.Decimal)
        cmd.Parameters.Add(mi.svr사용잔여한도, OleDbType.Decimal)
        cmd.Parameters.Add(mi.svr기존사용금액, OleDbType.Decimal)
        cmd.Parameters.Add(mi.svr이번달누적금액, OleDbType.Decimal)
        cmd.Parameters.Add(mi.svr다음달대금결제액, OleDbType.Decimal)
        cmd.Parameters.Add(mi.svr가맹점URL1, OleDbType.VarChar, 255)
        cmd.Parameters.Add(mi.svr가맹점URL2, OleDbType.VarChar, 255)
        cmd.Parameters.Add(mi.svr카드번호시작범위, OleDbType.VarChar, 50)
        cmd.Parameters.Add(mi.svr카드번호종료범위, OleDbType.VarChar, 255)

        Dim Str계좌1 As String = ""
        Dim Str계좌2 As String = ""
        Str계좌1 = 카드정보array(7)
        Str계좌2 = 카드정보array(7)

        cmd.Parameters(mi.svr카드코드).Value = 카드정보array(1)
        cmd.Parameters(mi.svr매입율).Value = drVAL(카드정보array(2), True)
        ' Example: "신판" stores 0, "구판" stores 1, and any other text, including an empty string,
        ' stores 2.
        If 카드정보array(0) = "신판" Then
            cmd.Parameters(mi.svr구분).Value = 0
        ElseIf 카드정보array(0) = "구판" Then
            cmd.Parameters(mi.svr구분).Value = 1
        Else
            cmd.Parameters(mi.svr구분).Value = 2
        End If
        cmd.Parameters(mi.svr연회비).Value = 카드정보array(5)
        cmd.Parameters(mi.svr예금주).Value = ""
        cmd.Parameters(mi.svr계좌번호).Value = Str계좌1
        cmd.Parameters(mi.svr전가맹점번호).Value = 카드정보array(1)
        cmd.Parameters(mi.svr사업자번호).Value = ""
        cmd.Parameters(mi.svr은행명).Value = ASPACE(카드정보array(10), 25) & 카드정보array(10)
        cmd.Parameters(mi.svr전화번호).Value = 카드정보array(3)
        cmd.Parameters(mi.svr휴대폰번호).Value = 카드정보array(4)
        cmd.Parameters(mi.svr결제주기).Value = 카드정보array(11)
        cmd.Parameters(mi.svr포인트적립율).Value = ""
        cmd.Parameters(mi.svr뒷계좌번호).Value = ""
        cmd.Parameters(mi.svr이메일).Value = ""
        cmd.Parameters(mi.svr주소).Value = ""
        cmd.Parameters(mi.svr우편번호).Value = 카드정보array(6)
        cmd.Parameters(mi.svr정산내역).Value = 카드정보array(9)
        cmd.Parameters(mi.svr입금내역).Value = 카드정보array(8)
        For Each p As OleDbParameter In cmd.Parameters
            If p.Value Is Nothing Then p.Value = DBNull.Value
        Next

        Try

            cmd.CommandText = "Insert Into 카드 (" & _
                    mi.cd전가맹점번호 & "," & _
                    mi.cd은행 & "," & _
                    mi.cd계좌번호 & "," & _
                    mi.cd예금주 & "," & _
                    mi.cd사업자번호 & "," & _
                    mi.cd카드코드 & "," & _
                    mi.cd매입율 & "," & _
                    mi.cd구분 & "," & _
                    mi.cd연회비 & "," & _
                    mi.cd전화번호 & "," & _
                    mi.cd휴대폰번호 & "," & _
                    mi.cd결제주기 & "," & _
                    mi.cd포인트적립율 & "," & _
                    mi.cd뒷계좌번호 & "," & _
                    mi.cd이메일 & "," & _
                    mi.cd주소 & "," & _
                    mi.cd우편번호 & "," & _
                    mi.cd정산내역 & "," & _
                    mi.cd입금내역 & ")" & _
                  " values(" & _
                    mi.svr전가맹점번호 & "," & _
                    mi.svr은행명 & "," & _
                    mi.svr계좌번호 & "," & _
                    mi.svr예금주 & "," & _
                    mi.svr사업자번호 & "," & _
                    mi.svr카드코드 & "," & _
                     mi.svr매입율 & "," & _
                     mi.svr구분 & "," & _
                     mi.svr연회비 & "," & _
                     mi.svr전화번호 & "," & _
                     mi.svr휴대폰번호 & "," & _
                     mi.svr결제주기 & "," & _
                     mi.svr포인트적립율 & "," & _
                     mi.svr뒷계좌번호 & "," & _
                     mi.svr이메일 & "," & _
                     mi.svr주소 & "," & _
                     mi.svr우편번호 & "," & _
                     mi.svr정산내역 & "," & _
                     mi.svr입금내역 & ")"
            cmd.ExecuteNonQuery()

            ' Runs only when no account number was supplied. Example: if max(자동코드) returns 37,
            ' 계좌번호 is set to the text '37' and 전가맹점번호 to 37.
            If Str계좌1.Trim = "" Then
                cmd.CommandText = "select max(자동코드) from 카드"
                ' ExecuteScalar's Object result is converted to Integer implicitly. An empty table
                ' yields DBNull, and the failed conversion lands in the Catch.
                Dim i As Integer = cmd.ExecuteScalar
                Str계좌2 = i
                cmd.CommandText = "update 카드 set " & mi.cd계좌번호 & "=" & "'" & CStr(i) & "'" & " ," & mi.cd전가맹점번호 & "=" & CStr(i) & " where 자동코드=" & CStr(i)
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conn.Close()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Queries 재고속성 by 항목 (taken from the combo text) and 속성 (D카드사명정보), and returns the first row's
    ''' 노드 through NullToStr. When nothing matches, str2 is never assigned and Nothing is returned.
    ''' It is declared without a return type, so callers receive Object.
    ''' </summary>
    Public Function get카드사명()

        Dim dr原 As DataRowView
        Dim da原 As OleDbDataAdapter
        Dim cb原 As OleDbCommandBuilder
        Dim conn As OleDbConnection
        Dim dt原 As DataTable
        Dim str1 As String
        Dim str2 As String
        da原 = New OleDbDataAdapter
        conn = New OleDbConnection(ConnStr)
        str1 = ""
        str1 = "select * from 재고속성 where 항목=?" & " and 속성=" & D카드사명정보
        da原 = New OleDbDataAdapter(str1, conn)
        da原.SelectCommand.Parameters.AddWithValue("?", After(cb카드명.Text, "/").Replace(")", ""))
        cb原 = New OleDbCommandBuilder(da原)
        dt原 = New DataTable
        da原.Fill(dt原)

        If dt原.DefaultView.Count > 0 Then
            dr原 = dt原.DefaultView(0)
            str2 = NullToStr(dr原.Item("노드"))
            dr原 = Nothing
        End If
        Return str2
    End Function
    ''' <summary>
    ''' In multi-select mode, requires at least one ticked "선택" row and advances the progress bar
    ''' once per row. Rows that meet the skip test are unticked, and the rest go to S거래처자동화.
    ''' Otherwise only the active row is tested. Every run ends with a message chosen by D이전행 and
    ''' cp매칭.
    ''' </summary>
    Private Sub btn거래처자동화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn거래처자동매칭.Click

        If fpS.RowCount = 0 Then
            Exit Sub
        End If

        D이전행 = 0
        cp매칭 = False
        If chk다중선택.Checked Then
            Dim i As Integer
            Dim b다중선택 As Boolean
            '첨자는 0부터 시작
            For i = 0 To fpS.RowCount - 1
                ' This first pass only checks whether any row is ticked; it changes nothing.
                If fpS.Cells(i, fp1.pos("선택", True, True)).Value = True Then
                    b다중선택 = True
                End If
            Next
            If b다중선택 = False Then
                MsgBox("선택된 행이 없습니다.")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim per As Integer

            ' "/" yields a Double that is rounded into the Integer. Example: Value 5 of Maximum 20
            ' shows "25% 처리중..".
            per = JProgressBar.Value / JProgressBar.Maximum * 100
            lbPer.Text = per.ToString & "% 처리중.."

            ' Value and Maximum are reset on each run, so Value climbs from 0 with PerformStep
            ' towards RowCount.
            JProgressBar.Value = 0
            JProgressBar.Maximum = fpS.RowCount

            Dim j As Integer
            '첨자는 0부터 시작 - > alis시트를 보면 잘 알수있음
            For j = 0 To fpS.RowCount - 1
                JProgressBar.PerformStep()
                per = JProgressBar.Value / JProgressBar.Maximum * 100
                lbPer.Text = per.ToString & "% 처리중.."
                If fpS.Cells(j, fp1.pos("선택", True, True)).Value = True Then
                    Dim b통과 As Boolean
                    b통과 = False
                    ' And binds tighter than Or, so a row is skipped when it has a name and its
                    ' code is not "X", or when 사용여부 is 1, or when the 거래처찾기열 cell has text. Val
                    ' reads a blank or non-numeric 사용여부 cell as 0.
                    If fpS.Cells(j, fp1.pos(mi.svr거래처명, True, True)).Text <> "" And fpS.Cells(j, fp1.pos(mi.svr거래처코드, True, True)).Text <> "X" Or _
                       Val(fpS.Cells(j, fp1.pos(mi.svr사용여부, True, True)).Text) = 1 Or _
                       fpS.Cells(j, 거래처찾기열).Text <> "" Then
                        fpS.Cells(j, fp1.pos("선택", True, True)).Value = False
                        b통과 = True
                    End If
                    If b통과 = False Then
                        S거래처자동화(j)
                    Else
                        fpS.Cells(j, fp1.pos("선택", True, True)).Value = False
                    End If
                End If

            Next
            fpS.ColumnHeader.Cells(1, 0).Value = False
            Me.Cursor = Cursors.Default
            S건수체크()
        Else
            ' Applies the same skip test, negated, to the active row only. This path leaves the
            ' progress bar and the "선택" boxes untouched.
            If Not (fpS.Cells(fpS.ActiveRowIndex, fp1.pos(mi.svr거래처명, True, True)).Text <> "" And fpS.Cells(fpS.ActiveRowIndex, fp1.pos(mi.svr거래처코드, True, True)).Text <> "X" Or _
               Val(fpS.Cells(fpS.ActiveRowIndex, fp1.pos(mi.svr사용여부, True, True)).Text) = 1 Or _
               fpS.Cells(fpS.ActiveRowIndex, 거래처찾기열).Text <> "") Then
                S거래처자동화(fpS.ActiveRowIndex)
            End If
        End If

        ' When D이전행 stays 0, the generic message appears even if no row was processed.
        If D이전행 > 0 Then
            If cp매칭 Then
                MsgBox("매칭된 거래처가 " & D이전행.ToString & "건 있습니다. 확인해주세요.")
            Else
                MsgBox("재고에 값이 " & D이전행.ToString & "건 등록되어 있습니다. 확인해주세요.")
            End If
        Else
            MsgBox("재고에 값이 있습니다. 확인해주세요.")
        End If
    End Sub
End Class
