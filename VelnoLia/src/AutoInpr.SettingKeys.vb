Partial Class AutoInpr

    ''' <summary>
    ''' Setting keys: the print units (26 comma-separated fields) and the rounding option.
    ''' </summary>
    Private Const p_prn_units As String = "PRN_UNITS"
    Private Const p_rndOpt As String = "PRN_UNITS_RND"

    ''' <summary>
    ''' Rounding options as stored under p_rndOpt.
    ''' </summary>
    Private NotInheritable Class rndOpt
        Public Const 올림 As String = "올림"
        Public Const 버림 As String = "버림"
        Public Const 반올림 As String = "반올림"
    End Class

    ''' <summary>
    ''' Texts of the dialog's questions.
    ''' </summary>
    Private NotInheritable Class g
        Public Const CF_DELETE_NO As String = "변경한 내용을 저장하지 않고 닫으시겠습니까?"
    End Class

End Class
