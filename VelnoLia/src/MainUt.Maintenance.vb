Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread

Partial Module MainUt

    ''' <summary>
    ''' Works only after confirmation: it stops with a message when the expected file under XDIR is
    ''' missing or the user answers No, and otherwise starts a program from XDIR through
    ''' Process.Start, which returns without waiting for that program to finish.
    ''' </summary>
    Public Sub F핸디터미널수신()
        If Not File.Exists(XDIR & "") Then
            MsgBox("")
            Exit Sub
        End If

        If MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Exit Sub

        If File.Exists(XDIR & "") Then File.Delete("")

        Process.Start(XDIR & "")
    End Sub

    ''' <summary>
    ''' Changes the keys on the given grid's input maps: F2, F4 and Ctrl+C/V/X are bound to no
    ''' action, and End and Home jump to the last and first row.
    ''' </summary>
    Public Sub F스프레드콘트롤키무력화(ByVal fp As FpSpread)
        Dim im As InputMap = fp.GetInputMap(InputMapMode.WhenFocused)
        Dim im2 As InputMap

        im.Put(New Keystroke(Keys.F2, Keys.None), SpreadActions.None)
        im.Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)
        im.Put(New Keystroke(Keys.End, Keys.None), SpreadActions.MoveToLastRow)
        im.Put(New Keystroke(Keys.Home, Keys.None), SpreadActions.MoveToFirstRow)
        im.Put(New Keystroke(Keys.C, Keys.Control), SpreadActions.None)
        im.Put(New Keystroke(Keys.V, Keys.Control), SpreadActions.None)
        im.Put(New Keystroke(Keys.X, Keys.Control), SpreadActions.None)

        ' The second map applies while a child of the grid, such as an active cell editor, has
        ' focus, so F2 and F4 stay blocked there as well.
        im2 = fp.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im2.Put(New Keystroke(Keys.F2, Keys.None), SpreadActions.None)
        im2.Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)
    End Sub

    '프로그램 종료시 INI까지 저장되지 않아
    Public Sub F정상종료플래그(Optional ByVal only플래그 As Boolean = False)

        ' With only플래그 True, everything but the drwEsc timestamp below is skipped: no stop flag,
        ' no INI save or backup, no upload and no icon cleanup.
        If Not only플래그 Then
            ' The database source picks which stop-flag key cfg sets; any other source sets none.
            Select Case util.STRT(XDBSOURCE, "", "")
                Case "ORACLE" : cfg("INIT", "STOPFLAG_O")
                Case "MSSQL" : cfg("INIT", "STOPFLAG_M")
                Case "MAIPOS" : cfg("INIT", "STOPFLAG_MAIPOS")
                Case "TONGWON" : cfg("INIT", "STOPFLAG_TONGWON")
            End Select

            Try
                ' The INI is saved before it is copied, so drw.bak holds the settings just
                ' written; a failure is reported and the backup step below still runs.
                ini.SaveIni()

                File.Copy(XDIR & "drw.ini", XDIR & "drw.bak", True)
            Catch ex As Exception
                util.F에러리포트("[F종료플래그]" & ex.Message, "", False)
            End Try

            Try
                ' The backup name ends with the weekday of x가상시계, so at most seven copies exist in
                ' BACKUP and each is overwritten a week later.
                Dim DI As New DirectoryInfo(Application.StartupPath & "\BACKUP")
                If Not DI.Exists Then DI.Create()

                File.Copy(XDIR & "drw.ini", DI.FullName & "\drw.ini " & CType(x가상시계.DayOfWeek, String), True)
                ' The head-office upload runs only when x스마트서버 is False.
                If Not x스마트서버 Then F본부이전()
            Catch ex As Exception
                util.F에러리포트("[F종료플래그] " & ex.Message, "", False)
            End Try

            Try
                Dim K As Integer

                ' Each slot is checked for Nothing before its icon is hidden.
                For K = 0 To XNotifyIcon.Count - 1
                    If XNotifyIcon(K) IsNot Nothing Then _
                    XNotifyIcon(K).Visible = False
                Next K

            Catch ex As Exception
                util.F에러리포트("[F종료플래그]X아이콘지우기오류" & ex.Message, "", False)
            End Try
        End If

        Try
            ' This step runs in both modes; FileMode.Create truncates the file, so drwEsc always
            ' holds only the latest formatted x가상시계, and closing the writer also closes fs.
            Dim fs As New FileStream(XDIR & "drwEsc", FileMode.Create)

            Dim sw = New StreamWriter(fs)
            sw.WriteLine(Format(x가상시계))

            sw.Close()
        Catch ex As Exception
            util.F에러리포트("[F종료플래그]" & ex.Message, "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Uploads this user and PC's settings and a zip of working files to head office, keyed by xID
    ''' and xCPU; errors in the first part are reported, errors in the zip part are dropped, and
    ''' Finally always closes the connection.
    ''' </summary>
    Private Sub F본부이전()

        Dim cn As New OleDbConnection(ConnStr)
        Dim cm As OleDbCommand

        Dim 기존버전 As Integer
        Dim 금일버전 As Integer
        Dim 기존사이즈 As Integer

        Try
            cn.Open()
            cm = cn.CreateCommand
            cm.CommandTimeout = 1000

            Dim DA As OleDbDataReader
            Dim SQL As String

            ' Single quotes are doubled so the IDs stay inside their string literals.
            SQL = "SELECT * FROM [dr_ini] WHERE user_id='" & Replace(xID, "'", "''") & "' AND user_pc='" & Replace(xCPU, "'", "''") & "'"
            cm.CommandText = SQL
            DA = cm.ExecuteReader()

            ' With no matching row 기존버전 stays 0, which later chooses INSERT over UPDATE for both
            ' dr_ini and dr_zip.
            If DA.Read Then
                기존버전 = CType(DA("ver_no"), Integer)
                금일버전 = Convert.ToInt32(NullToNum(DA("ver_no")))
                기존사이즈 = Convert.ToInt32(NullToNum(DA("ver_len")))
            End If

            DA.Close()

            '현재 버전을 가져온다.
            Dim mLen As Integer = ini.ds_DRW_INI.Tables("ini").Columns.Count
            ' The INI is uploaded only when its column count is not below the stored ver_no; for
            ' example, stored 40 and 42 columns uploads, stored 50 skips.
            If mLen >= 금일버전 Then

                Dim IniFn As String = ini.FileName
                Dim Fs As New FileStream(IniFn, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim sR As New StreamReader(Fs)
                ' The whole file is read into a single array sized to its length.
                Dim b() As Byte = New [Byte](Fs.Length - 1) {}
                Fs.Read(b, 0, Fs.Length)
                sR.Close()

                ' OLE DB parameters are positional, so the order they are added must match the
                ' order of the ? placeholders.
                cm.Parameters.Clear()
                cm.Parameters.Add("?", OleDbType.Integer).Value = mLen
                cm.Parameters.Add("?", OleDbType.VarBinary).Value = b

                If 기존버전 > 0 Then
                    cm.CommandText = "UPDATE [dr_ini] SET last_date=Now(),ver_no=?,ver_len=? " & _
                                                        "WHERE user_id='" & Replace(xID, "'", "''") & "' AND user_pc='" & Replace(xCPU, "'", "''") & "'"
                Else
                    cm.CommandText = "INSERT INTO [dr_ini](ver_no,ver_len,last_date,user_id,user_pc) " & _
                                                "VALUES(?,?,Now(),'" & Replace(xID, "'", "''") & "','" & Replace(xCPU, "'", "''") & "')"
                End If
                cm.ExecuteNonQuery()
            End If

            '본부이전
            svWrite(cn, "svID최근공개팝업" & xID, CStr(svID최근공개팝업), False, "")
            svWrite(cn, "svID최근긴급메모" & xID, CStr(svID최근긴급메모), False, "")

        Catch ex As Exception
            util.F에러리포트("[F본부이전]" & ex.Message, "", False)
        End Try

        Try
            Dim 현재폴더 As String = Application.StartupPath
            ' The item list is space-separated wildcard patterns: At* in the startup folder, Aw*
            ' in BackUp, Trs* and Trt* in Temp, and *.mpb in ImBj.
            Dim FNS As String = 현재폴더 & "\At*.* " & 현재폴더 & "\BackUp\Aw*.* " & 현재폴더 & "\Temp\Trs*.* " & 현재폴더 & "\Temp\Trt*.* " & 현재폴더 & "\ImBj\*.mpb"
            Dim Zip As New CDZipNET
            Zip.ZIPFile = 현재폴더 & "\본부이전.zip"
            ' The old archive is deleted so the add builds a new one instead of adding to the
            ' previous file.
            If File.Exists(Zip.ZIPFile) Then File.Delete(Zip.ZIPFile)

            Zip.ItemList = FNS
            ' Entries are stored without folder names; the ErrorCode check right after shows that
            ' setting ActionDZ runs the add.
            Zip.NoDirectoryNamesFlag = True
            Zip.ActionDZ = CDZipNET.DZACTION.DZA_ADD

            ' Leaving here still runs Finally, so the connection is closed.
            If Zip.ErrorCode <> CDZipNET.ZIPRESPONSE.DZR_OK Then Exit Sub

            Dim 파일정보 As New FileInfo(Zip.ZIPFile)
            Dim 파일사이즈 As Integer = 파일정보.Length

            ' Because of the 1 = 1 term the archive is uploaded on every call, whatever its size.
            If 파일사이즈 <> 기존사이즈 Or 1 = 1 Then
                Dim IniFn As String = Zip.ZIPFile
                Dim Fs As New FileStream(IniFn, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim sR As New StreamReader(Fs)
                Dim b() As Byte = New [Byte](Fs.Length - 1) {}
                Fs.Read(b, 0, Fs.Length)
                sR.Close()

                cm.Parameters.Clear()
                cm.Parameters.Add("?", OleDbType.Integer).Value = 파일사이즈
                cm.Parameters.Add("?", OleDbType.VarBinary).Value = b

                If 기존버전 > 0 Then
                    cm.CommandText = "UPDATE [dr_zip] SET last_date=Now(),zip_len=? " & _
                                                        "WHERE user_id='" & Replace(xID, "'", "''") & "' AND user_pc='" & Replace(xCPU, "'", "''") & "'"
                Else
                    cm.CommandText = "INSERT INTO [dr_zip](zip_len,last_date,user_id,user_pc) " & _
                                        "VALUES(?,Now(),'" & Replace(xID, "'", "''") & "','" & Replace(xCPU, "'", "''") & "')"
                End If
                cm.ExecuteNonQuery()
            End If
            Exit Sub
        Catch
        Finally
            cn.Close()
        End Try

    End Sub

    Public Sub SQL로그삭제()

        ' Nothing is deleted unless the user confirms, XDB is set and LOGBACKUP# is numeric.
        If MsgBox("로그테이블을 청소하시겠습니까?", MsgBoxStyle.YesNo, "질문") = MsgBoxResult.No Then Exit Sub
        If XDB = "" Then Exit Sub

        Dim 백업일수 As String = cfgRead("LOGBACKUP#", "", "")
        If Not IsNumeric(백업일수) Then Exit Sub

        Dim cn As New OleDbConnection(ConnStr)
        Dim cm As OleDbCommand

        Try
        cn.Open()
        cm = cn.CreateCommand
        cm.CommandTimeout = 1000

        ' The numeric setting is joined straight into the SQL; for example, 30 gives DELETE
        ' [dr_history] WHERE prgupdate<30, and the same cutoff is applied to dr_backup.
        cm.CommandText = "DELETE [dr_history] WHERE prgupdate<" & 백업일수
        cm.ExecuteNonQuery()
        cm.CommandText = "DELETE [dr_backup] WHERE prgupdate<" & 백업일수
        cm.ExecuteNonQuery()

        ' The cleanup is logged over the same connection before it closes.
        F작업로그기록(cn, "로그테이블이 청소되었습니다.", "", False, "", 0, "")
        Catch ex As Exception
            util.F에러리포트("[SQL로그삭제]" & ex.Message, "", False)
            Exit Sub
        Finally
            cn.Close()
        End Try
        MsgBox("로그테이블을 청소하였습니다.")
    End Sub

    Public Sub F작업로그스마트서버기록(ByVal cHISTORY As String)
        ' Nothing is recorded when the smart-server ID is blank; below, any error is dropped and
        ' Finally closes the connection.
        If x스마트서버ID.Trim.Length = 0 Then Exit Sub

        Dim cm As OleDbCommand

        Dim cCPU As String = xCPU
        Dim cCPNAME As String = svCOMPANY
        Dim cCOMPNO As String = svCOMPNO

        Dim cn As New OleDbConnection(SMARTconnStr)

        Try
            Dim SQL As String

            cn.Open()
            cm = cn.CreateCommand
            cm.CommandTimeout = 1000

            ' Every value is quote-escaped, and the timestamp comes from the database's Now()
            ' rather than the local clock.
            SQL = "INSERT INTO [dr_smart] (user_id,rs_id,cpu_name,comp_name,comp_no,up_date,job_idx) " _
            & "VALUES('" & Replace(xID, "'", "''") & "','" & Replace(x스마트서버ID, "'", "''") & "'," _
            & "'" & Replace(cCPU, "'", "''") & "','" & Replace(cCPNAME, "'", "''") & "'," _
            & "'" & Replace(cCOMPNO, "'", "''") & "',Now(),'" & Replace(cHISTORY, "'", "''") & "')"

            cm.CommandText = SQL
            cm.ExecuteNonQuery()

        Catch
        Finally
            cn.Close()
        End Try

    End Sub

End Module
