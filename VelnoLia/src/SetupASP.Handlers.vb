Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a shortcut file named 닥터넷 업데이터.lnk inside the special folder that WshShell returns
    ''' for the key "Talbottom", then writes it with Save. The target is the bare name Updater.exe,
    ''' while the icon is taken from index 0 of MagicStart.exe in the folder passed in.
    ''' </summary>
    Public Function F업데이터바로가기링크(ByVal lb설치폴더 As String) As Boolean


        Dim sLinkFile As String
        Dim oWSHShell As New IWshRuntimeLibrary.WshShell
        Dim oShellLink As IWshRuntimeLibrary.IWshShortcut

        sLinkFile = oWSHShell.SpecialFolders.Item("Talbottom").ToString
        oShellLink = CType(oWSHShell.CreateShortcut(sLinkFile & "\닥터넷 업데이터.lnk"), IWshRuntimeLibrary.IWshShortcut)

        With oShellLink
            .TargetPath = "Updater.exe"
            .IconLocation = lb설치폴더 & "\MagicStart.exe, 0"
            ' WindowStyle 1 makes the shortcut open the program in a normal window.
            .WindowStyle = 1
            .Description = "업데이터바로가기"
            .Save()
        End With

        Return True

    End Function

    ''' <summary>
    ''' Each product-key box holds four characters. Once a box is full, focus moves on and the next
    ''' box's text is selected, so typing replaces it. Trim means spaces don't count toward the
    ''' four.
    ''' </summary>
    Private Sub tb제품번호1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제품번호1.TextChanged
        If tb제품번호1.Text.Trim.Length = 4 Then
            tb제품번호2.SelectAll()
            tb제품번호2.Focus()
        End If
    End Sub

    Private Sub tb제품번호2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제품번호2.TextChanged
        If tb제품번호2.Text.Trim.Length = 4 Then
            tb제품번호3.SelectAll()
            tb제품번호3.Focus()
        End If
    End Sub

    Private Sub tb제품번호3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제품번호3.TextChanged
        If tb제품번호3.Text.Trim.Length = 4 Then
            tb사업번호1.SelectAll()
            tb사업번호1.Focus()
        End If
    End Sub

    Private Sub tb사업번호1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사업번호1.TextChanged
        ' The length that moves focus on depends on ck개인용: 6 when it is checked and 3 otherwise.
        ' This matches the first part of a resident number or of a 3-2-5 business number.
        If tb사업번호1.Text.Trim.Length = IntIF(ck개인용.Checked, 6, 3) Then
            tb사업번호2.SelectAll()
            tb사업번호2.Focus()
        End If
    End Sub

    Private Sub tb사업번호2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사업번호2.TextChanged
        If ck개인용.Checked Then
            If tb사업번호2.Text.Trim.Length = 11 Then
                tb사업번호3.SelectAll()
                tb사업번호3.Focus()
            End If
        Else
            If tb사업번호2.Text.Trim.Length = 2 Then
                tb사업번호3.SelectAll()
                tb사업번호3.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The last part of a business number is complete at five characters, and focus then goes to
    ''' the company name box.
    ''' </summary>
    Private Sub tb사업번호3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사업번호3.TextChanged
        If tb사업번호3.Text.Trim.Length = 5 Then
            tb상호.SelectAll()
            tb상호.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Switches the registration layout. When checked, the first box grows to 157 pixels (34 + 123)
    ''' and the other two boxes are hidden, so one box takes the whole number. When unchecked, the
    ''' three narrow boxes are restored.
    ''' </summary>
    Private Sub ck개인용_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck개인용.CheckedChanged
        If ck개인용.Checked Then
            tb사업번호1.Width = 34 + 123
            tb사업번호2.Width = 75
            tb사업번호2.Left = 190

            tb사업번호2.Visible = False
            tb사업번호3.Visible = False

            lb사업번호.Text = "주민/외국인번호"
        Else
            tb사업번호1.Width = 34
            tb사업번호2.Width = 37
            tb사업번호2.Left = 147

            tb사업번호2.Visible = True
            tb사업번호3.Visible = True

            lb사업번호.Text = "사업자등록번호"
        End If
    End Sub

    ''' <summary>
    ''' The key check runs only when rd경영박사ERP is selected. If F제품번호인증 returns False, the page stays
    ''' as it is. Otherwise the selection and registration panels are hidden, and the install
    ''' folder, database and start button panels are shown.
    ''' </summary>
    Private Sub bt다음버튼_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다음버튼.Click

        If rd경영박사ERP.Checked Then
            If F제품번호인증() = False Then
                Exit Sub
            End If
        End If

        pn다음.Visible = False
        pn설치시작버튼.Visible = True
        pn페이지진행.Visible = False
        pb설치정보.Visible = True
        pn제품선택.Visible = False
        Pn제품등록.Visible = False
        pn프로그램설치폴더.Visible = True
        pn데이타베이스.Visible = True

    End Sub

    ''' <summary>
    ''' Restores the first page: product choice and registration are shown again, and the folder,
    ''' database and start panels are hidden.
    ''' </summary>
    Private Sub bt첫페이지로_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt첫페이지로.Click
        pn다음.Visible = True
        pn설치시작버튼.Visible = False
        pn페이지진행.Visible = False
        pn프로그램설치폴더.Visible = False
        pb설치정보.Visible = False
        pn제품선택.Visible = True
        Pn제품등록.Visible = True
        pn프로그램설치폴더.Visible = False
        pn데이타베이스.Visible = False
    End Sub

    ''' <summary>
    ''' Opens its own connection on each call and closes it before returning. An empty newData means
    ''' read, so an empty string can never be written through this function.
    ''' </summary>
    Function sv(ByVal cField As String, Optional ByVal newData As String = "")
        Dim cConn As New OleDb.OleDbConnection(ConnStr)
        Try
        cConn.Open()

        Dim Com As OleDb.OleDbCommand = cConn.CreateCommand()

        ' Only the first row is read. S_Type "C" gives a number through NullToNum. "D" gives a
        ' Boolean, which is True only for the text "1", so "0" or a null gives False. Any other
        ' type gives the text.
        If newData = "" Then
            Com.CommandText = "SELECT " & cField.ToUpper & ", S_Type, S_Data FROM Dr_Config WHERE " & cField.ToUpper & " IS NOT NULL"
            Dim dr As OleDb.OleDbDataReader = Com.ExecuteReader()

            With dr
                .Read()

                Select Case dr.Item("S_Type")
                    Case "C"
                        sv = NullToNum(.Item("S_Data"))
                    Case "D"
                        If NullToStr(.Item("S_Data")) = "1" Then
                            sv = True
                        Else
                            sv = False
                        End If
                    Case Else
                        sv = NullToStr(.Item("S_Data"))
                End Select
            End With

            dr.Close()
        Else
            ' newData goes into the SQL text as it is, so a text value must already carry its own
            ' quotes. If no row has the column set, a row is inserted; otherwise S_Data is updated
            ' in every row where that column is not null.
            Com.CommandText = "SELECT COUNT(*) FROM Dr_Config WHERE " & cField.ToUpper & " IS NOT NULL"

            If Com.ExecuteScalar = 0 Then
                Com.CommandText = "INSERT INTO Dr_Config (" & cField.ToUpper & ") VALUES (" & newData & ")"
            Else
                Com.CommandText = "UPDATE Dr_Config SET S_Data = " & newData & " WHERE " & cField.ToUpper & " IS NOT NULL"
            End If

            Com.ExecuteNonQuery()

        End If

        Finally
            cConn.Close()
        End Try

    End Function

    Private Sub cb클라우드_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb클라우드.SelectedIndexChanged
        ' Index 0 is the local server: the box is cleared and shown as plain text. Every other
        ' index masks the box with asterisks.
        If cb클라우드.SelectedIndex = 0 Then
            tb데이타소스.Text = ""
            tb데이타소스.PasswordChar = ""
        Else
            tb데이타소스.PasswordChar = "*"
        End If

        ' Indexes 1 to 3 fill in a fixed cloud host. Any higher index keeps the text already
        ' typed, now masked.
        Select Case cb클라우드.SelectedIndex
            Case 1
                Me.tb데이타소스.Text = "c1.socketstar.com"
            Case 2
                Me.tb데이타소스.Text = "c2.socketstar.com"
            Case 3
                Me.tb데이타소스.Text = "c3.socketstar.com"
        End Select
    End Sub
End Class
