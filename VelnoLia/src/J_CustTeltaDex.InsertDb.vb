Imports System.IO

Partial Public Class J_CustTeltaDex : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed as the LSTAR value and as the customer key handed to TIOSHEET when the employee
    ''' number is looked up.
    ''' </summary>
    Private xKEY거래처 As Integer
    Private dn_KIND As Integer
    Private x실행폴더 As String
    ''' <summary>
    ''' Finds a grid column's index from its header name, so rows are read by header name rather
    ''' than by fixed column position.
    ''' </summary>
    Private fu As fp유틸
    Private x사원번호 As String
    Private x사원코드 As String
    ''' <summary>
    ''' A one-shot flag: after the next posted row, InsertDB_PROC opens the TIOSHEET dialog once and
    ''' then clears it.
    ''' </summary>
    Private is지출결의서자동저장 As Boolean
    Private dn_거래처 As Integer
    ''' <summary>
    ''' Set by dontDeleteResultTxt, and True only when DN_Option.txt exists in the application
    ''' folder.
    ''' </summary>
    Private isDontDeleteResultTxt As Boolean
    Private isDontSaveDB As Boolean

    ''' <summary>
    ''' Posts grid row 라인 as voucher number inLine, inserts it into the monthly SUPPSLIP table and
    ''' stamps the matching SUPP01T02 row. It then writes the number back to the grid, recalculates
    ''' the row and calls InsertDB_PROC2. cmd must already be open.
    ''' </summary>
    Private Sub InsertDB_PROC(ByVal 라인 As String, ByVal inLine As Integer,
                              ByVal cmd As System.Data.OleDb.OleDbConnection,
                              ByVal oCmd As System.Data.OleDb.OleDbCommand)
        ' Clears the employee values when no employee label is shown, so an earlier row's code is
        ' not written into this row's bigo2 text.
        If lb사원코드1.Text = "" Then
            x사원코드 = ""
            x사원번호 = 0
        End If
        '--------------------------------------------------------------------------------------------
        Dim sSQL, xMonth, 거래처, 계정, 입력구분, 번호, remk_s As String
        Dim progressCount, iGubun, N거래처, 사원ERP As Integer
        Dim 금액, 부가세, 합계 As Integer
        Dim da1 As OleDb.OleDbDataAdapter
        Dim db1 As OleDb.OleDbCommandBuilder
        Dim dt As DataTable
        Dim sprite번호 As String
        입력구분 = fpS.Cells(라인, fu.pos("입력구분", True, True)).Text
        번호 = fpS.Cells(라인, fu.pos("번호", True, True)).Text
        금액 = CInt(util.drVAL(fpS.Cells(라인, fu.pos("금액", True, True)).Text, True))
        부가세 = CInt(util.drVAL(fpS.Cells(라인, fu.pos("부가세", True, True)).Text, True))
        합계 = CInt(util.drVAL(fpS.Cells(라인, fu.pos("합계", True, True)).Text, True))
        ' CInt throws if a cell's value is outside the Integer range.
        iGubun = CInt(util.drVAL(fpS.Cells(라인, fu.pos("구분", True, True)).Text, True))
        계정 = util.SUBS(fpS.Cells(라인, fu.pos("계정", True, True)).Text, 0, 10)
        거래처 = util.SUBS(fpS.Cells(라인, fu.pos("거래처", True, True)).Text, 3, 8)
        N거래처 = xKEY거래처
        progressCount = 0
        ' The table suffix comes from the first two characters of 거래처. For example, "05" sends the
        ' insert to SUPPSLIP_05.
        xMonth = "_" & util.drLEFT(거래처, 2)

        ' A fresh command is built on the connection, so the command passed in by the caller is
        ' replaced, not reused.
        oCmd = cmd.CreateCommand()
        oCmd.Parameters.Clear()
        ' OLE DB parameters bind by position, so these Add calls must stay in the same order as
        ' the first seventeen ? placeholders. The names only label them.
        oCmd.Parameters.Add("[SUNO]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[CUST]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[IDATE]", OleDb.OleDbType.VarWChar, 8)
        oCmd.Parameters.Add("[DAE]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[LSTAR]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[IGUBUN]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[INPGUBUN]", OleDb.OleDbType.VarWChar, 255)
        oCmd.Parameters.Add("[ACNT]", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("[SONIK]", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("[UPMU]", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("[UPMUAMT]", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("[LOAN]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[CARD]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[ZAMAT]", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("[CHGIGN]", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("[B1JUNPNO]", OleDb.OleDbType.VarWChar, 255)
        oCmd.Parameters.Add("[BIGO2]", OleDb.OleDbType.VarWChar, 255)

        '----------------------------- INSERT 입력 SQL문
        sSQL = "INSERT INTO SUPPSLIP" & xMonth & " " &
"([SUNO],[CUST],[IDATE],[DAE],[LSTAR],[IGUBUN],[INPGUBUN]," &
"[ACNT],[SONIK],[UPMU],[UPMUAMT],[LOAN],[CARD],[ZAMAT],[CHGIGN],[B1JUNPNO],[BIGO2]," &
"[LIMGUBUN],[ILJUNGNO],[TIMESTAMP],[B1JUNPTXT],[B1JUNPMTH],[B1JUNPMTH2],[B1JUNPTXT2],[VEN_KEY],[INSEND]) VALUES " &
"(?,?,?,?,?,?,?," &
"?,?,?,?,?,?,?,?,?,?, 0, 0, '','','','','' ,'', 0);"
        oCmd.CommandText = sSQL

        With oCmd
            oCmd.Parameters("[SUNO]").Value = inLine
            oCmd.Parameters("[CUST]").Value = dn_거래처
            oCmd.Parameters("[IDATE]").Value = 거래처
            oCmd.Parameters("[LSTAR]").Value = xKEY거래처
            사원ERP = config.cfg영업고정코드
            사원ERP = CInt(x사원번호)
            ' When cfgFJUNINP17 is 2, TIOSHEET may replace the employee number with its mSa value.
            ' Otherwise DAE is CInt(x사원번호), which needs x사원번호 to hold an integer.
            If config.cfgFJUNINP17 = 2 Then
                Dim t사원 As TIOSHEET
                t사원 = New TIOSHEET()
                t사원.mCust = N거래처
                If t사원.F사원고정처리(cmd) Then
                    사원ERP = t사원.mSa
                End If
                t사원.Dispose()
            End If
            oCmd.Parameters("[DAE]").Value = 사원ERP
            oCmd.Parameters("[SONIK]").Value = 0
            oCmd.Parameters("[UPMU]").Value = 0
            ' BIGO2 starts from an empty decode with only the current TimeStamp set, then is
            ' stored in its encoded form.
            Dim bigo2 As New IL91_BIGO2
            bigo2 = New IL91_BIGO2
            bigo2.Decoding("")
            bigo2.TimeStamp = util.TimeStamp()
            oCmd.Parameters("[BIGO2]").Value = bigo2.Encoding
            oCmd.Parameters("[B1JUNPNO]").Value = ""
            oCmd.Parameters("[CHGIGN]").Value = 0
            oCmd.Parameters("[IGUBUN]").Value = config.xKIND.대비
            oCmd.Parameters("[UPMUAMT]").Value = dn_KIND
            oCmd.Parameters("[ACNT]").Value = util.drVAL(lb계정코드.Text, True)
            oCmd.Parameters("[LOAN]").Value = 0
            ' The CARD column carries the 부가세 amount read from the row.
            oCmd.Parameters("[CARD]").Value = 부가세
            oCmd.Parameters("[ZAMAT]").Value = 0
            oCmd.Parameters("[INPGUBUN]").Value = tb적요.Text
        End With
        oCmd.ExecuteNonQuery()

        계정 = 계정.Replace(vbCr, "")

        ' The ledger row is found by the grid's 입력구분 value. Only the first match is updated. If
        ' nothing matches, the grid row stays unchanged and is not recalculated.
        sSQL = "SELECT * FROM SUPP01T02 WHERE IDATE = ?"
        da1 = New OleDb.OleDbDataAdapter(sSQL, cmd)
        da1.SelectCommand.Parameters.AddWithValue("[IDATE]", 입력구분)
        ' The command builder generates the UPDATE that da1.Update runs. This needs the SELECT to
        ' return the table's key column.
        db1 = New OleDb.OleDbCommandBuilder(da1)
        dt = New DataTable
        da1.Fill(dt)

        remk_s = ""
        Dim SSL관련임시메모 As String = ""
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                .Item("SUNO") = inLine
                ' bigo2 is stored as lines in this order: 거래처 with the virtual clock's date and
                ' time, remk_s, the SSL memo (both empty here), 부가세, the user ID, the employee
                ' code and the account text.
                .Item("bigo2") = 거래처 & " " & util.DTOC(config.x가상시계, False, 0) & " " & Format(config.x가상시계, "HH:mm:ss") & vbCrLf &
remk_s & vbCrLf &
SSL관련임시메모 & vbCrLf &
부가세 & vbCrLf &
config.xID & vbCrLf &
x사원코드 & vbCrLf &
tb계정.Text
                da1.Update(dt)
                ' Writing the voucher number back and resetting the 입력상태 colour mark the row as
                ' posted.
                fpS.Cells(라인, fu.pos("번호", True, True)).Text = inLine
                fpS.Cells(라인, fu.pos("입력상태", True, True)).ForeColor = System.Drawing.SystemColors.ControlText
                sprite번호 = .Item("id")
                재계산(fpS, 라인, sprite번호)
            End With
        End If

        ' Runs whether or not a SUPP01T02 row matched.
        InsertDB_PROC2(cmd)

        If is지출결의서자동저장 Then
            Dim t지출결의서 = New TIOSHEET(거래처, inLine)
            t지출결의서.ShowDialog()
            t지출결의서.Dispose()
            is지출결의서자동저장 = False
        End If
    End Sub

    Private Sub procCLOSE(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Exports fpCopy to an XML grid file, runs the helper named by 출력메시지파일 on that file and waits
    ''' for it to exit. It then deletes the grid file and opens the .csv with the same base name. It
    ''' returns False when a check fails or the save throws.
    ''' </summary>
    Private Function proc엑셀() As Boolean
        ' r and s are never assigned, so the heading uses column-header row 0 of sheet 0.
        Dim r, s As Integer   ' row, sheet
        If Not C닷넷버전.닷넷46이상체크() Then
            Return False
        End If
        Dim sFile, path, 출력메시지파일 As String
        Dim frmSign As frmSIGN
        Dim returnValue
        Dim sTEMP As String = "TeltaDex.txt"
        출력메시지파일 = x실행폴더 + "\" + sTEMP
        If Not J_config.xml_convert_다운로드() Then
            Return False
        End If

        frmSign = New frmSIGN()
        frmSign = util.SIGN("다운로드", -1, "잔고증명", False, False, True)
        Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Dim fpc As Integer = fpS.ColumnCount - 1

        Dim fontTitle As New Font("굴림체", 14, FontStyle.Bold)
        Dim fontBody As New Font("굴림체", 10, FontStyle.Bold)

        If is엑셀헤더표시 Then
            ' Inserts 3 + header-row-count rows at the top. Row 0 holds the title and row 2 the
            ' header text. With one header row, 4 rows are added.
            fpCopyS.Rows.Add(0, 3 + fp.Sheets(s).ColumnHeader.RowCount)
            fpCopyS.Cells(0, 0).ColumnSpan = fpCopyS.ColumnCount
            fpCopyS.Cells(0, 0).Font = fontBody
            fpCopyS.Rows(0).CellType = util_Farpoint.TxtCell
            fpCopyS.Cells(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            fpCopyS.Cells(0, 0).Text =
            "은행: " & cb은행명.Text & " " &
            "기준일: " & dt1.Text & "~" & dt2.Text

            For col As Integer = 0 To fpCopyS.ColumnCount - 1
                ' The 날자 column is copied only if ChkPass allows it. 숨김 columns are skipped and
                ' left blank.
                If fpCopyS.ColumnHeader.Columns(col).Label = "날자" Then
                    If config.ChkPass("차대변날자", 92, "") Then
                        fpCopyS.Cells(2 + r, col).CellType = util_Farpoint.TxtCell
                        fpCopyS.Cells(2 + r, col).Text = fp.Sheets(s).ColumnHeader.Cells(r, col).Text
                    End If
                Else
                    If (fpCopyS.ColumnHeader.Columns(col).Label = "숨김") Then
                        GoTo next1
                    End If
                    fpCopyS.Cells(2 + r, col).CellType = util_Farpoint.TxtCell
                    fpCopyS.Cells(2 + r, col).Text = fp.Sheets(s).ColumnHeader.Cells(r, col).Text
                End If
next1:
            Next
        End If

        fontTitle.Dispose()
        path = util.F엑셀파일저장폴더()
        ' Both output names share this clock-based base name, which pairs the .csv with the grid
        ' file given to the helper.
        sFile = path + "\" + Format(config.x가상시계, "HHmmss")

        Dim gridFile As String = sFile + "_grid.xls"
        Dim filename2 As String = sFile + ".csv"

        Try
            Dim isGrid As Boolean
            Dim b As Boolean
            ' Grid lines are printed only when the 엑셀격자출력 setting is 1.
            isGrid = util.cfg숫자("엑셀격자출력", "0", "") = 1
            fpCopyS.PrintInfo.ShowGrid = isGrid
            fpCopyS.PrintInfo.ShowRowHeaders = False
            fpCopyS.PrintInfo.ShowColumnHeaders = False
            b = FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fpCopy, gridFile, False)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            frmSign.Close()
            util.F에러리포트("엑셀출력 " + ex.Message, "proc엑셀", False)

            MsgBox("엑셀파일로 출력되지 않았습니다. 다운로드 및 메모리부족 입니다." & vbCrLf & ex.Message)
            Return False
        End Try

        returnValue = System.Diagnostics.Process.Start(출력메시지파일, gridFile)
        ' Blocks this form until the helper process exits, so the grid file is deleted only after
        ' it has been used.
        returnValue.WaitForExit()
        Try
            ' Errors from the delete are ignored, so a locked file does not stop the .csv from
            ' opening.
            File.Delete(gridFile)
        Catch ex As System.Exception
        End Try
        util.F엑셀실행(filename2)
        Cursor = Cursors.Arrow
        frmSign.Close()

        Return True

    End Function

    Public Sub dontDeleteResultTxt()
        Dim app As String
        app = My.Application.Info.DirectoryPath + "\DN_Option.txt"

        If File.Exists(app) = True Then isDontDeleteResultTxt = True Else isDontDeleteResultTxt = False
    End Sub
    ''' <summary>
    ''' Checks the same DN_Option.txt as dontDeleteResultTxt, so once both have run the two flags
    ''' are equal.
    ''' </summary>
    Public Sub dontSaveDB()
        Dim app As String
        app = My.Application.Info.DirectoryPath + "\DN_Option.txt"

        If File.Exists(app) = True Then isDontSaveDB = True Else isDontSaveDB = False
    End Sub

End Class
