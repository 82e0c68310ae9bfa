Imports System.IO
Imports System.Drawing.Imaging
Imports System.Data.OleDb

''' <summary>
''' A capture window whose see-through square marks the screen area to grab. Opening it minimizes
''' the main form, and closing it restores that form. On confirm, it copies the screen pixels under
''' the square into a PNG. It then stores the bytes in CUSTOMER_PERSONAL, updating the row found for
''' sv필드 or inserting a new one. The caller must set sv필드 before confirm is pressed.
''' </summary>
Public Class 화면캡쳐
    ''' <summary>
    ''' Customer key used both for the lookup and for the inserted row.
    ''' </summary>
    Public sv필드 As String = ""
    Private Sub bt캡쳐화면저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt캡쳐화면저장.Click
        Dim bm As Bitmap = Nothing
        Dim mstream As MemoryStream = Nothing
        Dim connlocal As OleDbConnection = Nothing
        Try
            bm = New Bitmap(캡쳐영역.Width, 캡쳐영역.Height)
            Dim g As Graphics = Graphics.FromImage(bm)
            ' PointToScreen turns the box's client position into screen coordinates, so the copy
            ' takes whatever shows through the transparent box.
            g.CopyFromScreen(Me.PointToScreen(New Point(캡쳐영역.Location.X, 캡쳐영역.Location.Y)), _
                             New Point(0, 0), bm.Size)
            g.Dispose()

            mstream = New MemoryStream
            bm.Save(mstream, Imaging.ImageFormat.Png)

            connlocal = New OleDbConnection(config.ConnStr)
            connlocal.Open()
            Dim cmd2 As OleDbCommand = connlocal.CreateCommand

            Dim da As New OleDbDataAdapter("select * from CUSTOMER_PERSONAL where CUSULANID=?", connlocal)
            da.SelectCommand.Parameters.AddWithValue("@CUSULANID", sv필드)
            Dim ds As New DataTable()
            Dim sv As String
            Dim svID As Object
            da.Fill(ds)
            If ds.Rows.Count > 0 Then
                sv = "update CUSTOMER_PERSONAL set 이미지=? where CUSULANID=?"
                ' The update's key is the same customer key used for the lookup.
                svID = sv필드
            Else
                sv = "insert into CUSTOMER_PERSONAL (이미지,CUSULANID) values (?,?)"
                svID = sv필드
            End If

            cmd2.Parameters.Clear()
            ' OleDb binds parameters by position, so the image must come before the key to match
            ' the ? order in both statements.
            cmd2.Parameters.Add("@이미지", OleDbType.VarBinary).Value = mstream.ToArray
            cmd2.Parameters.AddWithValue("@CUSULANID", svID)
            cmd2.CommandText = sv
            cmd2.ExecuteNonQuery()

            '끝내기
            MsgBox("저장되었습니다.", MsgBoxStyle.Information, sv필드)
            ' When the form was shown as a dialog, this closes it and returns OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On any failure the form stays open so the user can retry.
            MsgBox("오류" & ex.ToString)
        Finally
            If connlocal IsNot Nothing Then connlocal.Dispose()
            If mstream IsNot Nothing Then mstream.Dispose()
            If bm IsNot Nothing Then bm.Dispose()
        End Try
    End Sub

    Private Sub 화면캡쳐_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        config.n메인폼.WindowState = FormWindowState.Normal
    End Sub

    Private Sub 화면캡쳐_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box's red background matches this key, so it becomes a see-through hole.
        Me.TransparencyKey = Color.Red
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Keeps the area square by following the height: a height of 250 gives a width of 250 and the
    ''' label "250픽스250".
    ''' </summary>
    Private Sub 화면캡쳐_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        캡쳐영역.Width = 캡쳐영역.Height
        픽셀.Text = 캡쳐영역.Width & "픽스" & 캡쳐영역.Height
    End Sub

    Private Sub 화면캡쳐_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        config.n메인폼.WindowState = FormWindowState.Minimized
    End Sub
End Class
