Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmDM
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Gate for Timer2: while pdp is False every tick does nothing.
	''' </summary>
	Dim pdp As Boolean
	
	Private Sub bt액셀출력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt액셀출력.Click
        ' The combo texts are read fresh on each click, so the export always follows the current
        ' combo choices.
        pdj(0) = ComboBox1.Text : pdj(1) = ComboBox2.Text : pdj(2) = ComboBox3.Text : pdj(3) = ComboBox4.Text : pdj(4) = ComboBox5.Text

		Dim i, c, ee As Integer
		Dim fm As New frmPRINT
		ReDim fm.spFIELD(4, 2)
        ' One row per output column: the chosen column name in the first slot, the other two slots
        ' empty.
        fm.spFIELD = New String(,) {{pdj(0), "", ""}, {pdj(1), "", ""}, {pdj(2), "", ""}, {pdj(3), "", ""}, {pdj(4), "", ""}}
		fm.spEXTEND = New String(,) {}
		fm.Text = "DM ???"
		fm.Title = "DM"
		fm.c환경폭디폴트 = "UTF-8"
		fm.fp정의(False, True)
		' The grid is cleared after fp정의 so that it holds only the rows copied below.
		fm.fpS.RowCount = 0
		
		Dim x, y As Integer
		For y = 0 To fpS.RowCount - 1
            ' ee is the number of labels wanted for this row, read by drVAL from a column found by
            ' name.
            ee = drVAL(fpS.Cells(y, pdr.pos("???", True, True)).Text, True)
			' Only rows ticked in column 0 with a count of at least 1 are exported, and each is
			' repeated ee times, so a count of 3 gives three identical rows.
			If fpS.Cells(y, 0).Value = True And ee >= 1 Then
				For i = 1 To ee
                    With fm.fpS : .RowCount += 1
                        x = fm.fpS.RowCount - 1
                        For c = 0 To fm.fpS.ColumnCount - 1
                            ' One column name leaves its cell empty, another passes the text
                            ' through STRT twice with "[" and then "]", and every other name
                            ' copies the cell text unchanged.
                            Select Case pdj(c)
                                Case "??"
                                Case "?????"
                                    fm.fpS.Cells(x, c).Text = STRT(STRT(fpS.Cells(y, pdr.pos(pdj(c), True, True)).Text, "[", ""), "]", "")
                                Case Else
                                    fm.fpS.Cells(x, c).Text = fpS.Cells(y, pdr.pos(pdj(c), True, True)).Text
                            End Select
                        Next c
                    End With
				Next i
			End If
		Next y
		
		' With nothing selected a SIGN message is shown and the print form is never displayed.
		If fm.fpS.RowCount = 0 Then fm.Dispose() : SIGN("??????", 2, "????", True, False, True) : Exit Sub
		' The print form is registered in config.al독립폼 only once it has rows to show.
		config.al독립폼.Add(New Object() {fm, ""})
		fm.Show()
		
	End Sub
	
	
	Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
		If pdp = True Then
			' This setting stops the tick before the timer is touched, so the timer keeps running.
			If config.x외부거래처연동금지 = True Then Exit Sub
			' The timer is off while the query is built and run, and it is switched back on at the
			' end.
			Timer2.Enabled = False
			If config.x외부거래처코드.Count > 0 Then
				Dim sel As String : sel = "select * from "
				For i As Integer = 0 To config.x외부거래처코드.Count - 1
					' Each partner code is added as a table name followed by a comma and a space,
					' and drLEFT then cuts the last two characters.
					sel = sel & config.x외부거래처코드(i) & ", "
				Next i
				sel = drLEFT(sel, sel.Length - 2) & " "
				' The WHERE literal depends on config.XDB: MSSQL compares against a space-padded
				' value, and other databases compare against a single space.
				If config.XDB = "MSSQL" Then
					sel = sel & " where ???????????='     '     "
				Else
					sel = sel & " where ???????????=' ' "
				End If
				' The code list is emptied before pej runs, so each set of codes is queried once
				' and later ticks skip until new codes are added.
				config.x외부거래처코드 = New System.Collections.ArrayList
				pej(sel)
			End If
			Timer2.Enabled = True
		End If
	End Sub
	
	Private Sub bt검색결과삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색결과삭제.Click
		' The count label is refreshed only when the user answers Yes, and it then shows 0.
		If MsgBox("?????? ???????.", MsgBoxStyle.YesNo, "?????") = MsgBoxResult.Yes Then fpS.RowCount = 0 : lb검색갯수.Text = "?????: " & fpS.RowCount
	End Sub
	
	Private Sub Fp낱개여백_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp낱개여백.CellClick
    End Sub
	
	''' <summary>
	''' Both text boxes share this handler, so an edit in either one saves both values under LABELDM
	''' and IMAGEDM on every change.
	''' </summary>
	Private Sub tbDM내용_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDM라벨내용.TextChanged, tbDM이미지내용.TextChanged
		Call cfg("LABELDM", tbDM라벨내용.Text)
		Call cfg("IMAGEDM", tbDM이미지내용.Text)
	End Sub
End Class
