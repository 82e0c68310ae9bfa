Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' The exit dialog's logic runs in this class. The plain exit button removes an oversized temporary
''' spreadsheet, blanks null 관리위해 values when xUSERS is at most 1, and optionally compacts the
''' database into SQLDB.MDB before closing with OK. Load uses ChkPass permissions, MAINWORK and XDB
''' to decide which controls are shown, then fills the size label through F로그정보표시. On MSSQL,
''' clicking that label clears log data and refreshes the label. Enter closes with OK and Escape
''' with Cancel, while the backup button sets Yes and leaves any backup to the caller.
''' </summary>
Public Class EndDr

    Private mResourceManager As Object = My.Resources.ResourceManager

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Dim mFile As New FileInfo(XDIR & "SBTemp.xls")
        ' Only a file over 100000 bytes is moved: it is copied over any earlier SBTempBak.xls and
        ' then deleted. A smaller file is left as it is.
        If mFile.Exists AndAlso mFile.Length > 100000 Then
            File.Copy(XDIR & "SBTemp.xls", XDIR & "SBTempBak.xls", True)
            File.Delete(XDIR & "SBTemp.xls")
        End If
        If xUSERS <= 1 Then '다른컴퓨터에서 접속중인경우 삭제하면 안됨

            Dim _Cmd As OleDbCommand
            Dim _conn As OleDbConnection
            _conn = New OleDbConnection(ConnStr)
            Try
                _conn.Open()
                _Cmd = _conn.CreateCommand
                ' Null 관리위해 values become empty strings, so after this no row in 마스타 holds null there.
                _Cmd.CommandText = "Update 마스타 set 마스타.관리위해 ='' where 마스타.관리위해 is null"
                _Cmd.ExecuteNonQuery()
            Finally
                _conn.Close()
                _conn.Dispose()
            End Try
        End If

        If ckMDB압축종료.Checked Then
            Me.Cursor = Cursors.WaitCursor
            Dim mDBConn As OleDbConnection = New OleDbConnection(ConnStr)
            Try
                Dim mTmpDir As String
                Dim mTmpFile As String
                mTmpDir = "c:\SBBACKDB\"
                mTmpFile = (mTmpDir & "TMP.mdb")
                Dim mDIr As New DirectoryInfo(mTmpDir)
                If Not mDIr.Exists Then mDIr.Create()
                Dim mJet As JRO.JetEngine
                mJet = New JRO.JetEngine
                ' Any leftover TMP.mdb is removed first, because JRO's CompactDatabase fails when
                ' its destination file already exists.
                File.Delete(mTmpFile)
                mJet.CompactDatabase(ConnStr, "Data Source=" + mTmpFile + ";Jet OLEDB:Engine Type=4")
                ' The compacted copy overwrites SQLDB.MDB in XDBDIR. If any step fails, the catch
                ' shows the error and the dialog still closes below.
                File.Copy(mTmpFile, XDBDIR & "SQLDB.MDB", True)
                File.Delete(mTmpFile)
                Me.Cursor = Cursors.Arrow
                MsgBox("데이타베이스 압축 완료.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "압축백업")

            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "압축백업 에러")
            End Try
        End If

        ' This is reached after a successful or a failed compaction, so this button always returns
        ' OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub F메모확인()
    End Sub

    Private Sub bt백업후종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt백업후종료.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub EndDr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        F메모확인()
    End Sub

    Private Sub EndDr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Me.TopMost = False
        ' The banner loads only when a network is present, and its exceptions are swallowed so the
        ' dialog opens without it.
        If IsNetworkConnected() Then
            Try
                web.Navigate("http://www.mall.example/Bottom.asp")
            Catch ex As Exception
            End Try
        End If
        ' Head-office mode, or lacking the A8-1 permission, disables the backup button and hides
        ' the compaction option.
        If MAINWORK = "본사" Or Not ChkPass("A8-1", 1, "") Then
            bt백업후종료.Enabled = False
            ckMDB압축종료.Visible = False
        End If
        lbDB용량.Enabled = ChkPass("A8-U", 11, "")
        ck다른컴퓨터종료.Visible = ChkPass("A8-U1", 10, "")
        ' For ACCESS the compaction option is always hidden and the label shows the file size. In
        ' shopping-mall mode the label is hidden, and other modes show the log pages.
        If XDB = "ACCESS" Then
            ckMDB압축종료.Visible = False
            F로그정보표시()
        Else
            If MAINWORK = "쇼핑몰" Then
                lbDB용량.Visible = False
            Else
                F로그정보표시()
            End If
        End If
    End Sub

    Private Sub EndDr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
        End Select
    End Sub

    Public Sub F로그정보표시()
        If XDB = "ACCESS" Then '이전버전 엑세스버전
            Try
                Dim mFileInfo As FileInfo = New FileInfo(XDBDIR & "SQLDB.MDB")
                ' Example: a 52428800-byte file gives 52428800 / 1048576 = 50, shown as "Access DB
                ' : 50MB".
                Dim MByte As Decimal = mFileInfo.Length / 1024 ^ 2
                lbDB용량.Text = "Access DB : " & ROUND(MByte, 0) & "MB"
            Catch ex As Exception
            End Try
        Else
            Dim odp As OleDbDataAdapter
            Dim con As OleDbConnection
            Dim curcmd As String
            Dim dt As DataTable
            Dim i As Integer
            Dim Kb As Int32
            con = New OleDbConnection(ConnStr)
            ' Sysindexes rows with indid below 2 are the table's heap or clustered index. If the
            ' query fails, the sub exits and the label keeps its old text.
            odp = New OleDbDataAdapter("select dpages as ' Reserved ' from sysindexes where Indid <2 and id =object_id('약품로그')", con)
            dt = New DataTable
            Try
                odp.Fill(dt)
            Catch ex As Exception
                Exit Sub
            End Try
            curcmd = ""
            ' Each row's value is appended with a trailing "+", which drLEFT then trims. For
            ' example, rows of 120 and 30 give "로그:120+30=150k".
            For i = 0 To dt.Rows.Count - 1
                curcmd = curcmd & ROUND(dt.Rows(i).Item(0), 0) & "+"
                Kb += ROUND(dt.Rows(i).Item(0), 0)
            Next
            lbDB용량.Text = "로그:" & drLEFT(curcmd, curcmd.Length - 1) & "=" & Kb & "k"
        End If
    End Sub

    Private Sub lbDB용량_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDB용량.Click
        ' Only MSSQL reaches the log deletion, and the label is enabled only for users with the
        ' A8-U permission.
        If XDB = "MSSQL" Then
            SQL로그삭제()
            F로그정보표시()
        End If
    End Sub

    Private Sub EndDr_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        XMEMO.F창최소화(False)
    End Sub
End Class
