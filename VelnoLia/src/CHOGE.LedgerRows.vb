Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class CHOGE
	Inherits System.Windows.Forms.Form
	
	'프린트 SPREAD 행번호
	Dim 콘테이터 As Decimal
	'프린트 SPREAD 열번호-요양
	Dim line As Decimal
	
	'간호사 변수
	Dim buff1 As String
	'수가명 변수
	Dim buff2 As String
	'금액합토탈을 수정
	'UPGRADE_NOTE: num_btot 이(가) num_btot_Renamed(으)로 업그레이드되었습니다.
	'UPGRADE_NOTE: num_bsty 이(가) num_bsty_Renamed(으)로 업그레이드되었습니다.
	Dim num_btot_Renamed, num_bsty_Renamed, num_bco1, num_bco2, num_bco3, num_bco4 As Decimal
	
	''' <summary>
	''' Appends a row when rd원장 is checked and fills it by fee type (code_ked). It then adds num_d
	''' to the covered or uncovered totals according to code_nal. It reads the fields buff1 and
	''' buff2, so the caller must set them before each call.
	''' </summary>
	Private Sub FCEACC(ByVal code_nal As Integer, ByVal date1 As String, ByVal code_ked As Integer, ByVal num_b As Decimal, ByVal num_c As Decimal, ByVal num_d As Decimal, ByVal buff3 As String) '수가출력
		Dim code_buff As String
		Dim num_b7100_Renamed As Decimal
		Dim print_naeyoung, publicstr As String

        If rd원장.Checked Then
            ' The row count grows by one and 콘테이터 points at the new last row, so RowCount 5
            ' becomes 6 and 콘테이터 becomes 5. When unchecked, 콘테이터 keeps its old value, and every
            ' cell write below is skipped as well.
            o.fpS.RowCount = o.fpS.RowCount + 1 : 콘테이터 = o.fpS.RowCount - 1
        End If
		num_b7100_Renamed = num_b
		code_buff = buff1
		' The quantity source depends on both codes. With code_nal 1, types 11 and 12 use num_c
		' while 20 and 21 use num_b. With any other code_nal the two sources are swapped.
		If code_ked = 12 Or code_ked = 20 Or code_ked = 11 Or code_ked = 21 Then
			'수량
			If code_nal = 1 Then
				If code_ked = 11 Or code_ked = 12 Then
					publicstr = GURSTR_Int_Str(CInt(num_c), 6, 16)
				Else
					publicstr = GURSTR_Int_Str(CInt(num_b7100_Renamed), 6, 16)
				End If
			Else
				If code_ked = 11 Or code_ked = 12 Then
					publicstr = GURSTR_Int_Str(CInt(num_b7100_Renamed), 6, 16)
				Else
					publicstr = GURSTR_Int_Str(CInt(num_c), 6, 16)
				End If
			End If
            print_naeyoung = util.TRIM(code_buff) & Space(2) & buff2 & Space(4) & buff3
			' The final text of the 의료행위_요양 cell is "수량:", then the trimmed quantity, then buff2
			' and buff3.
			If rd원장.Checked Then o.fpS.Cells(CInt(콘테이터), o.pos("의료행위_요양", True)).Text = YEAR4(date1) : o.fpS.Cells(CInt(콘테이터), o.pos("의료행위_요양", True)).Text = "수량:" & STRT(publicstr, Space(4), "") & Space(2) & buff2 & Space(4) & buff3 : o.fpS.Cells(CInt(콘테이터), o.pos("수가코드", True)).Text = util.TRIM(code_buff) : o.fpS.Cells(CInt(콘테이터), o.pos("수가구분", True)).Text = KSTR2OLD(code_ked)
		ElseIf code_ked = 5 Or code_ked = 6 Then 
			print_naeyoung = util.TRIM(code_buff) & Space(2) & buff3
			' Types 5 and 6 show no quantity; buff3 goes into the 금액 column, padded by ten spaces.
			If rd원장.Checked Then o.fpS.Cells(CInt(콘테이터), o.pos("의료행위_요양", True)).Text = YEAR4(date1) : o.fpS.Cells(CInt(콘테이터), o.pos("금액", True)).Text = Space(10) & buff3 : o.fpS.Cells(CInt(콘테이터), o.pos("수가코드", True)).Text = util.TRIM(code_buff) : o.fpS.Cells(CInt(콘테이터), o.pos("수가구분", True)).Text = KSTR2OLD(code_ked)
		Else
			If code_ked = 7 Then
                publicstr = "0.1 ml"
            ElseIf code_ked = 8 Then
                '감염관리료단위_2011103
                If code_nal = 1 Then
                    ' A zero num_c falls back to 132 before formatting.
                    If num_c = 0 Then num_c = 132
                    publicstr = GURSTR_Int_Str(CInt(num_c), 6, 16)
                Else
                    ' A positive num_b is passed through BI계정변환 first; zero or a negative value
                    ' prints the fixed figure 56.
                    If num_b7100_Renamed > 0 Then
                        publicstr = GURSTR_Int_Str(BI계정변환(CInt(num_b7100_Renamed), False), 6, 16)
                    Else
                        publicstr = GURSTR_Int_Str(56, 6, 16)
                    End If
                End If
                publicstr = Space(22) & STRT(publicstr, Space(2), "") & "단위"
            ElseIf code_ked = 24 Or code_ked = 26 Then
                ' Swaps code_buff with the field buff2, so buff2 stays changed after the call. For
                ' example, buff1 "A" and buff2 "B" give code_buff "B", buff2 "A" and publicstr
                ' "(A)".
                publicstr = buff2 : buff2 = code_buff : code_buff = publicstr : publicstr = "(" & buff2 & ")"
            Else
                If buff2.Length > 0 Then
                    publicstr = "(" & buff2 & ")"
                Else
                    publicstr = ""
                End If
            End If
            print_naeyoung = util.TRIM(code_buff) & Space(2) & publicstr & Space(4) & buff3
            If rd원장.Checked Then o.fpS.Cells(CInt(콘테이터), o.pos("의료행위_요양", True)).Text = YEAR4(date1) : o.fpS.Cells(CInt(콘테이터), o.pos("의료행위_요양", True)).Text = publicstr & Space(10) & buff3 : o.fpS.Cells(CInt(콘테이터), o.pos("수가코드", True)).Text = util.TRIM(code_buff) : o.fpS.Cells(CInt(콘테이터), o.pos("수가구분", True)).Text = KSTR2OLD(code_ked)
        End If
        ' A code_nal other than 1 or 2 adds nothing to any total. The cumulative column prints the
        ' accumulated covered or uncovered total.
        If code_nal = 1 Then
            num_btot_Renamed = num_btot_Renamed + num_d : num_bco1 = num_bco1 + num_d : num_bco3 = num_bco3 + num_d
            If rd원장.Checked Then o.fpS.Cells(CInt(콘테이터), o.pos("급여", True)).Text = TRG(num_d, xxPICGUM, False) : o.fpS.Cells(CInt(콘테이터), o.pos("계급여", True)).Text = TRG(num_btot_Renamed, xxPICGUM, False)
        ElseIf code_nal = 2 Then
            num_bsty_Renamed = num_bsty_Renamed + num_d : num_bco2 = num_bco2 + num_d : num_bco4 = num_bco4 + num_d
            If rd원장.Checked Then o.fpS.Cells(CInt(콘테이터), o.pos("일반", True)).Text = TRG(num_d, xxPICGUM, False) : o.fpS.Cells(CInt(콘테이터), o.pos("계일반", True)).Text = TRG(num_bsty_Renamed, xxPICGUM, False)
        End If
		
	End Sub
	
	'UPGRADE_WARNING: 폼 이벤트 CHOGE.KeyDown에 새로운 동작이 포함되었습니다.
	Private Sub CHOGE_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
        ' Escape is the only key handled; it closes the form.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape : Me.Close()
        End Select
	End Sub
	
	''' <summary>
	''' Loads every row of SJ_CHOGE_TSG into a 100-slot array. Each row's column1 is stored at the
	''' slot given by the number read from column2, minus 301.
	''' </summary>
	Private Function SUCHO_CHOGE_TSG(ByVal cn_t As System.Data.OleDb.OleDbConnection) As Integer()
		Dim temp1 As Integer
		Dim temp2() As Integer
		Dim daJUMSO As OleDbDataAdapter
		Dim dsInt_Tst As DataTable
		Dim iii As Integer
		Dim strSQL As String
		
		' This gives indices 0 to 99. Slots with no matching row stay 0.
		ReDim temp2(99)
		
		strSQL = "select * from SJ_CHOGE_TSG"
		
		daJUMSO = New OleDbDataAdapter(strSQL, cn_t)
		dsInt_Tst = New DataTable
		daJUMSO.Fill(dsInt_Tst)
		
		For iii = 0 To dsInt_Tst.Rows.Count - 1
			' For example, if SUBS returns "305", temp1 is 305 and column1 lands in slot 4.
			' Non-numeric text makes Val return 0, and the index of -301 then throws.
			temp1 = CInt(Val(SUBS(CStr(dsInt_Tst.Rows.Item(iii).Item("column2")), 2, 3)))
			' A temp1 outside 301 to 400 raises an out-of-range error. When two rows map to the
			' same slot, the later row wins.
			temp2(temp1 - 301) = CInt(dsInt_Tst.Rows.Item(iii).Item("column1"))
		Next iii
		
		Return temp2
		
	End Function
End Class
