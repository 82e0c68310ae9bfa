' F메신저처리 of the web services, beside util's own F메신저처리 (a module's name is shared by all modules, so both stand in util).
Partial Module util

  ''' <summary>
  ''' Returns True only when the insert runs; on any exception it shows the message in a MsgBox and
  ''' returns False. stat defaults to "접수".
  ''' </summary>
  Public Function F메신저처리(ByVal oDr As Dr_Web, ByVal content As String, ByVal writer As String, Optional ByVal stat As String = "접수",
                          Optional ByVal contenta As String = "",
                           Optional ByVal writera As String = "",
                           Optional ByVal sms As String = "") As Boolean
    Dim oCon As New OleDb.OleDbConnection(config.HostConnStr) : oCon.Open()
    Dim oCmd As OleDb.OleDbCommand = oCon.CreateCommand

    ' Parameters are declared in the INSERT column order because the ? markers bind by position;
    ' the names only serve the value lookups below.
    oCmd.Parameters.Add("WEBID", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("ID", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("PID", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("CAT", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("CONTENT", OleDb.OleDbType.VarChar, 3000)
    oCmd.Parameters.Add("CONTENTA", OleDb.OleDbType.VarChar, 3000)
    oCmd.Parameters.Add("COMPANY", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("COMPNO", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("COMPTEL", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("CUSID", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("STAT", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("WRITER", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("WRITERA", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("CHTIME", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("READTIME", OleDb.OleDbType.Integer, 50)
    oCmd.Parameters.Add("FNAME", OleDb.OleDbType.VarChar, 50)
    oCmd.Parameters.Add("FILE", OleDb.OleDbType.Binary)
    oCmd.Parameters.Add("CHTIMEORG", OleDb.OleDbType.VarChar, 50)

    ' Joins the date text and the HH:mm time with a space, so at 09:30 the part after the space is
    ' "09:30".
    oCmd.Parameters("CHTIME").Value = util.DTOC4(Now, False) & " " & _
        util.drLEFT(Format(Now, "HH:mm"), 5)
    oCmd.Parameters("PID").Value = ""
    oCmd.Parameters("WRITER").Value = writer
    oCmd.Parameters("WRITERA").Value = writera
    oCmd.Parameters("CONTENT").Value = content
    oCmd.Parameters("CONTENTA").Value = contenta
    oCmd.Parameters("COMPANY").Value = oDr.svCOMPANY
    oCmd.Parameters("COMPNO").Value = oDr.svCOMPNO
    oCmd.Parameters("COMPTEL").Value = oDr.svCOMPTEL
    ' The customer ID goes into CUSID, while the ID column itself is left empty below.
    oCmd.Parameters("CUSID").Value = oDr.xID
    oCmd.Parameters("STAT").Value = stat
    oCmd.Parameters("CAT").Value = ""
    oCmd.Parameters("FNAME").Value = ""
    oCmd.Parameters("CHTIMEORG").Value = ""
    oCmd.Parameters("READTIME").Value = 0
    oCmd.Parameters("ID").Value = ""
    oCmd.Parameters("FILE").Value = DBNull.Value
    ' The WEBID column holds the sms argument, which is empty unless the caller passes one.
    oCmd.Parameters("WEBID").Value = sms

    oCmd.CommandText = "insert into MEMOTABLE (WEBID,ID,PID,CAT,CONTENT,CONTENTA,COMPANY,COMPNO,COMPTEL,CUSID" & _
        ",STAT,WRITER,WRITERA,CHTIME,READTIME,FNAME,FILE,CHTIMEORG) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
    Try
      oCmd.ExecuteNonQuery()
    Catch ex As Exception
      MsgBox(ex.Message)
      Return False
    Finally
      ' Runs before either Return, so the connection is closed after both success and failure.
      oCon.Close()
    End Try
    Return True
  End Function

End Module
