Partial Public Class BackupSQL

    ''' <summary>
    ''' WORK picks backup or restore ("DBIMAGE" backs up); is작업후종료 and is긴급복구 are kept for the
    ''' screen as Backup does.
    ''' </summary>
    Public Sub New(ByVal WORK As String, Optional ByVal is작업후종료 As Boolean = False, Optional ByVal is긴급복구 As Boolean = False)
        InitializeComponent()
        Me.WORK = WORK
        Me.is작업후종료 = is작업후종료
        Me.is긴급복구 = is긴급복구
    End Sub

    ''' <summary>
    ''' Makes sure the backup folder shown in lb백업폴더 exists before a backup (b되돌리기 False). After
    ''' a failed or finished run (b되돌리기 True) a folder that was left empty is removed again; a
    ''' folder holding files is never touched.
    ''' </summary>
    Private Sub 백업폴더생성임시(ByVal b되돌리기 As Boolean)
        Dim s폴더 As String = lb백업폴더.Text.Trim
        If s폴더 = "" Then Exit Sub
        Try
            If b되돌리기 Then
                If IO.Directory.Exists(s폴더) AndAlso IO.Directory.GetFileSystemEntries(s폴더).Length = 0 Then IO.Directory.Delete(s폴더)
            Else
                If Not IO.Directory.Exists(s폴더) Then IO.Directory.CreateDirectory(s폴더)
            End If
        Catch ex As Exception
            F에러리포트(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the backup folder shown in lb백업폴더, the way a full backup opens its folder.
    ''' </summary>
    Private Sub 백업폴더열기()
        Process.Start(conS_폴더, lb백업폴더.Text)
    End Sub

    ''' <summary>
    ''' Screen step of the fast backup before it starts; the screen keeps its layout.
    ''' </summary>
    Private Sub f화면구성설정()
    End Sub

End Class
