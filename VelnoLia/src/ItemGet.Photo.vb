Imports System.Windows.Forms
Imports System.Data.OleDb

Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backs the item form's photo, stock and price handling. Two helpers turn a photo upright, and
    ''' clicking the photo opens a zoom dialog. Leaving the carry-over stock or box field loads or
    ''' creates the item's row in the yearly ST09_ table and refreshes the shown stock total. The
    ''' form fields n품목코드, s이월연도 and cn품목DB tie these handlers together, and each Leave keeps its
    ''' adapter, builder and table in fields. Buttons open the branch and manufacturing dialogs with
    ''' the current item's values, and with devFASTENTER set to 1 the Enter key in the listed text
    ''' boxes is taken over, in TB소비가 filling the automatic sale prices.
    ''' </summary>
    Private Function RotateImage(file As String) As Image
        ' Stays Nothing if loading fails, so a caller can get Nothing back when the file can't be
        ' read.
        Dim img As Image = Nothing
        Try
            img = Image.FromFile(file)
            ' The first property item that PvtFindOrientation accepts decides the turn; if there
            ' is none, the image is returned as loaded.
            Dim Rotate As System.Drawing.Imaging.PropertyItem = Array.Find(img.PropertyItems, New Predicate(Of System.Drawing.Imaging.PropertyItem)(AddressOf PvtFindOrientation))
            If Rotate IsNot Nothing Then
                ' Only the first byte of the value is tested: 3 turns 180 degrees, 6 turns 90 and
                ' 8 turns 270, while 4, 5, 7 and any other value leave the image as it is.
                Select Case Rotate.Value(0)
                    Case 3
                        img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                    Case 6
                        img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    Case 4, 5, 7
                    Case 8
                        img.RotateFlip(RotateFlipType.Rotate270FlipNone)
                End Select
            End If
        Catch ex As Exception
            ' The error is only shown; if the failure came after loading, the image is still
            ' returned, unturned.
            MsgBox("리소스 부족오류 다른 프로그램을 종료해주세요" + ex.ToString)
        End Try
        Return img
    End Function

    ''' <summary>
    ''' Works like RotateImage on an image already in memory, using PvtFindOrientation2. RotateFlip
    ''' changes the passed image itself, and the same instance is returned.
    ''' </summary>
    Private Function RotateImage2(image1 As Image) As Image
        Try
            Dim Rotate As System.Drawing.Imaging.PropertyItem = Array.Find(image1.PropertyItems, New Predicate(Of System.Drawing.Imaging.PropertyItem)(AddressOf PvtFindOrientation2))
            If Rotate IsNot Nothing Then
                Select Case Rotate.Value(0)
                    Case 3
                        image1.RotateFlip(RotateFlipType.Rotate180FlipNone)
                    Case 6
                        image1.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    Case 4, 5, 7
                    Case 8
                        image1.RotateFlip(RotateFlipType.Rotate270FlipNone)
                End Select
            End If
        Catch ex As Exception
            MsgBox("리소스 부족오류 다른 프로그램을 종료해주세요" + ex.ToString)
        End Try
        Return image1
    End Function

    ''' <summary>
    ''' A click on the picture box does the same as the zoom button, including its configuration
    ''' check.
    ''' </summary>
    Private Sub PB품목사진_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB품목사진.Click
        BT확대_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens ZoomImage modally. When al사진목록 holds entries they are shown with n사진순번;
    ''' otherwise only the path in LB품목사진 is shown and used as the title.
    ''' </summary>
    Private Sub BT확대_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT확대.Click

        ' Nothing opens unless devEXE품목사진속도향상 is exactly 1.
        If config.devEXE품목사진속도향상 <> 1 Then Exit Sub

        Dim fn As String = LB품목사진.Text


        If False And config.cfgFWORK = 38 Then
            If IO.File.Exists(fn) = False Then
                MsgBox("인터넷사진은 캐쉬에 사진이 있어야 원사이즈로 열수있습니다.")
                Exit Sub
            End If
            Process.Start("rundll32.exe", fn)
            Exit Sub
        End If


        Dim t As ZoomImage

        If al사진목록.Count > 0 Then
            t = New ZoomImage(al사진목록, n사진순번)
            t.ShowDialog()
        Else
            t = New ZoomImage(fn)
            t.Text = fn
            t.ShowDialog()
        End If
        t.Dispose()
    End Sub

    ''' <summary>
    ''' Applies a typed carry-over quantity to the item's ST09_ row for the current year and shows
    ''' the new current stock. The row is changed only in _DT2; this method writes nothing to the
    ''' database.
    ''' </summary>
    Private Sub TB이월재고_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB이월재고.Leave
        If env.devFASTENTER <> 1 Then Exit Sub
        ' Only the year that equals TodayYY() can be edited here.
        If s이월연도 <> TodayYY() Then Exit Sub
        Dim xItems As New ArrayList
        xItems.Add(n품목코드)
        ' JEGOCHECK gets a one-item list; a False result leaves the row and the text boxes
        ' untouched.
        If JEGOCHECK(xItems, Nothing) = False Then Exit Sub
        _ST2 = New OleDbDataAdapter("SELECT * FROM ST09_" & s이월연도 & " WHERE S084=?", cn품목DB)
        _ST2.SelectCommand.Parameters.AddWithValue("@S084", CStr(n품목코드))
        _ST20 = New OleDbCommandBuilder(_ST2)
        _DT2 = New DataTable
        _ST2.Fill(_DT2)

        ' With no row for this item, one is made in memory: the item code goes into S084 and every
        ' column from index 1 on is set to 0.
        If _DT2.Rows.Count = 0 Then
            Dim NewRow As DataRow = _DT2.NewRow
            NewRow.Item("S084") = n품목코드

            For i As Integer = 1 To _DT2.Columns.Count - 1
                NewRow.Item(i) = 0
            Next
            _DT2.Rows.Add(NewRow)
        End If

        With _DT2.Rows(0)
            .Item("S005") = drVAL(TB이월재고.Text, True)
            ' Current stock is the carry-over plus element 1 of the F본사재고 result, e.g. a
            ' carry-over of 10 and a returned 5 show 15.
            TB현재고.Text = disp수량단가원본값(CDec(.Item("S005") + C본사재고.F본사재고(True, n품목코드, -1, False)(1)))
            ' The typed text is formatted again so the box shows the same display form as TB현재고.
            TB이월재고.Text = disp수량단가원본값(CDec(drVAL(TB이월재고.Text, True)))
        End With
    End Sub

    ''' <summary>
    ''' Same flow as TB이월재고_Leave for box counts, but kept in _ST3/_DT3 and without the JEGOCHECK
    ''' call.
    ''' </summary>
    Private Sub TB이월박스_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB이월박스.Leave
        If env.devFASTENTER <> 1 Then Exit Sub

        If s이월연도 <> TodayYY() Then Exit Sub
        Dim xItems As New ArrayList
        xItems.Add(n품목코드)
        _ST3 = New OleDbDataAdapter("SELECT * FROM ST09_" & s이월연도 & " WHERE S084=?", cn품목DB)
        _ST3.SelectCommand.Parameters.AddWithValue("@S084", CStr(n품목코드))
        _ST30 = New OleDbCommandBuilder(_ST3)
        _DT3 = New DataTable
        _ST3.Fill(_DT3)

        ' A new row here sets only S078 to 2 and S079, S085 to 0 besides the item code; its other
        ' columns keep the table's defaults.
        If _DT3.Rows.Count = 0 Then
            Dim NewRow As DataRow = _DT3.NewRow
            NewRow.Item("S078") = 2
            NewRow.Item("S079") = 0
            NewRow.Item("S084") = n품목코드
            NewRow.Item("S085") = 0
            _DT3.Rows.Add(NewRow)
        End If

        With _DT3.Rows(0)
            .Item("S086") = drVAL(TB이월박스.Text, True)
            ' Box stock is S086 plus element 1 of F박스재고, formatted with xxPIC박스 rather than the
            ' quantity format used for stock.
            TB박스재고.Text = TRA(CDec(.Item("S086") + C박스재고.F박스재고(True, n품목코드, -1)(1)), xxPIC박스)
            TB이월박스.Text = TRA(CDec(drVAL(TB이월박스.Text, True)), xxPIC박스)
        End With
    End Sub

    ''' <summary>
    ''' Has no Handles clause; it only forwards to Relayed_Click for whatever wires it up.
    ''' </summary>
    Private Sub Relay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Relayed_Click(sender, e)
    End Sub

    Private Sub CB품목구분_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB품목구분.SelectedIndexChanged
        ' The manufacturing button is enabled only when svFJEJO is 1 and the kind is index 1 or 5.
        ' Every change also refreshes its colour.
        If config.svFJEJO = 1 And (CB품목구분.SelectedIndex = 1 Or CB품목구분.SelectedIndex = 5) Then
            BT제조처리.Enabled = True
        Else
            BT제조처리.Enabled = False
        End If
        초기색칠제조처리()
    End Sub

    ''' <summary>
    ''' Resets the manufacturing button to its plain colours, then turns it green with white text
    ''' when LG019 holds at least one row whose LG826 is this item code. A disabled button always
    ''' stays plain.
    ''' </summary>
    Private Sub 초기색칠제조처리()
        BT제조처리.BackColor = Color.Transparent
        BT제조처리.ForeColor = SystemColors.ControlText

        If BT제조처리.Enabled Then
            ' Fill opens and closes this new connection on its own, so the form's cn품목DB is not
            ' used for the count.
            Dim conn As New OleDbConnection(ConnStr)
            Dim cmd As New OleDbDataAdapter("select count(*) from LG019 where LG826=?", conn)
            cmd.SelectCommand.Parameters.AddWithValue("@LG826", CStr(n품목코드))
            Dim d As New DataTable
            cmd.Fill(d)
            If d.Rows(0).Item(0) > 0 Then
                BT제조처리.BackColor = Color.Green
                BT제조처리.ForeColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands the item's code, class, names, year and the shown current stock to ITEMGT2 and waits
    ''' for it. Nothing is read back afterwards.
    ''' </summary>
    Private Sub BT지점처리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT지점처리.Click
        Cursor = Cursors.WaitCursor
        Dim FRM As New ITEMGT2
        FRM.pWORK = s작업구분
        FRM.p품목코드 = n품목코드
        FRM.p대분류코드 = _대분류코드
        FRM.c품명 = TB품명.Text
        FRM.c규격 = TB규격.Text
        FRM.pYY = s이월연도
        ' The stock passed on is parsed from the display text, so it reflects any edits made in
        ' TB이월재고.
        FRM.p본사재고 = CDec(drVAL(TB현재고.Text, True))

        FRM.ShowDialog()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BT제조처리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT제조처리.Click
        ' Returns quietly unless _사용ERP is set.
        If _사용ERP = False Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim FRM As New ITEMGT3
        FRM.pWORK = s작업구분
        FRM.p품목코드 = n품목코드
        FRM.p대분류코드 = _대분류코드
        FRM.c품명 = TB품명.Text
        FRM.c규격 = TB규격.Text
        FRM.a대분류코드 = a대분류코드
        FRM.a대분류명 = a대분류명
        FRM.pYY = s이월연도
        FRM.n입고가 = CDec(drVAL(TB입고가.Text, True))

        FRM.ShowDialog()

        ' The dialog's n입고가 is copied back into TB입고가 in the price format, whether or not it
        ' changed.
        TB입고가.Text = TRA(FRM.n입고가, xxPICPR)

        초기색칠제조처리()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub TB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        TB입고가.KeyDown, _
        TB출고A가.KeyDown,
        TB출고B가.KeyDown,
        TB출고C가.KeyDown,
        TB출고D가.KeyDown,
        TB출고E가.KeyDown,
        TB출고F가.KeyDown,
        TB출고G가.KeyDown,
        TB출고H가.KeyDown,
        TB출고I가.KeyDown,
        TB출고J가.KeyDown,
        TB출고K가.KeyDown,
        TB출고L가.KeyDown,
        TB출고M가.KeyDown,
        TB출고N가.KeyDown,
        TB출고O가.KeyDown,
        TB출고P가.KeyDown,
        TB출고Q가.KeyDown,
        TB출고R가.KeyDown,
        TB출고S가.KeyDown,
        TB출고T가.KeyDown,
        TB출고U가.KeyDown,
        TB출고V가.KeyDown,
        TB출고W가.KeyDown,
        TB품명.KeyDown,
        TB규격.KeyDown,
        TB관리코드.KeyDown,
        TB단위.KeyDown,
        TB박스입수.KeyDown,
        TB적정재고.KeyDown,
        TBAS재고.KeyDown,
        TB비고.KeyDown,
        TB비고2.KeyDown,
        TB소비가.KeyDown, _
        TB이월재고.KeyDown,
        TB이월박스.KeyDown,
        TB이월단가.KeyDown
        ' Enter is marked handled, and each listed box simply takes focus again. TB소비가 and TB출고A가
        ' to TB출고I가, as well as TB품명, first run TBDC율입력. Boxes with no case only have the key
        ' swallowed.
        If env.devFASTENTER <> 1 Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Dim Me_name As String = sender.Name.ToString

            Select Case Me_name
                Case TB규격.Name
                    TB규격.Focus()
                Case TB관리코드.Name
                    TB관리코드.Focus()
                Case TB단위.Name
                    TB단위.Focus()
                Case TB박스입수.Name
                    TB박스입수.Focus()
                Case TB적정재고.Name
                    TB적정재고.Focus()
                Case TBAS재고.Name
                    TBAS재고.Focus()
                Case TB비고.Name
                    TB비고.Focus()
                Case TB비고2.Name
                    TB비고2.Focus()
                Case TB이월재고.Name
                    TB이월재고.Focus()
                Case TB이월단가.Name
                    TB이월단가.Focus()
                Case TB입고가.Name
                    TB입고가.Focus()
                Case TB입고가.Name
                    TB입고가.Focus()
                Case TB소비가.Name
                    TBDC율입력()
                    If BT자동단가계산환경.Enabled Then
                        Dim 단가 As Decimal
                        Dim 자리수 As Integer
                        ' Fills the 24 boxes in _자동단가TB from TB입고가 times the rate at the same
                        ' index; rate index 25 holds the digit setting.
                        For i As Integer = 1 To 24
                            단가 = CDec(drVAL(TB입고가.Text, True) * drVAL(a자동계산식(i), True))
                            자리수 = CInt(Int(drVAL(a자동계산식(25), True)))
                            Dim 끝처리 As String = cfgRead("자동단가계산", "", "")
                            ' For 올림 the setting's sign is flipped and it becomes a power of ten:
                            ' 1000 × 1.15 = 1150 with a setting of -2 gives 1150 / 100 = 11.5,
                            ' raised to 12, so 1200.
                            If 끝처리 = "올림" Then
                                자리수 = 자리수 * -1
                                단가 = CDec(단가 / 10 ^ 자리수)
                                ' Only a fractional part raises the value, so an exact 11 stays
                                ' 1100.
                                If 단가 > Int(단가) Then
                                    단가 = Int(단가) + 1
                                End If
                                단가 = CDec(단가 * 10 ^ 자리수)
                            ElseIf 끝처리 = "버림" Then
                                자리수 = 자리수 * -1
                                단가 = CDec(단가 / 10 ^ 자리수)
                                단가 = Int(단가)
                                단가 = CDec(단가 * 10 ^ 자리수)
                            Else
                                단가 = ROUND(단가, CInt(Int(drVAL(a자동계산식(25), True))))
                            End If
                            ' When 소비가자동계산제외 is 1, the target box named TB소비가 keeps its typed
                            ' value.
                            If Not (cfg숫자("환경", "소비가자동계산제외", "") = 1 AndAlso _자동단가TB(i).Name = "TB소비가") Then
                                _자동단가TB(i).Text = TRA(단가, xxPICPR)
                            End If
                        Next
                    End If
                    TB소비가.Focus()
                Case TB출고A가.Name
                    TBDC율입력()
                    TB출고A가.Focus()
                Case TB출고B가.Name
                    TBDC율입력()
                    TB출고B가.Focus()
                Case TB출고C가.Name
                    TBDC율입력()
                    TB출고C가.Focus()
                Case TB출고D가.Name
                    TBDC율입력()
                    TB출고D가.Focus()
                Case TB출고E가.Name
                    TBDC율입력()
                    TB출고E가.Focus()
                Case TB출고F가.Name
                    TBDC율입력()
                    TB출고F가.Focus()
                Case TB출고G가.Name
                    TBDC율입력()
                    TB출고G가.Focus()
                Case TB출고H가.Name
                    TBDC율입력()
                    TB출고H가.Focus()
                Case TB출고I가.Name
                    TBDC율입력()
                    TB출고I가.Focus()
                Case TB품명.Name
                    TBDC율입력()
                    TB품명.Focus()
                Case TB출고K가.Name
                    TB출고K가.Focus()
                Case TB출고L가.Name
                    TB출고L가.Focus()
                Case TB출고M가.Name
                    TB출고M가.Focus()
                Case TB출고N가.Name
                    TB출고N가.Focus()
                Case TB출고O가.Name
                    TB출고O가.Focus()
                Case TB출고P가.Name
                    TB출고P가.Focus()
                Case TB출고Q가.Name
                    TB출고Q가.Focus()
                Case TB출고R가.Name
                    TB출고R가.Focus()
                Case TB출고S가.Name
                    TB출고S가.Focus()
                Case TB출고T가.Name
                    TB출고T가.Focus()
                Case TB출고U가.Name
                    TB출고U가.Focus()
                Case TB출고V가.Name
                    TB출고V가.Focus()
                Case TB출고W가.Name
                    TB출고W가.Focus()
                Case ""
                    TB품명.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A setting of 1 switches the focused box to Hangul input and 2 to Alpha. Any other value leaves the
    ''' current input mode.
    ''' </summary>
    Private Sub GotFocus_품명等(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TB품명.GotFocus, _
        TB규격.GotFocus

        Dim a As String = cfgRead("환경", "품명규격입력기본한글영문", "")
        If a = CStr(1) Then
            DirectCast(sender, TextBox).ImeMode = Windows.Forms.ImeMode.Hangul
        ElseIf a = CStr(2) Then
            DirectCast(sender, TextBox).ImeMode = Windows.Forms.ImeMode.Alpha
        End If
    End Sub

    ''' <summary>
    ''' On a click, the whole text is selected so typing replaces it. It is skipped in 추가 mode and
    ''' when 자동선택등록 is 1.
    ''' </summary>
    Private Sub GotFocus_ALL(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TB품명.Click, _
        TB규격.Click, _
        TB관리코드.Click, _
        TB단위.Click, _
        TB박스입수.Click, _
        TB적정재고.Click, _
        TBAS재고.Click, _
        TB비고.Click, _
        TB비고2.Click, _
        TB출고A가.Click,
        TB출고B가.Click,
        TB출고C가.Click,
        TB출고D가.Click,
        TB출고E가.Click,
        TB출고F가.Click,
        TB출고G가.Click,
        TB출고H가.Click,
        TB출고I가.Click,
        TB출고J가.Click,
        TB출고K가.Click,
        TB출고L가.Click,
        TB출고M가.Click,
        TB출고N가.Click,
        TB출고O가.Click,
        TB출고P가.Click,
        TB출고Q가.Click,
        TB출고R가.Click,
        TB출고S가.Click,
        TB출고T가.Click,
        TB출고U가.Click,
        TB출고V가.Click,
        TB출고W가.Click,
        TB입고가.Click,
        TB소비가.Click,
        TB이월재고.Click,
        TB이월단가.Click

        If env.devFASTENTER <> 1 Then Exit Sub

        If s작업구분 = "추가" Then Exit Sub
        ' 전전1상태 keeps the last text that was selected, so a second click on a box with the same
        ' text places the caret instead of selecting everything again.
        If 전전1상태 = sender.Text Then Exit Sub
        If cfg숫자("환경", "자동선택등록", "") = 1 Then Exit Sub

        전전1상태 = sender.Text
        ' DirectCast requires every handled sender to be a TextBox.
        DirectCast(sender, TextBox).SelectAll()
    End Sub

End Class
