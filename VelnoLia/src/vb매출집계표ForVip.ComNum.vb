Partial Public Class vb매출집계표ForVip

    ''' <summary>
    ''' Line break the report SQL is joined with.
    ''' </summary>
    Private NotInheritable Class ComNum
        Public Const VBLF As String = ControlChars.Lf
    End Class

End Class
