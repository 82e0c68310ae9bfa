Option Explicit On

Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

    Private Sub atqb()

        Me.Cursor = Cursors.WaitCursor

        Dim R매출등록번호 As Integer
        Dim MyCommand As OleDb.OleDbCommand
        Dim Conn As OleDb.OleDbConnection

        Conn = New OleDb.OleDbConnection(ConnStr)
        Conn.Open()
        MyCommand = Conn.CreateCommand

        '취소건 매출등록번호 update  여기서부터 무조건 취소건임

        Dim n As Integer
        ' Each listed row gets 보험청구결과 set to '승인취소'. A log entry is written that joins card
        ' number, approval number, approval date, trimmed request number and sales number with " /
        ' ", under category "카드취소".
        For n = 0 To atpg.Length - 1
            Dim R행 As Integer = atpg(n)
            R매출등록번호 = CInt(util.drVAL(fpS.Cells(R행, atph.pos("매출등록번호", True, True)).Text, True))
            MyCommand.CommandText = "UPDATE 매출등록 SET 보험청구결과 = '승인취소' WHERE 매출등록번호 = " & R매출등록번호
            MyCommand.ExecuteNonQuery()

            Dim R취소승인번호 As String = fpS.Cells(R행, atph.pos("승인번호", True, True)).Text
            Dim R취소승인일자 As String = fpS.Cells(R행, atph.pos("승인일자", True, True)).Text
            Dim R취소카드번호 As String = fpS.Cells(R행, atph.pos("카드번호", True, True)).Text
            Dim R취소신청번호 As String = fpS.Cells(R행, atph.pos("신청번호", True, True)).Text

            F작업로그기록(Conn, R취소카드번호 & " / " & R취소승인번호 & " / " & R취소승인일자 & " / " & R취소신청번호.Trim & " / " & R매출등록번호 & " / " _
                          , "매출등록", False, "", 0, "카드취소")
        Next

        ' The parameter collection is built once, after the cancellation updates, and only the
        ' values change per row, so every row's statement uses the same set.
        MyCommand.Parameters.Add("매출등록번호", OleDb.OleDbType.VarChar, 10)
        MyCommand.Parameters.Add("총진료비", OleDb.OleDbType.Integer)
        MyCommand.Parameters.Add("본인부담금", OleDb.OleDbType.Integer)
        MyCommand.Parameters.Add("비급여금액", OleDb.OleDbType.Integer)

        MyCommand.Parameters.Add("신청번호", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("전송일자", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("승인일자", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("승인시간", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("승인번호", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("승인금액", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("승인취소일자", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("승인취소시간", OleDb.OleDbType.VarChar, 50)

        MyCommand.Parameters.Add("최초거래일", OleDb.OleDbType.Integer)
        MyCommand.Parameters.Add("접수연번", OleDb.OleDbType.Integer)
        MyCommand.Parameters.Add("삭제여부", OleDb.OleDbType.Integer)
        MyCommand.Parameters.Add("접수번호", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("가맹점명칭", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("응답코드", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("사업자번호", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("매출금액", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("가맹점사업자번호", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("하위매출", OleDb.OleDbType.Decimal)
        MyCommand.Parameters.Add("지정약제매출", OleDb.OleDbType.Decimal)
        MyCommand.Parameters.Add("희귀약제매출", OleDb.OleDbType.Decimal)
        MyCommand.Parameters.Add("기타매출", OleDb.OleDbType.Decimal)
        MyCommand.Parameters.Add("비급여매출", OleDb.OleDbType.Decimal)

        MyCommand.Parameters.Add("단골정보", OleDb.OleDbType.VarChar, 255)
        MyCommand.Parameters.Add("데이터리스트", OleDb.OleDbType.VarChar, 255)
        MyCommand.Parameters.Add("약제비처방조제설명", OleDb.OleDbType.VarChar, 50)
        MyCommand.Parameters.Add("신청번호변환", OleDb.OleDbType.VarChar, 255)
        Dim lastRNum As String = ""
        ' Rows whose 매출등록번호 cell is blank are skipped entirely; they are neither updated nor
        ' inserted.
        For rNum As Integer = 0 To fpS.RowCount - 1

            If fpS.Cells(rNum, atph.pos("매출등록번호", True, True)).Text <> "" Then

                ' The number here comes from the 매출등록번호 cell. When it is positive and 접수번호 is blank,
                ' it is copied into 접수번호 before that cell is read into the parameter below.
                R매출등록번호 = CInt(util.drVAL(fpS.Cells(rNum, atph.pos("매출등록번호", True, True)).Text, True))
                If R매출등록번호 > 0 Then
                    If fpS.Cells(rNum, atph.pos("접수번호", True, True)).Text.Trim = "" Then
                        fpS.Cells(rNum, atph.pos("접수번호", True, True)).Text = R매출등록번호
                    End If
                End If

                ' lastRNum ends up as the approval number of the last processed row. It decides
                ' whether the identity lookup runs and is passed to F카드목록읽기 after the loop.
                lastRNum = fpS.Cells(rNum, atph.pos("승인번호", True, True)).Text
                p승인번호 = fpS.Cells(rNum, atph.pos("승인번호", True, True)).Text

                MyCommand.Parameters("매출등록번호").Value = fpS.Cells(rNum, atph.pos("매출등록번호", True, True)).Text
                ' Amounts are stored under different column names: 승인금액 goes to 총진료비, 봉사료 to
                ' 본인부담금, and 가맹점과세금액 to 비급여금액.
                MyCommand.Parameters("총진료비").Value = util.drVAL(fpS.Cells(rNum, atph.pos("승인금액", True, True)).Text, True)
                MyCommand.Parameters("본인부담금").Value = util.drVAL(fpS.Cells(rNum, atph.pos("봉사료", True, True)).Text, True)
                MyCommand.Parameters("비급여금액").Value = util.drVAL(fpS.Cells(rNum, atph.pos("가맹점과세금액", True, True)).Text, True)
                MyCommand.Parameters("신청번호").Value = fpS.Cells(rNum, atph.pos("신청번호", True, True)).Text
                MyCommand.Parameters("전송일자").Value = ""
                MyCommand.Parameters("승인일자").Value = fpS.Cells(rNum, atph.pos("승인일자", True, True)).Text
                MyCommand.Parameters("승인시간").Value = fpS.Cells(rNum, atph.pos("승인시간", True, True)).Text
                MyCommand.Parameters("승인번호").Value = fpS.Cells(rNum, atph.pos("승인번호", True, True)).Text
                MyCommand.Parameters("승인금액").Value = fpS.Cells(rNum, atph.pos("승인금액", True, True)).Text
                MyCommand.Parameters("승인취소일자").Value = fpS.Cells(rNum, atph.pos("승인취소일자", True, True)).Text
                ' The cancel-time column carries two values: the cancellation time is passed
                ' through util.ASPACE with width 25 and the card number is appended after it.
                MyCommand.Parameters("승인취소시간").Value = util.ASPACE(fpS.Cells(rNum, atph.pos("승인취소시간", True, True)).Text, 25) & fpS.Cells(rNum, atph.pos("카드번호", True, True)).Text

                MyCommand.Parameters("최초거래일").Value = util.drVAL(fpS.Cells(rNum, atph.pos("최초거래일", True, True)).Text, True)
                MyCommand.Parameters("접수연번").Value = util.drVAL(fpS.Cells(rNum, atph.pos("접수연번", True, True)).Text, True)
                MyCommand.Parameters("삭제여부").Value = util.drVAL(fpS.Cells(rNum, atph.pos("삭제여부", True, True)).Text, True)

                MyCommand.Parameters("접수번호").Value = fpS.Cells(rNum, atph.pos("접수번호", True, True)).Text
                MyCommand.Parameters("가맹점명칭").Value = fpS.Cells(rNum, atph.pos("가맹점명칭", True, True)).Text
                ' Response code, business number, sales amount and merchant business number are
                ' always written as empty strings.
                MyCommand.Parameters("응답코드").Value = ""
                MyCommand.Parameters("사업자번호").Value = ""
                MyCommand.Parameters("매출금액").Value = ""
                MyCommand.Parameters("가맹점사업자번호").Value = ""
                MyCommand.Parameters("하위매출").Value = util.drVAL(fpS.Cells(rNum, atph.pos("하위매출", True, True)).Text, True)
                MyCommand.Parameters("지정약제매출").Value = util.drVAL(fpS.Cells(rNum, atph.pos("지정약제매출", True, True)).Text, True)
                MyCommand.Parameters("희귀약제매출").Value = util.drVAL(fpS.Cells(rNum, atph.pos("희귀약제매출", True, True)).Text, True)
                MyCommand.Parameters("기타매출").Value = util.drVAL(fpS.Cells(rNum, atph.pos("기타매출", True, True)).Text, True)
                MyCommand.Parameters("비급여매출").Value = util.drVAL(fpS.Cells(rNum, atph.pos("비급여매출", True, True)).Text, True)
                MyCommand.Parameters("단골정보").Value = fpS.Cells(rNum, atph.pos("단골정보", True, True)).Text
                MyCommand.Parameters("데이터리스트").Value = fpS.Cells(rNum, atph.pos("데이터리스트", True, True)).Text
                MyCommand.Parameters("약제비처방조제설명").Value = fpS.Cells(rNum, atph.pos("약제비처방조제설명", True, True)).Text
                MyCommand.Parameters("신청번호변환").Value = fpS.Cells(rNum, atph.pos("신청번호변환", True, True)).Text

                Try
                    ' A row with a positive sales number is treated as existing and updated;
                    ' Continue For then skips the insert and identity steps for that row.
                    If fpS.Cells(rNum, atph.pos("매출등록번호", True, True)).Value > 0 Then
                        MyCommand.CommandText = "UPDATE 매출등록 SET 본인부담액 = @본인부담금," & _
                            "총진료비 = @총진료비, 비급여금액 = @비급여금액,  " & _
                            " 전송일자 = @전송일자, 승인일자 = @승인일자, 승인시간 = @승인시간, 승인번호 = @승인번호, 승인금액 = @승인금액, 승인취소일자 = @승인취소일자, 승인취소시간 = @승인취소시간, " & _
                            " 가맹점과세금액 = @가맹점과세금액, 가맹점면세금액 = @가맹점면세금액, 봉사료 = @봉사료, 가맹점부가세 = @가맹점부가세, 가맹점명칭 = @가맹점명칭, 가맹점사업자번호 = @가맹점사업자번호, " & _
                            " 최초거래일 = @최초거래일, 접수연번 = @접수연번, 삭제여부 = @삭제여부, 신청번호변환 = @신청번호변환, 하위매출 = @하위매출, 지정약제매출 = @지정약제매출, 희귀약제매출 = @희귀약제매출, 기타매출 = @기타매출, 비급여매출 = @비급여매출 " & _
                            "WHERE 매출등록번호 = " & R매출등록번호

                        MyCommand.ExecuteNonQuery() '실행
                        Continue For
                    End If

                    ' Rows that reach this point are inserted as new sales records with the full
                    ' parameter set.
                    MyCommand.CommandText = "INSERT INTO 매출등록 ( 매출등록번호, 총진료비, 본인부담액, 비급여금액, 신청번호, 전송일자, 승인일자, 승인시간, 승인번호, 승인금액, 승인취소일자, 승인취소시간, " & _
                        " 최초거래일, 접수연번, 삭제여부, 접수번호, 가맹점명칭, 응답코드, 사업자번호, 매출금액, 가맹점사업자번호, " & _
                        " 하위매출, 지정약제매출, 희귀약제매출, 기타매출, 비급여매출, 단골정보, 데이터리스트, 약제비처방조제설명, 신청번호변환 ) " & _
                        "VALUES ( @매출등록번호, @총진료비, @본인부담금, @비급여금액, @신청번호, @전송일자, @승인일자, @승인시간, @승인번호, @승인금액, @승인취소일자, @승인취소시간, " & _
                        " @최초거래일, @접수연번, @삭제여부, @접수번호, @가맹점명칭, @응답코드, @사업자번호, @매출금액, @가맹점사업자번호, " & _
                        " @하위매출, @지정약제매출, @희귀약제매출, @기타매출, @비급여매출, @단골정보, @데이터리스트, @약제비처방조제설명, @신청번호변환 )"
                    MyCommand.ExecuteNonQuery() '실행

                    ' Only when the row has no approval number is the new identity fetched. It is
                    ' written into p승인번호 and back into the grid's 매출등록번호 cell, and a matching
                    ' 매출의료진 row is created by copying 비급대 from the record just inserted.
                    If lastRNum.Trim = "" Then
                        MyCommand.CommandText = "select @@IDENTITY"

                        R매출등록번호 = CInt(MyCommand.ExecuteScalar())
                        p승인번호 = CStr(R매출등록번호)
                        fpS.Cells(rNum, atph.pos("매출등록번호", True, True)).Text = CStr(R매출등록번호)

                        MyCommand.CommandText = " INSERT INTO 매출의료진 ( 매출등록번호,비급대 ) SELECT " & R매출등록번호 & " , 비급대 FROM 매출등록 WHERE 매출등록번호 = " & R매출등록번호
                        MyCommand.ExecuteNonQuery() '실행
                    End If

                Catch ex As Exception
                    ' A failure on one row is shown in a message box and the loop moves on.
                    ' Statements already executed for earlier rows are not undone.
                    MsgBox(ex.Message)
                End Try

            End If

        Next

        ' F카드목록읽기 runs while the connection is still open. Then cb정렬_SelectedIndexChanged is called directly with
        ' placeholder sender and event arguments, as if it were an event handler.
        F카드목록읽기(Conn, lastRNum)

        cb정렬_SelectedIndexChanged(New Object, New System.EventArgs)

        Conn.Close()

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Reuses an open form found by menuGO.F폼존재 under "CARDITEM", or creates a new CardList. It is
    ''' shown inside n메인폼 only when the "MDI" setting from cfg숫자 is 0.
    ''' </summary>
    Private Sub bt카드대장인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt카드대장인쇄.Click

        Dim F As System.Windows.Forms.Form

        F = menuGO.F폼존재("CARDITEM", "")

        If F Is Nothing Then
            F = New VelnoLia.CardList
        End If

        If cfg숫자("xx", "MDI", "") = 0 Then F.MdiParent = n메인폼

        F.WindowState = FormWindowState.Normal
        F.Show()
        F.Focus()

    End Sub

    ''' <summary>
    ''' Escape on the grid marks the key handled and closes the form.
    ''' </summary>
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Same Escape-to-close behaviour as fp_KeyUp, with no Handles clause of its own.
    ''' </summary>
    Private Sub atqe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    '조회하고 쓰자
    Private Sub bt승인일이후읽기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인일이후읽기.Click
        ' Opens its own connection just for the F카드목록읽기 call with an empty approval number and closes
        ' it afterwards.
        Dim Conn As OleDb.OleDbConnection
        Conn = New OleDb.OleDbConnection(ConnStr)
        Conn.Open()
        F카드목록읽기(Conn, "")
        Conn.Close()
    End Sub


    ''' <summary>
    ''' When 승인 is selected, only the approval date and time inputs are enabled; when 승인취소 or 환불 is
    ''' selected, only the cancellation date and time inputs are. It does nothing while is정렬허용 is
    ''' False or the save button is disabled.
    ''' </summary>
    Private Sub rd승인_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd승인.CheckedChanged, rd승인취소.CheckedChanged, rd환불.CheckedChanged
        If is정렬허용 = False Or bt저장.Enabled = False Then Exit Sub

        bt승인일시.Enabled = rd승인.Checked
        Me.dt승인일.Enabled = rd승인.Checked
        tb승인시각.Enabled = rd승인.Checked

        bt승인취소일시.Enabled = Not rd승인.Checked
        dt승인취소일.Enabled = Not rd승인.Checked
        Me.tb승인취소시각.Enabled = Not rd승인.Checked

    End Sub

    ''' <summary>
    ''' Splits the net amount (approval minus tax-free minus service charge) into taxable amount and
    ''' VAT. The taxable amount is the net divided by 1.1 and rounded to 0 places, and VAT is the
    ''' remainder, so the two always add back to the net. Example: 10000 net gives 9090.9, rounded
    ''' to 9091, leaving 909 VAT. It also resets UpDown부가세 to 0.
    ''' </summary>
    Private Sub F과세부가세분리()

        Dim R과세금액 As Decimal
        R과세금액 = util.drVAL(Me.tb승인금액.Text, True) - util.drVAL(Me.tb면세금액.Text, True) - util.drVAL(Me.tb봉사료.Text, True)
        R과세금액 = util.ROUND(R과세금액 / 1.1, 0)
        Dim R부가세 As Decimal = util.drVAL(Me.tb승인금액.Text, True) - util.drVAL(Me.tb면세금액.Text, True) - util.drVAL(Me.tb봉사료.Text, True) - R과세금액

        Me.tb과세금액.Text = util.TRG(R과세금액, xxPICGUM, "")
        Me.tb부가세.Text = util.TRG(R부가세, xxPICGUM, "")
        Me.UpDown부가세.Value = 0

    End Sub

    ''' <summary>
    ''' Recalculates taxable amount and VAT after every key release in the approval amount box.
    ''' </summary>
    Private Sub tb승인금액_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb승인금액.KeyUp

        F과세부가세분리()

    End Sub

    ''' <summary>
    ''' Same recalculation when the service charge changes.
    ''' </summary>
    Private Sub tb봉사료_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb봉사료.KeyUp

        F과세부가세분리()

    End Sub

    ''' <summary>
    ''' Same recalculation when the tax-free amount changes.
    ''' </summary>
    Private Sub tb면세금액_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb면세금액.KeyUp

        F과세부가세분리()

    End Sub

    ''' <summary>
    ''' For sales, the credit card and cash receipt choices and the approval/cancel request button
    ''' are shown; for purchases, those are hidden and the purchase card type combo is shown
    ''' instead.
    ''' </summary>
    Private Sub rd매입_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd매입.CheckedChanged, rd매출.CheckedChanged

        If is정렬허용 = False Then Exit Sub

        If Me.rd매출.Checked = True Then
            rd신용카드.Visible = True
            rd현금영수증.Visible = True
            cb매입용카드구분.Visible = False
        Else
            rd신용카드.Visible = False
            rd현금영수증.Visible = False
            cb매입용카드구분.Visible = True
        End If

        ''매출만 보이게
        bt승인및취소요청.Visible = Me.rd매출.Checked

    End Sub

    ''' <summary>
    ''' Any change of the all, sales-only or purchases-only filter reloads the list through F카드목록읽기 on
    ''' a fresh connection, unless is정렬허용 is False.
    ''' </summary>
    Private Sub rd전체보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd전체보기.CheckedChanged, rd매출만.CheckedChanged, rd매입만.CheckedChanged

        If is정렬허용 = False Then Exit Sub

        Dim Conn As OleDb.OleDbConnection
        Conn = New OleDb.OleDbConnection(ConnStr)
        Conn.Open()

        F카드목록읽기(Conn, "")
        Conn.Close()

    End Sub

End Class
