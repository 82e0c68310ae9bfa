Partial Public Class TIOSHEET

    ''' <summary>
    ''' Item-code search modes that ctm규격검색 switches between (the numbers of config.cfgFITEMCODE):
    ''' itemJung is the code-and-규격 search (4, the first of the 규격검색 codes {4, 11, 17, 19, 21} that
    ''' the Load handler ticks the item for), item the program's default search (16, the code
    ''' Initial falls back to).
    ''' </summary>
    Private Enum item_code As Integer
        item = 16
        itemJung = 4
    End Enum

    ''' <summary>
    ''' The user id written with the work log of a price-mode change: the login id.
    ''' </summary>
    Private ReadOnly Property mId() As String
        Get
            Return config.xID
        End Get
    End Property

End Class
