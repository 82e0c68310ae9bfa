''' <summary>
''' The record-set type that FreeFormUtil's query-table builder declares (rsTemp) for its rows; that code
''' only declares it and reads nothing through it, so it has no members.
''' </summary>
Public Class DRbase
End Class
