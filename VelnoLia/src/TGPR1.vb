Option Strict Off
Option Explicit On

Imports FarPoint.Excel
Imports VB = Microsoft.VisualBasic

Partial Public Class TGPR
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Only column 0 of each row is read, as text, to decide hFlag.
	''' </summary>
	Private anqv(,) As Object
	
	''' <summary>
	''' Each element is indexed 0 to 4: the code passed to MainUt.KSTR2, the key for
	''' DBUtil.GuraeRead, two amounts that are summed, and a text string.
	''' </summary>
	Private al금액거래 As System.Collections.ArrayList
	
	Private mFpDB유틸 As fp유틸
	
	''' <summary>
	''' b is set to 1 on entry and then passed on to F머리줄만들기; a is used only for the GuraeReadFast
	''' lookups.
	''' </summary>
	Private Sub anrj(ByVal a As System.Data.OleDb.OleDbConnection, ByRef b As Integer)
		Dim nQty As Integer
		Dim astr As String
		Dim gname As String
		
		Dim jj As Integer
		Dim nChulGum As Decimal
		Dim nAddGum As Decimal
		Dim ni As Integer
		Dim hFlag As Boolean
		Dim i, rowno As Integer
		Dim es As Integer
		Dim dd As Date
		
		
		If True Then
			
			b = 1
			
			' Grows the sheet and takes the new last index, so each call adds exactly one row; a
			' RowCount of 3 becomes 4 and rowno is 3.
			FpsDB.RowCount = FpsDB.RowCount + 1
			rowno = FpsDB.RowCount - 1
			
			FpsDB.Cells(rowno, mFpDB유틸.pos("V", True, True)).Value = True
			FpsDB.Cells(rowno, mFpDB유틸.pos("날짜", True, True)).Text = mDate
			FpsDB.Cells(rowno, mFpDB유틸.pos("전표", True, True)).Text = CStr(mJunNo)
			FpsDB.Cells(rowno, mFpDB유틸.pos("내역", True, True)).Text = "계정"
			
			dd = util.CTOD(mDate)
			FpsDB.Cells(rowno, mFpDB유틸.pos("요일", True, True)).Text = CStr(dd.Year) & "/" & CStr(dd.Month) & "/" & CStr(dd.Day) & "/" & util.YOIL(dd, False) & ""
			
			
			' es decides whether jj or nQty is used as the lookup key below.
			es = FpS전표.Cells(0, f.pos("MH_ESCD", True, True)).Value
			jj = FpS전표.Cells(0, f.pos("MH_JJCD", True, True)).Value
			nQty = FpS전표.Cells(0, f.pos("MH_VHCD", True, True)).Value
			' For es 22, 23, 28 or 31 the key is jj, otherwise nQty; a key of zero or less leaves
			' those columns untouched.
			If es = 22 Or es = 23 Or es = 28 Or es = 31 Then
				
				If jj > 0 Then
                    FpsDB.Cells(rowno, mFpDB유틸.pos("거", True, True)).Text = CStr(DBUtil.GuraeReadFast(a, "HFVADD", jj, False, False))
					FpsDB.Cells(rowno, mFpDB유틸.pos("래", True, True)).Text = CStr(DBUtil.GuraeReadFast(a, "HFVADD1", jj, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("처", True, True)).Text = CStr(DBUtil.GuraeReadFast(a, "HFVADD2", jj, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("거", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("거", True, True)).Text & " " & CStr(DBUtil.GuraeReadFast(a, "HFVADD3", jj, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("래", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("래", True, True)).Text & " " & CStr(DBUtil.GuraeReadFast(a, "HFVADD4", jj, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("처", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("처", True, True)).Text & " " & CStr(DBUtil.GuraeReadFast(a, "HFVADD5", jj, False, False))
				End If
			Else
				If nQty > 0 Then
                    FpsDB.Cells(rowno, mFpDB유틸.pos("거", True, True)).Text = CStr(DBUtil.GuraeReadFast(a, "HFVADD", nQty, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("래", True, True)).Text = CStr(DBUtil.GuraeReadFast(a, "HFVADD1", nQty, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("처", True, True)).Text = CStr(DBUtil.GuraeReadFast(a, "HFVADD2", nQty, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("거", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("거", True, True)).Text & " " & CStr(DBUtil.GuraeReadFast(a, "HFVADD3", nQty, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("래", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("래", True, True)).Text & " " & CStr(DBUtil.GuraeReadFast(a, "HFVADD4", nQty, False, False))
                    FpsDB.Cells(rowno, mFpDB유틸.pos("처", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("처", True, True)).Text & " " & CStr(DBUtil.GuraeReadFast(a, "HFVADD5", nQty, False, False))
                End If
			End If
			
            FpsDB.Cells(rowno, mFpDB유틸.pos("계", True, True)).Text = lb입금액값
            FpsDB.Cells(rowno, mFpDB유틸.pos("전", True, True)).Text = lb전잔액값
            FpsDB.Cells(rowno, mFpDB유틸.pos("잔", True, True)).Text = lb잔액값
            ' ni is never assigned, so F머리줄만들기 receives 0 for it.
            FpsDB.Cells(rowno, mFpDB유틸.pos("금", True, True)).Text = F머리줄만들기(b, es, nQty, jj, ni)
            FpsDB.Cells(rowno, mFpDB유틸.pos("액", True, True)).Text = util.STRT(FpsDB.Cells(rowno, mFpDB유틸.pos("액", True, True)).Text, "", "계정" & util.PSTR(1))
			
			' hFlag is true when any anqv row gives util.drAT a positive result, and only then is
			' each item's text astr added to its 액 column.
			hFlag = False
			For i = 0 To anqv.GetUpperBound(0)
				If util.drAT("계정", anqv(i, 0).ToString, False) > 0 Then
					hFlag = True
					Exit For
				End If
			Next 
			
			For i = 0 To al금액거래.Count - 1
				
				' With Option Strict Off these late-bound elements are converted implicitly, so a
				' non-numeric entry throws here.
				es = al금액거래(i)(0)
				jj = al금액거래(i)(1)
                nChulGum = al금액거래(i)(2)
				nAddGum = al금액거래(i)(3)
                astr = al금액거래(i)(4)
				
				
                If jj > 0 Then
                    gname = CStr(DBUtil.GuraeRead("ESCD" & "", jj, False, False))
                Else
                    gname = ""
                End If
                FpsDB.Cells(rowno, mFpDB유틸.pos("액" & "" & CStr(i + 1), True, True)).Text = "" & MainUt.KSTR2(es, 0D) & "" & gname & "" & util.StrIF(hFlag, astr, "")

                ' When cfgGITEM_EXT is 1, the item total is appended to the column named only by
                ' its number.
                If config.cfgGITEM_EXT = 1 Then
                    FpsDB.Cells(rowno, mFpDB유틸.pos("" & CStr(i + 1), True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("" & CStr(i + 1), True, True)).Text & "" & util.TRA(nChulGum + nAddGum, config.xxPICGUM, "", -1, -1).Trim
                End If

                ' The amount is nChulGum + nAddGum, formatted with config.xxPICGUM; 1000 and 500
                ' give 1500.
                FpsDB.Cells(rowno, mFpDB유틸.pos("잔" & "" & CStr(i + 1), True, True)).Text = util.TRA(nChulGum + nAddGum, config.xxPICGUM, "", -1, -1)
				
				' A single item with no name and no text adds nothing; otherwise the summaries
				' build up in the 주 column, one per item.
				If gname.Trim <> "" Or astr.Trim <> "" Or al금액거래.Count > 1 Then
					If util.drAT("", gname, False) > 0 Then
						astr = util.STRT(astr, "", "")
					End If
                    FpsDB.Cells(rowno, mFpDB유틸.pos("주", True, True)).Text = FpsDB.Cells(rowno, mFpDB유틸.pos("주", True, True)).Text & "" & MainUt.KSTR2(es, 0D) & "" & (gname & "" & astr).Trim & "" & util.TRA(nChulGum + nAddGum, config.xxPICGUM, "", -1, -1).Trim & ""
				End If
			Next 
		End If
	End Sub
End Class
