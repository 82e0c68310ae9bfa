Module _error_report
    Dim s_error_report_merge As String = ""

    ''' <summary>
    ''' Returns True only after Print is called on a valid printer; an invalid printer or any
    ''' exception inside the Try gives False.
    ''' </summary>
    Private Function Print_A4(ByVal print_text As String) As Boolean

        Dim pd As New Drawing.Printing.PrintDocument
        Dim defaults As String
        Dim objPD

        Try
            print_text = InputBox("디폴트 출력은 A4이며 출력 할 내용을 확인하여 주십시요....", "출력확인창", print_text)

            ' Saved before the printer name changes, so both failure paths can write it back
            ' through objPD.
            defaults = pd.PrinterSettings.PrinterName

            objPD = CreateObject("ADODB.View")
            objPD.write(print_text)

            ' The text from the input box becomes the printer name, and IsValid then picks the
            ' branch below.
            pd.PrinterSettings.PrinterName = print_text

            If pd.PrinterSettings.IsValid Then
                pd.Print()
                Print_A4 = True
            Else
                MessageBox.Show("기본 프린터 등록 및 출력 출력장치  " & print_text & " 을 확인하여 주십시요")
                objPD.write(defaults)
                Print_A4 = False
            End If

        Catch ex As Exception
            If objPD IsNot Nothing Then objPD.write(defaults)
            Print_A4 = False
        Finally
            objPD = Nothing

            pd = Nothing
        End Try
    End Function

End Module
