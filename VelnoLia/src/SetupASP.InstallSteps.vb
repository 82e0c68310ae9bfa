' Builds the install list from the source Access database, rebuilds views in the target Access
' file, copies table data into SQL Server, and then finishes the install. allo reads the source
' schema and fills 설치리스트 with pairs of a table name and its DBCreate key, so it has to run before
' allp and allq. allq creates and fills each SQL Server table, calls 관리자계정생성 for the yearly
' account tables, saves licence settings and ends in F설치결과. F설치결과 makes the shortcut, saves the
' ini file, may fetch the internet fax module, and closes the form. The click and radio handlers
' keep the folder labels and group-box visibility in step with the user's choices.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source Access connection; allo reads its schema and allq reads each table's rows from it.
    ''' </summary>
    Private strMDB원본연결 As String
    ''' <summary>
    ''' SQL Server target that allq drops, fills and cleans up tables in.
    ''' </summary>
    Private strSQL연결 As String
    ''' <summary>
    ''' Access file whose views allp drops and recreates.
    ''' </summary>
    Private strMDB연결 As String
    ''' <summary>
    ''' Rows handled so far in the current table, counted from 1, so it equals the table's row count
    ''' once its loop ends.
    ''' </summary>
    Private int처리행수 As Integer
    Private b압축해제 As Boolean
    ''' <summary>
    ''' Searched by util.StrASCAN and indexed at 4, 5 and 7 to 11 by allo and 테이블명변환, so it needs at
    ''' least twelve entries.
    ''' </summary>
    Private 설치테이블 As String()
    ''' <summary>
    ''' Each entry is a two-element array {source table, DBCreate key}; allp and allq read both
    ''' parts by index.
    ''' </summary>
    Private 설치리스트 As ArrayList
    Private str바로가기대상 As String
    Private str바로가기이름 As String
    Private str제품종류 As String
    ''' <summary>
    ''' This and the next three fields, with str등록키, are written to settings by allq only for a
    ''' non-client ERP install.
    ''' </summary>
    Private int사용자수 As Integer
    Private str제품번호 As String
    Private int사용기간 As Integer
    Private str등록키 As String
    ''' <summary>
    ''' Set by the product radio handler; True skips the settings block at the end of allq.
    ''' </summary>
    Private b클라이언트 As Boolean

    ''' <summary>
    ''' Runs only when the fax box is checked; a download or unzip failure shows a message and ends
    ''' the method before anything is launched.
    ''' </summary>
    Private Sub 인터넷팩스사용자다운로드()
        If ck인터넷팩스.Checked = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim wb As New Net.WebClient
        ' The file name is appended straight to lb설치폴더.Text, which relies on that label ending in
        ' a backslash, as bt백업폴더_Click ensures.
        wb.DownloadFile(sitePath + "/license/KTPBizFax.zip", lb설치폴더.Text + "KTPBizFax.zip")
        If IO.File.Exists(lb설치폴더.Text + "KTPBizFax.zip") = False Then
            Me.Cursor = Cursors.Arrow
            MsgBox("인터넷에 연결할 수 없습니다." & Chr(13) & "인터넷 연결 확인후 재시도 바랍니다.", MsgBoxStyle.Critical, PrintMsgTitle)
            Exit Sub
        End If

        lb테이블.Text = "인터넷팩스 모듈 설치 중.."
        pBar.Maximum = 100
        pbarSUB.Maximum = 100

        b압축해제 = False

        If rdMSSQL.Checked Then CdUnZipNET1.OverwriteFlag = True

        CdUnZipNET1.MajorStatusFlag = True
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.ZIPSTORE_SUBDIR_AS_ZIPSTORE_NAME

        CdUnZipNET1.ZIPFile = lb설치폴더.Text + "KTPBizFax.zip"
        If IO.File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & "이 존재하지 않음 !")
            Exit Sub
        End If
        CdUnZipNET1.Destination = lb설치폴더.Text
        ' Only entries matching this pattern are extracted, flattened into the install folder by
        ' the two flags below.
        CdUnZipNET1.Filespec = "KT커뮤니케이션*.*"
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True

        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.UNZIP

        Me.Cursor = Cursors.Arrow
        If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.UNZIPRESPONSE_OK Then
            MsgBox("Error code = " & CdUnZipNET1.ErrorCode.ToString)
            Exit Sub
        End If

        ' The executable started depends on util.is64bit; the DLL below is then run through
        ' rundll32 in both cases.
        If util.is64bit Then
            Process.Start(lb설치폴더.Text + "KTPBizFax.exe")
        Else
            Process.Start(lb설치폴더.Text + "KTPBizFax2007.exe")
        End If

        Process.Start("rundll32.exe", lb설치폴더.Text + "InfoVision.dll")
    End Sub

    ''' <summary>
    ''' Order matters: the finishing step and shortcut come first, the ini is saved before the
    ''' optional fax download, and the form closes last.
    ''' </summary>
    Private Sub F설치결과()
        F설치마무리()
        F바로가기(Me.lb설치폴더.Text, str바로가기이름, str바로가기대상)

        config.ini.SaveIni()
        인터넷팩스사용자다운로드()

        MsgBox("설치가 완료되었습니다. DrNet를 실행해 주십시오.", MsgBoxStyle.Information, "설치 완료")
        Me.Close()
    End Sub

    Private Sub allo()
        Dim his As Integer
        Dim oConn As OleDbConnection = New OleDbConnection(strMDB원본연결)
        oConn.Open()
        Dim idx As Integer
        Dim 테이블 As String
        Dim 테이블한글 As String
        Dim dt설치리스트 As DataTable
        ' The restriction array filters the schema rows to plain tables; column 2 of each row is
        ' the table name.
        dt설치리스트 = oConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        oConn.Close()

        설치리스트 = New ArrayList

        For his = 0 To dt설치리스트.Rows.Count - 1
            테이블 = CStr(dt설치리스트.Rows(his).ItemArray(2))

            idx = util.StrASCAN(설치테이블, 테이블)
            테이블한글 = ""
            ' A name found in 설치테이블 maps to itself; the other branches map prefixes to fixed
            ' entries, and a name matching none of them gets a message and is left out of the
            ' list.
            If idx > -1 Then
                테이블한글 = 테이블
            ElseIf util.drLEFT(테이블, 2) = "my" Then
                If util.LEN(테이블) = 4 Then
                    테이블한글 = 설치테이블(4)
                ElseIf util.LEN(테이블) = 5 Then
                    테이블한글 = 설치테이블(5)
                Else
                    테이블한글 = 설치테이블(7)
                    테이블한글 = ""
                End If
            ElseIf util.drLEFT(테이블, 2) = "br" Then
                테이블한글 = 설치테이블(8)
            ElseIf util.drLEFT(테이블, 4) = "_giv" Then
                테이블한글 = 설치테이블(9)
            ElseIf util.drLEFT(테이블, 2) = "tr" And util.LEN(테이블) = 4 Then
                테이블한글 = 설치테이블(10)
            ElseIf util.drLEFT(테이블, 3) = "cjt" Then
                테이블한글 = 설치테이블(11)
            Else
                MsgBox("한글테이블 없음" & 테이블)
            End If

            ' Only pairs with a non-empty key are added, so allp and allq never see unmapped
            ' tables.
            If 테이블한글 <> "" Then 설치리스트.Add({테이블, 테이블한글})
        Next
    End Sub

    Private Sub allp()
        Dim oCmd As OleDbCommand
        Dim oConnMDB As OleDbConnection = New OleDbConnection(strMDB연결)
        Dim 테이블 As String
        Dim 테이블한글 As String
        Dim his As Integer

        Dim dt설치리스트 As DataTable
        Dim strSQL As String = ""

        oConnMDB.Open()
        ' Every existing view is dropped first so that the CREATE VIEW statements below do not
        ' collide with old ones.
        dt설치리스트 = oConnMDB.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "VIEW"})
        For his = 0 To dt설치리스트.Rows.Count - 1
            테이블 = CStr(dt설치리스트.Rows(his).ItemArray(2))
            strSQL = "DROP VIEW " & 테이블
            oCmd = New OleDbCommand(strSQL, oConnMDB)
            oCmd.ExecuteNonQuery()
        Next

        For his = 0 To Me.설치리스트.Count - 1
            테이블 = CStr(Me.설치리스트(his)(0))
            테이블한글 = CStr(Me.설치리스트(his)(1))
            strSQL = DBCreate.DBCreate1(테이블한글, False)

            ' The specific not_del_ replacement has to run before the general one; otherwise it
            ' would already read CREATE VIEW not_del_ and no longer match. For table a with key b
            ' the result starts CREATE VIEW v_a.
            strSQL = util.STRT(strSQL, "CREATE TABLE not_del_" & 테이블한글, "CREATE VIEW v_" & 테이블)
            strSQL = util.STRT(strSQL, "CREATE TABLE ", "CREATE VIEW ")

            oCmd = New OleDbCommand(strSQL, oConnMDB)
            oCmd.ExecuteNonQuery()
        Next
        oConnMDB.Close()
    End Sub

    Private Sub allq()
        Dim oDat As OleDbDataAdapter
        Dim oTable As DataTable = Nothing
        Dim cnt As Integer
        Dim cnt2 As Integer
        Dim cnt3 As Integer

        Dim fld As String
        Dim fld2 As String = ""
        lb테이블.Text = "" : lb퍼센트.Text = ""
        pBar.Maximum = 설치리스트.Count : pBar.Value = 0
        pbarSUB.Value = 0

        Dim oConn As SqlConnection = New SqlConnection(strSQL연결)
        oConn.Open()
        Dim strSQL As String
        Dim strInsert As String
        Dim 데이터테이블 As String
        Dim 데이터테이블한글 As String
        Dim 테이블가능 As Boolean
        Dim c1 As Integer
        Dim sColInfo As ArrayList = New ArrayList()

        For cnt = 0 To 설치리스트.Count - 1
            lb테이블.Text = CStr(설치리스트(cnt)(0))
            데이터테이블 = CStr(설치리스트(cnt)(0))
            데이터테이블한글 = CStr(설치리스트(cnt)(1))

            '데이터 읽어오기
            oDat = New OleDbDataAdapter("select * from " & 데이터테이블, strMDB원본연결)
            Try
                oTable = New DataTable
                oDat.Fill(oTable)
            Catch ex As System.Exception
                MsgBox(ex.Message)
                Me.Close()
            End Try

            pbarSUB.Maximum = oTable.Rows.Count

            테이블가능 = False
            '테이블생성
            strSQL = DBCreate.DBCreate1(데이터테이블한글, False)

            ' Only when the create script contains an insert is the existing SQL Server table
            ' dropped and 테이블가능 set, which later triggers the not_del_ cleanup.
            If drAT("insert into", strSQL) > 0 Then
                Dim oCmdSub As SqlCommand = oConn.CreateCommand()
                oCmdSub.CommandType = CommandType.Text
                oCmdSub.CommandText = "IF EXISTS(SELECT * FROM dbo.sysobjects WHERE id = object_id(N'" & 데이터테이블 & "')) DROP TABLE " & 데이터테이블
                oCmdSub.ExecuteNonQuery()
                테이블가능 = True
            End If
            Dim oCmd As SqlCommand = oConn.CreateCommand
            strInsert = DBInsert.DBInsert1(데이터테이블한글)
            ' Tables whose script holds these columns get ver and text7 spliced into the insert
            ' text at the positions drAT reports for [version] and text6,.
            If drAT("fraud1 , fraud2, fraud3, 제품번호, valid, 제품종류, 등록년월", strSQL) > 0 Then
                c1 = drAT("[version]", strInsert)
                strInsert = util.SUBS(strInsert, 1, c1) & " ver, " & util.SUBS(strInsert, c1 + 1, 10000000)
                c1 = drAT("text6,", strInsert)
                strInsert = util.SUBS(strInsert, 1, c1) & " text7," & util.SUBS(strInsert, c1 + 1, 10000000)
            End If
            oCmd.CommandType = CommandType.Text
            ' The insert text refers to the key in lower case, so it is swapped for the real table
            ' name before use.
            oCmd.CommandText = util.STRT(strInsert, 데이터테이블한글.ToLower(), 데이터테이블)
            oCmd.Parameters.Clear()

            If drAT("version", strSQL) > 0 Then
                oCmd.Parameters.Add("ver", SqlDbType.Decimal, 7, CStr(0))
            End If
            DBParaAddsql.SQLParaAdd(데이터테이블한글, oCmd)

            '데이터 삽입
            fld = ""
            For cnt2 = 0 To oTable.Rows.Count - 1            '데이터 한줄
                For cnt3 = 0 To oTable.Columns.Count - 1
                    ' Parameter names are matched on the first 13 characters of each column
                    ' caption; columns without a matching parameter are skipped.
                    fld = util.drLEFT(oTable.Columns(cnt3).Caption, 13)
                    If oCmd.Parameters.IndexOf("@" & fld) > -1 Then
                        oCmd.Parameters("@" & fld).Value = oTable.Rows(cnt2)(fld)
                    Else
                        fld2 = fld
                    End If
                Next

                ' A row whose insert throws is passed over and the loop goes on with the next row.
                Try
                    oCmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                int처리행수 = cnt2 + 1
            Next

            If 테이블가능 Then
                oCmd = oConn.CreateCommand
                oCmd.CommandText = "if exists(select * from dbo.sysobjects where id = object_id(N'" & 데이터테이블 & "')) DROP TABLE not_del_" & 데이터테이블
                oCmd.ExecuteNonQuery()
            End If

            pBar.Value = cnt + 1
            ' Example: with 12 tables and the third finished, 3 / 12 * 100 gives 25 for util.TRA.
            lb퍼센트.Text = util.TRA(CDec(pBar.Value / pBar.Maximum * 100), "%") & " 완료"
        Next

        oConn.Close()

        관리자계정생성()
        ' One manual tick before disabling the timer lets its last update run with the final
        ' values.
        tmBar_Tick(New Object(), New System.EventArgs())
        tmBar.Enabled = False

        If b클라이언트 = False Then
            sv("Log_in순번", CStr(2000))

            If rd경영박사ERP.Checked Then
                sv("GIsfw09", Me.str등록키)
                sv("GIsbuyr", Me.tb상호.Text.Trim)
                sv("GInumpr", Me.str제품번호)
                sv("GIsu_nf", CStr(int사용기간))
                ' The stored value is FEncry.F암호걸기 applied to the product kind, the user count
                ' through drSTR with width 3, and the product number, joined in that order.
                sv("GIsfw02", FEncry.F암호걸기(util.ASPACE(str제품종류, 1) & util.drSTR(CDec(int사용자수), 3) & str제품번호, False))
            End If
        End If

        '프로세스 종료
        F설치결과()
    End Sub

    ''' <summary>
    ''' Creates the six account tables plus a manager table for each year from 2001 to the current
    ''' year; the first exception ends every remaining year, and the connection is closed in Finally
    ''' either way.
    ''' </summary>
    Private Sub 관리자계정생성()
        Dim 관리자계정 As String()
        Dim oCmd As OleDb.OleDbCommand
        Dim oConn As OleDb.OleDbConnection
        Dim str변환명 As String
        Dim oYear As Integer
        Dim oi As Integer
        Dim str테이블명 As String
        Dim sql As String

        관리자계정 = {"tr거래처계정", "tr거래처삭제계정", "trmuser", "trm_관리_관리", "tok거래처계정", "tok거래처삭제계정"}
        oConn = New OleDb.OleDbConnection(config.ConnStr)
        oCmd = oConn.CreateCommand

        Try
            oConn.Open()

            For oYear = 2001 To Now.Year
                For oi = 0 To 관리자계정.Length - 1
                    str테이블명 = 관리자계정(oi) & util.cYY(oYear)
                    str변환명 = 테이블명변환(str테이블명)
                    sql = DBCreate.DBCreate1(str변환명, util.BooIF(rdMSSQL.Checked, False, True))
                    If rdMSSQL.Checked Then
                        sql = util.STRT(sql, "not_del_, create table ", "create table dbo.")
                    End If

                    oCmd.CommandText = util.STRT(sql, "CREATE TABLE dbo." & str변환명, "CREATE TABLE dbo." & str테이블명)
                    oCmd.ExecuteNonQuery()
                Next
                oCmd.CommandText = "create table dbo.manager" & util.cYY(oYear) & " (CM char(1), CG char(1))"
                oCmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
        Finally
            oConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same prefix rules as allo; names that match none of them are returned unchanged as
    ''' their own key.
    ''' </summary>
    Private Function 테이블명변환(ByVal str파일명 As String) As String
        If util.drLEFT(str파일명, 2) = "br" Then
            Return "rp"
        ElseIf util.drLEFT(str파일명, 4) = "_giv" Then
            Return "_give"
        ElseIf util.drLEFT(str파일명, 2) = "tr" And util.LEN(str파일명) = 4 Then
            Return "treason"
        ElseIf util.drLEFT(str파일명, 3) = "cjt" Then
            Return "cjt"
        ElseIf util.drLEFT(str파일명, 2) = "my" Then
            If util.LEN(str파일명) = 4 Then
                Return 설치테이블(4)
            ElseIf util.LEN(str파일명) = 5 Then
                Return 설치테이블(5)
            Else
                Return 설치테이블(7)
            End If
        Else
            Return str파일명
        End If
    End Function

    Private Sub bt백업폴더_Click(sender As Object, e As System.EventArgs) Handles bt백업폴더.Click
        If dlg설치폴더.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Example: a chosen folder D:\Apps becomes D:\Apps\, while a path that already ends in
            ' a backslash is kept; the MDB folder then follows the install folder.
            If util.drRIGHT(dlg설치폴더.SelectedPath, 1) = "\" Then
                lb설치폴더.Text = dlg설치폴더.SelectedPath
            Else
                lb설치폴더.Text = dlg설치폴더.SelectedPath + "\"
            End If
            lbMDB폴더.Text = lb설치폴더.Text
        End If
    End Sub

    Private Sub 데이터베이스종류_변경(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdMSSQL.CheckedChanged, rdMDB.CheckedChanged
        ' The SQL Server group shows only when SQL Server is picked and the database choice is
        ' visible; the last line then sets the Access group from rdMDB alone.
        If rdMSSQL.Checked And gb데이타베이스.Visible = True Then
            gbMSSQL설치위치.Visible = True
            gbMDB설치폴더.Visible = False
        Else
            gbMSSQL설치위치.Visible = False
            gbMDB설치폴더.Visible = True
        End If
        gbMDB설치폴더.Visible = rdMDB.Checked
    End Sub

    Private Sub rd중소기업MDB_classic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd경영박사ERP.CheckedChanged, rd경영박사ERP클라이언트.CheckedChanged
        Me.gb제품번호.Visible = Me.rd경영박사ERP.Checked
        If rd경영박사ERP클라이언트.Checked Then
            b클라이언트 = True
            ' The default folder is swapped only while it still equals the other default, so a
            ' folder the user chose is left alone.
            If lb설치폴더.Text = "C:\Program Files\SampleVendor\kbsd" Then
                lb설치폴더.Text = "c:\kbsd"
            End If
        Else
            b클라이언트 = False
            If lb설치폴더.Text = "c:\kbsd" Then
                lb설치폴더.Text = "C:\Program Files\SampleVendor\kbsd"
            End If
        End If
        ' The call below sets gbMDB설치폴더 again from rdMDB, so that value is the one that remains.
        gbMDB설치폴더.Visible = (b클라이언트 = False)
        데이터베이스종류_변경(sender, e)
    End Sub

    Private Sub bt서버테스트_Click(sender As System.Object, e As System.EventArgs) Handles bt서버테스트.Click
        F서버테스트(True)
    End Sub

End Class
