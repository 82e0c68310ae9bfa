Imports VelnoLia

''' <summary>
''' The Backup screen's damaged-database rebuild (bt손상복구), which copies the tables into a new file on a worker thread.
''' </summary>
Public Class DatabaseCopyTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The worker shows its progress and ends the run on the screen's own thread: the percentage label, left at 50%,
    ''' changes only on the thread that made it. The table list and target file, which no code of the screen fills,
    ''' are given as a caller would.
    ''' </summary>
    <Fact>
    Public Sub 손상복구는_진행표시를_화면스레드에서_바꾼다()
        Dim target As String = IO.Path.Combine(config.XDIR, "손상복구.mdb")
        If IO.File.Exists(target) Then IO.File.Delete(target)
        Dim b As New Backup("자료백업", False, True)
        Dim ui As Integer = Threading.Thread.CurrentThread.ManagedThreadId
        Dim others As New List(Of Integer)
        Try
            b.Show()
            ProgramStart.SetField(b, "st_SUBTABLE", New String() {})
            ProgramStart.SetField(b, "tempName", target)
            b.lb퍼센트.Text = "50"
            AddHandler b.lb퍼센트.TextChanged, Sub() If Threading.Thread.CurrentThread.ManagedThreadId <> ui Then others.Add(Threading.Thread.CurrentThread.ManagedThreadId)
            ProgramStart.Invoke(b, "bt손상복구_Click", b.bt손상복구, EventArgs.Empty)
            Dim worker = CType(ProgramStart.GetField(b, "bk_thread"), Threading.Thread)
            Dim until As Date = Now.AddSeconds(30)
            While worker.IsAlive AndAlso Now < until
                Application.DoEvents()
            End While
            Application.DoEvents()
            Assert.False(worker.IsAlive)
            Assert.Contains(ProgramStart.Messages, Function(m) m.Contains("손상복구완료"))
            Assert.Empty(others)
        Finally
            b.Close()
            b.Dispose()
            If IO.File.Exists(target) Then IO.File.Delete(target)
        End Try
    End Sub

End Class
