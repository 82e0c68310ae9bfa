' An admin form that shows version data stored in the SRCIN@drnetsrc table and lets the operator
' push a newer or an older executable to the FTP "updater" folder. 소스정보표시 is the single refresh
' path: it runs DataAdp소스제품updater to fill the text boxes and then reads the version numbers into
' the fields that the grid cells show. The Load handler calls it once and then starts Timer1,
' which repeats it on every tick. When ck다운로드제한실시 is checked, a tick can also start the rollback.
' The settings buttons send each edited text box through UtilWebService.NoneQryHome and then clear
' its Modified flag, which lets later refreshes overwrite that box again.
Imports System.IO
Imports System.Net

Public Class DeskUpdater
    ''' <summary>
    ''' snVER_NO, snVER_NO롤백 and suRCVLST번호 are set only by 소스정보표시, and snVER_NO롤백_SUB only by
    ''' DataAdp소스제품updater; each stays 0 until its query succeeds.
    ''' </summary>
    Dim snVER_NO As Integer
    Dim snVER_NO_SUB As Integer
    Dim snVER_NO롤백 As Integer
    Dim snVER_NO롤백_SUB As Integer
    Dim sDn다운로드버전 As String = ""
    Dim suRCVLST번호 As Integer
    ''' <summary>
    ''' Both captions are built once, when the form is constructed, as version &amp; "&amp;" &amp;
    ''' sub (for example "X" and 5 give "X&amp;5"), so config changes made afterwards do not reach
    ''' the button texts.
    ''' </summary>
    Dim sWriteVER As String = config.VER_NO & "&" & config.VER_NO_SUB
    Dim sWriteVER롤백 As String = config.VER_NO롤백 & "&" & config.VER_NO롤백_SUB

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The Load handler fills the row titles before the first refresh, so the value column appears
    ''' next to labels that are already in place.
    ''' </summary>
    Private Sub DeskUpdater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then
            fps.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fps.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor)
        End If
        fps.ColumnHeaderVisible = False
        fps.RowHeaderVisible = False
        fps.DefaultStyle.Locked = True
        fps.DefaultStyle.CellType = util_Farpoint.TxtCell
        ' Every other cell inherits Locked = True from DefaultStyle, so the check period in row 4
        ' is the only value the user can type into the grid.
        fps.Cells(4, 1).Locked = False
        fps.Columns(1).Font = New Font("굴림체", 9, FontStyle.Regular)
        bt새버전적용.Text = bt새버전적용.Text & Chr(10) & util.STRT(sWriteVER, 0, "")
        bt구버전롤백.Text = bt구버전롤백.Text & Chr(10) & util.STRT(sWriteVER롤백, 0, "")
        fps.Cells(1, 0).Text = "조회를 통해 확인 가능한 " & util.STRT(config.VER_NO, 1, "") & "버전"
        fps.Cells(2, 0).Text = "<백업>실행 당시 조회된 " & util.STRT(config.VER_NO롤백, 1, "") & "버전"
        fps.Cells(4, 0).Text = "체크 주기(초단위)"
        fps.Cells(5, 0).Text = "CDN 서버에서 조회된 " & util.STRT(config.VER_NO, 1, "") & "버전"

        ' The maintenance notice starts as the locally configured text with both placeholders
        ' passed through util.STRT; the server value can replace it later if the box is unedited.
        Dim sclinetext As String = util.cfgRead("120S_EDTM_INFO_VAL", "", "")
        sclinetext = util.STRT(sclinetext, "[URL주소]", "")
        sclinetext = util.STRT(sclinetext, "[URL포트]", "")
        tb클라우드서비스점검안내.Text = sclinetext
        소스정보표시()

        ' The timer starts only after the first refresh has finished, so ticks never run before
        ' the fields are filled.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' It is skipped entirely when config.SPAM is "S", and a failed Fill also returns quietly,
    ''' which leaves every box and the version field as they were.
    ''' </summary>
    Private Sub DataAdp소스제품updater(ByVal cn As OleDb.OleDbConnection)
        If config.SPAM = "S" Then Exit Sub
        Dim da As New OleDb.OleDbDataAdapter("select * from SRCIN@drnetsrc", cn)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            Exit Sub
        End Try
        Dim dv As DataView
        dv = dt.DefaultView

        ' Each filter reads only the first matching row. A box changes only while its Modified
        ' flag is False, so text the operator is still editing survives the timer's refreshes.
        dv.RowFilter = "GBN='ANG' and NUM=1"
        If dv.Count > 0 Then
            sDn다운로드버전 = dv(0).Item("DATA1")
        End If
        dv.RowFilter = "GBN='COM' and NUM=1"
        If dv.Count > 0 Then
            snVER_NO롤백_SUB = dv(0).Item("NUM1")
        End If
        dv.RowFilter = "GBN='ANG' and NUM=2"
        If dv.Count > 0 AndAlso Not tb업제품군.Modified Then
            tb업제품군.Text = dv(0).Item("DATA1")
        End If
        dv.RowFilter = "GBN='LOOP' and SEQ='A'"
        If dv.Count > 0 AndAlso Not tb백업확장자.Modified Then
            tb백업확장자.Text = dv(0).Item("DATA1")
        End If
        dv.RowFilter = "GBN='LOOP' and SEQ='B'"
        If dv.Count > 0 AndAlso Not tb업데이트주기.Modified Then
            tb업데이트주기.Text = dv(0).Item("DATA1")
        End If
        dv.RowFilter = "GBN='GKTAX'"
        If dv.Count > 0 AndAlso Not tb전자계산서중지.Modified Then
            tb전자계산서중지.Text = dv(0).Item("DATA1")
        End If
        dv.RowFilter = "GBN='TCNS'"
        If dv.Count > 0 AndAlso Not tb클라우드정지.Modified Then
            tb클라우드정지.Text = dv(0).Item("DATA1")
        End If
        dv.RowFilter = "GBN='120S_EDTM'"
        If dv.Count > 0 AndAlso Not tb클라우드서비스점검안내.Modified Then
            tb클라우드서비스점검안내.Text = dv(0).Item("DATA1")
        End If
        dv = Nothing
        ' Cell (0,1) combines the download name, passed through util.STRT with "DN_", with the sub
        ' number from the COM/NUM=1 row; unmatched filters leave the earlier values in place.
        fps.Cells(0, 1).Text = util.STRT(sDn다운로드버전, "DN_", "") & ", v=" & snVER_NO롤백_SUB
    End Sub

    ''' <summary>
    ''' Any exception exits before the grid is written, so the cells keep the previous refresh's
    ''' numbers; Finally still closes the connection.
    ''' </summary>
    Private Sub 소스정보표시()
        Dim cn As New OleDb.OleDbConnection(config.HostConnStr)
        Try
            cn.Open()
            DataAdp소스제품updater(cn)
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = "select DATA1 from SRCIN@drnetsrc where gbn='COM' and seq=?"
            cmd.Parameters.AddWithValue("?", CStr(config.VER_NO))
            ' The current and rollback version numbers come from the DATA1 column of the COM rows
            ' whose SEQ equals the configured version string.
            snVER_NO = Convert.ToInt32(util.NullToNum(cmd.ExecuteScalar))
            cmd.CommandText = "select DATA1 from SRCIN@drnetsrc where gbn='COM' and seq=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CStr(config.VER_NO롤백))
            snVER_NO롤백 = Convert.ToInt32(util.NullToNum(cmd.ExecuteScalar))
            '(3자리숫자 + "." + 4자리숫자 + "." + 4자리숫자) 형식임
            ' ex> 010.0003.0001
            cmd.CommandText = "select data1 from srcin@drnetsrc where gbn='ANG-U'" _
                & " and ? between num1 and num2"
            cmd.Parameters.Clear()
            ' The ANG-U row whose NUM1..NUM2 range holds the formatted date from config.x가상시계
            ' supplies the count that drives the title and the timer threshold.
            cmd.Parameters.AddWithValue("?", util.DTOC(config.x가상시계.AddDays(0), False, 0))
            suRCVLST번호 = Convert.ToInt32(util.NullToNum(cmd.ExecuteScalar))
            ' Among ANG-U rows whose last ten characters equal config.VER_NO, ordering DATA1
            ' descending and keeping ROWNUM=1 takes the highest one. Its leading characters, as
            ' many as VER_NO has, become the CDN sub version; for a 13-character version the first
            ' 13 characters are taken.
            cmd.CommandText = "select NUM FROM (select data1,substr(data1,1," &
                config.VER_NO.Length & ") NUM from srcin@drnetsrc where gbn='ANG-U'" _
                & " and substr(data1,length(data1)-9,10) = " _
                & config.VER_NO & " ORDER BY data1 DESC) WHERE ROWNUM=1"
            cmd.Parameters.Clear()
            snVER_NO_SUB = Convert.ToInt32(util.NullToNum(cmd.ExecuteScalar))
        Catch ex As Exception
            Exit Sub
        Finally
            cn.Close()
        End Try

        fps.Cells(1, 1).Text = util.TRA(snVER_NO, "R-")
        fps.Cells(2, 1).Text = util.TRA(snVER_NO롤백, "R-")
        fps.Cells(3, 1).Text = util.TRA(suRCVLST번호, "R-")
        fps.Cells(5, 1).Text = util.TRA(snVER_NO_SUB, "R-")
        Me.Text = util.TRA(suRCVLST번호, "R-").Trim & "차 DN다운로드 체크중"
    End Sub

    Private Sub bt새버전적용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새버전적용.Click
        ' The update is refused when config.SPAM is "S", like the refresh, and the limit box is
        ' unchecked first so the timer cannot start a rollback in the middle of the update.
        If config.SPAM = "S" Then Exit Sub
        ck다운로드제한실시.Checked = False
        If MsgBox("최신버전으로 업데이트 하시겠습니까?", MsgBoxStyle.YesNo, "현재 " & config.VER_NO &
                  "버전에서 " & config.VER_NO_SUB & "버전으로 교체") = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Deleting the local file first makes the File.Exists check below prove that this
            ' download wrote it. File.Delete does not throw when the file is absent.
            System.IO.File.Delete(config.XDIR & "DrNet.exe")
            Dim wc As New WebClient()
            'DN다운로드서버에 파일 다운로드 요청하는 부분
            wc.DownloadFile("http://download.example/dn/DrNet.exe", config.XDIR & "DrNet.exe")
        Catch eX As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(eX.Message, MsgBoxStyle.Critical, "프로그램다운로드 error")
            Exit Sub
        End Try
        If Not File.Exists(config.XDIR & "DrNet.exe") Then
            Me.Cursor = Cursors.Arrow
            MsgBox(config.XDIR & "DrNet.exe" & "파일 다운로드 실패", MsgBoxStyle.Critical, "DrNet.exe")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            '''★ ftp 전송 programs 를 실행시에 삭제처리 latest updater로 전송위해 FTP사용 참조
            Dim sFiles As String()
            Dim cmd As OleDb.OleDbCommand
            Dim ftp As k_FTP
            ftp = New k_FTP()
            ftp.ChangeDirectory("updater")
            ftp.UploadFile(config.XDIR & "DrNet.exe")
            sFiles = ftp.GetFileList("DrNet*.update")
            ' When a DrNet*.update file is already there, the existing DrNet.exe.update is first
            ' renamed to a timestamped .bak, and only then does the new upload take the .update
            ' name.
            If sFiles.Length > 0 Then
                ftp.RenameFile("DrNet.exe.update", "DrNet_" & config.x가상시계.ToString("yyyyMMdd") & "_" & Format(config.x가상시계, "HHmmss") & ".bak")
            End If
            ftp.RenameFile("DrNet.exe", "DrNet.exe.update")

            Using cn As New OleDb.OleDbConnection(config.HostConnStr)
            cn.Open()
            cmd = cn.CreateCommand
            ' Both the current and the sub version COM rows get date3 stamped with the server's
            ' sysdate once the FTP steps have succeeded.
            cmd.CommandText = "update srcin@drnetsrc set date3=sysdate where gbn='COM' and seq=?"
            cmd.Parameters.AddWithValue("?", CStr(config.VER_NO))
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update srcin@drnetsrc set date3=sysdate where gbn='COM' and seq=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CStr(config.VER_NO_SUB))
            cmd.ExecuteNonQuery()
            End Using
            소스정보표시()
            Me.Cursor = Cursors.Arrow
            MsgBox("DR.NET (주)가나다시스템에서 제공한 최신버전으로 업데이트 하였습니다.", MsgBoxStyle.Information, "update")
        Catch eX As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(eX.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' This runs both from the button and from Timer1; in both cases the Yes/No prompt still
    ''' appears before anything changes.
    ''' </summary>
    Private Sub bt구버전롤백_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt구버전롤백.Click
        ' Unchecking the box raises CheckedChanged and prevents the next tick from calling this
        ' handler again.
        ck다운로드제한실시.Checked = False
        If MsgBox("DR.NET프로그램을 <백업>실행 당시 버전으로 롤백 하시겠습니까?", MsgBoxStyle.YesNo,
                  "현재 " & config.VER_NO롤백 & "버전에서 " & config.VER_NO롤백_SUB) = MsgBoxResult.No Then Exit Sub
        ' The .dat name is the rollback version passed through util.SUBS with start 4 and a very
        ' large length, then an underscore, the rollback sub number and ".dat".
        Dim sDnNAME As String = util.SUBS(config.VER_NO롤백, 4, 10000000) & "_" & config.VER_NO롤백_SUB & ".dat"
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wc As New WebClient()
            wc.DownloadFile("http://download.example/dn/" & sDnNAME, config.XDIR & sDnNAME)
        Catch eX As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(eX.Message, MsgBoxStyle.Critical, sDnNAME & "파일 다운 안됨")
            Exit Sub
        End Try
        If Not File.Exists(config.XDIR & sDnNAME) Then
            Me.Cursor = Cursors.Arrow
            MsgBox(config.XDIR & sDnNAME & "파일 다운로드 실패", MsgBoxStyle.Critical, "재설치 실패")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Using cn As New OleDb.OleDbConnection(config.HostConnStr)
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            ' The COM rows are stamped before the local executable is overwritten, so a failure in
            ' the copy or FTP steps still leaves the stamps in place.
            cmd.CommandText = "update srcin@drnetsrc set date3=sysdate where gbn='COM' and seq=?"
            cmd.Parameters.AddWithValue("?", CStr(config.VER_NO롤백))
            cmd.ExecuteNonQuery()
            cmd.CommandText = "update srcin@drnetsrc set date3=sysdate where gbn='COM' and seq=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CStr(config.VER_NO롤백_SUB))
            cmd.ExecuteNonQuery()
            End Using
            ' Copying with overwrite True makes the rolled-back file the local executable that is
            ' then uploaded under the same name as in the update path.
            File.Copy(config.XDIR & sDnNAME, config.XDIR & "DrNet.exe", True)
            Dim ftp As New k_FTP()
            ftp.ChangeDirectory("updater")
            ftp.UploadFile(config.XDIR & "DrNet.exe")
            ' Unlike the update path, any existing .update file is deleted outright instead of
            ' being kept as a .bak.
            ftp.DeleteFile("DrNet.exe.update")
            ftp.RenameFile("DrNet.exe", "DrNet.exe.update")
            소스정보표시()
            Me.Cursor = Cursors.Arrow
            MsgBox("프로그램 및 설정변수가 <백업실행당시 버전>으로 복원됨에 따라, " & vbCr &
                   "DR.NET 가동 종료후 <파일실행>하면 적용이 완료됩니다.", MsgBoxStyle.Information, "롤백 선별 업데이트")
        Catch eX As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(eX.Message, MsgBoxStyle.Critical, "설치중 error")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Each tick refreshes first, so the count compared below is the one just read from the ANG-U
    ''' rows.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        소스정보표시()
        If ck다운로드제한실시.Checked Then
            ' The threshold is whatever util.drVAL makes of the editable grid cell. For example,
            ' with a count of 3 and a cell value of 3, the rollback is triggered.
            Dim i체크주기 As Integer = util.drVAL(fps.Cells(4, 1).Text, True)
            If suRCVLST번호 >= i체크주기 Then
                bt구버전롤백_Click(sender, e)   'DN이 설치될 수 있으니, 확실하게 차단
            End If
        End If
    End Sub

    Private Sub ck다운로드제한실시_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck다운로드제한실시.CheckedChanged
        ' Fp is enabled only while the limit is not in force.
        Fp.Enabled = Not ck다운로드제한실시.Checked
    End Sub

    Private Sub bt업제품군_Click(sender As Object, e As EventArgs) Handles bt업제품군.Click
        Try
            ' The text is uppercased and its single quotes are doubled before being placed inside
            ' the quoted call argument; the same pattern is used by every settings button below.
            Dim s명령 As String = "call REQE_NSPAM_PRDT_MNMT_TO('" & tb업제품군.Text.ToUpper.Replace("'", "''") & "')"

            Dim lOK As Boolean = UtilWebService.NoneQryHome(s명령, "")
            If lOK Then MsgBox(tb업제품군.Text, MsgBoxStyle.Information, "요청에 의해 업데이트 됩니다.")
            ' Clearing Modified only after a successful call lets the next refresh replace the box
            ' with the server's value; after a failure the edit stays on screen.
            If lOK Then tb업제품군.Modified = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub bt백업확장자_Click(sender As Object, e As EventArgs) Handles bt백업확장자.Click
        Try
            Dim s명령 As String = "call REQE_TMD_PRDT_MNMT_TO('" & tb백업확장자.Text.ToUpper.Replace("'", "''") & "')"

            Dim lOK As Boolean = UtilWebService.NoneQryHome(s명령, "")
            If lOK Then MsgBox(tb백업확장자.Text, MsgBoxStyle.Information, "요청에 의해 업데이트 됩니다.")
            If lOK Then tb백업확장자.Modified = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub bt업데이트주기_Click(sender As Object, e As EventArgs) Handles bt업데이트주기.Click
        ' A value that util.drVAL reads as 0 is rejected before anything is sent.
        If util.drVAL(tb업데이트주기.Text, True) = 0 Then
            MsgBox("업데이트 주기는 0 으로 설정할 수 없습니다.")
            Return
        End If
        Try
            Dim s명령 As String = "call REQE_SPAM_UPDT_GBN('" & tb업데이트주기.Text.ToUpper.Replace("'", "''") & "')"

            Dim lOK As Boolean = UtilWebService.NoneQryHome(s명령, "")
            If lOK Then MsgBox(tb업데이트주기.Text, MsgBoxStyle.Information, "요청에 의해 업데이트 됩니다.")
            If lOK Then tb업데이트주기.Modified = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub bt전자계산서중지_Click(sender As Object, e As EventArgs) Handles bt전자계산서중지.Click
        Try
            Dim s명령 As String = "call REQE_GKTAX_SPAM('" & tb전자계산서중지.Text.ToUpper.Replace("'", "''") & "')"

            Dim lOK As Boolean = UtilWebService.NoneQryHome(s명령, "")
            If lOK Then MsgBox(tb전자계산서중지.Text, MsgBoxStyle.Information, "요청에 의해 업데이트 됩니다.")
            If lOK Then tb전자계산서중지.Modified = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub bt클라우드정지_Click(sender As Object, e As EventArgs) Handles bt클라우드정지.Click
        Try
            Dim s명령 As String = "call REQE_TCNS_SPAM('" + tb클라우드정지.Text.ToUpper.Replace("'", "''") + "')"

            Dim lOK As Boolean = UtilWebService.NoneQryHome(s명령, "")
            If lOK Then MsgBox(tb클라우드정지.Text, MsgBoxStyle.Information, "요청에 의해 업데이트 됩니다.")
            If lOK Then tb클라우드정지.Modified = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub bt클라우드서비스점검안내_Click(sender As Object, e As EventArgs) Handles bt클라우드서비스점검안내.Click
        Try
            Dim s명령 As String = "call REQE_120S_EDTM_SPAM('" + tb클라우드서비스점검안내.Text.ToUpper.Replace("'", "''") + "')"

            Dim lOK As Boolean = UtilWebService.NoneQryHome(s명령, "")
            If lOK Then MsgBox(tb클라우드서비스점검안내.Text, MsgBoxStyle.Information, "요청에 의해 업데이트 됩니다.")
            If lOK Then tb클라우드서비스점검안내.Modified = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btCDN업데이트_Click(sender As Object, e As EventArgs) Handles btCDN업데이트.Click
        ' The CDN button only opens the address in the default handler; it changes no state in
        ' this form.
        System.Diagnostics.Process.Start("http://cdn.example", "")
    End Sub
End Class
