Partial Public Class PostDown
    ''' <summary>
    ''' Timer1 starts the download only when the server may be reached: the same internet check
    ''' (config.is호스트OK) that POST asks before its online searches.
    ''' </summary>
    Private ReadOnly Property ynallowsvr As Boolean
        Get
            Return config.is호스트OK
        End Get
    End Property
End Class
