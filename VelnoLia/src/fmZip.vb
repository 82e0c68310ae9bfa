Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb


''' <summary>
''' Lists postal codes matching a search text and holds the dialog open until the user confirms or
''' cancels; the caller reads the outcome from DialogResult.
''' </summary>
Public Class fmZip

    ''' <summary>
    ''' Holds the search text. The constructor sets it, Load copies it into the search box, and each
    ''' search reloads it from that box.
    ''' </summary>
    Private FindStr As String = ""

    ''' <summary>
    ''' Keeps the caller's text so that the first search, run when the form is shown, starts from
    ''' it.
    ''' </summary>
    Sub New(ByVal FindStr As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FindStr = FindStr
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hides the form until Shown has run the first search, so the grid does not appear empty
        ' first.
        Me.Visible = False

        Me.tbFindStr.Text = FindStr

    End Sub

    Private Sub Form1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Searches before the form becomes visible. If nothing matches, FindStrEx closes the form,
        ' so the user never sees an empty list.
        Call FindStrEx()
        Me.Visible = True
        Application.DoEvents()
        Domisol()
    End Sub

    Private Sub btFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind.Click
        Call FindStrEx()
    End Sub

    Private Sub btSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelect.Click
        Call SelectOK()
    End Sub

    ''' <summary>
    ''' Searches by zip region, district and street name. The grid gets one row per distinct code
    ''' and name combination, with the lowest bunji value in that group.
    ''' </summary>
    Private Sub FindStrEx()
        FindStr = Me.tbFindStr.Text

        With Me.dgvList

            Dim searchStr As String = "" '조회조건

            Dim conn As New OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\DATABASE\Zip.mdb")
            ' Opens the connection outside the Try, so any open failure reaches the caller instead
            ' of the message box below.
            conn.Open()

            Dim comm As OleDbCommand
            Dim reader As OleDbDataReader = Nothing
            Dim objTable As DataTable

            Try
                If conn.State = ConnectionState.Open Then

                    searchStr = "SELECT zip, sido, gugun, rname, min(bunji) FROM [ZIP]  WHERE [SIDO] LIKE ? OR [GUGUN] LIKE ? OR [RNAME] LIKE ? GROUP BY [zip], [SiDo], [GUGUN], [RNAME] order by [SiDo], [GUGUN], [RNAME]"

                    comm = New OleDbCommand(searchStr, conn)
                    ' OLE DB ignores parameter names and binds the three values to the ? marks in
                    ' order. With the text "abc", each value is "%abc%". With empty text, each is
                    ' "%%", which matches every non-null value.
                    comm.Parameters.AddWithValue("@sido", "%" & FindStr & "%")
                    comm.Parameters.AddWithValue("@gugun", "%" & FindStr & "%")
                    comm.Parameters.AddWithValue("@rname", "%" & FindStr & "%")
                    reader = comm.ExecuteReader()

                    objTable = New DataTable("ZIP")
                    objTable.Load(reader)

                    ' Renames the columns by position, so this order must follow the SELECT list.
                    objTable.Columns(0).ColumnName = "우편번호"
                    objTable.Columns(1).ColumnName = "시도"
                    objTable.Columns(2).ColumnName = "구군"
                    objTable.Columns(3).ColumnName = "지역명"
                    objTable.Columns(4).ColumnName = "번지"

                    ' With no matches the grid is left as it was and the dialog closes without a
                    ' result.
                    If objTable.Rows.Count > 0 Then

                        .DataSource = objTable

                        If .Rows.Count > 0 Then
                            .Rows(0).Selected = True
                        End If

                        ' These widths add up to 540, which fits inside the 550-wide grid.
                        .Columns("우편번호").Width = 70
                        .Columns("시도").Width = 75
                        .Columns("구군").Width = 100
                        .Columns("지역명").Width = 200
                        .Columns("번지").Width = 95

                    Else
                        Me.Close()
                    End If

                Else

                    MessageBox.Show("데이터베이스 연결 작업에 실패 하였습니다!")

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            Finally
                If reader IsNot Nothing Then reader.Close()
                conn.Dispose()
            End Try
        End With

    End Sub

	Private Sub btCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancle.Click
		Call SelectCancle()
	End Sub

	Private Sub SelectOK()
		' Setting DialogResult on a form shown with ShowDialog closes it and returns this value.
		Me.DialogResult = DialogResult.OK
	End Sub

	Private Sub SelectCancle()
		Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub tbFindStr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbFindStr.KeyPress
		' Enter runs a search only when there is text. Enter in an empty box moves focus to the
		' grid instead. Handled stops the key from reaching the text box.
		If e.KeyChar = Chr(13) And tbFindStr.Text <> "" Then
			e.Handled = True
			Call FindStrEx()
		ElseIf e.KeyChar = Chr(&HD) Then
			e.Handled = True
			Me.dgvList.Focus()
		End If
	End Sub

    Private Sub dgvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvList.KeyDown
        ' Marking Enter as handled stops the grid's default move to the next row, so the selected
        ' row stays chosen while focus goes to the address box.
        If e.KeyCode = Keys.Enter Then
            If Me.dgvList.SelectedCells(0).RowIndex < 0 Then
                Exit Sub
            Else
                e.Handled = True
                Me.tbJusoE.Focus()
            End If
        ElseIf e.KeyCode = Keys.Tab Then
            Me.tbJusoE.Focus()
        End If
    End Sub

	Private Sub tbJusoE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbJusoE.KeyPress
		' Enter in the address box confirms the dialog.
		If e.KeyChar = Chr(13) Then
			e.Handled = True
			Call SelectOK()
		ElseIf e.KeyChar = Chr(&HD) Then
			e.Handled = True
			Me.tbFindStr.Focus()
		End If
	End Sub

	Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		Call DrawNewBorder()
	End Sub

	Private Sub DrawNewBorder()
		' Paints directly on the form on every Paint event. nWidth and nHeight are the size minus
		' a fixed amount per border style. For example, with FixedToolWindow and a width of 582,
		' nWidth is 576. Styles not listed here leave both values at 0.
		Dim objCanvas As Graphics = Me.CreateGraphics()

		Dim nWidth, nHeight As Integer

		Select Case Me.FormBorderStyle
			Case Windows.Forms.FormBorderStyle.Sizable '사이즈조절가능
				nWidth = Me.Size.Width - 8
				nHeight = Me.Size.Height - 34
			Case Windows.Forms.FormBorderStyle.FixedToolWindow  '사이즈조절불가
				nWidth = Me.Size.Width - 6
				nHeight = Me.Size.Height - 24
			Case Windows.Forms.FormBorderStyle.SizableToolWindow '사이즈조절가능
				nWidth = Me.Size.Width - 8
				nHeight = Me.Size.Height - 26
			Case Windows.Forms.FormBorderStyle.None
				nWidth = Me.Size.Width - 1
				nHeight = Me.Size.Height - 1
			Case Windows.Forms.FormBorderStyle.FixedDialog
				nWidth = Me.Size.Width - 6
				nHeight = Me.Size.Height - 32
			Case Windows.Forms.FormBorderStyle.Fixed3D
				nWidth = Me.Size.Width - 10
				nHeight = Me.Size.Height - 36
		End Select

		Dim imgLT As Bitmap = My.Resources.grayLT
		Dim imgRT As Bitmap = My.Resources.grayRT
		Dim imgLB As Bitmap = My.Resources.grayLB
		Dim imgRB As Bitmap = My.Resources.grayRB
		Dim imgL As Bitmap = My.Resources.grayL
		Dim imgR As Bitmap = My.Resources.grayR
		Dim imgT As Bitmap = My.Resources.grayT
		Dim imgB As Bitmap = My.Resources.grayB
		Dim imgBody As Bitmap = My.Resources.grayBody

		' Draws the four 40x40 corners, stretches the edge images between them, and then fills the
		' inside with the body image.
		objCanvas.DrawImage(imgLT, New Rectangle(0, 0, 40, 40))
		objCanvas.DrawImage(imgRT, New Rectangle(nWidth - 40, 0, 40, 40))
		objCanvas.DrawImage(imgT, New Rectangle(39, 0, nWidth - 65, 40))
		objCanvas.DrawImage(imgL, New Rectangle(0, 40, 40, nHeight - 65))

		objCanvas.DrawImage(imgLB, New Rectangle(0, nHeight - 40, 40, 40))
		objCanvas.DrawImage(imgR, New Rectangle(nWidth - 40, 40, 40, nHeight - 65))
		objCanvas.DrawImage(imgRB, New Rectangle(nWidth - 40, nHeight - 40, 40, 40))
		objCanvas.DrawImage(imgB, New Rectangle(39, nHeight - 40, nWidth - 65, 40))

		objCanvas.DrawImage(imgBody, New Rectangle(39, 39, nWidth - 65, nHeight - 65))

		' Each bitmap is a copy of a resource made for this one paint, so all of them are disposed
		' once drawn.
		imgBody.Dispose()
		imgLT.Dispose()
		imgRT.Dispose()
		imgLB.Dispose()
		imgRB.Dispose()
		imgL.Dispose()
		imgR.Dispose()
		imgT.Dispose()
		imgB.Dispose()
		objCanvas.Dispose()


	End Sub


    ''' <summary>
    ''' KeyPreview is set on the form, so this runs for keys pressed in any of its controls, before
    ''' that control handles them.
    ''' </summary>
    Private Sub fmZip_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call KeySound()
    End Sub
End Class
