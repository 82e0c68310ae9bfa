Imports System.IO

Module RawPrinter

    Dim sw As System.IO.StreamWriter

    ' The spool file (the one Print_End deletes) and the port it is copied to, the printer port of
    ' the settings as clsMiniPrinter.PrtClose uses it.
    Private ReadOnly Property RAW_DIR As String
        Get
            Return XDIR & "\PRINTER\rawprint.txt"
        End Get
    End Property
    Private ReadOnly Property RAW_PORT As String
        Get
            Return SetInfo.PrtPort
        End Get
    End Property

    Sub Print_Start()
        ' Opens RAW_DIR for appending, using code page 949 encoding; any failure is passed to the caller.
        sw = New IO.StreamWriter(RAW_DIR, True, System.Text.Encoding.GetEncoding(949))
    End Sub

    Sub Print_End()
        Try
            ' Closing first flushes the buffered text, so the copy below sees the whole file.
            sw.Close()
            ' Printing_Use always returns True, so this copy always runs.
            If Printing_Use() Then File.Copy(RAW_DIR, RAW_PORT)
            If System.IO.File.Exists(XDIR & "\PRINTER\rawprint.txt") Then
                File.Delete(XDIR & "\PRINTER\rawprint.txt")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Function Printing_Use() As Boolean
        Printing_Use = True
    End Function
End Module
