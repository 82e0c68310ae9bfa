Option Strict Off

Imports System.Data.OleDb
Imports System.Threading
Imports ADOX
Imports System.IO

''' <summary>
''' Backup and restore screen. The mode is picked by Fname. Backup copies the live tables up to the
''' chosen month into a separate MDB on a worker thread (bar_load), runs the year-end follow-ups and
''' zips the MDB. Restore unzips that MDB and merges it back (bar_load_확인삭제). tmBar only reflects
''' progress that the worker records in pBar and bar_val.
''' </summary>
Public Class frm월이하자료삭제
    ''' <summary>
    ''' Mode switch: "월이전자료 백업" means backup mode (only bt백업 shown, file name not rebuilt from dt1);
    ''' any other value means restore mode.
    ''' </summary>
    Dim Fname As String
    Dim MDB As String
    Dim DQ As String
    ''' <summary>
    ''' Names of tables archived under their own name. bt백업_Click treats any name found here as its
    ''' own DDL template, skipping the prefix rules.
    ''' </summary>
    Dim FILETABLE() As String
    ''' <summary>
    ''' Shape depends on the mode. bt백업_Click fills it with {real name, template name} string pairs,
    ''' which DB_CREATE and bar_load index as (0) and (1). bar_load_확인삭제 refills it with plain name
    ''' strings.
    ''' </summary>
    Dim TABLELIST As ArrayList
    Dim New_TableList As ArrayList
    Dim bar_thread As Thread
    ''' <summary>
    ''' Row counter written by the worker thread and read by PROGRESSBAR on each tmBar tick to move
    ''' pbarSUB.
    ''' </summary>
    Dim bar_val As Integer
    ''' <summary>
    ''' Returned to the zip component as the cancel answer in PROGRESSSTATUS2; reset to False before
    ''' each zip or unzip.
    ''' </summary>
    Dim stop_flag As Boolean
    ''' <summary>
    ''' Until this is set, cb드라이브_SelectedIndexChanged ignores selections, so filling the drive list
    ''' does not rewrite lb백업파일.
    ''' </summary>
    Dim loadFileF As Boolean

    Dim fpath As String
    Dim BACKUPDIR As String
    ''' <summary>
    ''' MDBFILE is the archive path checked with File.Exists and zipped. MDBFILE_FOR_OLE is the form
    ''' passed to ADOX Catalog.Create and used as the OleDb connection string for the same archive.
    ''' </summary>
    Dim MDBFILE As String
    Dim MDBFILE_FOR_OLE As String
    Dim WORK_MONTH As Integer

    ''' <summary>
    ''' Positive entries of config.OUTARR collected in Load; LT_WAOP_MONTH turns them into the 호수
    ''' list and the 지재 column names.
    ''' </summary>
    Dim 파라메타() As Integer

    ''' <summary>
    ''' 호수LIST always starts with 0 (the 구입호수/재익 bucket), followed by each 파라메타 value. 출고SUMARR rows
    ''' are {kind, 호수, 품목코드, qty, LOT}. Both are filled by LT_WAOP_MONTH and consumed by
    ''' LT_MASTER_BULIP.
    ''' </summary>
    Dim 호수LIST As ArrayList
    Dim 출고SUMARR As ArrayList
    ''' <summary>
    ''' End day one year before dt1, set in LT_WAOP_MONTH; LT_MASTER_BULIP uses it as the date for
    ''' the carried-forward lot records.
    ''' </summary>
    Dim STDATE As String

    Private Sub frm월이하자료삭제_closing(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Closing
        ' A failure in either ChkPass check shows the message and calls Close again from inside
        ' Closing. Only when both pass is loadFileF set.
        If Not ChkPass("11", 1, "") Or Not ChkPass("13", 2, "") Then
            MsgBox("사용권한이 없습니다")
            Me.Close()
            Exit Sub
        End If
        loadFileF = True
    End Sub

    Private Sub frm월이하자료삭제_Load(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If
        ' Limits dt1 to the range from January 1 of the configured start year to the program's
        ' virtual clock.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "0101")

        dt1.Value = config.x가상시계
        dt1.MaxDate = config.x가상시계

        fpath = System.Windows.Forms.Application.StartupPath
        Dim DriveArray As String() = Directory.GetLogicalDrives()

        Dim I As Integer

        ' GetLogicalDrives returns roots such as "C:\"; drLEFT keeps "C:". Floppy letters A: and
        ' B: are left out of the choice.
        For I = 0 To DriveArray.Length - 1
            DriveArray(I) = drLEFT(DriveArray(I), 2)

            If DriveArray(I) <> "A:" And DriveArray(I) <> "B:" Then
                cb드라이브.Items.Add(DriveArray(I))
            End If
        Next

        ' The five names are listed in the order of config.svFJEGOGUM values 1..5, hence the −1;
        ' the combo is disabled so it only shows the configured method.
        cb재고평가법.DataSource = New String() {"수불부재고단가", "정부통일회계이월", "매입가격경신법", "총평균법", "이동평균법"}
        cb재고평가법.SelectedIndex = config.svFJEGOGUM - 1
        cb재고평가법.Enabled = False

        Dim I2 As Integer
        ' Only positive OUTARR slots from 1 to xxJIEA become parameters. Example: OUTARR(1..3) =
        ' {2, 0, 3} gives 파라메타 {2, 3}.
        For I2 = 1 To config.xxJIEA
            If config.OUTARR(I2) > 0 Then
                AADD(파라메타, config.OUTARR(I2))
            End If
        Next

        ' The zip and unzip components report progress and messages through these handlers;
        ' bt종료_Click detaches them before closing.
        AddHandler CdZipNET1.ZipMinorStatus, AddressOf Me.PROGRESSSTATUS2
        AddHandler CdZipNET1.ZipMessageCallback, AddressOf Me.MESSAGE_CB2
        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf Me.PROGRESSSTATUS2
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf Me.MESSAGE_CB

        If Fname = "월이전자료 백업" Then
            bt백업.Visible = True
            bt복구.Visible = False
            bt백업파일변경.Visible = False
        Else
            bt백업.Visible = False
            bt복구.Visible = True
            lb백업파일.Text = ""
            dt1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Locks or unlocks the controls that start or configure a run. Every exit path of a run calls
    ''' it with True so the screen becomes usable again.
    ''' </summary>
    Private Sub BTN_SET_ENABLE3(ByVal zz As Boolean)
        bt백업.Enabled = zz
        bt복구.Enabled = zz
        tb암호.Enabled = zz
        tb암호확인.Enabled = zz
        bt백업파일변경.Enabled = zz
    End Sub


    Private Sub bt백업_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt백업.Click

        ' Lot-based carry-forward depends on queries that only the MSSQL back end supports, so it
        ' is refused before anything else happens.
        If config.XDB <> "MSSQL" Then
            If ck로트재고이월.Checked Then
                MsgBox("로트번호관리 재고이월은 MSSQL 에서만 가능-주이.", MsgBoxStyle.Information, "")
                Exit Sub
            End If
        End If


        If MsgBox("기존의 자료가 자동으로 백업/미포함이 되며, 아래의 프로그램 설정사항들이 함께 설정됩니다" & Chr(10) & "주의-> 1. 재고를 평가하기위수불부재고단가설정" & Chr(10) & "주의-> 2. FIFO   재고를 평가하기위입고품목단가설정", MsgBoxStyle.YesNo, "알림") = MsgBoxResult.No Then
            Exit Sub
        End If
        If MsgBox(config.svSTARTYEAR & "년 01월 부터 " & drLEFT(DTOC4(dt1.Value), 7) & "월 까지의 자료가 백업됩니다.백업후에는 수정할수없습니다" & Chr(10) & "주의-> LOT 의 경우 LOT 소분번호는 채번되지 않으며 기존의 번호가 그대로 존재하는 경우 Duplicate 오류가 발생 할 수있습니다", MsgBoxStyle.YesNo, "알림") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Both boxes must match. Two empty boxes pass, and Internal_Backup then zips without
        ' encryption.
        If tb암호.Text <> tb암호확인.Text Then
            MsgBox("패스워드가 입력되지않았거나, 확인과 일치하지않습니다", MsgBoxStyle.OkOnly)
            tb암호확인.Text = ""
            tb암호.Text = ""
            tb암호.Focus()
            Exit Sub
        End If
        If Not MISUCHECK("", "", Nothing) Then Exit Sub

        ' The work log entry is written before any data is touched, on its own short-lived
        ' connection.
        Dim ConN As OleDbConnection
        ConN = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        DebugToFile("[월이하자료삭제 CONNECT ]", False)
        ConN.Open()
        MainUt.F작업로그기록(ConN, config.svSTARTYEAR & "년 01월 부터 " & drLEFT(DTOC4(dt1.Value), 7) & "월 까지의 자료 전표 및 수불부등의 자료가 백업/미포함 처리됨 ", "", False, "", 0, "&월이하자료삭제&")
        ConN.Close()
        BTN_SET_ENABLE3(False)

        '로트기준 재고 이월 추가.
        If ck로트재고이월.Checked Then
            ' JEGOCHECK is only required for lot carry-forward; a failure re-enables the buttons
            ' and leaves the archive untouched.
            If Not JEGOCHECK(Nothing, Nothing) Then
                BTN_SET_ENABLE3(True)
                Exit Sub
            End If
        End If

        Dim CDIR As New DirectoryInfo(BACKUPDIR)
        If Not CDIR.Exists Then CDIR.Create()
        Dim SCN As OleDbConnection
        SCN = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim SCH As DataTable
        Try
            SCN.Open()
            ' Reads the names of all user tables in the live database; column 2 of each schema row
            ' is the table name.
            SCH = SCN.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            SCN.Close()

        Catch exp As Exception
            MsgBox(exp.Message)
            BTN_SET_ENABLE3(True)
            Exit Sub
        End Try
        Dim TNAME As String
        Dim i As Integer
        Dim Q As Integer

        TABLELIST = New ArrayList
        Dim CNAME As String  '테이블구분
        Dim ADDF As Boolean


        ' Classifies each live table as {real name, DDL template} and decides whether it belongs
        ' in the archive. Name suffixes are compared as strings against the first two characters
        ' of DTOC(dt1.Value), and anything sorting after that is skipped. Example: if those
        ' characters are "20", L118 is kept and L121 ("21") is skipped.
        For i = 0 To SCH.Rows.Count - 1

            TNAME = SCH.Rows(i).ItemArray(2).ToString
            Q = StrASCAN(FILETABLE, TNAME)
            ADDF = True
            If Q > -1 Then
                CNAME = TNAME
            Else
                ' L150, L151 and L119 are excluded by name. Four-character L1 names carry their
                ' suffix at positions 3-4, five-character ones at 4-5, and other lengths are never
                ' archived.
                If drLEFT(TNAME, 2) = "L1" And TNAME <> "L150" And TNAME <> "L151" And TNAME <> "L119" Then
                    If LEN(TNAME) = 4 Then
                        CNAME = "L10VT"
                        If SUBS(TNAME, 3, 2) > drLEFT(DTOC(dt1.Value), 2) Then ADDF = False
                    ElseIf LEN(TNAME) = 5 Then
                        CNAME = "L10XX"
                        If SUBS(TNAME, 4, 2) > drLEFT(DTOC(dt1.Value), 2) Then ADDF = False
                    Else
                        CNAME = "OTHER"
                        ADDF = False
                    End If
                ElseIf drLEFT(TNAME, 2) = "L3" And TNAME <> "L316" Then
                    CNAME = "L30XX"
                    If SUBS(TNAME, 3, 2) > drLEFT(DTOC(dt1.Value), 2) Then ADDF = False


                ElseIf drLEFT(TNAME, 4) = "ITB2" And TNAME <> "ITB267" Then
                    CNAME = "ITB2XX"
                    If SUBS(TNAME, 5, 2) > drLEFT(DTOC(dt1.Value), 2) Then ADDF = False

                    '20.12.04 추가 ITB1T년도
                ElseIf drLEFT(TNAME, 2) = "IT" And LEN(TNAME) = 4 Then
                    CNAME = "ITB1VT"
                    If SUBS(TNAME, 3, 2) > drLEFT(DTOC(dt1.Value), 2) Then ADDF = False
                ElseIf drLEFT(TNAME, 3) = "ITB" Then
                    CNAME = "ITB1XX"
                    If SUBS(TNAME, 4, 2) > drLEFT(DTOC(dt1.Value), 2) Then ADDF = False


                Else
                    ADDF = False
                End If
            End If
            If ADDF Then
                TABLELIST.Add(New String() {TNAME, CNAME})
            End If

        Next

        ' Creates the archive MDB through ADOX only when the file is missing. DB_CREATE then
        ' empties and rebuilds it either way.
        Dim CAT As ADOX.Catalog
        Try
            CAT = New ADOX.Catalog()

            If Not System.IO.File.Exists(MDBFILE) Then
                CAT.Create(MDBFILE_FOR_OLE)
            End If
            DB_CREATE()


        Catch exp As Exception
            MessageBox.Show("You cannot create DB(DBtable) because following error :" & exp.Message)
            BTN_SET_ENABLE3(True)

            Exit Sub
        End Try


        ' The copy runs on bar_load's thread so the form stays responsive; tmBar polls the
        ' progress every 300 ms.
        bar_thread = New Thread(AddressOf bar_load)
        bar_thread.Start()
        tmBar.Interval = 300
        tmBar.Enabled = True

    End Sub

    ''' <summary>
    ''' Brings the archive MDB to exactly the tables in TABLELIST. It first drops every existing
    ''' table, then creates each one from its template DDL with the template name replaced by the
    ''' real name. Example: template L10VT is created as L118. TABLELIST must already be filled.
    ''' </summary>
    Private Sub DB_CREATE()

        Dim tname As String
        Dim AC As OleDb.OleDbCommand
        Dim SCN As OleDbConnection = New OleDbConnection(MDBFILE_FOR_OLE)
        SCN.Open()

        '테이블을 다지운다.

        Dim SCH As DataTable = SCN.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        Dim i As Integer
        For i = 0 To SCH.Rows.Count - 1
            tname = SCH.Rows(i).ItemArray(2)
            DQ = "drop table " & tname
            AC = New OleDb.OleDbCommand(DQ, SCN)
            AC.ExecuteNonQuery()
        Next
        For i = 0 To TABLELIST.Count - 1
            Dim tname2 As String = TABLELIST(i)(0)
            Dim tname3 As String = TABLELIST(i)(1)

            DQ = DBCreate.DBCreate1(tname3, True)
            DQ = STRT(DQ, "create table " & tname3, "create table " & tname2)

            AC = New OleDb.OleDbCommand(DQ, SCN)

            AC.ExecuteNonQuery()

        Next

        SCN.Close()
    End Sub

    ''' <summary>
    ''' Reads per-item, per-LOT stock from the live database and records every positive quantity in
    ''' 출고SUMARR for LT_MASTER_BULIP. Example: 파라메타 {2, 3} gives HOSU_LIST "2,3", 호수LIST {0, 2, 3},
    ''' and reads columns 구입호수, 지재2 and 지재3.
    ''' </summary>
    Private Function LT_WAOP_MONTH(ByVal tcon As OleDbConnection) As Boolean
        Dim AC As OleDb.OleDbCommand

        Dim HOSU_LIST As String
        HOSU_LIST = ""
        HOSU_LIST = ""

        호수LIST = New ArrayList
        호수LIST.Add(0)
        Dim I As Integer
        For I = 0 To 파라메타.Length - 1
            HOSU_LIST = HOSU_LIST & 파라메타(I) & ","
            호수LIST.Add(파라메타(I))
        Next
        ' Drops the trailing comma added by the loop.
        HOSU_LIST = drLEFT(HOSU_LIST, HOSU_LIST.Length - 1)


        AC = tcon.CreateCommand

        AC.CommandTimeout = 1000
        AC.CommandText = "select count(*) from JESAE"

        ' An empty JESAE (opening stock) table stops the carry-forward, because the lot query has
        ' nothing to start from.
        Dim 재고CHK As Integer = CInt(AC.ExecuteScalar)

        If 재고CHK = 0 Then
            MsgBox("기초재고 설정후 실행하여 주십시요", MsgBoxStyle.Critical, "알림")
            Return False
        End If

        STDATE = ENDDAY(DTOC(dt1.Value.AddYears(-1)))
        If StrASCAN(config.x전체테이블, "SUM" & drLEFT(STDATE, 2)) = 0 Then
            MsgBox("지정된 년월의 이전 기간마감시 미서 상거래에 대한 재고조정이 실행되지 않았습니다. (2.1.2 상거래 처리)", MsgBoxStyle.Critical, "")
            Return False
        End If
        Dim CheckSUM As String
        CheckSUM = "SUM" & cYY(config.x가상시계.AddYears(1).Year)

        Dim NL151_지재만 As Boolean
        ' When next year's SUM table already exists, the lot query reads up to next year's code
        ' instead of the current year's.
        NL151_지재만 = StrASCAN(config.x전체테이블, CheckSUM) > -1

        DQ = ItemUT.sql로트재고(1,
                                         "",
                                         "",
                                         cYY(config.svSTARTYEAR),
                                         StrIF(NL151_지재만, cYY(Today.AddYears(1).Year), cYY(Today.Year)),
                                         IntIF(HOSU_LIST = "", 0, 1),
                                         HOSU_LIST, False,
                                          YEAR4(ENDDAY(DTOC(dt1.Value)))
                                         )

        Dim DR_MDB As OleDbDataReader

        Try
            AC.CommandText = DQ
            DR_MDB = AC.ExecuteReader
        Catch E3 As Exception
            F에러리포트(E3.Message & vbCrLf & AC.CommandText, "", False)
            MsgBox(E3.Message & Chr(10) & "LOT 재고이월 사용여부를 다시확인하여주십시요")
            Return False
        End Try
        Dim LOTNO As String

        LOTNO = ""

        Dim QTY As Decimal

        출고SUMARR = New ArrayList
        Do While DR_MDB.Read

            Dim PCODE As Integer = CInt(DR_MDB("품목코드"))
            LOTNO = NullToStr(DR_MDB("LOT"))
            QTY = NullToNum(DR_MDB("구입호수"))
            ' 구입호수 goes in under the 재익 kind with 호수 0, matching the leading 0 in 호수LIST.
            If QTY > 0 Then
                출고SUMARR.Add(New Object() {config.xKIND.재익, 0, PCODE, QTY, LOTNO})
            End If
            Dim J As Integer
            '바로구입이 2~9호까지 있다는 가정.
            For J = 1 To 호수LIST.Count - 1
                QTY = NullToNum(DR_MDB("지재" & 호수LIST(J)))
                If QTY > 0 Then
                    출고SUMARR.Add(New Object() {config.xKIND.지재, 호수LIST(J), PCODE, QTY, LOTNO})
                End If
            Next

        Loop
        DR_MDB.Close()

    End Function

    ''' <summary>
    ''' Writes the carried-forward lot stock gathered by LT_WAOP_MONTH. For each 호수 (0 first), it
    ''' takes a fresh sheet number for STDATE and executes one insert per 출고SUMARR row with that 호수.
    ''' The parameter names do not describe their contents: ?품목코드 carries the sheet number, ?수량 the
    ''' running row number j+1, ?단가 the kind, ?품명 the item code, ?성명 the quantity and ?읍면동 the LOT.
    ''' </summary>
    Private Function LT_MASTER_BULIP(ByVal Conn As OleDbConnection) As Boolean
        Dim Com As OleDb.OleDbCommand
        Dim SHEET As TIOSHEET
        Dim i, j As Integer
        Dim 신규번호 As Integer

        SHEET = New TIOSHEET

        Com = Conn.CreateCommand


        Com.CommandTimeout = 1000

        Com.Parameters.Clear()

        ' OleDb binds ? placeholders by position, so the order of these Add calls must match the
        ' column order of the insert, whatever the names say.
        Com.Parameters.Add("?거래처코드", OleDbType.VarChar, 8)
        Com.Parameters.Add("?품목코드", OleDbType.Integer)

        Com.Parameters.Add("?수량", OleDbType.Integer)
        Com.Parameters.Add("?단가", OleDbType.Integer)
        Com.Parameters.Add("?공급가액", OleDbType.Integer)
        Com.Parameters.Add("?부가세", OleDbType.Integer)
        Com.Parameters.Add("?적요", OleDbType.VarChar, 255)
        Com.Parameters.Add("?입금액", OleDbType.Decimal)
        Com.Parameters.Add("?출금액", OleDbType.Decimal)
        Com.Parameters.Add("?잔고", OleDbType.Decimal)
        Com.Parameters.Add("?계좌", OleDbType.Decimal)
        Com.Parameters.Add("?번호", OleDbType.Integer)
        Com.Parameters.Add("?번호2", OleDbType.Integer)
        Com.Parameters.Add("?읍면동", OleDbType.Decimal)
        Com.Parameters.Add("?품명", OleDbType.VarChar, 255)
        Com.Parameters.Add("?지역번호", OleDbType.Integer)

        Com.Parameters.Add("?성명", OleDbType.VarChar, 255)


        For i = 0 To 호수LIST.Count - 1
            신규번호 = SHEET.F신규번호(Conn, STDATE, "", "", True)
            For j = 0 To 출고SUMARR.Count - 1

                If 호수LIST(i) = 출고SUMARR(j)(1) Then
                    Com.Parameters("?거래처코드").Value = STDATE
                    Com.Parameters("?품목코드").Value = 신규번호
                    Com.Parameters("?수량").Value = j + 1
                    Com.Parameters("?단가").Value = 출고SUMARR(j)(0)
                    Com.Parameters("?지역번호").Value = 출고SUMARR(j)(1)
                    Com.Parameters("?품명").Value = 출고SUMARR(j)(2)
                    Com.Parameters("?적요").Value = "월이하자료삭제:" & drLEFT(DTOC4(dt1.Value), 7) & "까지: " & DTOC4(Today)
                    Com.Parameters("?성명").Value = 출고SUMARR(j)(3)

                    Com.Parameters("?공급가액").Value = (0)
                    Com.Parameters("?부가세").Value = (0)
                    Com.Parameters("?입금액").Value = (0)
                    Com.Parameters("?출금액").Value = (0)
                    Com.Parameters("?잔고").Value = (0)

                    ' ?계좌 is 1 only when config.cfgFJUNINP5 is 5, otherwise 0.
                    If config.cfgFJUNINP5 = 5 Then
                        Com.Parameters("?계좌").Value = 1
                    Else
                        Com.Parameters("?계좌").Value = 0

                    End If

                    Com.Parameters("?번호").Value = ("")
                    Com.Parameters("?번호2").Value = (0)
                    Com.Parameters("?읍면동").Value = 출고SUMARR(j)(4)

                    Com.CommandText = "Insert into nout (date,jepcode,작업자) values (" & Chr(34) & drLEFT(STDATE, 2) & "99" & Chr(34) & ",0,''" & REPL(")", 16) & "!"
                    Com.ExecuteNonQuery()

                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Worker-thread body of the backup. In order, it optionally gathers lot stock, copies each
    ''' TABLELIST table from the live database into the archive, runs the per-table follow-ups on
    ''' the live side, opens the carry-forward dialog for the year table, writes lot carry-forward
    ''' records and finally zips the archive. pBar gets one extra step so it is not full until
    ''' Internal_Backup runs.
    ''' </summary>
    Private Sub bar_load()
        Dim ADIC As OleDbDataAdapter
        Dim drCOLUMNNAME As String
        Dim SUBCOMMAND As OleDbCommand
        Dim CMS_B As OleDbCommandBuilder
        Dim SCN As OleDbConnection
        Dim tfile, cname As String
        Dim DBTABLE As DataTable
        Dim j, k As Integer
        Dim SCMD As OleDbCommand
        Dim SCN3 As OleDbConnection
        Dim i As Integer
        Dim ENDMONTH As Integer
        Dim QUERY1, tname2, QUERY2, tname As String
        Dim AT As Integer
        Dim MAXDATE As Decimal
        Dim UPFLAG As Boolean
        Dim ITN As frmITNextender

        lb테이블.Text = ""
        lb퍼센트.Text = ""

        pBar.Maximum = TABLELIST.Count + 1
        pBar.Value = 0
        pbarSUB.Value = 0

        ENDMONTH = dt1.Value.Month
        SCN = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        SCN3 = New System.Data.OleDb.OleDbConnection(MDBFILE_FOR_OLE)
        SCN.Open()

        출고SUMARR = New ArrayList
        If ck로트재고이월.Checked Then
            lb테이블.Text = "로트재고 이월"
            ' Lot stock must be read before the tables are copied, while the live data still
            ' reflects the full period.
            LT_WAOP_MONTH(SCN)
        End If

        SCN3.Open()

        '실제 데이터를 이동한다
        For i = 0 To TABLELIST.Count - 1
            lb테이블.Text = TABLELIST(i)(0)
            tfile = TABLELIST(i)(0)
            cname = TABLELIST(i)(1)

            SCMD = SCN3.CreateCommand

            ' The insert text comes from the DBInsert1 template and the DDL from DBCreate1, both
            ' keyed by the template name.
            tname = DBCreate.DBCreate1(cname, True)
            tname2 = DBInsert.DBInsert1(cname)
            ' For templates whose DDL has an nvarchar column, the insert is rewritten with extra
            ' placeholders, and a Double parameter is added ahead of the template's own parameters
            ' to fill the leading position.
            If drAT(" nvarchar", tname) > 0 Then
                AT = drAT("VALUES (", tname2)
                tname2 = SUBS(tname2, 1, AT) & "?," & SUBS(tname2, AT + 1, 10000000)
                AT = drAT(",?,", tname2)
                tname2 = SUBS(tname2, 1, AT) & ",?," & SUBS(tname2, AT + 1, 10000000)
            End If

            ' Points the template insert at the real table, for example from l10vt to L118.
            SCMD.CommandText = STRT(tname2, cname.ToLower, tfile)

            If drAT(" nvarchar", tname) > 0 Then
                SCMD.Parameters.Add("", OleDbType.Double, 7, 0)
            End If
            DBParaAdd.MDBParaAdd(cname, SCMD)

            ' L1 tables copy only rows whose first five date characters sort before those of
            ' DTOC(dt1.Value); NOUT copies only rows whose date starts with the chosen year-month;
            ' every other table is copied whole.
            If drLEFT(tfile, 2) = "L1" Then

                ADIC = New OleDbDataAdapter("select * from " & tfile & " where left(date,5)<" & drLEFT(DTOC(dt1.Value), 5) & " order by date", SCN)

            ElseIf tfile = "NOUT" Then
                ADIC = New OleDbDataAdapter("select * from NOUT where date like '" & drLEFT(DTOC4(dt1.Value), 7) & "%' order by date", SCN)

            Else
                ADIC = New OleDbDataAdapter("select * from " & tfile, SCN)
            End If


            Try

                CMS_B = New OleDbCommandBuilder(ADIC)

                DBTABLE = New DataTable


                ' A failed read ends the whole application through End, not just this run.
                ADIC.Fill(DBTABLE)
            Catch ES As Exception
                MsgBox(ES.Message)
                BTN_SET_ENABLE3(True)
                End
            End Try
            pbarSUB.Maximum = DBTABLE.Rows.Count

            For j = 0 To DBTABLE.Rows.Count - 1

                For k = 0 To DBTABLE.Columns.Count - 1

                    ' Both the parameter and the source column are looked up by the first 13
                    ' characters of the caption, so MDBParaAdd must name its parameters "?" plus
                    ' that truncated name.
                    drCOLUMNNAME = drLEFT(DBTABLE.Columns(k).Caption, 13)
                    SCMD.Parameters("?" & drCOLUMNNAME).Value = DBTABLE.Rows(j)(drCOLUMNNAME)

                Next

                SCMD.ExecuteNonQuery()
                ' Recorded for the timer; pbarSUB.Maximum was set to this table's row count above.
                bar_val = j + 1
            Next

            SUBCOMMAND = SCN.CreateCommand
            SUBCOMMAND.CommandTimeout = 1000


            If tfile = "NIN" Then

                ' Takes the date of the last fetched NIN row and writes it as NOWDATE on the
                ' newest IWHA period that contains it.
                MAXDATE = CDec(DBTABLE.Rows(DBTABLE.Rows.Count - 1)("date"))

                SUBCOMMAND.CommandText = "update IWHA set  NOWDATE=" & MAXDATE & " where SEQ IN (SELECT MAX(SEQ) AS SEQ FROM IWHA WHERE   " & MAXDATE & " BETWEEN DATEFROM AND DATETO)" & drLEFT(DTOC4(dt1.Value), 7) & ""
                SUBCOMMAND.ExecuteNonQuery()


            ElseIf drLEFT(tfile, 4) = "ITB2" And LEN(tfile) = 6 Or drLEFT(tfile, 2) = "L1" And LEN(tfile) = 4 Then

                UPFLAG = False
                ' Only the table whose suffix matches the chosen year gets the AMOUNT
                ' recalculation; the others get the plain command.
                If drRIGHT(tfile, 2) = drLEFT(DTOC(dt1.Value), 2) Then
                    UPFLAG = True
                End If

                If UPFLAG Then

                    QUERY2 = "0"
                    For j = 1 To ENDMONTH
                        QUERY2 = QUERY2 & ",sum(CHULGO" & STRZERO(j, 2)
                    Next

                    QUERY1 = ""

                    ' Adds one NVL term per month up to the chosen one. Example: ENDMONTH 3 gives
                    ' " NVL(C.CHULGO01,0)+ NVL(C.CHULGO02,0)+ NVL(C.CHULGO03,0)+".
                    For j = 1 To ENDMONTH
                        QUERY1 = QUERY1 & " NVL(C.CHULGO" & STRZERO(j, 2) & ",0)+"
                    Next

                    SUBCOMMAND.CommandText = "update " & tfile & " set AMOUNT=(" & QUERY2 & QUERY1 & "AMOUNT)"
                    SUBCOMMAND.ExecuteNonQuery()
                Else
                    SUBCOMMAND.CommandText = "" & tfile & ""
                    SUBCOMMAND.ExecuteNonQuery()
                End If

            ElseIf drLEFT(tfile, 2) = "" And LEN(tfile) = 4 Then

            ElseIf drLEFT(tfile, 3) = "" Then
                If SUBS(tfile, 4, 2) = drLEFT(DTOC(dt1.Value), 2) Then
                    QUERY2 = ""
                    For j = 1 To ENDMONTH
                        If j = ENDMONTH Then
                            QUERY2 = QUERY2 & "" & STRZERO(j, 2) & "" & STRZERO(j, 2)
                        Else
                            QUERY2 = QUERY2 & "" & STRZERO(j, 2) & "" & STRZERO(j, 2) & ""
                        End If
                    Next
                    SUBCOMMAND.CommandText = "" & tfile & "" & QUERY2 & ""
                    SUBCOMMAND.ExecuteNonQuery()
                Else
                    SUBCOMMAND.CommandText = "" & tfile & ""
                    SUBCOMMAND.ExecuteNonQuery()
                End If
            ElseIf drLEFT(tfile, 2) = "" And tfile.Length = 4 Then
                If SUBS(tfile, 3, 2) <> drLEFT(DTOC(dt1.Value), 2) Then
                    SUBCOMMAND.CommandText = "" & tfile & ""
                    SUBCOMMAND.ExecuteNonQuery()
                End If
            ElseIf drLEFT(tfile, 2) = "" And tfile.Length = 5 Then
                If SUBS(tfile, 4, 2) <> drLEFT(DTOC(dt1.Value), 2) Then
                    SUBCOMMAND.CommandText = "" & tfile & ""
                    SUBCOMMAND.ExecuteNonQuery()
                End If
            End If

            pBar.Value = i + 1
            ' Overall percent shown after each table. Example: 3 of 11 gives 27.27.
            lb퍼센트.Text = TRA(pBar.Value / pBar.Maximum * 100, "", "", -1, -1)
        Next

        ' Second pass, after every table has been copied: the L1 year table for the chosen year
        ' gets the carry-forward dialog run modally on the live connection, up to the chosen
        ' month's end day.
        For i = 0 To TABLELIST.Count - 1
            lb테이블.Text = TABLELIST(i)(0)
            tfile = TABLELIST(i)(0)

            If SUBS(tfile, 3, 2) = drLEFT(DTOC(dt1.Value), 2) Then
                If drLEFT(tfile, 2) = "L1" And tfile.Length = 4 Then
                    ITN = New frmITNextender("")
                    ITN.conn = SCN
                    ITN.OLDYEAR = SUBS(tfile, 3, 2)
                    ITN.MYEAR = SUBS(tfile, 3, 2)
                    ITN.ddate조건 = ENDDAY(DTOC(dt1.Value))
                    ITN.ShowDialog()
                    ' Carried-forward unit prices are only generated when the checkbox is on,
                    ' right after the carry-forward for that year.
                    If ck이월단가동시생성.Checked Then
                        lb테이블.Text = "" & YEAR4(ITN.MYEAR)
                        이월단가생성(ITN.MYEAR)
                    End If
                ElseIf drLEFT(tfile, 2) = "" And tfile.Length = 5 Then
                End If
            End If
        Next

        For i = 0 To TABLELIST.Count - 1
            lb테이블.Text = TABLELIST(i)(0)
            tfile = TABLELIST(i)(0)

            If drLEFT(tfile, 2) = "" Then
                Try
                    SUBCOMMAND.CommandText = "" & tfile & "" & drLEFT(DTOC(dt1.Value), 5) & ""
                    SUBCOMMAND.ExecuteNonQuery()
                Catch EX As Exception
                    DebugToFile("" & SUBCOMMAND.CommandText & "" & EX.Message & "" & SUBCOMMAND.CommandTimeout & "" & SUBCOMMAND.Connection.ConnectionTimeout, False)
                End Try
            End If
        Next

        ' Lot carry-forward records are written only after all copies and follow-ups, so they are
        ' not themselves copied or recalculated.
        If ck로트재고이월.Checked Then
            lb테이블.Text = ""
            LT_MASTER_BULIP(SCN)
        End If

        SCN.Close()

        SCN3.Close()

        lb테이블.Text = ""
        ' One last refresh of the labels before the timer stops.
        PROGRESSBAR(New Object, New EventArgs)

        tmBar.Enabled = False
        pbarSUB.Maximum = 100

        lb테이블.Text = "작업완료.... 월 이전자료 삭제"

        ' Zipping happens only after both connections are closed, so the archive MDB is no longer
        ' held open.
        Internal_Backup() '백업 파일
        pBar.Value = 0
        pbarSUB.Value = 0
        lb테이블.Text = ""
        lb퍼센트.Text = ""
        BTN_SET_ENABLE3(True)

    End Sub

    ''' <summary>
    ''' Zips the archive MDB into the file named in lb백업파일. Encryption is applied only when a
    ''' non-blank password was given, and directory names are not stored. On success the form
    ''' closes.
    ''' </summary>
    Private Sub Internal_Backup()
        stop_flag = False

        If tb암호.Text.Trim <> "" Then
            CdZipNET1.EncryptFlag = True
            CdZipNET1.EncryptCode = tb암호.Text
        End If

        CdZipNET1.ZIPFile = Me.lb백업파일.Text
        CdZipNET1.ItemList = MDBFILE
        CdZipNET1.RecurseFlag = False
        CdZipNET1.NoDirectoryNamesFlag = True
        ' ErrorCode is checked right after ActionDZ is assigned, so the zip is expected to have
        ' finished by then.
        CdZipNET1.ActionDZ = CDZipNET.DZACTION.ZIP_ADD
        pBar.Value += 1


        PROGRESSBAR(New Object, New EventArgs)
        tmBar.Enabled = False

        If CdZipNET1.ErrorCode <> CDZipNET.ZIPRESPONSE.OK Then
            MsgBox("압축파일 생성시 오류" & CdZipNET1.ErrorCode.ToString)
        Else

            MsgBox("압축파일 생성 완료 ")
            Me.Close()

        End If
    End Sub

    Private Sub bt종료_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt종료.Click
        RemoveHandler Me.CdZipNET1.ZipMinorStatus, AddressOf Me.PROGRESSSTATUS2
        RemoveHandler Me.CdZipNET1.ZipMessageCallback, AddressOf Me.MESSAGE_CB2
        RemoveHandler Me.CdUnZipNET1.UnZipMessageCallback, AddressOf Me.MESSAGE_CB


        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks an existing backup file and derives the month to restore from its name. Of the last 23
    ''' characters of the path, characters 1-4 must be a year between the start year and the virtual
    ''' clock's year, and characters 5-6 a month from 1 to 12; otherwise the file is rejected and
    ''' the label cleared.
    ''' </summary>
    Private Sub bt백업파일변경_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt백업파일변경.Click

        Dim S As OpenFileDialog
        Dim D As String
        Dim YY, MM As Integer


        S = New OpenFileDialog
        S.InitialDirectory = BACKUPDIR
        S.Filter = "LORMELIA Backup Files(*.DIB)|*.DIB|All Files(*.*)|*.*"
        S.Multiselect = False
        If S.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            lb백업파일.Text = S.FileName
            D = drRIGHT(lb백업파일.Text, 23)
            YY = CInt(drVAL(drLEFT(D, 4), True))
            MM = CInt(drVAL(SUBS(D, 5, 2), True))

            If YY < config.svSTARTYEAR Or YY > config.x가상시계.Year Or MM < 1 Or MM > 12 Then
                lb백업파일.Text = ""
                MsgBox("백업화일 형식이 다릅니다")
            Else
                dt1.Value = CTOD(STRZERO(YY, 4) & "1231" & STRZERO(MM, 2) & "01")
            End If
        Else
            lb백업파일.Text = ""
        End If

    End Sub

    Private Sub form_keydown(ByVal a As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim g As System.Windows.Forms.Keys
        g = e.KeyCode
        Select Case g
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub cb드라이브_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb드라이브.SelectedIndexChanged
        If Not loadFileF Then Exit Sub
        ' Replaces the first two characters (the drive) of the current path. Example: "C:\B\x.DIB"
        ' with D: selected becomes "D:\B\x.DIB".
        lb백업파일.Text = cb드라이브.Text & SUBS(lb백업파일.Text, 3, 10000000)

    End Sub


    ''' <summary>
    ''' Runs on each tmBar tick. The guard keeps pbarSUB from being set above a Maximum that the
    ''' worker has just lowered for a smaller table.
    ''' </summary>
    Private Sub PROGRESSBAR(ByVal a As Object, ByVal b As System.EventArgs) Handles tmBar.Tick
        lb퍼센트.Text = TRA(pBar.Value / pBar.Maximum * 100, "@B 99999.99%", "", -1, -1)
        If pbarSUB.Maximum >= bar_val Then pbarSUB.Value = bar_val
    End Sub

    Private Sub dt1_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles dt1.ValueChanged
        ' In backup mode the label is left as it is; in restore mode the file name is rebuilt from
        ' the chosen month and the current virtual time, on the drive chosen in cb드라이브.
        If Fname = "월이전자료 백업" Then Exit Sub

        lb백업파일.Text = Me.BACKUPDIR & "\" & drLEFT(DTOC4(dt1.Value, True), 6) & "--" & DTOC4(config.x가상시계, True) & TIME(True, False) & ".DIB"
        lb백업파일.Text = cb드라이브.Text & SUBS(lb백업파일.Text, 3, 10000000)
    End Sub

#Region " OLE backup MENU Define "

    ''' <summary>
    ''' Zip message callback: message 11 is answered with 1 and every other message with 0.
    ''' </summary>
    Private Sub MESSAGE_CB2(ByVal msg As CDZipNET.MSGID, ByVal handle As UInt32, ByVal zw1 As Integer, ByVal zw2 As Integer, ByRef r1 As String, ByRef r2 As String, ByRef NCANCEL As Integer)
        Select Case Convert.ToInt32(msg)
            Case 11
                NCANCEL = 1
            Case Else
                NCANCEL = 0
        End Select


    End Sub

    Private Sub PROGRESSSTATUS2(ByVal s1 As String, ByVal PERCENT As Integer, ByRef NCANCEL As Integer)
        lb퍼센트.Text = PERCENT & "% completed"
        ' CInt(True) is −1 in VB, so a set stop_flag returns −1 and a cleared one returns 0.
        NCANCEL = CInt(stop_flag)
    End Sub

    Private Sub MESSAGE_CB(ByVal msg As CDUnZipNET.MSGID, ByVal handle As UInt32, ByVal zw1 As Integer, ByVal zw2 As Integer, ByRef r1 As String, ByRef r2 As String, ByRef NCANCEL As Integer)

        Select Case Convert.ToInt32(msg)
            Case 11
                NCANCEL = 1 ' '// Always, pass a value of one (1)
            Case Else
                NCANCEL = 0 ' '// do not cancel
        End Select
    End Sub

#End Region


    ''' <summary>
    ''' Restore entry point. After two confirmations, a password check and a log entry, it extracts
    ''' nout.mdb from the chosen backup into BACKUPDIR, overwriting any copy there. bar_load_확인삭제
    ''' then merges it into the live database on a worker thread.
    ''' </summary>
    Private Sub bt복구_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt복구.Click

        Dim ConN As OleDbConnection

        If MsgBox("입력된 복구용 화일을 복원시키고  기존자료가 삭제 됩니다." & Chr(10) & Chr(10) & "이작업의 경우 부득이 한경우가 아니면 사용하지않는것이좋슴", MsgBoxStyle.YesNo, "알림") = MsgBoxResult.No Then Exit Sub

        If MsgBox(config.svSTARTYEAR & "년 01월 부터 " & drLEFT(DTOC4(dt1.Value), 7) & "월 까지의 자료가 복원 및 삭제됩니다.주의-> 삭제후 복구된 자료는 수정및 거래처삭제 등을 할수없습니다" & Chr(10) & Chr(10), MsgBoxStyle.YesNo, "알림") = MsgBoxResult.No Then
            Exit Sub
        End If
        If tb암호.Text <> tb암호확인.Text Then
            MsgBox("패스워드가 입력되지않았거나, 확인과 일치하지않습니다", MsgBoxStyle.OkOnly)
            tb암호확인.Text = ""
            tb암호.Text = ""
            tb암호.Focus()
            Exit Sub
        End If

        If Me.lb백업파일.Text.Trim = "" Then
            MsgBox("백업화일을 지정하여 주십시요")
            Exit Sub
        End If

        ConN = New OleDb.OleDbConnection(config.ConnStr)
        ConN.Open()
        MainUt.F작업로그기록(ConN, config.svSTARTYEAR & "년 01월 부터 " & drLEFT(DTOC4(dt1.Value), 7) & "월 까지의 자료가 삭제되었습니다.주의-> 복원후 자료는 수정및 거래처삭제 등을 할수없습니다" & Chr(10) & Chr(10), "", False, "", 0, "$월이하자료복원$")
        ConN.Close()
        stop_flag = False


        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.DATE_TIME
        ' Decryption is enabled only for a non-blank password, matching how Internal_Backup
        ' decides on encryption.
        If Me.tb암호.Text.Trim <> "" Then
            CdUnZipNET1.DecryptFlag = True
            CdUnZipNET1.DecryptCode = tb암호.Text
        End If
        CdUnZipNET1.ZIPFile = lb백업파일.Text
        If Not File.Exists(CdUnZipNET1.ZIPFile) Then
            MsgBox(CdUnZipNET1.ZIPFile & "이 존재하지않습니다")
            Exit Sub
        End If


        BTN_SET_ENABLE3(False)
        pbarSUB.Maximum = 100
        lb테이블.Text = "복구중.......  수불부"
        CdUnZipNET1.Filespec = "nout.mdb"
        CdUnZipNET1.Destination = BACKUPDIR
        CdUnZipNET1.RecurseFlag = False

        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        CdUnZipNET1.OverwriteFlag = True

        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.UNZIP_EXTRACT

        ' When extraction fails, the merge thread is never started and the live database is
        ' unchanged.
        If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.OK Then
            MsgBox("압축화일 복구시 오류" & CdUnZipNET1.ErrorCode.ToString & Chr(10) & "OLE의 경우 현재 프로그램을 종료후 Eclipse_???.exe 를 실행후MDB_RESTROE 비밀번호:<PASSWORD>를 입력,수행하십시요")
            BTN_SET_ENABLE3(True)
            Exit Sub
        End If
        bar_thread = New Thread(AddressOf bar_load_확인삭제)
        bar_thread.Start()
        tmBar.Interval = 300
        tmBar.Enabled = True

    End Sub

    ''' <summary>
    ''' Merges every table found in the extracted archive back into the live database. L1 rows are
    ''' appended as new rows. NOUT rows and other tables overwrite the matching live row found
    ''' through a sorted DataView, from column 1 onward. Each table is then written back through its
    ''' command builder. The first failure stops the merge with the earlier tables already updated.
    ''' </summary>
    Private Sub bar_load_확인삭제()

        Dim ADIC_ACCESS, ADIC_MDB As OleDbDataAdapter
        Dim CMS_A As OleDbCommandBuilder
        Dim DBCON As OleDbConnection
        Dim tfile As String
        Dim DBTABLE, DBTABLE_MDB As DataTable
        Dim VIEW As DataView
        Dim J, K As Integer
        Dim MDBCON As OleDbConnection
        Dim I As Integer
        Dim r As DataRow
        Dim M_DATE, Index As Integer
        Dim TNAME As String
        Dim SUNIB_L_ARR(5) As Decimal
        Dim SCH As DataTable

        M_DATE = dt1.Value.Month

        ' DBCON is never opened here; each DataAdapter Fill and Update opens and closes it as
        ' needed.
        DBCON = New OleDbConnection(config.ConnStr)

        MDBCON = New OleDbConnection(MDBFILE_FOR_OLE)
        MDBCON.Open()
        ' The table list comes from the archive itself, not from FILETABLE, so whatever the backup
        ' created is merged back.
        SCH = MDBCON.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        TABLELIST = New ArrayList

        For I = 0 To SCH.Rows.Count - 1

            TNAME = SCH.Rows(I).ItemArray(2).ToString
            TABLELIST.Add(TNAME)
        Next

        lb테이블.Text = ""
        lb퍼센트.Text = ""

        pBar.Maximum = TABLELIST.Count + 1
        pBar.Value = 0
        pbarSUB.Value = 0


        For I = 0 To TABLELIST.Count - 1

            lb테이블.Text = TABLELIST(I)
            tfile = TABLELIST(I)

            ADIC_MDB = New OleDbDataAdapter("select * from " & tfile, MDBCON)
            If drLEFT(tfile, 2) = "L1" Then
                ADIC_ACCESS = New OleDbDataAdapter("select * from " & tfile & " order by date", DBCON)
            ElseIf tfile = "NOUT" Then
                ADIC_ACCESS = New OleDbDataAdapter("select * from NOUT where date like '" & drLEFT(DTOC4(dt1.Value), 7) & "%' order by date", DBCON)
            Else
                ADIC_ACCESS = New OleDbDataAdapter("select * from " & tfile, DBCON)
            End If

            Try
                CMS_A = New OleDbCommandBuilder(ADIC_ACCESS)

                DBTABLE = New DataTable

                ADIC_ACCESS.Fill(DBTABLE)
                VIEW = New DataView(DBTABLE)

                ' VIEW.Find below depends on the Sort chosen here: date and seq for NOUT, code for
                ' the rest. L1 tables are not sorted because their rows are only appended.
                VIEW.RowStateFilter = DataViewRowState.CurrentRows

                If drLEFT(tfile, 2) = "L1" Then

                ElseIf tfile = "NOUT" Then
                    VIEW.Sort = "date,seq"
                ElseIf drLEFT(tfile, 2) = "L1" Then
                    If tfile.Length = 4 Then
                        VIEW.Sort = "MDCode"
                    ElseIf tfile.Length = 5 Then
                        VIEW.Sort = "LT_code"
                    End If
                Else
                    VIEW.Sort = "code"
                End If

                lb테이블.Text = TABLELIST(I) & "자료처리중 COUNT:"
                DBTABLE_MDB = New DataTable

                ADIC_MDB.Fill(DBTABLE_MDB)

            Catch E1 As Exception
                MsgBox(E1.Message)
                BTN_SET_ENABLE3(True)
                Exit Sub
            End Try

            pbarSUB.Maximum = DBTABLE_MDB.Rows.Count

            For J = 0 To DBTABLE_MDB.Rows.Count - 1

                If drLEFT(tfile, 2) = "L1" Then

                    ' The copy goes by column position, so the live L1 table must keep the
                    ' archive's column order.
                    r = DBTABLE.NewRow
                    For K = 0 To DBTABLE.Columns.Count - 1
                        r(K) = DBTABLE_MDB.Rows(J)(K)
                    Next
                    DBTABLE.Rows.Add(r)

                ElseIf tfile = "NOUT" Then

                    ' The NOUT view is sorted on two columns but searched with the date value
                    ' alone; rows with no live match are skipped, not inserted.
                    Index = VIEW.Find(DBTABLE_MDB.Rows(J)("date"))
                    If Index > -1 Then
                        For K = 1 To DBTABLE.Columns.Count - 1
                            VIEW(Index)(K) = DBTABLE_MDB.Rows(J)(K)
                        Next
                    End If

                ElseIf drLEFT(tfile, 2) = "L1" And tfile.Length = 5 Then

                    Index = VIEW.Find(DBTABLE_MDB.Rows(J)("LT_code"))
                    If Index > -1 Then
                        For K = 1 To DBTABLE.Columns.Count - 1
                            VIEW(Index)(K) = DBTABLE_MDB.Rows(J)(K)
                        Next
                    End If
                Else
                    If drLEFT(tfile, 2) = "L1" Then
                        If tfile.Length = 4 Then
                            Index = VIEW.Find(DBTABLE_MDB.Rows(J)("code"))
                        Else
                            Index = -1
                        End If
                    Else
                        Index = VIEW.Find(DBTABLE_MDB.Rows(J)("code"))

                    End If

                    ' Column 0 is not copied, so the matched live row keeps its own first column
                    ' and takes the archive values for the rest.
                    If Index > -1 Then
                        For K = 1 To DBTABLE.Columns.Count - 1
                            VIEW(Index)(K) = DBTABLE_MDB.Rows(J)(K)
                        Next

                        If drLEFT(tfile, 4) = "ITB2" Then
                        ElseIf drLEFT(tfile, 2) = "L1" And LEN(tfile) = 4 Then
                        End If
                    End If

                End If
                bar_val = J + 1
            Next

            Try
                lb테이블.Text = TABLELIST(I) & " :" & DBTABLE_MDB.Rows.Count

                ' The command builder generates the INSERT and UPDATE for the rows added or
                ' changed above; unchanged rows are not sent.
                ADIC_ACCESS.Update(DBTABLE)
            Catch E1 As Exception

                MsgBox(E1.Message)
                BTN_SET_ENABLE3(True)
                Exit Sub
            End Try
            pBar.Value = I + 1

            lb퍼센트.Text = TRA(pBar.Value / pBar.Maximum * 100, "@B 999.9%", "", -1, -1)
        Next

        MDBCON.Close()
        MsgBox("ㅂ복구가 완료되었습니다.")

        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes a carried-forward unit price for every item for MYEAR. Quantity is the stock row's
    ''' quantity plus every in/out row for the item. The price comes from the stock valuation
    ''' routine when quantity is non-zero, or from the opening item data and closing slips when it
    ''' is zero. Items without a stock row get an insert, the rest an update.
    ''' </summary>
    Private Function 이월단가생성(ByVal MYEAR As String) As Boolean
        Dim AC As OleDbCommand
        Dim SCN As OleDbConnection
        Dim CNT As Integer
        Dim 재고TABLE, 입출TABLE, 품목TABLE As DataTable
        Dim I As Integer
        Dim ADIC As OleDbDataAdapter
        Dim PCODE As Integer
        Dim QTY As Decimal
        Dim L As Integer
        Dim ENDDATE, STDATE2 As String
        Dim O, P, FINDROW, FINDROW2 As Integer
        Dim AMOUNT, DANGA As Decimal
        ' NEXTYEAR is the same value as MYEAR, so both table checks below test tables of the same
        ' year.
        Dim NEXTYEAR As String = MYEAR
        Dim QUERY As String
        Dim SUNIBDATA As CSUNIB
        Dim VIEW As DataView

        SCN = New OleDbConnection(config.ConnStr)
        SCN.Open()
        AC = SCN.CreateCommand
        AC.CommandTimeout = 1000
        MainUt.F작업로그기록(SCN, "" & MYEAR, "", False, "", 0, "")
        If Not DBUtil.BeTable(SCN, "" & MYEAR) Then
            SCN.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox("", MsgBoxStyle.Information, "" & MYEAR)
            Return False
        End If
        If Not DBUtil.BeTable(SCN, "" & NEXTYEAR) Then
            SCN.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox("", MsgBoxStyle.Information, "" & NEXTYEAR)
            Return False
        End If
        lb테이블.Text = ""
        AC.CommandText = "" & MYEAR & ""
        AC.ExecuteNonQuery()
        ' Reconnects after the preparatory command before reading the three tables.
        SCN.Close()
        SCN.Open()

        lb테이블.Text = ""
        QUERY = ""
        ADIC = New OleDbDataAdapter(QUERY, SCN)
        품목TABLE = New DataTable
        ADIC.Fill(품목TABLE)
        품목TABLE.DefaultView.Sort = ""

        lb테이블.Text = ""
        QUERY = "" & MYEAR
        ADIC = New OleDbDataAdapter(QUERY, SCN)
        재고TABLE = New DataTable
        ADIC.Fill(재고TABLE)
        재고TABLE.DefaultView.Sort = ""

        lb테이블.Text = ""
        QUERY = "" & MYEAR & ""
        ADIC = New OleDbDataAdapter(QUERY, SCN)
        입출TABLE = New DataTable
        ADIC.Fill(입출TABLE)
        입출TABLE.DefaultView.Sort = ""

        ENDDATE = ENDDAY(DTOC(dt1.Value))
        STDATE2 = ENDDATE
        lb테이블.Text = ""
        ' CSUNIB is built with the chosen month's end day as both dates; SUNIBF and the
        ' zero-quantity price lookup both read from it.
        SUNIBDATA = New CSUNIB(SCN, ENDDATE, STDATE2)
        Me.Cursor = Cursors.Arrow
        pbarSUB.Maximum = 품목TABLE.Rows.Count
        pbarSUB.Value = 0

        For I = 0 To 품목TABLE.Rows.Count - 1
            lb테이블.Text = "" & (I + 1) & "" & 품목TABLE.Rows.Count & "" & CNT & ""
            If pbarSUB.Value < pbarSUB.Maximum Then
                pbarSUB.Value += 1
            End If

            PCODE = CInt(품목TABLE.Rows(I)(""))
            ' DefaultView.Find needs the view sorted by item code. The same sort keeps all in/out
            ' rows of one item next to each other, which the loop below relies on when it stops at
            ' the first different code.
            FINDROW = 재고TABLE.DefaultView.Find(PCODE)
            QTY = 0
            DANGA = 0
            If FINDROW > -1 Then
                QTY = CDec(재고TABLE.DefaultView(FINDROW)(""))
            End If
            FINDROW2 = 입출TABLE.DefaultView.Find(PCODE)
            If FINDROW2 > -1 Then
                For O = FINDROW2 To 입출TABLE.DefaultView.Count - 1
                    If Not 입출TABLE.DefaultView(O)("") = PCODE Then Exit For
                    QTY = QTY + 입출TABLE.DefaultView(O)("")
                Next
            End If

            ' And binds tighter than OrElse. Non-zero stock is always written; zero stock only
            ' when ck이월재고0포함 is checked and the valuation method is not 4.
            If ck이월재고0포함.Checked And Not config.svFJEGOGUM = 4 OrElse QTY <> 0 Then
                CNT = CNT + 1
                If QTY = 0 Then
                    ' With no quantity to divide by, the price starts from the opening item data
                    ' and is replaced by the first closing slip that passes the kind check with a
                    ' positive value.
                    P = SUNIBDATA.dv기초품목.Find(PCODE)
                    If P > -1 Then
                        DANGA = NullToNum(SUNIBDATA.dv기초품목(P)(""))
                    End If
                    SUNIBDATA.dt기말전표.DefaultView.RowFilter = "" & PCODE & "" & STDATE2 & ""
                    VIEW = SUNIBDATA.dt기말전표.DefaultView
                    For L = 0 To VIEW.Count - 1
                        If ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, VIEW(L)("") > -1) And VIEW(L)("") > 0 Then
                            DANGA = CDec(VIEW(L)(""))
                            Exit For
                        End If
                    Next
                Else
                    ' Average price of the remaining stock. Example: 10 units valued at 12,345
                    ' give 1,234.5, rounded to four places when written.
                    AMOUNT = SUNIB.SUNIBF(SUNIBDATA, PCODE, STDATE2, QTY, 1)
                    DANGA = AMOUNT / QTY
                End If

                ' FINDROW −1 means the item had no stock row, so a new row with quantity 0 is
                ' inserted; otherwise only the price of the existing row is updated.
                If FINDROW = -1 Then
                    AC.CommandText = "" & MYEAR & "" & PCODE & "" & 0 & "" & ROUND(DANGA, 4) & REPL("", 12) & ""
                Else
                    AC.CommandText = "" & MYEAR & "" & ROUND(DANGA, 4) & "" & PCODE
                End If
                AC.ExecuteNonQuery()
            End If
        Next

        SCN.Close()
        상태표시("")
        Return True
    End Function

    ''' <summary>
    ''' Shows a status message in lb테이블; called at the end of 이월단가생성.
    ''' </summary>
    Private Sub 상태표시(ByVal msg As String)
        lb테이블.Text = msg
    End Sub

End Class
