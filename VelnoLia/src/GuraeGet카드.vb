''' <summary>
''' Edits one partner record from the bg거래처일반 table, selected by 일련번호 = pc코드. On load, 화면클리어 fills
''' the controls from the row and unpacks the 상세 column into pp상세내역; it also keeps a copy of the row
''' for the change log. bt저장 re-reads the row, writes the controls back (packing the payment fields
''' into 상세), updates it, then logs each changed column. flagLoad and flag수정 together let the
''' closing handler warn about unsaved edits, but only for changes made after loading has finished.
''' The category combo switches the screen between the ordinary card layout and the purchase-type
''' layout.
''' </summary>
Public Class GuraeGet카드
	Public c상호 As String
	Public c관리코드 As String
	''' <summary>
	''' Set true by any user edit once flagLoad is true; on close, it triggers the unsaved-changes
	''' prompt unless the dialog is closing with OK.
	''' </summary>
	Dim flag수정 As Boolean
	''' <summary>
	''' Stays false while 화면클리어 fills controls, so change events raised by loading are not counted
	''' as edits.
	''' </summary>
	Dim flagLoad As Boolean
	Dim cmd As System.Data.OleDb.OleDbCommand
	Dim cbx As System.Data.OleDb.OleDbCommandBuilder

	Dim dt As System.Data.DataTable
	Dim dt원본 As System.Data.DataTable
	''' <summary>
	''' Copy of the row as loaded; after saving, each column is compared against it to build the
	''' change log.
	''' </summary>
	Dim dt수정이력 As System.Data.DataTable
	Dim adp As System.Data.OleDb.OleDbDataAdapter

	Dim pWORK As String
	Dim pc코드 As Integer
	Dim 멀티커넥션번호 As Integer
	Dim 계정 As String
	Dim 수정전구분 As Integer
	''' <summary>
	''' Name as loaded; saving runs the duplicate-name check only when the name differs from this.
	''' </summary>
	Dim 수정전상호 As String
	Dim 수정할상호 As String
	Dim 수정할일련번호_202005 As String
	Dim 계정코드 As String

	Dim imemode As System.Windows.Forms.ImeMode
	Private txtPWD, txtPWD2 As Integer
	Dim c상세1X As PicEdit
	Dim aList As System.Collections.ArrayList  '특수파일 확장자
	''' <summary>
	''' Holds 결제계좌, 만기일, 결제일 and 한도, which are not separate columns but are packed into the single
	''' 상세 column.
	''' </summary>
	Dim pp상세내역 As New CGURAE_TAX
	Dim strGoodIdx As String

	''' <summary>
	''' pWORK is the calling screen's mode, pCode the partner's 일련번호, pMulti the multi-connection
	''' number (0 for the default connection) and p계정 the account.
	''' </summary>
	Public Sub New(ByVal pWORK As String, ByVal pCode As Integer, ByVal pMulti As Integer, ByVal p계정 As String)
		InitializeComponent()
		Me.pWORK = pWORK
		pc코드 = pCode
		멀티커넥션번호 = pMulti
		계정 = p계정
	End Sub

	Private Sub GuraeGet카드_New(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' A stored value of 3 selects the 건물명 search, 2 the 도로명 search and anything else 지번;
		' rd검색_CheckedChanged writes the choice back.
		If util.cfg숫자("등록_전표", "입력된전표번호", "") = 3 Then
			rd도로명검색6.Checked = True
		ElseIf util.cfg숫자("등록_전표", "입력된전표번호", "") = 2 Then
			rd도로명검색5.Checked = True
		Else
			rd지번검색.Checked = True
		End If

		If 멀티커넥션번호 > 0 Then
			Text = "(" & pWORK & ")" & pc코드 & "-" & STRZERO(멀티커넥션번호, 2) & "카드명(거래처 카드 상세 등록)" & config.al멀티커넥션(멀티커넥션번호)(2)
		Else
			Text = "(" & pWORK & ")" & pc코드 & "카드명(거래처 카드 상세 등록)"
		End If

		cb매입구분.SelectedIndex = 0
		Button4.Text = "카드수수료"
		Label2.Visible = False
		Label18.Visible = False
		Label16.Visible = False

		화면클리어()

		' Only controls placed directly on the form are visited here; the text boxes inside the
		' group boxes are not reached by this loop.
		For Each ctl As Control In Me.Controls '컨트롤을 순환
			If TypeOf ctl Is TextBox Then	  '처음시작할때 텍스트박스인경우
				AddHandler ctl.TextChanged, AddressOf 텍스트박스클릭식형설정	 ''텍스트박스변경이면 	
			Else
			End If
		Next
		' Set only after 화면클리어, so that the TextChanged and SelectedIndexChanged events raised by
		' loading leave flag수정 false.
		flagLoad = True
		tb카드명.Focus()
		tb카드명.Select()
	End Sub

	Private Sub 텍스트박스클릭식형설정(ByVal sender As Object, ByVal e As EventArgs)
		If Me.flagLoad = False Then Exit Sub
		flag수정 = True
	End Sub

	Private Sub 화면클리어()
		Cb구분.Items.Clear()
		Cb구분.Items.Add(GURARR(33)) '카드구분
		Cb구분.Items.Add(GURARR(139)) '카드매입구분
		Cb구분.SelectedIndex = 0

		Dim con As New System.Data.OleDb.OleDbConnection(config.ConnStr)
		If 멀티커넥션번호 > 0 Then
			con = New System.Data.OleDb.OleDbConnection(config.al멀티커넥션(멀티커넥션번호)(1))
		End If


		' Opens on the multi-connection string when 멀티커넥션번호 is positive, otherwise on the default
		' connection.
		adp = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM bg거래처일반 WHERE 일련번호=" & pc코드, con)

		dt = New System.Data.DataTable
		adp.Fill(dt)

		' A missing row cancels and closes the dialog before any field is filled.
		If dt.Rows.Count = 0 Then
			MsgBox("데이타가 존재하지 않습니다.", MsgBoxStyle.Critical)
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		End If

		dt원본 = New System.Data.DataTable
		dt원본 = dt.Copy

		dt수정이력 = New System.Data.DataTable
		dt수정이력 = dt.Copy

		With dt.Rows(0)
			pp상세내역.Decoding(NullToStr(.Item("상세")))
			tb관리코드.Text = NullToStr(.Item("관리코드"))
			dt등록.Value = CTOD(NullToStr(.Item("등록일")))
			tb카드명.Text = NullToStr(.Item("상호"))
			tb카드번호.Text = NullToStr(.Item("주민사업자번호"))
			tb결제계좌.Text = pp상세내역.결제계좌
			dt만기일.Value = CTOD(pp상세내역.만기일)
			tb결제일.Text = pp상세내역.결제일
			tb한도.Text = pp상세내역.한도
			tb카드수수료.Text = NullToStr(.Item("카드수수료"))
			tb전화.Text = NullToStr(.Item("전화"))
			tb팩스.Text = NullToStr(.Item("팩스"))
			tb우편번호1.Text = NullToStr(.Item("우편번호"))
			tb주소1.Text = NullToStr(.Item("주소"))
			tb비고4.Text = NullToStr(.Item("비고"))

			수정전상호 = tb카드명.Text

			수정전구분 = Convert.ToInt32(NullToNum(.Item("거래처분류")))
			Cb구분.Text = GURARR(수정전구분)
			' Category 139 shows the purchase-type controls and required-field marks and hides the
			' tax-invoice and bank-holder buttons; any other category shows the reverse.
			If 수정전구분 = 139 Then
				btn매입구분.Visible = True
				Label26.Visible = True
				cb매입구분.Visible = True
				cb매입구분.SelectedIndex = 0
				Button4.Text = "마찬가지로 카드수수료 "
				Label2.Visible = True
				Label18.Visible = True
				Label16.Visible = True
				Button2.Visible = False
				btn뱅크예금주관리.Visible = False
			Else
				btn매입구분.Visible = False
				Label26.Visible = False
				cb매입구분.Visible = False
				Button4.Text = "카드수수료"
				Label2.Visible = False
				Label18.Visible = False
				Label16.Visible = False
				Button2.Visible = True
				btn뱅크예금주관리.Visible = True

			End If

			' The stored 에디포인트 is one above the list index, e.g. 2 selects index 1; a stored 0
			' gives -1, which leaves the list with nothing selected.
			cb매입구분.SelectedIndex = Convert.ToInt32(NullToNum(.Item("에디포인트")) - 1)


		End With


		' A category outside 1 to x계정최대인덱스 falls back to 33 and the first combo entry.
		If 수정전구분 >= 1 And 수정전구분 <= x계정최대인덱스 Then

		Else
			수정전구분 = 33
			Cb구분.SelectedIndex = 0
		End If


	End Sub

	''' <summary>
	''' Passing True disables every input and lookup button; passing False enables them.
	''' </summary>
	Private Sub 수정가능여부(ByVal 불린 As Boolean)
		cb매입구분.Enabled = Not 불린
		Cb구분.Enabled = Not 불린
		dt등록.Enabled = Not 불린
		tb카드명.Enabled = Not 불린
		tb관리코드.Enabled = Not 불린
		tb카드번호.Enabled = Not 불린
		tb결제계좌.Enabled = Not 불린
		btn결제계좌찾기.Enabled = Not 불린
		dt만기일.Enabled = Not 불린
		tb한도.Enabled = Not 불린
		tb결제일.Enabled = Not 불린
		tb카드수수료.Enabled = Not 불린
		tb전화.Enabled = Not 불린
		tb팩스.Enabled = Not 불린
		bt우편번호찾기1.Enabled = Not 불린
		tb우편번호1.Enabled = Not 불린
		tb주소1.Enabled = Not 불린
		tb비고4.Enabled = Not 불린



	End Sub

	Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
		DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
		If tb카드명.Text.Trim = "" Then
			tb카드명.Focus()
			Exit Sub
		End If

		' The duplicate check runs only when the name was changed, so saving under an unchanged
		' name is never blocked.
		If 수정전상호 <> tb카드명.Text Then
			If F중복거래처검사(pc코드, tb카드명.Text, "") = False Then
				tb카드명.Focus()
				Exit Sub
			End If
		End If

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		Dim con As New System.Data.OleDb.OleDbConnection(config.ConnStr)
		If 멀티커넥션번호 > 0 Then
			con = New System.Data.OleDb.OleDbConnection(config.al멀티커넥션(멀티커넥션번호)(1))
		End If
		' The row is re-read on a fresh connection, and the command builder generates the UPDATE
		' that adp.Update uses.
		adp = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM bg거래처일반 WHERE 일련번호=" & pc코드, con)
		cbx = New System.Data.OleDb.OleDbCommandBuilder(adp)

		dt = New System.Data.DataTable
		adp.Fill(dt)

		If dt.Rows.Count = 0 Then
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			MsgBox("수정하려는 데이타가 존재하지 않습니다", MsgBoxStyle.Critical)
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		Else
			Dim ii As Integer
			Dim 수정내역 As String

			With dt.Rows(0)
				' drLEFT limits each text to the width given here, e.g. 70 for 상호 and 4000 for 비고.
				.Item("관리코드") = drLEFT(tb관리코드.Text, 40)
				.Item("등록일") = DTOC4(dt등록.Value, False)
				.Item("상호") = drLEFT(tb카드명.Text, 70)
				.Item("주민사업자번호") = drLEFT(tb카드번호.Text, 30)
				pp상세내역.결제계좌 = drLEFT(tb결제계좌.Text, 20)
				pp상세내역.만기일 = DTOC4(dt만기일.Value, False)
				pp상세내역.결제일 = drLEFT(tb결제일.Text, 10)
				pp상세내역.한도 = drLEFT(tb한도.Text, 20)
				.Item("카드수수료") = drVAL(tb카드수수료.Text, True)
				.Item("전화") = drLEFT(tb전화.Text, 30)
				.Item("팩스") = drLEFT(tb팩스.Text, 30)
				.Item("우편번호") = drLEFT(tb우편번호1.Text, 7)
				.Item("주소") = drLEFT(tb주소1.Text, 150)
				.Item("비고") = drLEFT(tb비고4.Text, 4000)
				.Item("상세") = pp상세내역.Encoding

				수정전구분 = CInt(Before(Cb구분.Text, "★"))
				' The number taken from the category text is remapped: 1024 is stored as 33 with
				' 에디포인트 0, and 2015 is stored as 139 with 에디포인트 set to the purchase-type index
				' plus one (index 0 becomes 1). Other numbers are stored unchanged.
				Select Case 수정전구분
					Case 1024
						수정전구분 = 33
						.Item("에디포인트") = 0
					Case 2015
						수정전구분 = 139
						.Item("에디포인트") = Convert.ToInt32(cb매입구분.SelectedIndex) + 1
				End Select
				.Item("거래처분류") = 수정전구분
			End With

			Try
				con.Open()
				adp.Update(dt)

				수정내역 = ""
				' Numeric columns are compared by value and all other columns by text. Each
				' difference appends ",Caption:old>>new", e.g. ",전화:02-1>>02-2", and the leading
				' comma is kept.
				For ii = 0 To dt수정이력.Columns.Count - 1
					With dt수정이력.Rows(0)
						Select Case dt수정이력.Columns(ii).DataType.ToString.ToUpper
							Case GetType(System.Int32).ToString.ToUpper, GetType(System.Double).ToString.ToUpper, GetType(System.Decimal).ToString.ToUpper
								If NullToNum(.Item(ii)) = NullToNum(dt.Rows(0)(ii)) Then
								Else
									수정내역 &= "," & dt수정이력.Columns(ii).Caption & ":" & .Item(ii).ToString & ">>" & dt.Rows(0)(ii).ToString
								End If
							Case Else
								If .Item(ii).ToString = dt.Rows(0)(ii).ToString Then
								Else
									수정내역 &= "," & dt수정이력.Columns(ii).Caption & ":" & .Item(ii).ToString & ">>" & dt.Rows(0)(ii).ToString
								End If
						End Select
					End With
				Next

				' The log entry pairs the code with the old and new names, e.g. "5:A>>B", and
				' carries the field-by-field summary.
				F작업로그기록(con, pc코드 & ":" & 수정전상호 & ">>" & tb카드명.Text, "수정" & pWORK, False, "", 0, 수정내역.Trim)
			Catch exp As Exception
				Me.Cursor = System.Windows.Forms.Cursors.Arrow
				MsgBox(exp.Message, MsgBoxStyle.Critical)
				DialogResult = Windows.Forms.DialogResult.Cancel
				Me.Close()
				Exit Sub
			Finally
				con.Close()
			End Try

			' Resetting these recently-read codes to 0 means the next lookup cannot reuse the
			' entry that was just edited.
			xGurae최근읽은코드 = 0
			xDaeche최근읽은코드 = 0
			c상호 = tb카드명.Text
			c관리코드 = tb관리코드.Text
		End If

		Me.Cursor = System.Windows.Forms.Cursors.Arrow
		DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()

	End Sub

	Private Sub bt우편번호찾기1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt우편번호찾기1.Click
		ZipFind(tb우편번호1, tb주소1, True, False)
	End Sub

	Private Sub cb매입구분_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb매입구분.SelectedIndexChanged
		If Me.flagLoad = False Then Exit Sub	'화면값이 읽혀서 뿌려지고 있으면 flag수정은 False이나 Me.flagLoad = False
		flag수정 = True
	End Sub

	''' <summary>
	''' Pressing Enter moves focus through the fields in entry order. From the address field it
	''' first runs the zip lookup and then moves to the notes; pressing Tab in the notes returns
	''' focus to the phone field.
	''' </summary>
	Private Sub tb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb관리코드.KeyUp, tb카드명.KeyUp, tb카드번호.KeyUp, tb카드수수료.KeyUp, tb한도.KeyUp, tb전화.KeyUp, tb비고4.KeyUp, tb주소1.KeyUp, tb팩스.KeyUp, tb우편번호1.KeyUp, tb결제계좌.KeyUp
		If e.KeyCode = Keys.Return Then
			Select Case sender.Name.ToString
				Case "tb카드명"
					tb관리코드.Focus()
				Case "tb관리코드"
					tb카드번호.Focus()
				Case "tb카드번호"
					tb카드수수료.Focus()
				Case "tb카드수수료"
					tb결제계좌.Focus()
				Case "tb결제계좌"
					tb한도.Focus()
				Case "tb한도"
					tb전화.Focus()
				Case "tb전화"
					tb팩스.Focus()
				Case "tb팩스"
					tb우편번호1.Focus()
				Case "tb우편번호1"
					tb주소1.Focus()
				Case "tb주소1"
					ZipFind(tb우편번호1, tb주소1, True, False)
					tb비고4.Focus()
			End Select
		ElseIf e.KeyCode = Keys.Tab Then
			If sender.Name.ToString = "tb비고4" Then
				tb전화.Focus()
			End If
		End If
	End Sub

	Private Sub rd검색_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd도로명검색6.CheckedChanged, rd도로명검색5.CheckedChanged, rd지번검색.CheckedChanged
		If rd도로명검색6.Checked = True Then
			' Writes 3, 2 or 1 for building-name, road-name or lot-number search.
			cfg("등록_전표", "3")
		ElseIf rd도로명검색5.Checked = True Then
			cfg("등록_전표", "2")
		Else
			cfg("등록_전표", "1")
		End If
	End Sub

	Private Sub btn결제계좌찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn결제계좌찾기.Click
		Dim last통장 As String = tb결제계좌.Text
		Dim ff As New GuraeGet카드_opt

		ff.sql = strGoodIdx
		ff.ShowDialog()
		' The account text is replaced only when the picker reports a save, and it counts as an
		' edit only if the text actually changed.
		If ff.isSaved = True Then
			tb결제계좌.Text = ff.send통장명
			If last통장 <> tb결제계좌.Text Then
				flag수정 = True
			End If
		End If


	End Sub

	Private Sub Me_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' The prompt appears only for unsaved edits on a non-OK close; answering No cancels the
		' close.
		If flag수정 = True And DialogResult <> Windows.Forms.DialogResult.OK Then
			If MsgBox("수정된 내용이 저장되지 않았습니다. 이화면을 종료하시겠습니까?", MsgBoxStyle.YesNo, "거래처등록화면에서 확인") = MsgBoxResult.No Then
				e.Cancel = True
				Exit Sub
			End If
		End If

	End Sub

	Private Sub cb구분_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb구분.SelectedIndexChanged
		If Me.flagLoad = False Then Exit Sub	'화면값이 읽혀서 뿌려지고 있으면 flag수정은 False이나 Me.flagLoad = False
		' Index 0 is the ordinary card category and index 1 the purchase category; either choice
		' resets the purchase type to its first entry and marks the record edited.
		If Cb구분.SelectedIndex = 0 Then
			btn매입구분.Visible = False
			Label26.Visible = False
			cb매입구분.Visible = False
			Button4.Text = "카드수수료"
			Label2.Visible = False
			Label18.Visible = False
			Label16.Visible = False
			Button2.Visible = True
			btn뱅크예금주관리.Visible = True
		Else
			btn매입구분.Visible = True
			Label26.Visible = True
			cb매입구분.Visible = True
			Button4.Text = "마찬가지로 카드수수료 "
			Label2.Visible = True
			Label18.Visible = True
			Label16.Visible = True
			Button2.Visible = False
			btn뱅크예금주관리.Visible = False
		End If
		cb매입구분.SelectedIndex = 0
		flag수정 = True

	End Sub

	Private Sub tb한도_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb한도.TextChanged
		' Before loading ends no check is made; afterwards, any non-numeric text, including an
		' emptied box, brings up the message.
		If Not IsNumeric(tb한도.Text) And flagLoad = True Then
			MsgBox("숫자로 입력하십시오")
			tb한도.SelectAll()
			Exit Sub
		End If
	End Sub

	Private Sub btn검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		tb카드명.Focus()
	End Sub

	Private Sub bt연간거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt연간거래.Click
		' With a multi-connection number set, the history dialog is not opened and only SIGN is
		' called.
		If 멀티커넥션번호 > 0 Then
			SIGN("연간거래내역", 2, "거래처/", True, False, True)
			Exit Sub
		End If
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim a거래별연도별 As New GuraeGet3

		a거래별연도별.c코드 = pc코드
		a거래별연도별.c멀티커넥션 = 멀티커넥션번호
		a거래별연도별.c이름 = tb카드명.Text
		a거래별연도별.pWORK = pWORK
		a거래별연도별.WORK = "BANK"


		a거래별연도별.ShowDialog()
		Me.Cursor = System.Windows.Forms.Cursors.Arrow

	End Sub

	Private Sub btn뱅크예금주관리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn뱅크예금주관리.Click
		Dim c매입매출관리 As New J_guraeBank

		c매입매출관리.guraeCode = pc코드
		c매입매출관리.ShowDialog()
	End Sub


End Class
