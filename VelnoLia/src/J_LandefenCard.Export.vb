Imports System.Management.ManagementObjectSearcher
Imports System.IO
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class J_LandefenCard
	Inherits System.Windows.Forms.Form

	Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
		' Returns without doing anything when this check returns False.
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11700) = False Then Return
		Dim aa As Boolean
		Dim f1 As Form
		aa = False
		' Looks for an open form whose name matches; a visible match is activated and no second
		' window opens, while a hidden match is skipped.
		For Each f1 In My.Application.OpenForms
			If f1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135134) Then
				If f1.Visible = True Then
					aa = True
					MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135156))
					f1.Activate() : Exit Sub
				End If
			End If
		Next
		' aa is only set to True just before Exit Sub, so reaching this line always opens a new
		' J_History.
		If aa = False Then
			Dim f As New J_History
			f.사업자번호Autokey = n사업자번호키
			f.Show()
		End If
	End Sub

	Private Sub cb카드명_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb카드명.SelectedIndexChanged
		lb건수.Text = ""
		lb합계.Text = ""
		lb취소합계.Text = ""
		lb취소건수.Text = ""
		' Clearing the rows keeps the previous card's lines from showing beside the emptied
		' totals.
		fpS.RowCount = 0
	End Sub

	Private Sub btn도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn도움말.Click
		Dim f As New QNAhelp
		f.url = UtilWebService.url_Help(3160)
		f.Show()
	End Sub

	''' <summary>
	''' Returns False without exporting when the .NET check or the download check fails, or when
	''' saving fpCopy throws; otherwise it saves fpCopy as XML to f02, runs the program at path on
	''' it, deletes f02 and opens f04.
	''' </summary>
	Private Function F엑셀내보내기() As Boolean
		If C닷넷버전.닷넷46이상체크() = False Then Return False
		Dim hh As Integer, s내용 As String
		s내용 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135188)
		Dim path As String = zkh & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135222) & s내용
		If J_config.xml_convert_다운로드() = False Then Return False
		Dim SignForm As New frmSIGN
		' The form returned by util.SIGN replaces the one just created and must be closed on both
		' the error path and the success path.
		SignForm = util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135240), -1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135268), False, False, True)
		' DoEvents lets the signing form paint before the long work starts.
		Application.DoEvents() : Cursor = Cursors.WaitCursor
		Dim 셀갯수 As Integer = fpS.ColumnCount - 1
		Dim ff14b As New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135288), 14, FontStyle.Bold), ff10B As New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135296), 10, FontStyle.Bold)
		If is엑셀헤더표시 = True Then
			' hh is never assigned, so it is 0. Inserting at row 0 pushes the data down; with one
			' header row that is 4 rows: title in row 0 and header text in row 2.
			fpCopyS.Rows.Add(0, 3 + fp.Sheets(hh).ColumnHeader.RowCount)
			' Spanning every column lets the centred title sit across the whole sheet.
			fpCopyS.Cells(0, 0).ColumnSpan = fpCopyS.ColumnCount
			fpCopyS.Cells(0, 0).Font = ff10B
			fpCopyS.Rows(0).CellType = util_Farpoint.TxtCell
			fpCopyS.Cells(0, 0).HorizontalAlignment = CellHorizontalAlignment.Center
			If rb여신.Checked Then
				fpCopyS.Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135304) & lb여신아이디.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135320) & dt1.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135326) & dt2.Text
			Else
				fpCopyS.Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135332) & cb카드명.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135348) & dt1.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135354) & dt2.Text
			End If
			For nn As Integer = 0 To fpCopyS.ColumnCount - 1
				fpCopyS.Cells(2 + hh, nn).CellType = util_Farpoint.TxtCell
				fpCopyS.Cells(2 + hh, nn).Text = fp.Sheets(hh).ColumnHeader.Cells(hh, nn).Text
			Next
		End If

		Dim f70 As String = util.F엑셀파일저장폴더()
		' f02 and f04 share this base name and differ only in their suffixes.
		Dim f01 As String = f70 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135360) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135372))
		Dim f02 As String, f04 As String = f01 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135416)
		f02 = f01 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135404)
		Dim saved As Boolean
		' Grid lines are printed only when the configured number equals 1.
		Try : fpCopyS.PrintInfo.ShowGrid = (util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135428), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135450), "") = 1)
			fpCopyS.PrintInfo.ShowRowHeaders = False : fpCopyS.PrintInfo.ShowColumnHeaders = False
			saved = SpreadSerializer.SaveXml(fpCopy, f02, False)
		Catch ex As Exception
			' The cursor and signing form are reset here because the normal cleanup below is
			' skipped by the early return.
			Cursor = Cursors.Arrow : SignForm.Close() : util.F에러리포트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135456) & ex.Message, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135472), False)
			MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135506) & ex.Message) : Return False
		End Try
		If saved = False Then
			Cursor = Cursors.Arrow : SignForm.Close()
			MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2135506)) : Return False
		End If
		Dim v As Object
		' WaitForExit blocks the UI until the program ends, so f02 is not deleted while it is
		' still being read.
		v = Process.Start(path, f02) : v.WaitForExit()
		' A failed delete is ignored so the result file still opens.
		Try : IO.File.Delete(f02) : Catch ex As Exception : End Try
		util.F엑셀실행(f04)
		Cursor = Cursors.Arrow : SignForm.Close()
		Return True
	End Function

End Class
