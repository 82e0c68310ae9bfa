Imports System.Data.OleDb
Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form
    Private Sub jth(ByVal a As Object, ByVal b As System.EventArgs) Handles btADB승인.Click
        ' The server-clock date from util.DTOC4 is compared against config.KEYLIMIT, and a later
        ' value stops the method before any database work.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox(C(옵션_서비스기간))
            Return
        End If
        ' Both values must be non-blank after trimming; Or evaluates both sides.
        If jrc.Trim = "" Or jrd.Trim = "" Then
            MsgBox(C(구분및코드입력))
            Return
        End If

        Dim b창년월 As String
        Dim b창사원 As Integer
        Dim b창일시 As String
        Dim b수정년월, b수정사원 As Integer
        Dim b수정일시 As String
        Dim b생성년월 As String
        Dim b생성사원 As Integer
        Dim b마진율, b마진금액, b예치금 As Decimal
        Dim b년월, b사번, b번호, b순번 As String
        Dim b작성기간, b작성자 As Decimal
        Dim b비고1, b비고2, b비고3 As String

        b년월 = ""
        b사번 = ""
        b번호 = ""
        b순번 = ""
        b창일시 = ""
        b비고1 = ""
        b비고2 = ""
        b비고3 = ""

        Dim ConnA As OleDbConnection
        ConnA = New OleDbConnection(config.HostConnStr)

        Dim dr As System.Windows.Forms.DialogResult
        Dim daA As OleDbDataAdapter
        Dim dsA As OleDbCommandBuilder
        Dim ddA As DataTable
        Dim dta As DataRow
        ' The user's answer is taken before any database access, so choosing No writes nothing.
        dr = MsgBox(C(옵션_업종등록) + jrd + C(옵션_수정) + cb특수업종.Text, MsgBoxStyle.YesNo, jrc)
        If dr = System.Windows.Forms.DialogResult.No Then Return

        ' The command builder derives the INSERT that daA.Update uses from this select query, and
        ' Fill gives the table its columns so NewRow has them.
        daA = New OleDbDataAdapter(C(옵션_업종세부쿼리), ConnA)
        dsA = New OleDbCommandBuilder(daA)
        ddA = New DataTable
        daA.Fill(ddA)
        dta = ddA.NewRow
        dta(OP_내용) = config.xJIGWON명 & Chr(13) & Chr(10) & C(옵션_업종수정) & Format(config.x가상시계, C(상사시간))
        dta(OP_구분) = jrc
        dta(OP_분류) = jrd
        dta(OP_생성일자) = util.DTOC4(config.x서버시계, False)
        ' The deletion date is thirty years after the local clock, while the creation date uses
        ' the server clock.
        dta(OP_삭제일자) = util.DTOC4(Now.AddYears(30), False)
        ' SelectedIndex is zero-based, so the first item stores 1 and no selection (-1) stores 0.
        dta(OP_색인) = cb특수업종.SelectedIndex + 1
        dta(OP_거래처코드) = p거래처코드
        dta(OP_기본보증금) = b마진율
        dta(OP_기본반환금) = b마진금액
        dta(OP_기본금) = b예치금
        dta(OP_LINK년월) = b년월
        dta(OP_LINK사번) = b사번
        dta(OP_LINK번호) = b번호
        dta(OP_LINK순번) = b순번
        dta(OP_갱신년월) = b수정년월
        dta(OP_갱신사번) = b수정사원
        dta(OP_갱신일시) = b수정일시
        dta(OP_생성년월) = b생성년월
        dta(OP_생성사번) = b생성사원
        dta(OP_삭제년월) = b창년월
        dta(OP_삭제사번) = b창사원
        dta(OP_삭제일시) = b창일시
        dta(OP_완료) = b작성기간
        dta(OP_요일) = b작성자
        dta(OP_제목) = ""
        dta(OP_메모) = C(옵션_업종메모)
        dta(OP_비고1) = b비고1
        dta(OP_비고2) = b비고2
        dta(OP_비고3) = b비고3
        dta(OP_확인) = C(옵션_업종확인)
        ddA.Rows.Add(dta)
        ' The single added row is sent as an insert; an exception here ends the method before the
        ' history record is written.
        daA.Update(ddA)
        dsA.Dispose()
        daA.Dispose()
        ConnA.Dispose()

        Dim Conn As OleDbConnection
        Dim Cmd As OleDbCommand
        Dim ddA2 As TIOSHEET
        Dim n As Integer
        Conn = New OleDbConnection(config.ConnStr)
        ddA2 = New TIOSHEET
        Conn.Open()
        ' n comes from F신규번호 on this open connection and becomes the 일자년월 value below.
        n = ddA2.F신규번호(Conn, util.DTOC(config.x서버시계, False, 0), "", "", True)
        ddA2.Dispose()
        Cmd = Conn.CreateCommand()
        Cmd.Parameters.Add("@일자년월", OleDbType.Integer)
        Cmd.Parameters.Add("@일자사번", OleDbType.Integer)
        Cmd.Parameters.Add("@일자순번", OleDbType.VarChar, 8)
        Cmd.Parameters.Add("@업무구분", OleDbType.Integer)
        Cmd.Parameters.Add("@업무번호", OleDbType.Integer)
        Cmd.Parameters.Add("@거래처코드", OleDbType.Integer)
        Cmd.Parameters.Add("@입력값1", OleDbType.VarChar, 255)
        Cmd.Parameters.Add("@입력값2", OleDbType.Decimal)
        Cmd.Parameters.Add("@입력값3", OleDbType.Decimal)
        Cmd.Parameters.Add("@입력값4", OleDbType.Decimal)
        Cmd.Parameters.Add("@입력값5", OleDbType.Decimal)
        Cmd.Parameters.Add("@입력값6", OleDbType.Integer)
        Cmd.Parameters.Add("@입력값7", OleDbType.Integer)
        Cmd.Parameters.Add("@입력값8", OleDbType.Decimal)
        Cmd.Parameters.Add("@입력값9", OleDbType.VarChar, 255)
        Cmd.Parameters.Add("@입력값10", OleDbType.Integer)

        ' OLE DB placeholders are positional, so the order in which the parameters were added must
        ' match the column order in the INSERT.
        Cmd.Parameters("@일자년월").Value = n
        Cmd.Parameters("@일자사번").Value = 0
        Cmd.Parameters("@일자순번").Value = util.DTOC(config.x서버시계, False, 0)
        Cmd.Parameters("@업무구분").Value = 205
        Cmd.Parameters("@업무번호").Value = p거래처코드
        ' The client code goes into 업무번호, while the 거래처코드 column gets the constant 32.
        Cmd.Parameters("@거래처코드").Value = 32
        Cmd.Parameters("@입력값1").Value = "종류 : " & cb특수업종.Text & " 수정 (생성) : " & util.DTOC4(Now.AddYears(30), False) & C(옵션_업종기간끝)
        Cmd.Parameters("@입력값2").Value = 0
        Cmd.Parameters("@입력값3").Value = 1
        Cmd.Parameters("@입력값4").Value = 0
        Cmd.Parameters("@입력값5").Value = 0
        Cmd.Parameters("@입력값6").Value = config.cfg영업고정코드
        Cmd.Parameters("@입력값7").Value = 0
        Cmd.Parameters("@입력값8").Value = 0
        Cmd.Parameters("@입력값9").Value = util.TimeStamp()
        Cmd.Parameters("@입력값10").Value = 0
        ' The target table name comes from util.cYY of the server clock's year, so each year's
        ' records go into that year's table.
        Cmd.CommandText = "INSERT INTO REC" & util.cYY(config.x서버시계.Year) & " (" & _
        "일자년월, " & _
        "일자사번, " & _
        "일자순번, " & _
        "업무구분, " & _
        "업무번호, " & _
        "거래처코드, " & _
        "입력값1, " & _
        "입력값2, " & _
        "입력값3, " & _
        "입력값4, " & _
        "입력값5, " & _
        "입력값6, " & _
        "입력값7, " & _
        "입력값8, " & _
        "입력값9, " & _
        "입력값10 " & _
        ") VALUES (" & util.REPL("?,", 15) & "?)"
        ' An insert failure only shows the message; the category row already saved stays, and the
        ' refresh below still runs.
        Try
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & Chr(13) & Chr(10) & Chr(13) & Chr(10))
        End Try
        Cmd.Dispose()
        Conn.Close()
        Conn.Dispose()
        ' The flag is set whether or not the history insert succeeded.
        config.x서비스_거래처REFRESH = True
        Call jsd("")

    End Sub
End Class
