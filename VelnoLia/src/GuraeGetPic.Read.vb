Imports System.Windows.Forms.Control
Imports System.Data.OleDb
Imports System.Data
Imports torbero

Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form

#Region " Windows 양식 디자이너에서 생성한 코드 "

#End Region

	''' <summary>
	''' Holds the 거래처 rows read by 초기화1; dt거래처사본 and dt거래처원본 are separate copies of it made right after the
	''' load.
	''' </summary>
	Private tqc As OleDbCommandBuilder
	Private dt거래처정보 As DataTable
	Private dt거래처사본 As DataTable
	Private dt거래처원본 As DataTable
	''' <summary>
	''' Adapter built by 초기화1 for the select on 일련번호 = n거래처코드.
	''' </summary>
	Private da거래처 As OleDbDataAdapter
	''' <summary>
	''' 구분 value of the loaded row, limited to the range 1 to config.x계정최대인덱스 before it is shown.
	''' </summary>
	Private n거래처구분 As Integer
	''' <summary>
	''' Snapshot of 상호 as it was loaded, kept apart from later edits to the text box.
	''' </summary>
	Private s원상호 As String
	''' <summary>
	''' Snapshot of 사업자번호 as it was loaded.
	''' </summary>
	Private s원사업자번호 As String

	''' <summary>
	''' Reads one 거래처 row and copies every column into its control, then sets the 구분 text and the
	''' picture.
	''' </summary>
	Private Sub 초기화1()
		Dim o As New OleDbConnection(config.ConnStr)
		' The default connection made above is replaced when a multi-connection index is set.
		If n멀티커넥션 > 0 Then
			o = New OleDbConnection(CStr(config.al멀티커넥션(n멀티커넥션)(1)))
		End If
		da거래처 = New OleDbDataAdapter("select * from 거래처 where 일련번호=" & n거래처코드, o)
		dt거래처정보 = New DataTable
		' Fill opens and closes the connection itself, so no explicit Open is needed here.
		da거래처.Fill(dt거래처정보)
		' A missing row ends the dialog with Cancel before any control is filled.
		If dt거래처정보.Rows.Count = 0 Then
			MsgBox("에러가 발생했습니다.", MsgBoxStyle.Critical) : DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close() : Exit Sub
		End If
		' Copy gives independent tables, so the new DataTable made on the same line is replaced at
		' once.
		dt거래처사본 = New DataTable : dt거래처사본 = dt거래처정보.Copy()
		dt거래처원본 = New DataTable : dt거래처원본 = dt거래처정보.Copy()

		With dt거래처정보.Rows(0)
			tb상호.Text = NullToStr(.Item("상호")) : s원상호 = tb상호.Text

			tb비고4.Text = NullToStr(.Item("비고4"))

			tb주소2.Text = NullToStr(.Item("주소2"))
			tb우편번호2.Text = NullToStr(.Item("우편번호2"))
			tb주소1.Text = NullToStr(.Item("주소1"))
			tb우편번호1.Text = NullToStr(.Item("우편번호1"))
			tb황외상.Text = NullToStr(.Item("황외상"))
			tb계좌.Text = NullToStr(.Item("계좌"))
			tb적외상.Text = NullToStr(.Item("적외상"))
			tb통장명.Text = NullToStr(.Item("통장명"))
			tb예금주.Text = NullToStr(.Item("예금주"))
			tb담당.Text = NullToStr(.Item("담당"))
			tb부서.Text = NullToStr(.Item("부서"))
			tb종목.Text = NullToStr(.Item("종목"))
			tb팩스.Text = NullToStr(.Item("팩스"))
			tb업태.Text = NullToStr(.Item("업태"))
			tb전화.Text = NullToStr(.Item("전화"))
			tb전화2.Text = NullToStr(.Item("전화2"))
			tb사업자번호.Text = NullToStr(.Item("사업자번호")) : s원사업자번호 = tb사업자번호.Text
			tb종번.Text = NullToStr(.Item("종번"))
			tb주민번호.Text = NullToStr(.Item("주민번호"))
			tb대표.Text = NullToStr(.Item("대표"))
			tb관리코드.Text = NullToStr(.Item("관리코드"))
			tb이메일.Text = NullToStr(.Item("이메일"))
			tb휴대폰.Text = NullToStr(.Item("휴대폰"))

			dt등록.Value = CTOD(NullToStr(.Item("등록")))
			' The stored number is used directly as the list position of each of these combo
			' boxes.
			cb디엠.SelectedIndex = NullToNum(.Item("디엠"))
			cb디엠발송지.SelectedIndex = NullToNum(.Item("디엠발송지"))
			cb부가세입력.SelectedIndex = NullToNum(.Item("부가세"))
			cb발수주처리.SelectedIndex = NullToNum(.Item("발수주처리"))

			n거래처구분 = NullToNum(.Item("구분"))

			' 단가등급 is stored from 1, so 3 selects index 2; 0 or a value above the item count
			' selects index 5.
			Dim eer As Integer = NullToNum(.Item("단가등급"))
			If eer >= 1 And eer <= cb단가등급.Items.Count Then
				cb단가등급.SelectedIndex = eer - 1
			Else
				cb단가등급.SelectedIndex = 5
			End If

			' 단가처리법 is stored from 0 and is used as the index as is; a value at or past the item
			' count falls back to 0.
			Dim eet As Integer = NullToNum(.Item("단가처리법"))
			If eet < cb단가처리법.Items.Count Then
				cb단가처리법.SelectedIndex = eet
			Else
				cb단가처리법.SelectedIndex = 0
			End If

			' If reading 위치 throws, the error is ignored and tb위치 keeps its current text.
			Try
				tb위치.Text = NullToStr(.Item("위치"))
			Catch ex As Exception

			End Try
		End With

		' Values outside 1 to config.x계정최대인덱스 become 1; for example, a stored 0 displays
		' config.GURARR(1).
		If n거래처구분 >= 1 And n거래처구분 <= config.x계정최대인덱스 Then
		Else
			n거래처구분 = 1
		End If
		tb구분.Text = config.GURARR(n거래처구분)

        ' The picture is only pointed at the path in 위치 when that path is not empty.
        If Me.tb위치.Text.Length > 0 Then
            Try
                pb품목사진.ImageLocation = Me.tb위치.Text
            Catch ex As Exception

            End Try
        End If
	End Sub

	''' <summary>
	''' Passing True locks the form for viewing and False opens it for editing.
	''' </summary>
	Private Sub 입력허용여부(ByVal a As Boolean)
		tb상호.ReadOnly = a
		tb관리코드.ReadOnly = a
		tb대표.ReadOnly = a
		tb비고4.ReadOnly = a

		tb주소2.ReadOnly = a
		tb우편번호2.ReadOnly = a
		tb주소1.ReadOnly = a
		tb우편번호1.ReadOnly = a
		tb황외상.ReadOnly = a
		tb적외상.ReadOnly = a
		tb계좌.ReadOnly = a
		tb통장명.ReadOnly = a
		tb예금주.ReadOnly = a
		tb부서.ReadOnly = a
		tb담당.ReadOnly = a
		tb종목.ReadOnly = a
		tb팩스.ReadOnly = a
		tb업태.ReadOnly = a
		tb전화.ReadOnly = a
		tb전화2.ReadOnly = a
		tb사업자번호.ReadOnly = a
		tb종번.ReadOnly = a
		tb주민번호.ReadOnly = a
		tb이메일.ReadOnly = a
		tb휴대폰.ReadOnly = a

		dt등록.Enabled = Not a
		cb디엠.Enabled = Not a
		cb디엠발송지.Enabled = Not a
        ' When config.MAINWORK is "농기계" the 부가세 box stays disabled even while editing.
        If config.MAINWORK = "농기계" Then
            cb부가세입력.Enabled = False
        Else
            cb부가세입력.Enabled = Not a
        End If
		cb발수주처리.Enabled = Not a
		' Both price combo boxes stay disabled in either mode.
		cb단가등급.Enabled = False
		cb단가처리법.Enabled = False

		bt구분찾기.Enabled = Not a
		bt중복검사.Enabled = Not a

		bt우편번호찾기1.Enabled = Not a
		bt우편번호찾기2.Enabled = Not a
	End Sub


	''' <summary>
	''' Closes the form with a Cancel result.
	''' </summary>
	Private Sub bt취소_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt취소.Click
		DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
		Exit Sub
	End Sub


End Class
