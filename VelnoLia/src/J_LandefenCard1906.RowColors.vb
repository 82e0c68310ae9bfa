Partial Public Class J_LandefenCard1906
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Repaints every row before overlaying the active row, so each call costs rows times columns.
	''' </summary>
	Private Sub zvu()
		Dim _r, _c1, _c As Integer
		Dim zcl As Integer = fpS.ActiveRowIndex
		Dim zc2 As Integer = fpS.ActiveColumnIndex
		Try
			' In VB, And binds tighter than Or, and neither short-circuits, so all three cells are
			' always read; e.g. a row whose 정책유형 is "지역" still takes the first branch when 성분이(가)
			' is not "함유되어있으면".
			For _r = 0 To fpS.RowCount - 1
				'제외값
				If fpS.Cells(_r, zrt.pos("정책유형", True, True)).Text <> "지역" And fpS.Cells(_r, zrt.pos("제외상품군", True, True)).Text <> "전성분" Or fpS.Cells(_r, zrt.pos("성분이(가)", True, True)).Text <> "함유되어있으면" Then
					For _c = zsf To fpS.ColumnCount - 1
						If fpS.Cells(_r, _c).BackColor <> zss And fpS.Cells(_r, _c).BackColor <> zsv Then
							fpS.Cells(_r, _c).BackColor = zss
						End If
					Next
				Else
					For _c = zsf To fpS.ColumnCount - 1
						If fpS.Cells(_r, _c).BackColor <> zss And fpS.Cells(_r, _c).BackColor <> zsv Then
							fpS.Cells(_r, _c).BackColor = Drawing.Color.White
						End If
					Next
				End If
				' The 구분 column ends every row white, whatever the branch above set.
				fpS.Cells(_r, zrt.pos("구분", True, True)).BackColor = Drawing.Color.White
			Next
			If zc2 > -1 And zc2 < zsf Then
				fp.FocusRenderer = Nothing
			Else
				fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(Drawing.ColorTranslator.FromHtml("#EBECB4"), 2)
			End If
			' Runs before the active-row pass so that its lighter shade is then overwritten on the
			' current row.
			For _c1 = 0 To zsn
				For _r = 0 To fpS.RowCount - 1
					fpS.Cells(_r, _c1).BackColor = Drawing.ColorTranslator.FromHtml("#BDBBFF")
				Next
			Next
			For _c = 0 To zsn
				fpS.Cells(zcl, _c).BackColor = Drawing.ColorTranslator.FromHtml("#A29FFD")
			Next
			For _c = zsf To fpS.ColumnCount - 1
				'제외값
				If fpS.Cells(zcl, zrt.pos("정책유형", True, True)).Text <> "지역" And fpS.Cells(zcl, zrt.pos("제외상품군", True, True)).Text <> "전성분" Or fpS.Cells(zcl, zrt.pos("성분이(가)", True, True)).Text <> "함유되어있으면" Then
					fpS.Cells(zcl, _c).BackColor = zsu
					fp.FocusRenderer = Nothing
				Else
					If fpS.Cells(zcl, _c).BackColor <> zss And fpS.Cells(zcl, _c).BackColor <> zsv Then
						fpS.Cells(zcl, _c).BackColor = zsu
					End If
				End If

			Next
			' Only columns past zsn reach the locking rules.
			If zc2 > zsn Then
				'예외값 수정불가
				If fpS.Cells(zcl, zrt.pos("정책유형", True, True)).Text <> "성분" Or (fpS.Cells(zcl, zrt.pos("포함제외", True, True)).Text <> "포함" And fpS.Cells(zcl, zrt.pos("포함제외", True, True)).Text <> "제외") Then
					fpS.Cells(zcl, zc2).Locked = True
					fp.FocusRenderer = Nothing
				Else
					If fpS.Cells(zcl, zc2).BackColor <> zss And fpS.Cells(zcl, zc2).BackColor <> zsv Then
						fpS.Cells(zcl, zc2).Locked = False
						fpS.Cells(zcl, zc2).BackColor = Drawing.Color.White
					Else
						fp.FocusRenderer = Nothing
					End If
				End If
			End If
			' Checked last, so a 상품명 column header in header row 1 unlocks the cell even if it was
			' locked above.
			If fpS.ColumnHeader.Cells(1, zc2).Text = "상품명" Then
				fpS.Cells(zcl, zc2).Locked = False
				fpS.Cells(zcl, zc2).BackColor = Drawing.Color.White
				fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(Drawing.ColorTranslator.FromHtml("#D9D9FF"), 2)
			End If
		Catch ex As Exception
			' Any exception stops the repaint partway, and colours already set stay as they are.
			MsgBox("#DAECEBEAE8ECEAEBEFE4EFE1EDE9EA9567E5E0F06DECEA")
		End Try
	End Sub

End Class
