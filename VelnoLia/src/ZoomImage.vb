''' <summary>
''' Shows an item or customer photo large: one file (a path or an address), one image, or a list
''' of files starting at a given one, where the arrow keys, the mouse wheel and the 이전/다음 buttons
''' go through the list. The image is fitted into the window; a file that cannot be read shows its
''' name instead.
''' </summary>
Public Class ZoomImage
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents bt이전 As System.Windows.Forms.Button
    Friend WithEvents bt다음 As System.Windows.Forms.Button
    Friend WithEvents lb파일 As System.Windows.Forms.Label

    ''' <summary>
    ''' mFiles holds every entry as text and mPos is the index now shown; ShowAt is the only method
    ''' that changes mPos, and it keeps it inside the list.
    ''' </summary>
    Dim mFiles As New List(Of String)
    Dim mPos As Integer = 0

    Public Sub New(ByVal FileName As String)
        MyBase.New()
        InitializeComponent()
        mFiles.Add(FileName)
        ' With one file, mPos 0 is both first and last, so ShowAt disables both buttons.
        ShowAt(0)
    End Sub

    Public Sub New(ByVal Files As IList, ByVal StartIndex As Integer)
        MyBase.New()
        InitializeComponent()
        For Each f As Object In Files
            mFiles.Add(Convert.ToString(f))
        Next
        ' An out-of-range start is clamped, so a StartIndex of 7 with 5 files shows the fifth
        ' file.
        ShowAt(StartIndex)
    End Sub

    Public Sub New(ByVal Picture As Image)
        MyBase.New()
        InitializeComponent()
        pbImage.Image = Picture
        ' mFiles stays empty here, so ShowAt exits at once when the keys or the wheel call it.
        bt이전.Enabled = False
        bt다음.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows file n of the list, kept within the list's bounds.
    ''' </summary>
    Private Sub ShowAt(ByVal n As Integer)
        If mFiles.Count = 0 Then Exit Sub
        If n < 0 Then n = 0
        If n > mFiles.Count - 1 Then n = mFiles.Count - 1
        mPos = n
        Dim f As String = mFiles(n)
        ' The label is set before loading, so a failed load still shows the name and position,
        ' such as "a.jpg  (2/5)".
        lb파일.Text = f & "  (" & CStr(n + 1) & "/" & CStr(mFiles.Count) & ")"
        Try
            If f.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse f.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                pbImage.Load(f)
            Else
                Using fs As New System.IO.FileStream(f, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' The decoded image is copied into a new Bitmap so that the stream can close
                    ' at End Using.
                    pbImage.Image = New Bitmap(Image.FromStream(fs))
                End Using
            End If
        Catch ex As Exception
            ' Any load failure clears the previous picture so it is not left on screen under the
            ' new name.
            pbImage.Image = Nothing
        End Try
        bt이전.Enabled = mPos > 0
        bt다음.Enabled = mPos < mFiles.Count - 1
    End Sub

    Private Sub bt이전_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt이전.Click
        ShowAt(mPos - 1)
    End Sub

    Private Sub bt다음_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다음.Click
        ShowAt(mPos + 1)
    End Sub

    Private Sub ZoomImage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' KeyPreview is on, so these keys reach the form even while a button has focus.
            Case Keys.Left, Keys.PageUp : ShowAt(mPos - 1)
            Case Keys.Right, Keys.PageDown : ShowAt(mPos + 1)
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub ZoomImage_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' A positive delta (wheel up) steps back, and any other value, zero included, steps
        ' forward.
        If e.Delta > 0 Then ShowAt(mPos - 1) Else ShowAt(mPos + 1)
    End Sub

    Private Sub InitializeComponent()
        Me.pbImage = New System.Windows.Forms.PictureBox
        Me.bt이전 = New System.Windows.Forms.Button
        Me.bt다음 = New System.Windows.Forms.Button
        Me.lb파일 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.pbImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImage.Location = New System.Drawing.Point(0, 0)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(800, 560)
        Me.pbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.lb파일.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb파일.Location = New System.Drawing.Point(8, 572)
        Me.lb파일.Name = "lb파일"
        Me.lb파일.Size = New System.Drawing.Size(620, 20)
        Me.bt이전.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt이전.Location = New System.Drawing.Point(636, 568)
        Me.bt이전.Name = "bt이전"
        Me.bt이전.Size = New System.Drawing.Size(75, 25)
        Me.bt이전.Text = "이전"
        Me.bt다음.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다음.Location = New System.Drawing.Point(717, 568)
        Me.bt다음.Name = "bt다음"
        Me.bt다음.Size = New System.Drawing.Size(75, 25)
        Me.bt다음.Text = "다음"
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pbImage, Me.lb파일, Me.bt이전, Me.bt다음})
        Me.KeyPreview = True
        Me.Name = "ZoomImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "사진"
        Me.ResumeLayout(False)
    End Sub

End Class
