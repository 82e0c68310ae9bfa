Partial Public Class GuraeGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' dt거래처정보 receives the fetched row, while dt거래처사본 and dt거래처원본 are separate copies of it taken right after
    ''' loading, so later changes to dt거래처정보 do not reach them.
    ''' </summary>
    Dim dt거래처정보, dt거래처사본, dt거래처원본 As DataTable
    Dim da거래처 As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' n거래처코드 is the 코드 value used in the query, n멀티커넥션 picks an entry of al멀티커넥션 when above zero, and
    ''' n거래처구분 holds the 구분 index once it has been range-checked.
    ''' </summary>
    Dim n멀티커넥션 As Int32
    Dim n거래처구분 As Int32
    ''' <summary>
    ''' s원상호 and s원사업자번호 keep 상호 and 사업자번호 exactly as loaded, before the user edits the boxes.
    ''' </summary>
    Dim s원상호, s원사업자번호 As String
    ''' <summary>
    ''' frm사진편집 supplies the photo path box and picture box that 초기화1 fills; every access to it is
    ''' wrapped in Try, so its failures never stop loading.
    ''' </summary>
    Dim frm사진편집 As PicEdit


    ''' <summary>
    ''' Loads the single row whose 코드 equals n거래처코드 and copies it into the controls. If no row comes
    ''' back, the dialog ends with Cancel before any control is touched.
    ''' </summary>
    Private Sub 초기화1()
        Dim cn0 As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnStr)

        ' A positive n멀티커넥션 replaces the default connection with element (1) of that al멀티커넥션 entry;
        ' otherwise ConnStr is used.
        If n멀티커넥션 > 0 Then
            cn0 = New System.Data.OleDb.OleDbConnection(al멀티커넥션(n멀티커넥션)(1))
        End If
        ' n거래처코드 is concatenated into the SQL as a bare number. Fill opens and closes the connection
        ' on its own.
        da거래처 = New System.Data.OleDb.OleDbDataAdapter("select * from 구매처매입처 where 코드=" & n거래처코드, cn0)

        dt거래처정보 = New DataTable
        da거래처.Fill(dt거래처정보)

        ' Returning at once matters here, because the lines below read Rows(0), which would throw
        ' on an empty table.
        If dt거래처정보.Rows.Count = 0 Then
            MsgBox("해당 자료가 없습니다.", MsgBoxStyle.Critical)
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If


        ' The New DataTable is replaced by the Copy straight away; what counts is that Copy
        ' duplicates both schema and data.
        dt거래처사본 = New DataTable
        dt거래처사본 = dt거래처정보.Copy

        dt거래처원본 = New DataTable
        dt거래처원본 = dt거래처정보.Copy

        Dim w상태정보 As System.Data.DataRow = dt거래처정보.Rows(0)

        ' Text fields are filled one per column. The business name is also stored in s원상호, and the
        ' 사업자번호 the same way in s원사업자번호.
        tb상호.Text = NullToStr(w상태정보("상호"))
        s원상호 = tb상호.Text

        tb비고4.Text = NullToStr(w상태정보("메모"))
        tb주소2.Text = NullToStr(w상태정보("주소2"))
        tb우편번호2.Text = NullToStr(w상태정보("우편번호2"))
        tb주소1.Text = NullToStr(w상태정보("주소1"))
        tb우편번호1.Text = NullToStr(w상태정보("우편번호1"))
        tb황외상.Text = NullToStr(w상태정보("황외상"))
        tb계좌.Text = NullToStr(w상태정보("계좌번호"))
        tb적외상.Text = NullToStr(w상태정보("적외상"))
        tb통장명.Text = NullToStr(w상태정보("통장명"))
        tb예금주.Text = NullToStr(w상태정보("예금주"))
        tb담당.Text = NullToStr(w상태정보("담당자"))
        tb부서.Text = NullToStr(w상태정보("부서명"))
        tb종목.Text = NullToStr(w상태정보("종목"))
        tb팩스.Text = NullToStr(w상태정보("팩스번호"))
        tb업태.Text = NullToStr(w상태정보("업태"))
        tb전화.Text = NullToStr(w상태정보("전화번호"))
        tb전화2.Text = NullToStr(w상태정보("전화번호2"))
        tb사업자번호.Text = NullToStr(w상태정보("사업자번호"))
        s원사업자번호 = tb사업자번호.Text
        tb종번.Text = NullToStr(w상태정보("종사업자번호"))
        tb주민번호.Text = NullToStr(w상태정보("주민번호"))
        tb대표.Text = NullToStr(w상태정보("대표자"))
        tb관리코드.Text = NullToStr(w상태정보("관리코드"))
        tb이메일.Text = NullToStr(w상태정보("이메일"))
        tb휴대폰.Text = NullToStr(w상태정보("휴대전화"))
        ' The date column is read as text and converted with CTOD.
        dt등록.Value = CTOD(NullToStr(w상태정보("등록일")))

        ' These stored numbers are used directly as list indexes with no range check, so a stored
        ' value must be a valid position in its list.
        cb디엠.SelectedIndex = NullToNum(w상태정보("디엠"))
        cb디엠발송지.SelectedIndex = NullToNum(w상태정보("디엠발송지"))
        cb부가세입력.SelectedIndex = NullToNum(w상태정보("부가세입력"))
        cb발수주처리.SelectedIndex = NullToNum(w상태정보("발수주처리"))
        cb선결재.SelectedIndex = NullToNum(w상태정보("선결재"))

        ''***구분
        n거래처구분 = NullToNum(w상태정보("구분"))

        ' 단가등급 is stored 1-based. A stored 3 selects index 2, while 0, a null or anything above
        ' the item count falls back to index 5.
        Dim etc단가등급 As Int32 = NullToNum(w상태정보("단가등급"))
        If etc단가등급 >= 1 And etc단가등급 <= cb단가등급.Items.Count Then
            cb단가등급.SelectedIndex = etc단가등급 - 1
        Else
            cb단가등급.SelectedIndex = 5
        End If

        ' 단가처리 is stored 0-based. With three items, a stored 3 fails the test and index 0 is
        ' selected.
        Dim etc단가처리법 As Int32 = NullToNum(w상태정보("단가처리"))
        If etc단가처리법 < cb단가처리법.Items.Count Then
            cb단가처리법.SelectedIndex = etc단가처리법
        Else
            cb단가처리법.SelectedIndex = 0
        End If

        Try
            frm사진편집.tb위치.Text = NullToStr(w상태정보("사진위치"))
        Catch e As Exception

        End Try

        Try
            ' The colour column holds two HTML colour strings joined by "|": background first,
            ' then text colour. If either fails to parse, the box keeps the colours it already
            ' had.
            Dim arr As String() = drSPLIT(NullToStr(w상태정보("색상지정")), "|", 2, 1000)
            tb색상지정.BackColor = System.Drawing.ColorTranslator.FromHtml(arr(0))
            tb색상지정.ForeColor = System.Drawing.ColorTranslator.FromHtml(arr(1))
        Catch e As Exception

        End Try

        w상태정보 = Nothing

        ' 구분 must lie in 1..x계정최대인덱스. A null read as 0, or an index past the maximum, becomes 1
        ' before GURARR is indexed.
        If n거래처구분 >= 1 And n거래처구분 <= x계정최대인덱스 Then
            'OK
        Else
            n거래처구분 = 1
        End If

        tb구분.Text = GURARR(n거래처구분)

        ' A non-empty photo path labels the button 수정 in normal text colour and loads the image
        ' from that path. An empty path shows 사진등록 in blue.
        If frm사진편집.tb위치.Text.Length > 0 Then
            bt사진등록.Text = "수정"
            bt사진등록.ForeColor = SystemColors.ControlText
            Try
                frm사진편집.pb품목사진.ImageLocation = frm사진편집.tb위치.Text
            Catch e As Exception

            End Try
        Else
            bt사진등록.Text = "사진등록"
            bt사진등록.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Passing True locks every editable field and button, and False unlocks them. 단가등급 and 단가처리법
    ''' stay disabled either way, and 부가세입력 is always disabled when MAINWORK is "돌잔치폐업".
    ''' </summary>
    Private Sub 입력허용여부(ByVal 읽기전용 As Boolean)
        tb상호.ReadOnly = 읽기전용

        tb관리코드.ReadOnly = 읽기전용
        tb대표.ReadOnly = 읽기전용
        tb비고4.ReadOnly = 읽기전용
        tb주소2.ReadOnly = 읽기전용
        tb우편번호2.ReadOnly = 읽기전용
        tb주소1.ReadOnly = 읽기전용
        tb우편번호1.ReadOnly = 읽기전용
        tb황외상.ReadOnly = 읽기전용
        tb적외상.ReadOnly = 읽기전용
        tb계좌.ReadOnly = 읽기전용
        tb통장명.ReadOnly = 읽기전용
        tb예금주.ReadOnly = 읽기전용
        tb부서.ReadOnly = 읽기전용
        tb담당.ReadOnly = 읽기전용
        tb종목.ReadOnly = 읽기전용
        tb팩스.ReadOnly = 읽기전용
        tb업태.ReadOnly = 읽기전용
        tb전화.ReadOnly = 읽기전용
        tb전화2.ReadOnly = 읽기전용
        tb사업자번호.ReadOnly = 읽기전용
        tb종번.ReadOnly = 읽기전용
        tb주민번호.ReadOnly = 읽기전용
        tb이메일.ReadOnly = 읽기전용
        tb휴대폰.ReadOnly = 읽기전용
        dt등록.Enabled = Not 읽기전용
        cb디엠.Enabled = Not 읽기전용
        cb디엠발송지.Enabled = Not 읽기전용

        If MAINWORK = "돌잔치폐업" Then
            cb부가세입력.Enabled = False
        Else
            cb부가세입력.Enabled = Not 읽기전용
        End If

        cb발수주처리.Enabled = Not 읽기전용
        cb선결재.Enabled = Not 읽기전용
        cb단가등급.Enabled = False
        cb단가처리법.Enabled = False
        bt구분찾기.Enabled = Not 읽기전용

        bt중복검사.Enabled = Not 읽기전용

        bt우편번호찾기1.Enabled = Not 읽기전용
        bt우편번호찾기2.Enabled = Not 읽기전용

        bt색상지정.Enabled = Not 읽기전용
    End Sub


    ''' <summary>
    ''' Closes the dialog with a Cancel result, so the caller can tell it apart from a confirmed
    ''' close.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
