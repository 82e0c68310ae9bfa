Public Class EQ_ITEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by bt중복등록_Click, from the name and specification boxes, just before DialogResult
    ''' becomes OK, so callers should read them only after an OK result.
    ''' </summary>
    Public ITEM As String
    Public GYU As String


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' One connection is created with the form and reused; each search opens and closes it.
    ''' </summary>
    Dim Conn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(config.ConnStr)
    Dim Cmd As System.Data.OleDb.OleDbCommand
    Dim Cb As System.Data.OleDb.OleDbCommandBuilder
    Dim Dr As System.Data.OleDb.OleDbDataReader

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

#End Region

    Private Sub EQ_ITEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If tb품명.Text.Trim() = "" Then
            MsgBox("품명을 입력해주시기 바랍니다.")
            tb품명.Focus()
            Exit Sub
        End If

        Dim li_cnt As Integer

        ListBox1.Items.Clear()

        Conn.Open()

        Try
        Cmd = Conn.CreateCommand

        ' With an empty specification the GYU pattern is "%%", which matches every GYU that is not
        ' null.
        Cmd.CommandText = "select * from EQ_ITEM_MNG where ITEM like ? and GYU like ?"
        ' OLE DB binds ? placeholders by position, so ITEM must be added before GYU; the parameter
        ' names are ignored.
        Cmd.Parameters.AddWithValue("@ITEM", "%" & tb품명.Text & "%")
        Cmd.Parameters.AddWithValue("@GYU", "%" & tb규격.Text & "%")
        Dr = Cmd.ExecuteReader

        Do While Dr.Read
            ListBox1.Items.Add(Dr.Item("ITEM") & ":" & Dr.Item("GYU") & ":" & Dr.Item("MAKER"))
            li_cnt = li_cnt + 1
        Loop
        Finally
        Conn.Close()
        End Try

        ' With any match, the user reviews the list and presses 적용 themselves; with none, the item
        ' is accepted at once.
        If li_cnt > 0 Then
            ListBox1.Items.Add("")
            ListBox1.Items.Add("위 목록은 비슷한 아이템 입니다.")
            ListBox1.Items.Add("입력하신 규격과 품명과 동일한 아이템이 없는 경우 " & Chr(13) & Chr(10) & "적용버튼을 눌러주시기 바랍니다.")
        Else
            bt중복등록_Click(sender, e)
        End If
    End Sub

    Private Sub bt중복등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt중복등록.Click
        ITEM = tb품명.Text
        GYU = tb규격.Text

        ' Setting DialogResult on a modal form closes it and ShowDialog returns this value.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
