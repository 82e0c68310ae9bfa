' Copies every table listed in al테이블MDB from the OLE DB source into the SQL Server database, one
' row at a time, then finishes the install and moves the wizard to page 11. SQL만들기 drives the
' copy. For each table it builds an insert from the DBInsert template and turns IDENTITY_INSERT on
' when the create script has an IDENTITY column. It binds each source row to the parameters and
' counts failed rows instead of stopping. The row counter nBar is shared with tmBar_Tick, which
' moves the sub bar. After the copy come the year tables, saved settings, the optional download
' and unzip, and the desktop shortcut.
Imports System.Threading
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the shared row counter nBar into the sub bar. The Maximum test keeps Value inside the
    ''' bar's range, since a larger value would raise ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub tmBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBar.Tick

        If pbarSUB.Maximum >= nBar Then
            pbarSUB.Value = nBar
        End If
    End Sub

    Private Sub SQL만들기()
        lb테이블.Text = ""
        lb퍼센트.Text = ""
        Dim adapt As OleDb.OleDbDataAdapter
        Dim sql As String
        Dim sqlF As String
        Dim cERR As String = ""
        ' pBar counts tables, while pbarSUB counts the rows of the current table and is re-ranged
        ' for each one.
        pBar.Maximum = al테이블MDB.Count
        pBar.Value = 0
        pbarSUB.Value = 0
        Dim cTABLE, cFILE, cTABLE2, cTABLE3 As String
        Dim URDATA As DataTable
        Dim lb사원코드있음 As Boolean

        Dim k, j, jj, r As Integer
        Dim cols As OleDb.OleDbParameterCollection
        Dim col As OleDb.OleDbParameter
        Dim cmd As SqlCommand
        Dim sqlCONN1 As SqlConnection
        ' One connection serves every table because IDENTITY_INSERT is a session setting: turning
        ' it on, inserting and turning it off must happen on the same connection. The Finally
        ' closes it even when a table throws.
        sqlCONN1 = New SqlConnection(SQLconnStr)
        sqlCONN1.Open()
        Try

        ' Holds upper-cased table names already confirmed on the server, so sqly2있는지확인 queries
        ' each name only once.
        Dim caSQLY2 As ArrayList '년도별 있는 테이블 sqly2 최소로 가진
        Dim is새로설치 As Boolean
        is새로설치 = True
        caSQLY2 = New ArrayList

        For j = 0 To al테이블MDB.Count - 1
            lb테이블.Text = al테이블MDB.Item(j).Item(0)
            cTABLE = al테이블MDB.Item(j).Item(0)
            cFILE = al테이블MDB.Item(j).Item(1)

            adapt = New OleDb.OleDbDataAdapter("select * from " & cTABLE, MDBConnStr임시)
            Try
                URDATA = New DataTable
                adapt.Fill(URDATA)
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Close()
            End Try
            ' The sub bar's range is set from the row count before any row is inserted.
            pbarSUB.Maximum = URDATA.Rows.Count
            Dim is_autonumber As Boolean = False
            ' sqlF is the create script for cFILE. It is only searched for the markers "IDENTITY"
            ' and "AUTOKEY".
            sqlF = DBCreate.DBCreate1(cFILE)
            If drAT("IDENTITY", sqlF, False) > 0 Then
                cmd = sqlCONN1.CreateCommand
                cmd.CommandType = CommandType.Text
                ' With IDENTITY_INSERT ON, SQL Server accepts explicit values in the identity
                ' column, so the copied key values are kept.
                cmd.CommandText = "SET IDENTITY_INSERT " & cTABLE & " ON"
                cmd.ExecuteNonQuery()
                is_autonumber = True
            End If
            cmd = sqlCONN1.CreateCommand
            sql = DBInsert.DBInsert1(cFILE)

            ' Splices the AUTOKEY column into the insert after the first "(" and @AUTOKEY after
            ' "(@". For example, "insert into T (A) values (@A)" has "(" at 15 and becomes "insert
            ' into T (AUTOKEY,A) values (@AUTOKEY, @A)".
            If drAT("AUTOKEY", sqlF, False) > 0 Then
                r = drAT("(", sql, False)
                sql = SUBS(sql, 1, r) & "AUTOKEY," & SUBS(sql, r + 1, 1000000)
                r = drAT("(@", sql, False)
                sql = SUBS(sql, 1, r) & "@AUTOKEY, " & SUBS(sql, r + 1, 1000000)

            End If

            cmd.CommandType = CommandType.Text

            ' Replaces the lower-cased file name in the template with the table name, so one
            ' template serves each table built from that file.
            cmd.CommandText = STRT(sql, cFILE.ToLower, cTABLE)
            cmd.Parameters().Clear()
            If drAT("AUTOKEY", sqlF, False) > 0 Then
                ' @AUTOKEY is added ahead of the other parameters, with size 7 and source column
                ' "0". The row loop sets its value only when the source has a column of that name.
                cmd.Parameters.Add("@AUTOKEY", SqlDbType.Decimal, 7, CStr(0))
            End If
            DBParaAddsql.SQLParaAdd(cFILE, cmd)

            '사원코드있는지확인
            cTABLE2 = TableSource(cFILE)
            ' is새로설치 is set to True above, so the suffix is "11". For example, a file starting
            ' with "IL" maps to "IL05" and gives "IL0511".
            cTABLE3 = cTABLE2 & IIf(is새로설치, "11", get년도(cTABLE))
            lb사원코드있음 = False
            sqly2있는지확인(cTABLE3, caSQLY2)
            lb사원코드있음 = caSQLY2.Contains(UCase(cTABLE3))

            Dim colname As String
            colname = ""
            Dim n실패 As Integer = 0
            Dim c실패 As String = ""
            For rr As Integer = 0 To URDATA.Rows.Count - 1
                For jj = 0 To URDATA.Columns.Count - 1
                    ' Captions are cut to 13 characters. Both the parameter lookup and the row
                    ' value use the cut name.
                    colname = drLEFT(URDATA.Columns(jj).Caption, 13)

                    ' A column without a matching parameter is skipped and its name is kept in
                    ' cERR. A parameter that no column sets keeps its previous value across rows.
                    If cmd.Parameters.IndexOf("@" & colname) > -1 Then
                        cmd.Parameters.Item("@" & colname).Value = URDATA.Rows(rr).Item(colname)
                    Else
                        cERR = colname
                    End If
                Next
                ' Each row is its own statement. A failure is counted and only the first message
                ' is kept, so one bad row does not stop the table.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    n실패 += 1
                    If c실패 = "" Then c실패 = ex.Message
                End Try
                ' The timer reads this value; after row rr the counter is rr + 1.
                nBar = rr + 1
            Next
            ' Reports failures as table, failed count and total, for example "T: 3/120", followed
            ' by the first error message.
            If n실패 > 0 Then MsgBox(cTABLE & ": " & n실패 & "/" & URDATA.Rows.Count & vbCrLf & c실패)
            If is_autonumber Then
                cmd = sqlCONN1.CreateCommand
                cmd.CommandText = "SET IDENTITY_INSERT " & cTABLE & " OFF"
                cmd.ExecuteNonQuery()
            End If
            pBar.Value = j + 1
            ' For example, 3 of 12 tables gives 25, formatted through the "999" picture.
            lb퍼센트.Text = TRA(pBar.Value / pBar.Maximum * 100, "999", "N") + "%"
        Next
        Finally
            sqlCONN1.Close()
        End Try
        '년도 테이블이 없으면 생성한다.
        MakeYearTable()

        ' A direct call pushes the final nBar value to the bar before the timer stops.
        tmBar_Tick(New Object, New System.EventArgs)
        tmBar.Enabled = False
        '바로가기 아이콘 모두 새로 생성합니다..
        F아이콘생성(True) '사진파일 인터넷팩스 파일 경영박사 .ini 파일 DB업그레이드 인터넷팩스파일에 대한 바로가기 아이콘 새로생성.
        If which제품 = "ADB/클라우드 (임대형서버)" AndAlso which제품2 = "1인용 혹은 서버용" Then
            ASP인증()
        End If
        Me.Cursor = Cursors.Arrow
        With WizardControl1
            ' Page 11 is the page shown once the install has finished.
            .SelectedPageIndex = 11
        End With
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: settings are saved, DB업그레이드 (which has an empty body) is called, and
    ''' the ini is saved. The optional download comes next, and the desktop shortcut is made last.
    ''' </summary>
    Private Sub F아이콘생성(ByVal is새로설치 As Boolean)
        F정보저장(is새로설치)
        DB업그레이드()
        Config.ini.SaveIni()
        F인터넷팩스()
        F바로가기(lb설치폴더.Text, c제품명, c구입제품)
    End Sub

    ''' <summary>
    ''' Maps a file code to a table-name stem by testing prefixes in order. "IT" splits by length: 4
    ''' gives IT05, 5 gives ITN05, and longer gives IT05001. "SA" matches only at exactly 4
    ''' characters. Any other code returns error text, which then becomes part of the name looked
    ''' up.
    ''' </summary>
    Private Function TableSource(ByVal cFILE As String) As String
        If drLEFT(cFILE, 2) = "IL" Then
            Return "IL05"
        ElseIf drLEFT(cFILE, 4) = "MISU" Then
            Return "MISU05"
        ElseIf drLEFT(cFILE, 2) = "SA" And LEN(cFILE) = 4 Then
            Return "SA05"
        ElseIf drLEFT(cFILE, 3) = "ACC" Then
            Return "ACC05"
        ElseIf drLEFT(cFILE, 2) = "IT" Then
            If LEN(cFILE) = 4 Then
                Return "IT05"
            ElseIf LEN(cFILE) = 5 Then
                Return "ITN05"
            Else
                Return "IT05001"
            End If
        Else
            Return "오류:TableSource"
        End If
    End Function

    Private Sub DB업그레이드()

    End Sub
    ''' <summary>
    ''' Creates or overwrites a .lnk on the current user's desktop, named after c제품명. The folder
    ''' must end with a backslash because file names are appended directly; the folder click handler
    ''' guarantees this. Arguments passes c구입제품 to the program, and WindowStyle 1 opens it as a
    ''' normal window.
    ''' </summary>
    Public Function F바로가기(lb설치폴더 As String, c제품명 As String, c구입제품 As String) As Boolean
        Dim sDesktop As String
        Dim myShortcut As IWshRuntimeLibrary.IWshShortcut
        Dim WshShellCls As IWshRuntimeLibrary.WshShell
        WshShellCls = New IWshRuntimeLibrary.WshShell
        sDesktop = WshShellCls.SpecialFolders.Item("Desktop").ToString

        myShortcut = CType(WshShellCls.CreateShortcut(sDesktop & "\" & c제품명 & ".lnk"), IWshRuntimeLibrary.IWshShortcut)
        With myShortcut
            .TargetPath = lb설치폴더 & "DrNet.exe"
            .IconLocation = lb설치폴더 & "dr.ico"
            .WindowStyle = 1
            .WorkingDirectory = lb설치폴더
            .Description = "경영박사"
            .Arguments = c구입제품 ' 넘어가는 변수로
            .Save()
        End With
    End Function

    ''' <summary>
    ''' Applies the same adapter filter as MacAddress2008 except for "Disklab", but sorts the
    ''' qualifying addresses and returns the smallest. The result therefore does not depend on
    ''' enumeration order. When nothing qualifies it returns "MAC ERR".
    ''' </summary>
    Public Function Mac소트주소() As String
        Dim arsMach As ArrayList
        Dim strIDaddress As String '무조건 전체맥주소
        Dim sMac As String = "" '각각의 mac 주소

        strIDaddress = ""
        arsMach = New ArrayList

        For Each oInterface As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            sMac = oInterface.GetPhysicalAddress.ToString()

            strIDaddress = strIDaddress & String.Format("맥주소 {0},{1},{2},{3}", oInterface.Description, oInterface.GetPhysicalAddress, oInterface.NetworkInterfaceType, oInterface.OperationalStatus) & vbCrLf
            If sMac.Length = 12 AndAlso _
               drLEFT(sMac, 12) <> REPL("0", 12) AndAlso _
               drLEFT(sMac, 12) <> SPACE(12) AndAlso _
               drAT("Loopback", oInterface.Description, False) = 0 AndAlso _
               drAT("Teredo Tunneling", oInterface.Description, False) = 0 AndAlso _
               drAT("TAP-Win32 Adapter", oInterface.Description, False) = 0 AndAlso _
               drAT("Mobile", oInterface.Description, False) = 0 AndAlso _
               drAT("Virtual", oInterface.Description, False) = 0 AndAlso _
               drAT("Nortel IPSECSHM", oInterface.Description, False) = 0 AndAlso _
               drAT("Tlogin Network Adapter", oInterface.Description, False) = 0 AndAlso _
               drAT("SECUREWORKS", oInterface.Description, False) = 0 AndAlso _
               drAT("Android", oInterface.Description, False) = 0 AndAlso _
               drAT("VPN", oInterface.Description, False) = 0 AndAlso _
               drAT("tgsvpn", oInterface.Description, False) = 0 AndAlso _
               drAT("Bluetooth", oInterface.Description, False) = 0 Then
                arsMach.Add(sMac)
            Else
                Continue For
            End If
        Next

        If arsMach.Count = 0 Then
            Return "MAC ERR"
        End If
        arsMach.Sort()

        Return arsMach.Item(0)

    End Function

    ''' <summary>
    ''' Progress callback from the unzip component. Assigning gbCancel to Cancel lets a cancel flag
    ''' stop the extraction; F인터넷팩스 resets that flag to False before starting.
    ''' </summary>
    Private Sub ZipMajorStatus(ByVal ItemName As String, ByVal Percent As Integer, ByRef Cancel As Integer)

        lb테이블.Text = ItemName
        pBar.Value = Percent

        Cancel = gbCancel
    End Sub

    Private Sub ZipMinorStatus(ByVal ItemName As String, ByVal Percent As Integer, ByRef Cancel As Integer)

        pbarSUB.Value = Percent
        Cancel = gbCancel
    End Sub

    ''' <summary>
    ''' Answers the overwrite question with yes and every other question with cancel.
    ''' </summary>
    Private Sub UnZipMessageCallback(ByVal MsgID As CDUnZipNET.MSGID, ByVal mbType As UInt32, ByVal p1 As Integer, ByVal p2 As Integer, ByRef lpsz1 As String, ByRef lpsz2 As String, ByRef rc As Integer)
        Select Case Convert.ToInt32(MsgID)
            Case CDUnZipNET.MSGID.Mb_Q_ASKCONTINUE ' if the extract file already exists
                rc = CDUnZipNET.MBRC.IDYES ' overwrite existing
            Case Else
                rc = CDUnZipNET.MBRC.IDCANCEL
        End Select
    End Sub

    ''' <summary>
    ''' Runs only when the checkbox is ticked. It downloads the zip into the install folder and
    ''' extracts it flat, with no folders and no recursion. It then starts the 64- or 32-bit
    ''' executable according to is64bit and opens UNSYSB2B.INI in Notepad. Each failure shows a
    ''' message and stops.
    ''' </summary>
    Private Sub F인터넷팩스()
        If ck인터넷팩스.Checked = False Then
            Exit Sub
        End If
        Const pds다운파일 As String = "EasyWinFax.zip"
        Const cURL As String = "http://downloads.example/data/pds_usb/net2007/" & pds다운파일
        Me.Cursor = Cursors.WaitCursor
        Try
            Using cMYWEB As New System.Net.WebClient
                cMYWEB.DownloadFile(cURL, lb설치폴더.Text & pds다운파일)
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(pds다운파일 & " 다운로드가 안됩니다." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "다운로드 실패")
            Exit Sub
        End Try

        If IO.File.Exists(lb설치폴더.Text & pds다운파일) = False Then
            Me.Cursor = Cursors.Arrow
            MsgBox(pds다운파일 & " 다운로드가 안됩니다.", MsgBoxStyle.Critical, "다운로드 실패")
            Exit Sub
        End If
        lb테이블.Text = "인터넷 팩스"
        pBar.Maximum = 100
        pbarSUB.Maximum = 100
        gbCancel = False
        ' The overwrite flag is set only for MSSQL. Otherwise the message callback answers
        ' overwrite prompts with yes.
        If rdMSSQL.Checked = True Then
            CdUnZipNET1.OverwriteFlag = True ' Turn ON Overwrite Flag
        End If

        CdUnZipNET1.MajorStatusFlag = True   ' Turn ON Major Status callback
        CdUnZipNET1.MinorStatusFlag = True  ' Turn ON Minor Status callback

        CdUnZipNET1.MessageCallbackFlag = True   ' Turn ON Message Callback
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UzSub_PTG 'Use Folder Paths as stored in the .ZIP file
        ' Specify the archive file to process
        CdUnZipNET1.ZIPFile = lb설치폴더.Text & "EasyWinFax.zip"
        If System.IO.File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & " 없습니다")
            Exit Sub
        End If
        CdUnZipNET1.Destination = lb설치폴더.Text

        ' The Filespec '*.*' extracts ALL items from 
        ' the specified archive to the specified destination.
        CdUnZipNET1.Filespec = "*.*"
        CdUnZipNET1.RecurseFlag = False

        CdUnZipNET1.NoDirectoryItemsFlag = True
        ' Set NoDirectoryNamesFlag = True to prevent CD from 
        ' creating any directories including TempDirectory
        CdUnZipNET1.NoDirectoryNamesFlag = True

        ' Setting ActionDZ performs the extraction, and ErrorCode is read right afterwards for the
        ' outcome.
        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.UZact_ExtractFiles ' = 8

        Me.Cursor = Cursors.Arrow
        If CdUnZipNET1.ErrorCode <> 0 Then
            MsgBox("인터넷 팩스 파일 복구 에러: " & CdUnZipNET1.ErrorCode.ToString)
        Else
            If is64bit() Then
                Process.Start(lb설치폴더.Text & "EasyWinFax64.exe")
            Else
                Process.Start(lb설치폴더.Text & "EasyWinFax32.exe")
            End If
            Process.Start("notepad.exe", lb설치폴더.Text & "UNSYSB2B.INI")
        End If

    End Sub

    ''' <summary>
    ''' Makes sure the path ends with a backslash, then copies the one folder into all four labels.
    ''' </summary>
    Private Sub ll설치자료위치변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ll설치자료위치변경.Click
        If dlg설치폴더.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If drRIGHT(dlg설치폴더.SelectedPath, 1) = "\" Then
                lb설치위치.Text = dlg설치폴더.SelectedPath
            Else
                lb설치위치.Text = dlg설치폴더.SelectedPath & "\"
            End If
            lb자료위치.Text = lb설치위치.Text
            lbMDB폴더.Text = lb자료위치.Text
            lb설치폴더.Text = lb설치위치.Text
        End If
    End Sub

    ''' <summary>
    ''' Alt+N reveals the five panels and jumps to page 1. The key still goes to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData And Keys.Alt) = Keys.Alt AndAlso (keyData And Keys.KeyCode) = Keys.N Then
            Panel55.Visible = True
            Panel11.Visible = True
            Panel22.Visible = True
            Panel33.Visible = True
            Panel44.Visible = True
            WizardControl1.SelectedPageIndex = 1
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' The password fields are shown only after a file is chosen. Cancelling clears the path and
    ''' hides them again.
    ''' </summary>
    Private Sub bt백업자료의복구_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles bt백업자료의복구.LinkClicked

        If dlg백업자료의복구.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lb백업자료의복구.Text = dlg백업자료의복구.FileName
            lb백업자료의복구.Visible = True
            lb백업자료의복구암호.Visible = True
            tb백업자료의복구암호.Visible = True
        Else
            lb백업자료의복구.Text = ""
            lb백업자료의복구.Visible = False
            lb백업자료의복구암호.Visible = False
            tb백업자료의복구암호.Visible = False
        End If

    End Sub

End Class
