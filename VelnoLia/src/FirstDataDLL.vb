Module FirstDataDLL
    Public is연결상태2015 As Boolean = False

    Public Declare Function FDK_Creat Lib "FDK_Module.dll" Alias "FDK_Creat" () As Integer
    Public Declare Function FDK_Destroy Lib "FDK_Module.dll" Alias "FDK_Destroy" (ByVal iProcID As Integer) As Integer
    Public Declare Function FDK_Input Lib "FDK_Module.dll" Alias "FDK_Input" (ByVal iProcID As Integer, ByVal szKey As String, ByVal szValue As String) As Integer
    Public Declare Function FDK_Output Lib "FDK_Module.dll" Alias "FDK_Output" (ByVal iProcID As Integer, ByVal szKey As String, ByVal pGetBuf As Byte(), ByVal iGetBufLen As Integer) As Integer
    Public Declare Function FDK_Execute Lib "FDK_Module.dll" Alias "FDK_Execute" (ByVal iProcID As Integer, ByVal szWorkKey As String) As Integer

    ''' <summary>
    ''' Returns the index of the first zero byte, or the array length when none is found; for bytes
    ''' {65, 66, 0, 0} the loop exits at index 2, giving 2.
    ''' </summary>
    Function Strlen(ByVal InSrc As Byte()) As Integer
        Dim intI As Integer
        For intI = 0 To InSrc.Length - 1
            If InSrc(intI) = 0 Then Exit For
        Next
        Strlen = intI
    End Function

    Function FDK_OutputSimple(ByVal iProcID As Integer, ByVal strKey As String) As String
        Dim i As Integer
        ' The first call passes no buffer, and its positive result is taken as the size of the
        ' value.
        i = FDK_Output(iProcID, strKey, Nothing, 0)
        If i > 0 Then
            ' Bounds 0 To i allocate i + 1 bytes, one more than the reported size.
            Dim buf(0 To i) As Byte
            ' The value is decoded only when this second call returns 0.
            If FDK_Output(iProcID, strKey, buf, buf.Length) = 0 Then
                ' Decodes with the system default code page and stops at the first zero byte.
                Return System.Text.Encoding.Default.GetString(buf, 0, Strlen(buf))
            End If
        End If
        ' Reached when the size is zero or negative or the second call fails.
        FDK_OutputSimple = "No Data."
    End Function
End Module
