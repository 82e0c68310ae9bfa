Imports System.Web

Partial Module WS_Util1

  ''' <summary>
  ''' Writes error reports and customer messenger memos into tables on the host database. Each call
  ''' opens its own connection from config.HostConnStr and closes it in a Finally block. The two
  ''' DB에러리포트 overloads insert one AllError row stamped with the current date, the HH:mm time and
  ''' config.VER_NO, and a failed insert is ignored without telling the caller. (Its F메신저처리, which
  ''' builds one MEMOTABLE row from the Dr_Web company fields, stands in util.Messenger.vb.)
  ''' </summary>
  Public Sub DB에러리포트(ByVal WEBID As String, ByVal ID As String, ByVal p에러 As String)
    Dim oCon As New OleDb.OleDbConnection(config.HostConnStr) : oCon.Open()
    Dim oCmd As OleDb.OleDbCommand = oCon.CreateCommand

    With oCmd
      ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls below must
      ' stay in the same order as the column list.
      .CommandText = "insert into AllError (DATE,TIME,VER,WEBID,ID,ERR) values(?,?,?,?,?,?)"
      .Parameters.AddWithValue("DATE", util.DTOC4(Now, False))
      .Parameters.AddWithValue("TIME", Format(Now, "HH:mm"))
      .Parameters.AddWithValue("VER", config.VER_NO)
      .Parameters.AddWithValue("WEBID", WEBID)
      .Parameters.AddWithValue("ID", ID)
      .Parameters.AddWithValue("ERR", p에러)
    End With
    Try
      oCmd.ExecuteNonQuery()
    Catch ex As Exception

    Finally
      oCon.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Same insert as the overload above, but WEBID and ID come from the Dr_Web fields xWEBID and
  ''' xID.
  ''' </summary>
  Public Sub DB에러리포트(ByVal oDr As Dr_Web, ByVal p에러 As String)
    Dim oCon As New OleDb.OleDbConnection(config.HostConnStr) : oCon.Open()
    Dim oCmd As OleDb.OleDbCommand = oCon.CreateCommand

    With oCmd
      .CommandText = "insert into AllError (DATE,TIME,VER,WEBID,ID,ERR) values(?,?,?,?,?,?)"
      .Parameters.AddWithValue("DATE", util.DTOC4(Now, False))
      .Parameters.AddWithValue("TIME", Format(Now, "HH:mm"))
      .Parameters.AddWithValue("VER", config.VER_NO)
      .Parameters.AddWithValue("WEBID", oDr.xWEBID)
      .Parameters.AddWithValue("ID", oDr.xID)
      .Parameters.AddWithValue("ERR", p에러)
    End With
    Try
      oCmd.ExecuteNonQuery()
    Catch ex As Exception

    Finally
      oCon.Close()
    End Try
  End Sub


End Module
