Partial Public Class ILGEPR

    ''' <summary>
    ''' Sections of the daily/monthly sheet: each entry is an Object() of the cell texts of one
    ''' printed row. They stay empty unless a collector fills them before printing.
    ''' </summary>
    Dim al거래처별 As New ArrayList
    Dim al매출내역 As New ArrayList
    Dim al매입내역 As New ArrayList
    Dim al미수미지급 As New ArrayList
    Dim al사원수당 As New ArrayList
    ''' <summary>
    ''' Print stage counter, raised once per finished section.
    ''' </summary>
    Dim 진행단계 As Integer
    ''' <summary>
    ''' Profit basis: 0 or 1 takes MBONSA_IG + MJISA_IG, 2 takes SONIG(5).
    ''' </summary>
    Dim 손익구분 As Integer

End Class
