Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.Common
Imports System.Data.OleDb
''' <summary>
''' ImageDB moves pictures between the Photos table and Windows Forms picture boxes, using a trimmed
''' text box value as the pid key. Images travel as byte arrays: a file's raw bytes, or a picture
''' box image re-encoded as JPEG, are bound as parameters, and stored photo bytes are decoded back
''' with Image.FromStream. Each method builds its own connection from config.ConnStr and the class
''' holds no fields, so the methods can be called in any order.
''' </summary>
Public Class ImageDB


  Function FileToDB()
    '파일 -> 카이오디비
    Dim fname As String
    Dim TextBox1 As TextBox
    Dim conn As New OleDbConnection(config.ConnStr)

    ' Any exception in this block is swallowed by the empty Catch, and the function then returns
    ' Nothing.
    Try
      Dim cache() As Byte
      Dim fs As FileStream
      Dim cmd As OleDbCommand '--AC2000이상 사용시
      cmd = New OleDbCommand
      cmd.Connection = conn
      cmd.CommandType = CommandType.Text
      cmd.CommandText = "insert Photos (pid,photo) VALUES (@pid,@photo)"
      conn.Open()
      fs = New FileStream(fname, FileMode.Open, FileAccess.Read, FileShare.Read)
      ' ReDim takes an upper bound, hence Length - 1: a 2048-byte file gives cache(2047), which is
      ' 2048 elements.
      ReDim cache(fs.Length - 1)
      fs.Read(cache, 0, fs.Length)
      fs.Close()
      cmd.Parameters.AddWithValue("@pid", TextBox1.Text.Trim)
      cmd.Parameters.AddWithValue("@photo", cache)
      cmd.ExecuteNonQuery()

    Catch
      '에러시
    Finally
      conn.Close()
    End Try
  End Function

  Function PictureBoxToDB()
    '가용

    Dim cache() As Byte
    Dim cmd As OleDbCommand
    Dim conn As OleDbConnection
    Dim outStream As MemoryStream
    Dim PictureBox1 As PictureBox

    conn = New OleDbConnection(config.ConnStr)
    cmd = New OleDbCommand
    cmd.Connection = conn
    cmd.CommandType = CommandType.Text
    cmd.CommandText = "insert Photos (pid,photo) VALUES (@pid,@photo)"
    outStream = New MemoryStream
    ' Whatever the source format, the stored bytes are always JPEG.
    PictureBox1.Image.Save(outStream, Imaging.ImageFormat.Jpeg)
    ReDim cache(outStream.Length - 1)

    ' Save leaves the position at the end, so without rewinding Read would copy nothing.
    outStream.Position = 0
    outStream.Read(cache, 0, outStream.Length)
    Dim TextBox1 As TextBox
    ' OLE DB binds parameters by position, not by name, so they must be added in the order the
    ' placeholders appear in the SQL.
    cmd.Parameters.Add("@pid", OleDbType.VarChar, 20).Value = TextBox1.Text.Trim
    cmd.Parameters.Add("@photo", OleDbType.Binary, cache.Length).Value = cache
    conn.Open()
    cmd.ExecuteNonQuery()
    cmd.Dispose()
    conn.Close()
  End Function

  Function DBToPictureBox()
    '주로 사용
    Dim conn As New OleDbConnection(config.ConnStr)
    Dim cmd As New OleDbCommand

    cmd.Connection = conn
    cmd.CommandType = CommandType.Text
    cmd.CommandText = "select photo from Photos where pid=@pid"
    cmd.Parameters.Add("@pid", OleDbType.VarChar)
    Dim PictureBox1 As PictureBox
    Dim TextBox1 As TextBox
    cmd.Parameters("@pid").Value = util.TRIM(TextBox1.Text)
    conn.Open()
    Dim data As Object = cmd.ExecuteScalar()
    ' ExecuteScalar gives Nothing when no row matches, leaving the picture box unchanged.
    If data Is Nothing Then
    Else
      ' GDI+ needs this stream to stay open for the Image's lifetime, so it is not disposed here.
      Dim stream As Stream = New MemoryStream(CType(data, Byte()))
      PictureBox1.Image = Image.FromStream(stream)
    End If
    cmd.Dispose()
    conn.Close()
  End Function

  Function DBToPictureBox2()
    '사용안함
    Dim rowCount As Integer
    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Dim cmd As OleDbCommand
    Dim conn As OleDbConnection
    Dim PictureBox1 As PictureBox
    Dim TextBox1 As TextBox

    conn = New OleDbConnection(config.ConnStr)
    cmd = New OleDbCommand

    cmd.Connection = conn
    cmd.CommandType = CommandType.Text
    cmd.CommandText = "select photo from Photos where PID=@PID"
    cmd.Parameters.Add("@PID", OleDbType.VarChar)
    cmd.Parameters("@PID").Value = util.TRIM(TextBox1.Text)
    da = New OleDbDataAdapter(cmd)
    ds = New DataSet()

    da.Fill(ds, "Photos")
    rowCount = ds.Tables("Photos").Rows.Count
    If rowCount > 0 Then
      ' If several rows share the pid, the last one is shown: three rows give index 2.
      Dim data() As Byte = CType(ds.Tables("Photos").Rows(rowCount - 1).Item("photo"), Byte())
      Dim stream As MemoryStream = New MemoryStream(data)
      PictureBox1.Image = Image.FromStream(stream)
    End If
    cmd.Dispose()
    da.Dispose()

  End Function
End Class
