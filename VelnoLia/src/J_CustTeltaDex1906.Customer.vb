Option Explicit On


Imports System.Drawing
Imports System.Drawing.Color
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Web.HttpUtility
Imports System.Data.OleDb


Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigns counterparties and default values to rows of a transaction grid, and cancels payment
    ''' completion on chosen rows. 예금주매장 matches a row's account-holder text against the customer
    ''' table, lets the user pick a match in a dialog, and writes the code, name and 구분 into the row
    ''' only when the row's account columns allow it. 거래처후입력 fills only empty cells, with per-column
    ''' defaults from aarm that are switched on by the matching aaou entry. Both paths end in
    ''' 거래처표시방법, which sets, colours and locks the 분류명/분류코드 cells from the counterparty's 구분. The
    ''' columns in aaqx through aara, and the colours in aarf and aarg, must be set before any of
    ''' these run.
    ''' </summary>
    Dim aaou() As String
    Dim aapk As Boolean
    Dim aare As Boolean
    ''' <summary>
    ''' Default values read by index: 0 and 1 are a customer code and name, 2 and 3 go to columns
    ''' aaqz and aara, 4 and 5 are a 분류코드 and 분류명, and 8 is a project.
    ''' </summary>
    Dim aarm() As Object

    Private Sub 매입거래처임의지정(ByVal atRow As Integer, ByVal sNo As String)

        ' Records a pair only if no matching jgcommon row exists yet, so calling it again with the
        ' same values adds nothing. The adapter's Fill opens and closes the connection itself, so
        ' the connection is opened only for the insert.
        With Me
            Dim cnn As New OleDbConnection(config.ConnStr)
            Dim sql As String = "select temp0 from jgcommon where texta = '매입거래처임의지정' and temp1 = ? and temp0 = ?"
            Dim sa As New OleDbDataAdapter(sql, cnn)
            sa.SelectCommand.Parameters.AddWithValue("@temp1", atRow.ToString)
            sa.SelectCommand.Parameters.AddWithValue("@tempa", If(sNo, ""))
            Dim dt2 As New DataTable
            sa.Fill(dt2)
            If dt2.Rows.Count = 0 Then
                cnn.Open()
                Dim cmd As OleDbCommand = cnn.CreateCommand
                cmd.CommandText = "insert jgcommon(texta,temp0,temp1) values ('매입거래처임의지정',?,?)"
                cmd.Parameters.AddWithValue("@temp0", If(sNo, ""))
                cmd.Parameters.AddWithValue("@temp1", atRow.ToString)
                cmd.ExecuteNonQuery()
                cnn.Close()
            End If
        End With
    End Sub

    Private Sub 예금주매장(ByVal atRow As Integer)
        With Me
            Dim uid As String = ""
            ' A nonzero fixed-employee setting limits matches to customers with UID 0 or that
            ' employee; with 0, every customer can match.
            If Not config.x사원고정 = 0 Then
                uid = " AND (UID = 0 or UID = " & config.x사원고정 & ") "
            End If
            Dim sda As New OleDbDataAdapter
            Dim cnn As OleDbConnection = New System.Data.OleDb.OleDbConnection(config.ConnStr)
            '예금주로 거래처검색
            Dim sql As String = "DECLARE @예금주 NVARCHAR(200) "
            sql &= "SET @예금주 = "
            ' Single quotes are doubled so the holder text stays inside the N'' literal.
            sql = sql & "N'" & Replace(.fpS.Cells(atRow, .aapd.pos("예금주", True, True)).Text.Trim, "'", "''") & "' "
            sql &= "SELECT T_NAME AS 거래처, CODE AS 거래처코드 FROM customid "
            ' The three UNION branches match in both directions, e.g. holder "ABC Trading" finds
            ' T_NAME "ABC", holder "ABC" finds T_NAME "ABC Trading", and a TE1 contained in the
            ' holder also matches. UNION drops duplicate rows. Codes starting with 0 or 5 are
            ' never offered.
            sql = sql & "WHERE @예금주 LIKE '%' + T_NAME + '%' AND T_NAME IS NOT NULL AND LEFT(CODE,1) <> 5 AND LEFT(CODE,1) <> 0 " & uid & ""
            sql &= "UNION SELECT T_NAME AS 거래처, CODE AS 거래처코드 FROM customid "
            sql = sql & "WHERE T_NAME LIKE '%' + @예금주 + '%' AND T_NAME IS NOT NULL AND LEFT(CODE,1) <> 5 AND LEFT(CODE,1) <> 0 " & uid & ""
            sql &= "UNION SELECT T_NAME AS 거래처, CODE AS 거래처코드 FROM customid "
            sql = sql & "WHERE @예금주 LIKE '%' + TE1 + '%' AND TE1 IS NOT NULL AND LEFT(CODE,1) <> 5 AND LEFT(CODE,1) <> 0 " & uid & ""
            sql &= "ORDER BY T_NAME "
            sda = New OleDbDataAdapter(sql, cnn)
            Dim scb As OleDbCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(sda)
            Dim dt As New DataTable '//데이터테이블 만들고
            sda.Fill(dt)
            Dim dlg As New J_예금주매칭
            dlg.dt = dt     '//생성된 데이터테이블을 넘기고
            dlg.예금주 = .fpS.Cells(atRow, .aapd.pos("예금주", True, True)).Text.Trim
            dlg.ShowDialog()    '//dialog를 띄워서
            Dim vBack As Color
            ' Nothing is written to the row unless the dialog reports a saved choice.
            If dlg.isSaved Then
                ' A default Color clears any highlight left on the code and name cells.
                .fpS.Cells(atRow, .aaqx).BackColor = vBack
                .fpS.Cells(atRow, .aaqy).BackColor = vBack
                '//결과값을 처리한다.
                Dim vat As Integer
                Dim vName As String
                Dim vGurae As Integer
                Dim vSang As String = dlg.선택_거래처코드
                Dim vSName As String = dlg.선택_거래처
                cnn = New OleDbConnection(config.ConnStr)
                cnn.Open()
                ' CInt requires the chosen code to be a numeric string; its 구분 decides below
                ' whether the choice is accepted.
                vGurae = CInt(DBUtil.GuraeReadFast(cnn, "U", CInt(vSang), False, False).ToString)
                cnn.Close()
                ' When 거래처지정 is "1", the choice is always accepted and 구분 is forced to 16 for a
                ' positive 매입공헌분 or 126 for a positive 매출공헌분. With neither positive, the looked-up
                ' 구분 stays.
                If .fpS.Cells(atRow, .aapd.pos("거래처지정", True, True)).Text = "1" Then
                    If util.drVAL(.fpS.Cells(atRow, .aapd.pos("매입공헌분", True, True)).Text, True) > 0 Then
                        vGurae = 16
                    ElseIf util.drVAL(.fpS.Cells(atRow, .aapd.pos("매출공헌분", True, True)).Text, True) > 0 Then
                        vGurae = 126
                    End If
                    vat = vSang
                    vName = vSName
                ' For these account types the choice is kept only if its 구분 fits: 10 for 매입부가세대급금,
                ' 11 to 14 for 매입금, any value for 매출금.
                ElseIf .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = "매입부가세대급금" Then
                    If vGurae = 10 Then
                        vat = vSang
                        vName = vSName
                    End If
                ElseIf .fpS.Cells(atRow, .aapd.pos("분류코드2", True, True)).Text = "매입금" Then

                    If vGurae = 11 Or vGurae = 12 Or vGurae = 13 Or vGurae = 14 Then
                        vat = vSang
                        vName = vSName
                    End If
                ElseIf .fpS.Cells(atRow, .aapd.pos("대분류코드", True, True)).Text = "매출금" Then
                    vat = vSang
                    vName = vSName
                End If
                ' If no branch accepted the choice, vat is still 0 and vName is Nothing, so the
                ' row gets code 0 and an empty name, while 구분 still shows the chosen customer's
                ' value.
                .fpS.Cells(atRow, .aaqx).Text = vat
                .fpS.Cells(atRow, .aaqy).Text = vName
                .fpS.Cells(atRow, .aapd.pos("구분", True, True)).Text = vGurae
                .fpS.Cells(atRow, .aapd.pos("구분명", True, True)).Text = config.GURARR(vGurae)

                ' Passing vat means a rejected choice (0) is displayed the same way as a customer
                ' without a 구분.
                Call 거래처표시방법(vat, atRow)
            End If
        End With
    End Sub

    Private Sub btn전표지정해지_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn전표지정해지.Click

        With Me
            ' aaqr and aaqo are reset first, so each click rebuilds them from the rows it checks.
            If fpS.RowCount = 0 Then Exit Sub
            aaqr = 0
            aaqo = ""
            If chk다중선택.Checked Then
                Dim CheckedEra As Integer = 0
                Dim Checked As Boolean
                For i As Integer = 0 To fpS.RowCount - 1
                    ' The first pass only validates, so a 통합 row, or a 매출금/매출부가세예수금 row, stops the
                    ' whole action before any row is cancelled. The 매출 case stops without a
                    ' message.
                    If fpS.Cells(i, .aapd.pos("", True, True)).Value = True Then
                        Dim checkNo As String = util.SUBS(fpS.Cells(i, .aapd.pos("No", True, True)).Text, 3, 8)
                        If util.drVAL(fpS.Cells(i, .aapd.pos("전표통합", True, True)).Text, True) = 1 Then
                            MsgBox("통합처리된 전표는 결제완료 취소처리할 수 없습니다.")
                            Exit Sub
                        End If
                        If fpS.Cells(i, .aapd.pos("계정구분", True, True)).Text = "매출금" Or fpS.Cells(i, .aapd.pos("분류코드", True, True)).Text = "매출부가세예수금" Then
                            Exit Sub
                        End If
                        Checked = True
                        CheckedEra = CheckedEra + 1
                        aaqr = aaqr + 1
                        ' After the loop, aaqo holds the util.SUBS(No, 3, 8) value of the last
                        ' ticked row.
                        aaqo = checkNo
                    End If
                Next
                If Not Checked Then
                    MsgBox("선택된 데이터가 없습니다.")
                    Exit Sub
                End If
                Dim cnt As Integer = 1
                ' Leaves aaqr at the ticked count minus one, e.g. 3 ticked rows give 2.
                aaqr = aaqr - 1
                Dim a0 As Integer = 0
                For i As Integer = 0 To fpS.RowCount - 1
                    If fpS.Cells(i, .aapd.pos("", True, True)).Value = True Then
                        a0 = a0 + 1
                        ' cnt never changes, so only the first ticked row is checked for 병합.
                        ' Answering No there stops the action before any row is cancelled.
                        If cnt = a0 Then
                            If fpS.Cells(i, .aapd.pos("병합", True, True)).Text <> "" Then
                                Dim Answer As MsgBoxResult = MsgBox("병합여부를 확인하세요." & vbCrLf & vbCrLf & "병합된 행은 해지처리되지않습니다." & vbCrLf & "진행하시겠습니까?", MsgBoxStyle.YesNo)
                                If Answer = MsgBoxResult.Yes Then
                                Else
                                    Exit Sub
                                End If
                            End If
                        End If
                        Call 결제완료해지(i)
                    End If
                Next
                ' Unticks the header checkbox and every row, then recomputes totals once for all
                ' cancelled rows.
                .fpS.ColumnHeader.Cells(1, 0).Value = False
                For i As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(i, .aapd.pos("", True, True)).Value = False
                Next
                Call 합계()
            Else
                ' Single mode applies the same checks to the active row alone.
                If util.drVAL(fpS.Cells(fpS.ActiveRowIndex, .aapd.pos("전표통합", True, True)).Text, True) = 1 Then
                    MsgBox("통합처리된 전표는 결제완료 취소처리할 수 없습니다.")
                    Exit Sub
                End If
                If fpS.Cells(fpS.ActiveRowIndex, .aapd.pos("계정구분", True, True)).Text = "매출금" Or fpS.Cells(fpS.ActiveRowIndex, .aapd.pos("분류코드", True, True)).Text = "매출부가세예수금" Then
                    Exit Sub
                End If
                If fpS.Cells(fpS.ActiveRowIndex, .aapd.pos("병합", True, True)).Text <> "" Then
                    Dim Answer As MsgBoxResult = MsgBox("병합여부를 확인하세요." & vbCrLf & vbCrLf & "병합된 행은 해지처리되지않습니다." & vbCrLf & "진행하시겠습니까?", MsgBoxStyle.YesNo)
                    If Answer = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
                Call 결제완료해지(fpS.ActiveRowIndex)
                Call 합계()
            End If
        End With

    End Sub



    Private Sub 거래처표시방법(ByVal as1 As Integer, ByVal atRow As Integer)

        With Me
            Dim cnn As OleDbConnection = New System.Data.OleDb.OleDbConnection(config.ConnStr)
            Dim vGurae As Integer
            Dim vBack As Color
            cnn.Open()
            ' The 구분 of customer as1 decides the branch below. When aare is set, the fixed
            ' employee always fills 분류명, whatever the 구분.
            vGurae = DBUtil.GuraeReadFast(cnn, "U", as1, False, False)
            If aare Then
                .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).BackColor = aarf
                .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Locked = True
                .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Text = DBUtil.SaRead("sawon", config.x사원고정, False).ToString
                .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = config.x사원고정
            Else
                ' A positive 구분 fills 분류명 with that customer-table entry and locks the cell so it
                ' can't be edited.
                If vGurae > 0 Then
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Text = DBUtil.SaRead("customid", vGurae, False).ToString
                    .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = vGurae
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Locked = True
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).BackColor = aarg
                Else
                    ' Without a 구분, the aarm defaults are used only when aaou(2) is 1. The cell is
                    ' unlocked in either case, so the user can still type a value.
                    If System.Convert.ToInt32(aaou(2)) = 1 Then
                        .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Text = aarm(5)
                        .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = aarm(4)
                    End If
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).BackColor = vBack
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Locked = False
                End If
            End If
            cnn.Close()
        End With
    End Sub


    Private Sub 정렬(ByVal atRow As Integer)

        With Me

            ' Centers the 분류코드 and 분류명 columns and the columns in aaqx and aaqz for one row.
            .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
            .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
            .fpS.Cells(atRow, .aaqx).HorizontalAlignment = CellHorizontalAlignment.Center
            .fpS.Cells(atRow, .aaqz).HorizontalAlignment = CellHorizontalAlignment.Center

        End With


    End Sub


    Private Sub 거래처후입력(ByVal atRow As Integer)
        With Me
            Dim vGurae As Integer
            Dim vBack As Color

            ' A customer default goes only into an empty code cell, and never into 매입부가세대급금 or 매입
            ' rows. aaou(0) must be 1 and aarm(0) must not be empty.
            If .fpS.Cells(atRow, .aaqx).Text = "" And Not .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = "매입부가세대급금" And Not .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = "매입" Then
                If System.Convert.ToInt32(aaou(0)) = 1 And aarm(0) <> "" Then
                    .fpS.Cells(atRow, .aaqx).Text = aarm(0)
                    .fpS.Cells(atRow, .aaqy).Text = aarm(1)
                    Call 거래처표시방법(CInt(util.drVAL(aarm(0), True)), atRow)
                    ' For 매출금 rows, 구분 becomes 16 or 126 from the contribution columns. If neither
                    ' is positive, vGurae stays 0 and GURARR(0) is shown.
                    If .fpS.Cells(atRow, .aapd.pos("계정구분", True, True)).Text = "매출금" Then
                        If util.drVAL(.fpS.Cells(atRow, .aapd.pos("매입공헌분", True, True)).Text, True) > 0 Then
                            vGurae = 16
                        ElseIf util.drVAL(.fpS.Cells(atRow, .aapd.pos("매출공헌분", True, True)).Text, True) > 0 Then
                            vGurae = 126
                        End If
                        .fpS.Cells(atRow, .aapd.pos("구분명", True, True)).Text = config.GURARR(vGurae)
                        .fpS.Cells(atRow, .aapd.pos("구분", True, True)).Text = vGurae
                    End If
                End If
            End If
            ' Only 경비 rows with an empty aaqz cell get the aarm(2)/aarm(3) pair, and only when
            ' aaou(1) is 1.
            If .fpS.Cells(atRow, .aaqz).Text = "" And .fpS.Cells(atRow, .aapd.pos("분류코드2", True, True)).Text = "경비" Then
                If System.Convert.ToInt32(aaou(1)) = 1 Then
                    .fpS.Cells(atRow, .aaqz).Text = aarm(2)
                    .fpS.Cells(atRow, .aara).Text = aarm(3)
                End If
            End If

            ' 거래처표시방법 above may already have filled and locked 분류명. The Locked test then skips
            ' this block, so it only fills cells that were left open and empty.
            If .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Text = "" And .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Locked = False Then
                If aare Then
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).BackColor = aarf
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Locked = True
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Text = DBUtil.SaRead("sawon", config.x사원고정, False).ToString
                    .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = config.x사원고정
                Else
                    If System.Convert.ToInt32(aaou(2)) = 1 Then
                        .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Text = aarm(5)
                        .fpS.Cells(atRow, .aapd.pos("분류코드", True, True)).Text = aarm(4)
                    End If
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).BackColor = vBack
                    .fpS.Cells(atRow, .aapd.pos("분류명", True, True)).Locked = False
                End If
            End If

            ' A project default also sets 인사 to 전부적용, sets aapk, and calls 전체적용(True), so filling
            ' one row's project can change other rows.
            If .fpS.Cells(atRow, .aapd.pos("프로젝트", True, True)).Text = "" Then
                If System.Convert.ToInt32(aaou(4)) = 1 Then
                    .fpS.Cells(atRow, .aapd.pos("프로젝트", True, True)).Text = aarm(8)
                    .fpS.Cells(atRow, .aapd.pos("인사", True, True)).Text = "전부적용"
                    aapk = True
                    Call 전체적용(True)
                End If
            End If
        End With

    End Sub


    Private Sub fp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fp.KeyPress
    End Sub


End Class
