' Inserts one MMT_TRAN row per list entry over a single OleDb connection, reusing one command
' whose nine parameters are reassigned on each pass, and closes the connection in Finally.
Imports System.Data.OleDb

Partial Public Class Desk용지택배승인

    ''' <summary>
    ''' Queues one short message per entry in the SMS database, the way the SMS screen does. Each
    ''' entry is {송장번호, message, phone, 발전타임}; the message goes to the phone.
    ''' </summary>
    Private Sub SendSms(ByVal arr As System.Collections.ArrayList)
        Dim conn As New OleDbConnection(SMSConnStr)
        Dim IDcmd As OleDbCommand
        Dim i As Integer

        conn.Open()
        IDcmd = conn.CreateCommand
        ' OleDb binds the ? markers by position, so these Add calls must stay in the column order
        ' of the INSERT; the names serve only for the lookups in the loop.
        IDcmd.Parameters.Add("@Usr_ID", OleDbType.VarChar, 20)
        IDcmd.Parameters.Add("@Usr_IP", OleDbType.VarChar, 20)
        IDcmd.Parameters.Add("@Tel_To", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@Tel_From", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R1", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R2", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R3", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R4", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R5", OleDbType.VarChar, 160)
        ' Sent_Tm comes from the database server's GETDATE(), and each row starts with Sent_Flag
        ' '0' and NULL completion fields.
        IDcmd.CommandText = "INSERT INTO MMT_TRAN(Usr_ID, Usr_IP, Tel_To, Tel_From, R1, R2, R3, R4, R5,  " & _
                        "Sent_Tm, Sent_Flag, Sent_DoneTm, Sent_Result) " & _
                        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ? , GETDATE(), '0', NULL, NULL )"
        Try
            ' An empty list opens and closes the connection without inserting anything.
            For i = 0 To arr.Count - 1
                IDcmd.Parameters("@Usr_ID").Value = xCPU
                IDcmd.Parameters("@Usr_IP").Value = ""
                ' Only entry items 2 (phone) and 1 (message) reach the table.
                IDcmd.Parameters("@Tel_To").Value = arr.Item(i)(2)
                IDcmd.Parameters("@Tel_From").Value = "1500-0000"
                IDcmd.Parameters("@R1").Value = arr.Item(i)(1)
                IDcmd.Parameters("@R2").Value = ""
                IDcmd.Parameters("@R3").Value = ""
                IDcmd.Parameters("@R4").Value = ""
                IDcmd.Parameters("@R5").Value = ""
                IDcmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            ' A failing insert ends the loop; rows already inserted stay.
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try
    End Sub
End Class
