Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only checking the box reacts; unchecking it leaves the other options as they are.
    ''' </summary>
    Private Sub ck효성CMS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck효성CMS.CheckedChanged
        If (ck효성CMS.Checked) Then
            ' Both checkboxes are set before pju and pjw run, so those calls see the forced
            ' settings.
            ck전표번호자동부여.Checked = False
            ck거래처사업번호연동.Checked = True
            pju()
            pjw()
        End If
    End Sub

    ''' <summary>
    ''' Builds and runs one INSERT into saupmu for grid row nRow. dbcon must already be open,
    ''' because it is used both for the insert and for the two lookups.
    ''' </summary>
    Private Function Saupmu입력(ByVal dbcon As System.Data.OleDb.OleDbConnection, ByVal nRow As Integer) As Boolean
        Dim nMyegmok As Integer, strDate As String
        Dim nNo As Integer, nSuga As Decimal, nBuga As Decimal
        Dim dbCmd As System.Data.OleDb.OleDbCommand, strMyunsse As String
        Dim dtDate As Date, bSuSum As Boolean
        Dim strKojuSaup As String, strKojuName As String, stSaup As String, stJucode As String
        ' Rows are always read from Sheets(0), whichever sheet the user is viewing.
        Dim mySheet = Fp외부.Sheets(0)
        stSaup = mySheet.Cells(nRow, fp외부유틸.pos("거래처사업자번호", True, True)).Text.Trim
        strDate = SUBS(mySheet.Cells(nRow, fp외부유틸.pos("계산서일자", True, True)).Text, 3, 10000000).Trim
        nNo = CInt(drVAL(mySheet.Cells(nRow, fp외부유틸.pos("계산서번호", True, True)).Text, True))
        nMyegmok = CInt(mySheet.Cells(nRow, fp외부유틸.pos("거래처코드", True, True)).Value)
        ' Worked example: a total of 110000 divided by 1.1 and rounded to 0 decimals gives a
        ' supply amount of 100000. A total of 55000 gives 50000.
        nSuga = ROUND(drVAL(mySheet.Cells(nRow, fp외부유틸.pos("총금액", True, True)).Text, True) / 1.1, 0)
        ' nBuga is the 부가세금액 cell value. For example, a cell value of 10000 gives 10000.
        nBuga = drVAL(mySheet.Cells(nRow, fp외부유틸.pos("부가세금액", True, True)).Text, True)
        ' bSuSum is never changed after this line, so Sa_Gubun below is always IntIF(False, 1, 0).
        bSuSum = False
        strKojuSaup = mySheet.Cells(nRow, fp외부유틸.pos("공급자사업자번호", True, True)).Text
        strKojuName = "(주)syronia"
        stJucode = $"{0}"
        dtDate = CTOD(strDate)

        strMyunsse = ""
        dbCmd = dbcon.CreateCommand
        ' OleDb binds parameters by position, not by name. This Add order must therefore match the
        ' column list in CommandText; reordering either side shifts values into other columns.
        dbCmd.Parameters.Add("@Sa_Buse", OleDb.OleDbType.VarChar, 10)
        dbCmd.Parameters.Add("@Sa_No", OleDb.OleDbType.Integer)
        dbCmd.Parameters.Add("@sa_Jubun", OleDb.OleDbType.Integer)
        dbCmd.Parameters.Add("@Sa_Gubun", OleDb.OleDbType.Integer)
        dbCmd.Parameters.Add("@Daebyo", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Saupno", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@juso", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Uptae", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Jongmok", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Joncode", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Jjuso", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@name", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Gubun", OleDb.OleDbType.Integer)
        dbCmd.Parameters.Add("@Mykey", OleDb.OleDbType.Integer)
        dbCmd.Parameters.Add("@yyyy", OleDb.OleDbType.Integer)
        dbCmd.Parameters.Add("@mm", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@dd", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@bigo", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Suryang", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Danga", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@Gita", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@gm", OleDb.OleDbType.Decimal)
        dbCmd.Parameters.Add("@bu", OleDb.OleDbType.Decimal)
        dbCmd.Parameters.Add("@tax", OleDb.OleDbType.Decimal)
        dbCmd.Parameters.Add("@su", OleDb.OleDbType.Decimal)
        dbCmd.Parameters.Add("@gum", OleDb.OleDbType.Decimal)
        dbCmd.Parameters.Add("@ssu", OleDb.OleDbType.VarChar, 255)
        dbCmd.Parameters.Add("@bbu", OleDb.OleDbType.VarChar, 255)
        dbCmd.Parameters.Add("@baekcode", OleDb.OleDbType.VarChar, 50)
        dbCmd.Parameters.Add("@sa_cBara", OleDb.OleDbType.VarChar, 255)


        ' Sa_Buse is derived from the trimmed date text through YEAR4, not from dtDate.
        dbCmd.Parameters("@Sa_Buse").Value = YEAR4(strDate)
        dbCmd.Parameters("@Sa_No").Value = nNo
        dbCmd.Parameters("@sa_Jubun").Value = 0
        dbCmd.Parameters("@Sa_Gubun").Value = IntIF(bSuSum, 1, 0)
        dbCmd.Parameters("@Daebyo").Value = strKojuSaup
        dbCmd.Parameters("@Saupno").Value = "0"
        dbCmd.Parameters("@juso").Value = stJucode
        dbCmd.Parameters("@Joncode").Value = "0"
        dbCmd.Parameters("@Uptae").Value = DTOC4(dtDate, False) & $"{0}" & SUBS(strMyunsse.Trim, 1, 8)
        dbCmd.Parameters("@Jongmok").Value = ""
        dbCmd.Parameters("@Jjuso").Value = ""
        dbCmd.Parameters("@name").Value = ASPACE(strKojuName, 25) + strKojuName
        dbCmd.Parameters("@Gubun").Value = 0
        dbCmd.Parameters("@Mykey").Value = 0
        ' The customer code goes into yyyy and also keys the two GuraeReadFast lookups below.
        dbCmd.Parameters("@yyyy").Value = nMyegmok
        ' mm and dd each take a max from saupmu for nMyegmok. Both lookups run before the insert,
        ' so their values never include the row being added.
        dbCmd.Parameters("@mm").Value = GuraeReadFast(dbcon, "select max(sa_No) from saupmu", nMyegmok, False, False)
        dbCmd.Parameters("@dd").Value = GuraeReadFast(dbcon, "select max(sa_GubuN) from saupmu", nMyegmok, False, False)
        dbCmd.Parameters("@bigo").Value = ""
        dbCmd.Parameters("@Suryang").Value = ""
        dbCmd.Parameters("@Danga").Value = ""
        dbCmd.Parameters("@Gita").Value = ""
        dbCmd.Parameters("@gm").Value = nSuga
        dbCmd.Parameters("@bu").Value = nBuga
        dbCmd.Parameters("@tax").Value = 0
        dbCmd.Parameters("@su").Value = 0
        ' gum is nSuga plus the 부가세금액 cell value. For example, 100000 + 10000 = 110000.
        dbCmd.Parameters("@gum").Value = nSuga + nBuga
        dbCmd.Parameters("@ssu").Value = ""
        dbCmd.Parameters("@bbu").Value = ""
        dbCmd.Parameters("@baekcode").Value = ""
        dbCmd.Parameters("@sa_cBara").Value = sv공급자대체("", "", "", False, 0)

        dbCmd.CommandText = "Insert Into saupmu" & _
            "(Sa_Buse, Sa_No, sa_Jubun, Sa_Gubun, Daebyo, Saupno, juso, Uptae, Jongmok," & _
              " Joncode, Jjuso, name, Gubun, Mykey, yyyy, mm, dd, bigo, Suryang, Danga, Gita" & _
              ", gm, bu, tax, su, gum" & _
              ", ssu, bbu, baekcode, sa_cBara)  Values (" & _
              "@Sa_Buse, @Sa_No, @sa_Jubun, @Sa_Gubun, @Daebyo, @Saupno, @juso, @Uptae, @Jongmok," & _
              " @Joncode, @Jjuso, @name, @Gubun, @Mykey, @yyyy, @mm, @dd, @bigo, @Suryang, @Danga, @Gita" & _
              ", @gm, @bu, @tax, @su, @gum" & _
              ", @ssu, @bbu, @baekcode, @sa_cBara)"
        ' A failed insert shows the exception message. No exception leaves this method; the
        ' result is False when the insert fails.
        Try
            dbCmd.ExecuteNonQuery()
            Saupmu입력 = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        mySheet = Nothing
    End Function
End Class
