''' <summary>
''' Barcode test window of the barcode screen: draws the typed text as Code 39 or Code 128 through
''' BarcodeLib so the printer output can be compared.
''' </summary>
Public Class Test_Bar129
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The five controls are created and placed in InitializeComponent; tb내용 holds the text to
    ''' encode and cb종류 picks the symbology.
    ''' </summary>
    Friend WithEvents tb내용 As System.Windows.Forms.TextBox
    Friend WithEvents cb종류 As System.Windows.Forms.ComboBox
    Friend WithEvents bt생성 As System.Windows.Forms.Button
    Friend WithEvents pb바코드 As System.Windows.Forms.PictureBox
    Friend WithEvents lb결과 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tb내용 = New System.Windows.Forms.TextBox
        Me.cb종류 = New System.Windows.Forms.ComboBox
        Me.bt생성 = New System.Windows.Forms.Button
        Me.pb바코드 = New System.Windows.Forms.PictureBox
        Me.lb결과 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.tb내용.Name = "tb내용"
        Me.tb내용.Location = New System.Drawing.Point(12, 12)
        Me.tb내용.Size = New System.Drawing.Size(220, 21)
        Me.Controls.Add(Me.tb내용)
        Me.cb종류.Name = "cb종류"
        Me.cb종류.Location = New System.Drawing.Point(238, 12)
        Me.cb종류.Size = New System.Drawing.Size(100, 20)
        Me.Controls.Add(Me.cb종류)
        Me.bt생성.Name = "bt생성"
        Me.bt생성.Location = New System.Drawing.Point(344, 10)
        Me.bt생성.Size = New System.Drawing.Size(60, 24)
        Me.bt생성.Text = "생성"
        Me.Controls.Add(Me.bt생성)
        Me.pb바코드.Name = "pb바코드"
        Me.pb바코드.Location = New System.Drawing.Point(12, 44)
        Me.pb바코드.Size = New System.Drawing.Size(392, 160)
        Me.Controls.Add(Me.pb바코드)
        Me.lb결과.Name = "lb결과"
        Me.lb결과.Location = New System.Drawing.Point(12, 210)
        Me.lb결과.Size = New System.Drawing.Size(392, 18)
        Me.lb결과.Text = ""
        Me.Controls.Add(Me.lb결과)
        Me.ClientSize = New System.Drawing.Size(416, 236)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Test_Bar129"
        Me.Text = "바코드 테스트"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Test_Bar129_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cb종류.DropDownStyle = ComboBoxStyle.DropDownList
        cb종류.Items.AddRange(New String() {"CODE39", "CODE128"})
        ' Index 0 is CODE39, so it is the default, and bt생성_Click maps index 1 to CODE128 and
        ' every other index to CODE39.
        cb종류.SelectedIndex = 0
        tb내용.Text = "1234567890"
    End Sub

    Private Sub bt생성_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt생성.Click
        Dim b As New BarcodeLib.Barcode
        b.IncludeLabel = True
        ' The barcode takes the picture box's size, so the image is drawn at 392 by 160.
        b.Width = pb바코드.Width
        b.Height = pb바코드.Height
        Try
            pb바코드.Image = b.Encode(If(cb종류.SelectedIndex = 1, BarcodeLib.TYPE.CODE128, BarcodeLib.TYPE.CODE39), tb내용.Text)
            lb결과.Text = b.EncodedValue.Length & " modules"
        Catch ex As Exception
            ' When Encode throws, the previous image is cleared so a stale barcode is not left
            ' beside the error text.
            pb바코드.Image = Nothing
            lb결과.Text = ex.Message
        End Try
    End Sub
End Class
