Partial Public Class frmEDI

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Employee code lookup of EDI수주입고처리, sorted on the branch code like the other caches.
    ''' </summary>
    Dim 사원번호Cache As DataView
    ''' <summary>
    ''' True when the slips are to be dated the normal way (FJUNINP12 = 4 prices and the date rule).
    ''' </summary>
    Dim pRptNomal As Boolean
    ''' <summary>
    ''' Set once EDI수주입고처리 has run through to the end.
    ''' </summary>
    Dim 단계1여부 As Boolean
    ''' <summary>
    ''' True when the sheet came from the PDA export rather than from an order file.
    ''' </summary>
    Dim bPDA As Boolean

End Class
