Imports System.IO
Imports VelnoLia.config
Imports VelnoLia.util
Imports FarPoint.Win.Spread

Partial Public Class BackupSQL : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each item in aaa and 재생성테이블목록 is indexed as (0) table name and (1) caption, and each item yields
    ''' one CREATE statement in the matching rebuild method.
    ''' </summary>
    Private 재생성테이블목록 As ArrayList
    Private aae As Boolean
    ''' <summary>
    ''' Set by F압축풀기 to the backup zip so that its write time and size can be shown in the
    ''' confirmation prompt.
    ''' </summary>
    Private 백업파일정보 As IO.FileInfo



#Region " Windows フォーム デザイナで生成されたコード "



#End Region

    ''' <summary>
    ''' Returns True only when the passwords match, the zip exists, the user confirms, both checked
    ''' extractions report ErrorCode 0 and the settings are saved. A False returned after the
    ''' deletion loop leaves the old temporary files already removed.
    ''' </summary>
    Public Function F압축풀기() As Boolean
        aae = False

        ' On a mismatch both boxes are cleared and focus returns to the first, so the user must
        ' retype both, and nothing is extracted.
        If tb암호.Text <> tb암호확인.Text Then
            MsgBox("2수정이 필요합니다. (암호가 불일치함(Password mismatch)")
            tb암호확인.Text = ""
            tb암호.Text = ""
            tb암호.Focus()
            Return False
        End If


        ' 압축 풀때 풀어진 파일이 있는 경우 질문을 물어보기 때문에
        ' 질문 감추기(파일이 있는 경우 바로 복사하게)
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True

        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UZS_OverwriteIfNewer

        ' These flags give a flat extraction: no recursion and no folder entries or names, so
        ' every file lands directly in Destination.
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True

        ' A blank or whitespace-only password turns decryption off. Otherwise the untrimmed text
        ' is the key, so " ab " decrypts with " ab ", spaces included.
        If tb암호.Text.Trim = "" Then
            CdUnZipNET1.DecryptFlag = False
            CdUnZipNET1.DecryptCode = ""
        Else
            CdUnZipNET1.DecryptFlag = True
            CdUnZipNET1.DecryptCode = tb암호.Text
        End If


        ' Joins folder and file name with exactly one backslash: "D:\Bak" and "D:\Bak\" both give
        ' "D:\Bak\DrClinic.ZIP".
        If drRIGHT(lb백업폴더.Text, 1) = "\" Then
            CdUnZipNET1.ZIPFile = lb백업폴더.Text & "DrClinic.ZIP"
        Else
            CdUnZipNET1.ZIPFile = lb백업폴더.Text & "\DrClinic.ZIP"
        End If


        If IO.File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & " 파일이 존재하지않습니다")
            Return False
        End If

        백업파일정보 = New System.IO.FileInfo(CdUnZipNET1.ZIPFile)

        Dim strMsg As String
        ' The prompt text combines the zip's last write time with its size formatted with
        ' thousands separators through TRA.
        strMsg = 백업파일정보.LastWriteTime.ToString & " 파일명 : [" & TRA(백업파일정보.Length, "#,###").Trim & "Byte]"


        If MsgBox("2수정이 필요합니다. 선택한 백업파일 [" & strMsg & "2수정이 필요합니다. 을 원복하시겠습니까?", MsgBoxStyle.YesNo, "2수정이 필요합니다. 원복작업") = MsgBoxResult.No Then
            Return False
        End If


        ' The first extraction goes to a folder under the startup path, which is created if
        ' absent. Any earlier copy of the target file is deleted first, so the file found there
        ' afterwards came from this zip.
        Dim strTo As String = Application.StartupPath & "\복사\"
        Dim di As New IO.DirectoryInfo(strTo)
        If di.Exists = False Then di.Create()

        CdUnZipNET1.Filespec = "DrClinic.MDB"
        CdUnZipNET1.Destination = strTo

        If File.Exists(strTo & CdUnZipNET1.Filespec) Then
            File.Delete(strTo & CdUnZipNET1.Filespec)
        End If
        CdUnZipNET1.AllQuiet = True

        ' An exception raised when the extraction starts is swallowed, so success is judged only
        ' by ErrorCode below.
        Try

            CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_ExtractSpecified
        Catch ex As Exception

        End Try

        ' A nonzero ErrorCode here stops the restore before any existing temporary database file
        ' is deleted.
        If CdUnZipNET1.ErrorCode <> 0 Then  'CDUnZipNET.UNZIPRESPONSE.UZR_OK
            MsgBox("복사중 에러가 발생했습니다. 파일에 문제가 있습니다. (" _
                            & CdUnZipNET1.ErrorCode.ToString & ") 자료실 ( [백업/복구] 게시판 ) 에 가시면 백업/복구 관련 동영상 및" _
                            & "[DB 복구 전용 프로그램](설치+사용동영상 선택설치)을 다운로드 받아 설치후" & vbCrLf _
                            & "[DBPatch] 프로그램의 암호DLL파일이 일치하지않아 DB복구 동영상 4분24초부터 제대로 된 암호DLL좌우에 변환전 월일(MMDD)을 입력후 풀어서 쓰는 방법을 참조 하시어 작업하시기 바랍니다.", MsgBoxStyle.Critical, "2수정이 필요합니다. 원복작업")
            Return False
        End If
        ' 파일 삭제
        Dim di임시mdb As New IO.DirectoryInfo(XDIR임시MDB)
        ' Gathers full paths of the old database files in XDIR임시MDB and the diagram files in 프로그램폴더,
        ' so that they are all deleted before the new archives are unpacked into those folders.
        Dim al As New ArrayList
        Dim i As Integer

        al = New ArrayList

        For Each fi In di임시mdb.GetFiles("DBcode.mdb")
            al.Add(fi.FullName)
        Next

        For Each fi In di임시mdb.GetFiles("DrClinic.mdb")
            al.Add(fi.FullName)
        Next
        For Each fi In di임시mdb.GetFiles("DrMulti.MDB")
            al.Add(fi.FullName)
        Next
        For Each fi In di임시mdb.GetFiles("Dr건강검진.mdb")
            al.Add(fi.FullName)
        Next
        For Each fi In di임시mdb.GetFiles("Dr건강검진톨게이트.mdb")
            al.Add(fi.FullName)
        Next
        For Each fi In di임시mdb.GetFiles("DrMTApproval.mdb")
            al.Add(fi.FullName)
        Next
        For Each fi In di임시mdb.GetFiles("Drmtdata.mdb")
            al.Add(fi.FullName)
        Next
        For Each fi In di임시mdb.GetFiles("")
            al.Add(fi.FullName)
        Next


        ' 다이어그램 삭제
        ' ==========================================================================
        ' 다이어그램한번 만드면 마지막 생성 테이블이 엉키는 경우가 있음
        ' 다이어그램 기존 파일 삭제후 작업하는 것으로 변경

        Dim di다이어그램 As New IO.DirectoryInfo(프로그램폴더)

        For Each fi In di다이어그램.GetFiles("닥터전용다이어그램.mdb")
            al.Add(fi.FullName)
        Next
        For Each fi In di다이어그램.GetFiles("닥터전용다이어그램.ldb")
            al.Add(fi.FullName)
        Next
        For Each fi In di다이어그램.GetFiles("닥터전용다이어그램.mbd")
            al.Add(fi.FullName)
        Next





        '나머지 파일은 삭제
        For i = 0 To al.Count - 1

            Try
                File.Delete(al(i))
            Catch ex As Exception
                util.F에러리포트(ex.Message & "[" & al(i), "", False)
            End Try
        Next


        pbarSUB.Maximum = 100
        lb테이블.Text = "1(1/4단계) 전자파벽지 (sub01) 관련 파일 압축풀기작업중..."

        ' The second stage unpacks an inner zip from the backup into XDIR임시MDB, the folder just
        ' cleared, and its ErrorCode decides the result.
        CdUnZipNET1.Filespec = "DrClinic.zip"
        CdUnZipNET1.Destination = XDIR임시MDB

        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_ExtractSpecified

        pBar.Value += 1

        If CdUnZipNET1.ErrorCode <> 0 Then  'CDUnZipNET.UNZIPRESPONSE.UZR_OK
            MsgBox("복사중 에러가 발생했습니다. 파일에 문제가 있습니다. (" _
                             & CdUnZipNET1.ErrorCode.ToString)
            Return False
        End If


        ' 다이어그램
        CdUnZipNET1.Filespec = "닥터전용다이어그램.zip"
        ' The diagram archive is unpacked into 프로그램폴더. The function's return value depends only on
        ' the earlier steps.
        CdUnZipNET1.Destination = 프로그램폴더

        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_ExtractSpecified


        ' The connection values are read before ini is replaced, then written into the new object
        ' and saved, so they carry over into the ini file under the startup path.
        XDBSOURCE = cfgRead("XDBSOURCE", "", "")
        XDBDATABAS = cfgRead("XDBDATABASE", "", "")
        XDBID = cfgRead("XDBID", "", "")
        XDBPWD = cfgRead("XDBPWD", "", "")

        'ini 객체 생성
        ini = New Dr_ini(Application.StartupPath & "\Drclinic.ini")

        cfg("", "")
        cfg("XDBSOURCE", XDBSOURCE)
        cfg("XDBDATABASE", XDBDATABAS)
        cfg("XDBID", XDBID)
        cfg("XDBPWD", XDBPWD)

        ini.SaveIni()

        Return True

    End Function

    ''' <summary>
    ''' Drops every user table that the 백업MDB연결문 connection reports, then creates one table per aaa item.
    ''' DBCreate.DBCreate1 builds the SQL from the caption, and STRT swaps the caption-based marker
    ''' for the table name. A failing statement throws and skips the remaining steps.
    ''' </summary>
    Private Sub 백업화일생성()
        Dim cmd2003 As System.Data.OleDb.OleDbCommand

        백업MDB연결 = New System.Data.OleDb.OleDbConnection(백업MDB연결문)
        백업MDB연결.Open()
        Try

        Dim EXSchemaTable As DataTable

        EXSchemaTable = 백업MDB연결.GetOleDbSchemaTable( _
        Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})


        Dim tbl As String
        For i As Integer = 0 To EXSchemaTable.Rows.Count - 1
            ' Column 2 of a row in the Tables schema table is TABLE_NAME.
            tbl = EXSchemaTable.Rows(i).ItemArray(2)
            zx = "Drop Table " & tbl
            진행단계문 = zx
            cmd2003 = New System.Data.OleDb.OleDbCommand(zx, 백업MDB연결)
            Try
                cmd2003.ExecuteNonQuery()
            Finally
                cmd2003.Dispose()
            End Try
        Next

        Dim ta As String
        Dim tb As String
        ' All drops finish before any create, so a new table never meets an old one with the same
        ' name.
        For i As Integer = 0 To aaa.Count - 1
            ta = aaa(i)(0)      'tablename
            tb = aaa(i)(1)      'tablecaption

            zx = DBCreate.DBCreate1(tb, True)
            zx = STRT(zx, "테이블생성>>테이블3" & tb, "테이블생성>>테이블3" & ta)
            진행단계문 = zx
            cmd2003 = New System.Data.OleDb.OleDbCommand(zx, 백업MDB연결)
            Try
                cmd2003.ExecuteNonQuery()
            Finally
                cmd2003.Dispose()
            End Try
        Next
        Finally
            백업MDB연결.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same drop-then-create sequence on 서버연결문 using the items in 재생성테이블목록, and passes False to
    ''' DBCreate1. The connection is local to this method rather than kept in 백업MDB연결.
    ''' </summary>
    Private Sub xDB바로생성을위한테이블생성()
        Dim cm As System.Data.OleDb.OleDbCommand
        Dim cn As New System.Data.OleDb.OleDbConnection(서버연결문)


        cn.Open()
        Try

        Dim EXSchemaTable As DataTable

        EXSchemaTable = cn.GetOleDbSchemaTable( _
        Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})


        Dim tbl As String
        For i As Integer = 0 To EXSchemaTable.Rows.Count - 1
            tbl = EXSchemaTable.Rows(i).ItemArray(2)
            zx = "Drop Table " & tbl
            진행단계문 = zx
            cm = New System.Data.OleDb.OleDbCommand(zx, cn)
            cm.ExecuteNonQuery()
        Next

        Dim ta As String
        Dim tb As String
        For i As Integer = 0 To 재생성테이블목록.Count - 1
            ta = 재생성테이블목록(i)(0)      'tablename
            tb = 재생성테이블목록(i)(1)     'tablecaption
            zx = DBCreate.DBCreate1(tb, False)
            zx = STRT(zx, "테이블생성>>테이블3" & tb, "테이블생성>>테이블3" & ta)
            zx = STRT(zx, "", "")
            진행단계문 = zx
            cm = New System.Data.OleDb.OleDbCommand(zx, cn)
            cm.ExecuteNonQuery()
        Next
        Finally
            cn.Close()
            cn.Dispose()
        End Try
    End Sub

End Class
