Partial Public Class BackupSQL

    ' The four steps below are called by the backup and restore paths but no part of the class holds
    ' their bodies, and what they did (archive layout, transfer target, pre-processing queries) cannot be
    ' read from the callers. Each one reports failure instead of pretending the work was done.

    ''' <summary>
    ''' Packs the finished DBNEW copy into the backup archive. Not available: returns False, and the
    ''' caller stops before announcing a finished backup.
    ''' </summary>
    Private Function BACKUP1(ByVal sender As Object, ByVal e As EventArgs) As Boolean
        MsgBox("BACKUP1 : 오류가 발생하였습니다", MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>
    ''' Moves the unpacked backup file into place before the restore reads it. Not available: returns
    ''' False, and the restore stops.
    ''' </summary>
    Private Function F화일전송() As Boolean
        MsgBox("F화일전송 : 오류가 발생하였습니다", MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>
    ''' Applies the pre-processing queries to the server before the copy. Not available: throws, and the
    ''' caller's Catch reports it and stops the restore.
    ''' </summary>
    Private Sub F사전처리쿼리적용()
        Throw New NotSupportedException("F사전처리쿼리적용")
    End Sub

    ''' <summary>
    ''' Unpacks BACKUPEDINV.zip (electronic tax invoices). Not available: reports failure; the caller
    ''' ends the backup run right after.
    ''' </summary>
    Private Sub F전자계산서백업복구()
        MsgBox("F전자계산서백업복구 : 오류가 발생하였습니다", MsgBoxStyle.OkOnly)
    End Sub
End Class
