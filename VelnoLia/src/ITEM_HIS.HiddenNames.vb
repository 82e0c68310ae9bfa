' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ITEM_HIS
    ' The column labels Form_Load puts in spFIELD(i, 0) as util_Farpoint.DTP, .NAME, ...: their
    ' text is hidden, so they come from the runtime. This nested class shadows the module of the
    ' same name for ITEM_HIS only.
    Private NotInheritable Class util_Farpoint
        Public Shared ReadOnly DTP As String = HiddenRuntime.eaFkVdCf4("DTP")
        Public Shared ReadOnly VATNO As String = HiddenRuntime.eaFkVdCf4("VATNO")
        Public Shared ReadOnly DATEXTBOX As String = HiddenRuntime.eaFkVdCf4("DATEXTBOX")
        Public Shared ReadOnly PR1 As String = HiddenRuntime.eaFkVdCf4("PR1")
        Public Shared ReadOnly NAME As String = HiddenRuntime.eaFkVdCf4("NAME")
        Public Shared ReadOnly CODE As String = HiddenRuntime.eaFkVdCf4("CODE")
        Public Shared ReadOnly NUMBER As String = HiddenRuntime.eaFkVdCf4("NUMBER")
        ' The module's own members that ITEM_HIS reads through this name, passed on unchanged.
        Public Shared ReadOnly Property TxtCell As FarPoint.Win.Spread.CellType.TextCellType
            Get
                Return Global.VelnoLia.util_Farpoint.TxtCell
            End Get
        End Property
        Public Shared ReadOnly Property BlackSkin As FarPoint.Win.Spread.SheetSkin
            Get
                Return Global.VelnoLia.util_Farpoint.BlackSkin
            End Get
        End Property
        Public Shared ReadOnly Property YellowSkin As FarPoint.Win.Spread.SheetSkin
            Get
                Return Global.VelnoLia.util_Farpoint.YellowSkin
            End Get
        End Property
    End Class
End Class
