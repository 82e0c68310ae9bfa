Partial Public Class ddateSOS
    ''' <summary>
    ''' A guard that no part declares: True builds the form's controls and makes the emergency
    ''' authentication button leave at once, so the licence stays unauthenticated.
    ''' </summary>
    Private ReadOnly DEV As Boolean = True
End Class
