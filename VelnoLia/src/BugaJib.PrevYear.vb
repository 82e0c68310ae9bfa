Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.ServiceProcess
Imports dbTenny

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves both pickers back a year, rebuilding each date from the first four characters of dt1's
    ''' formatted date plus "-10-15".
    ''' </summary>
    Private Sub bt전년_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전년.Click
        ' Any error is silently dropped; if the second assignment fails, dt1 keeps its new value.
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-10-15")
            ' Reads dt1 after its update, so this line must follow it.
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-10-15")
        Catch ex As System.Exception

        End Try
    End Sub

End Class
