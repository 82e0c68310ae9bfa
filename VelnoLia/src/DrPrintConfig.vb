Module DrPrintConfig
    ''' <summary>
    ''' A module-level field, so this one DrPrintForm reference is shared program-wide; it stays
    ''' Nothing until assigned.
    ''' </summary>
    Public oPrn As DrPrintForm
End Module
