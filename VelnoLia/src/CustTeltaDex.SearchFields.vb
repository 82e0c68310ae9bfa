Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be nonzero before 매출 posting is allowed; its value is also stored in zSAUP of the
    ''' second ledger row that 매출 inserts.
    ''' </summary>
    Dim 선택행 As Integer
    Dim 시작시간 As Date
    Private 변경감지 As fp유틸
    ''' <summary>
    ''' When true, the item picker opens with empty search text; each pick sets it back to true, and
    ''' the Enter-key handlers set it to false so the typed name and spec are used as the search.
    ''' </summary>
    Private 새로 As Boolean
    ''' <summary>
    ''' Element 1 must be non-empty for posting and is used as the customer name in the 적요 text.
    ''' </summary>
    Dim 거래 As String()
    ''' <summary>
    ''' Filled by the item picker with its code, name and spec (indexes 0 to 2); element 1 becomes
    ''' the item name in 적요.
    ''' </summary>
    Dim 거래값 As Object()
    Dim 행값 As String
    Dim 선택품명 As String


    Private Sub bt매출_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt매출.Click

        ' Every action on this screen starts with a permission check and exits quietly if it
        ' fails.
        If Not UT1.ACCESS_CHECK(1328) Then
            Return
        End If


        시작시간 = Now
        If fpS.RowCount = 0 Then Return
        If 선택행 = 0 Then
            MsgBox("지출일보를 선택하세요.")
            Return
        End If

        Dim n고객코드, n품목코드 As Integer
        Dim s날짜, s테이블 As String
        Dim oCmd As Data.OleDb.OleDbCommand
        Dim oDa As Data.OleDb.OleDbDataAdapter
        Dim oCb As Data.OleDb.OleDbCommandBuilder
        Dim oRs As Data.DataTable
        Dim CONN As Data.OleDb.OleDbConnection

        Dim i As Integer = fpS.ActiveRowIndex

        ' A nonzero 전표번호 means the row has already been posted, so posting stops here rather than
        ' create a second voucher.
        Dim 전표번호 As Integer = CInt(drVAL(fpS.Cells(i, 변경감지.pos("전표번호")).Text))
        If (전표번호 > 0) Then
            MsgBox("전표번호가 있는 데이터입니다! " & 전표번호)
            Return
        End If

        ' The active row must also be selected in column 0; an active cell alone is not enough.
        If fpS.IsSelected(i, 0) = False Then
            SIGN("먼저 건너뛸 줄을 선택하세요.", 2, "System", True, False, True)
            Return
        End If
        If drVAL(lb거래처코드.Text) = 0 Then
            MsgBox("거래처코드를 선택하세요.")
            Return
        End If

        If 거래(1) = "" Then
            MsgBox("거래처코드를 선택하세요.")
            Return
        End If
        ' A missing item code does not block posting; it only asks for confirmation. In that case
        ' the item row is skipped at the first ExecuteNonQuery below.
        If drVAL(lb품목코드.Text) = 0 Then
            If MsgBox("품명을 기입하지 않았습니다." & vbCrLf & "계속하시겠습니까?", MsgBoxStyle.YesNo, "영업팀에 문의!") = MsgBoxResult.No Then Return
        End If

        Dim iID As Integer = 0

        ' The full request-date text later serves as the SEQN key of 영업일보. A substring of the same
        ' cell becomes the ledger date.
        Dim s의뢰일자 As String = fpS.Cells(i, 변경감지.pos("의뢰일자")).Text

        Dim s시간 As String = fpS.Cells(i, 변경감지.pos("의뢰시간")).Text

        Dim n금액 As Integer = CInt(drVAL(fpS.Cells(i, 변경감지.pos("금액")).Text))

        s날짜 = SUBS(fpS.Cells(i, 변경감지.pos("의뢰일자")).Text, 3, 8)

        n고객코드 = CInt(drVAL(lb거래처코드.Text))

        n품목코드 = CInt(drVAL(lb품목코드.Text))


        CONN = New Data.OleDb.OleDbConnection(ConnStr)

        CONN.Open()
        Dim oTx As Data.OleDb.OleDbTransaction = Nothing
        Try

        ' The target table name is built from the first two characters of the extracted date, so
        ' each value of that prefix writes to its own table.
        s테이블 = "그린세너G장부." & drLEFT(s날짜, 2)

        oCmd = CONN.CreateCommand

        oCmd.Parameters.Clear()
        oCmd.Parameters.Add("zSEQ", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("zID", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("zDATE", OleDb.OleDbType.VarWChar, 8)
        oCmd.Parameters.Add("zKIND", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("zITEM", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("zCUST", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("zBIGO", OleDb.OleDbType.VarWChar, 255)
        oCmd.Parameters.Add("zSORI", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("zNAPG", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("zLINK", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("zBLNC", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("zTXTN", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("zSAUP", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("z수량", OleDb.OleDbType.Decimal)
        oCmd.Parameters.Add("z첨부", OleDb.OleDbType.Integer)
        oCmd.Parameters.Add("z전화", OleDb.OleDbType.VarWChar, 255)
        oCmd.Parameters.Add("z관리", OleDb.OleDbType.VarWChar, 255)


        Dim s쿼리 As String

        ' The positional placeholders must match the 17 parameters above in both count and order.
        ' OLE DB binds them by position, not by name.
        s쿼리 = "INSERT INTO " & s테이블 & " VALUES (" _
            & "?, ?, ?, ?, ?, " _
            & "?, ?, ?, ?, ?, " _
            & "?, ?, ?, ?, ?, ?, ?)"

        oCmd.CommandText = s쿼리

        ' The number from F신규번호 becomes zSEQ of both inserted rows and is written back as the
        ' row's 전표번호.
        iID = F신규번호(CONN, s날짜)

        oCmd.Parameters("zSEQ").Value = iID

        oCmd.Parameters("zID").Value = 1

        oCmd.Parameters("zDATE").Value = s날짜

        oCmd.Parameters("zITEM").Value = n품목코드

        oCmd.Parameters("zCUST").Value = n고객코드

        oCmd.Parameters("zKIND").Value = 3

        oCmd.Parameters("zBIGO").Value = s시간

        Dim sa As Integer = cfg영업고정코드
        ' By default the code stored in zTXTN is cfg영업고정코드. When the setting equals 2, the
        ' employee that TIOSHEET resolves for this customer replaces it, but only if F사원고정처리
        ' succeeds.
        If cfgFJUNINP17 = 2 Then
            Dim tio As New TIOSHEET
            tio.mCust = n고객코드
            If tio.F사원고정처리(CONN) = True Then
                sa = tio.mSa
            End If
            tio.Dispose()
        End If

        Dim 수량 As Decimal = 1
        ' The amount is treated as VAT-inclusive. For example, 11000 gives a unit price of about
        ' 10000 and a tax of about 1000 (one tenth of the price).
        Dim 단가 As Decimal = n금액 / 1.1
        Dim n금액_부가세포함 As Decimal = 단가
        Dim 부가세금액 As Decimal = n금액_부가세포함 * 0.1

        oCmd.Parameters("zSORI").Value = 단가

        oCmd.Parameters("z수량").Value = 수량


        oCmd.Parameters("zNAPG").Value = n금액_부가세포함

        oCmd.Parameters("zBLNC").Value = 부가세금액

        oCmd.Parameters("zTXTN").Value = sa
        oCmd.Parameters("zSAUP").Value = 0
        oCmd.Parameters("z첨부").Value = 0
        oCmd.Parameters("zLINK").Value = 0

        Dim cTS As New IL91_BIGO2
        cTS = New IL91_BIGO2
        With cTS
            .Decoding("")
            .TimeStamp = TimeStamp()

            oCmd.Parameters("z관리").Value = .Encoding()
            oCmd.Parameters("z전화").Value = ""
        End With

        ' The first row, a kind-3 item line, is inserted only when an item was chosen. The second
        ' row is always inserted.
        oTx = CONN.BeginTransaction()
        oCmd.Transaction = oTx
        If n품목코드 > 0 Then oCmd.ExecuteNonQuery()

        ' The second row reuses the same parameter set, so zSEQ, zID, zDATE, zCUST and z관리 stay
        ' the same. Only the fields reassigned here change, and it carries the full amount with a
        ' zero balance.
        oCmd.Parameters("zITEM").Value = 0
        oCmd.Parameters("zKIND").Value = config.xKIND.대입
        oCmd.Parameters("zLINK").Value = 16
        oCmd.Parameters("zTXTN").Value = 12
        oCmd.Parameters("zSAUP").Value = 선택행
        oCmd.Parameters("zNAPG").Value = n금액
        oCmd.Parameters("zBLNC").Value = 0
        oCmd.Parameters("zBIGO").Value = s시간
        oCmd.ExecuteNonQuery()


        ' 영업일보테이블
        s쿼리 = " SELECT * FROM 영업일보 WHERE SEQN = ?"

        oDa = New Data.OleDb.OleDbDataAdapter(s쿼리, CONN)
        oDa.SelectCommand.Transaction = oTx
        ' CDec throws if the request-date cell is not numeric. Nothing is inserted at that point,
        ' and the ledger rows above are not yet committed.
        oDa.SelectCommand.Parameters.Add("zSEQN", OleDb.OleDbType.Decimal).Value = CDec(s의뢰일자)
        ' The command builder generates the UPDATE that oDa.Update uses. This requires the SELECT
        ' to return a key column of 영업일보.
        oCb = New Data.OleDb.OleDbCommandBuilder(oDa)

        oRs = New Data.DataTable
        oDa.Fill(oRs)

        Dim s거래처명 As String = 거래(1)
        Dim s품명 As String = CStr(거래값(1))
        If oRs.Rows.Count > 0 Then
            With oRs.Rows(0)
                ' The daily-report row records the new voucher number. 적요 records the ledger date,
                ' the virtual clock's date and time, customer, item, amount and user ID.
                .Item("전표번호") = iID
                .Item("적요") = _
                      s날짜 & "-" & DTOC(config.x가상시계) & _
                      " " & Format(config.x가상시계, "HH:mm:ss") & _
                       " " & s거래처명 & " " & s품명 & " " & n금액 & " " & config.xID
                oDa.Update(oRs)

                ' The new number is also shown in the grid, and the cell colour is reset to normal
                ' text.
                fpS.Cells(i, 변경감지.pos("전표번호")).Text = CStr(iID)
                fpS.Cells(i, 변경감지.pos("전표번호")).ForeColor = System.Drawing.SystemColors.ControlText

                Dim sVALS As String = CStr(.Item("VALS"))
                ctb(fpS, i, sVALS)
            End With
        End If
        oTx.Commit()
        oTx = Nothing
        Finally
            If oTx IsNot Nothing Then oTx.Rollback()
            연결정리(CONN)
            CONN.Close()
        End Try

        ' After the connection is closed, the new voucher is opened in TIOSHEET for review.
        Dim ts As New TIOSHEET(s날짜, iID)
        ts.ShowDialog()
    End Sub

    Private Sub bt품목선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        If Not UT1.ACCESS_CHECK(1332) Then
            Return
        End If


        Me.시작시간 = Now
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim sVAL As String
        Dim sVAL2 As String
        If 새로 Then
            sVAL = ""
            sVAL2 = ""
        Else
            sVAL = tb품명.Text
            sVAL2 = tb규격.Text
        End If
        ' ITEMEDIT returns code, name and spec at indexes 0, 1 and 2, which fill 거래값, the text
        ' boxes and the code label.
        Dim 배열() As String
        배열 = ITEMEDIT(0, sVAL, sVAL2, , 새로)
        거래값(0) = 배열(0).ToString()
        거래값(1) = 배열(1).ToString()
        거래값(2) = 배열(2).ToString()
        tb품명.Text = 배열(1).ToString()
        tb규격.Text = 배열(2).ToString()
        lb품목코드.Text = 배열(0).ToString()
        선택품명 = tb품명.Text
        새로 = True
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub tb품명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the name box moves on to the spec box when that box is usable. Otherwise it
            ' starts the search directly with the typed name.
            If tb규격.Enabled Then
                tb규격.Focus()
            Else
                새로 = False
                ' Focus leaves the text box before the picker dialog opens.
                bt더미.Focus()
                bt품목선택_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub tb규격_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            새로 = False
            bt품목선택_Click(sender, e)
        End If
    End Sub

    Private Sub tb규격_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb품명.GotFocus, tb규격.GotFocus
        ' The input language follows cfgFHAN_ON2 and is set on the box that receives focus.
        ' Other setting values leave the IME unchanged.
        Select Case cfgFHAN_ON2
            Case 1
                CType(sender, Control).ImeMode = ImeMode.Hangul
            Case 2

                CType(sender, Control).ImeMode = ImeMode.Alpha

        End Select
    End Sub

    Private Sub 메신저상태값변경ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not UT1.ACCESS_CHECK(1336) Then
            Return
        End If


        시작시간 = Now
        ' The cursor is reset here, but this handler never sets a wait cursor itself.
        If fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            Return
        End If

        ' A zero value means the messenger link is turned off in settings, so no status is sent.
        If config.OCommMsgBank.autokeyQNA = 0 Then
            MsgBox("설정 > 협업도구 세팅 > 메신저(SKYPE) 연동 사용하지 않음 으로 되어 있습니다.")
            Return
        End If

        Dim s이름 As String
        Dim 행 As Integer = fpS.ActiveRowIndex

        ' The status text is assembled from the active row's customer, phone, item and spec cells.
        s이름 = "고객-" & fpS.Cells(행, 변경감지.pos("거래처")).Text & _
                  " / 연락처-" & fpS.Cells(행, 변경감지.pos("전화번호")).Text & _
                  "품목-" & fpS.Cells(행, 변경감지.pos("품명")).Text & _
                  " / 규격-" & fpS.Cells(행, 변경감지.pos("규격")).Text

        F메신저상태값변경(s이름, "")

    End Sub

    Private Sub bt전표연결_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전표연결.Click
        If Not UT1.ACCESS_CHECK(1340) Then
            Return
        End If
        시작시간 = Now

        If fpS.RowCount = 0 Then Return

        Dim s의뢰일자 As String
        Dim s날짜 As String

        Dim oCmd As Data.OleDb.OleDbDataAdapter
        Dim oCb As Data.OleDb.OleDbCommandBuilder
        Dim oRs As Data.DataTable
        Dim CONN As Data.OleDb.OleDbConnection

        Dim i As Integer = fpS.ActiveRowIndex

        s의뢰일자 = fpS.Cells(i, 변경감지.pos("의뢰일자")).Text

        s날짜 = SUBS(fpS.Cells(i, 변경감지.pos("의뢰일자")).Text, 3, 8)

        CONN = New Data.OleDb.OleDbConnection(ConnStr)

        CONN.Open()
        Try


        ' The voucher search runs in number-only mode for kind 3 on the row's date and shares the
        ' open connection.
        Dim 전표찾기 As New Tio전표찾기
        전표찾기.is단순전표번호찾기 = True
        전표찾기.mDate = s날짜
        전표찾기.mJunNo = 0
        전표찾기.mKind = 3
        전표찾기.ParamConn = CONN
        전표찾기.MinimizeBox = False

        ' The timer is paused while the modal search is open so that its ticks do not run during
        ' the search.
        tm1000ms컨트롤.Stop()
        Try
            전표찾기.ShowDialog()
        Finally
            tm1000ms컨트롤.Start()
        End Try

        ' A result of -1 is normalised to 0. Storing 0 unlinks the row and clears its 적요.
        If 전표찾기.mJunNo = -1 Then 전표찾기.mJunNo = 0
        Dim s쿼리 As String
        s쿼리 = " SELECT * FROM 영업일보" _
            & " WHERE SEQN = ?"

        oCmd = New Data.OleDb.OleDbDataAdapter(s쿼리, CONN)
        oCmd.SelectCommand.Parameters.Add("zSEQN", OleDb.OleDbType.Decimal).Value = CDec(s의뢰일자)
        oCb = New Data.OleDb.OleDbCommandBuilder(oCmd)

        oRs = New Data.DataTable
        oCmd.Fill(oRs)

        If oRs.Rows.Count > 0 Then
            With oRs.Rows(0)
                .Item("전표번호") = 전표찾기.mJunNo
                If 전표찾기.mJunNo = 0 Then
                    .Item("적요") = ""
                Else
                    .Item("적요") = _
                          전표찾기.외부용날짜 & "-" & DTOC(config.x가상시계) & _
                           " " & Format(config.x가상시계, "HH:mm:ss") & _
                           " " & 전표찾기.외부용거래처명 & _
                           " " & 전표찾기.외부용품목명 & _
                           " " & 전표찾기.외부용합계금액 & _
                           " " & config.xID
                End If
                oCmd.Update(oRs)

                ' The 금액 cell shows "이상없음" when the database amount is zero. Otherwise it shows
                ' the linked voucher number.
                If NullToNum(.Item("금액")) = 0 Then
                    fpS.Cells(i, 변경감지.pos("금액")).Text = "이상없음"
                Else
                    fpS.Cells(i, 변경감지.pos("금액")).Text = CStr(전표찾기.mJunNo)
                End If

                행값 = CStr(.Item("VALS"))
                ctb(fpS, i, 행값)
            End With
        End If

        Finally
            연결정리(CONN)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Delegates entirely to 삽입구간 after stamping the start time.
    ''' </summary>
    Private Sub 전표수정ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        시작시간 = Now
        삽입구간(sender, e)
    End Sub

    Private Sub bt검색열지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색열지우기.Click
        tb검색.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing the code label makes a later 매출 posting stop at the customer-code check.
    ''' </summary>
    Private Sub bt거래처지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처지우기.Click
        tb거래처.Text = ""
        lb거래처코드.Text = ""

    End Sub

    Private Sub bt품명지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품명지우기.Click
        tb품명.Text = ""
        lb품목코드.Text = ""
    End Sub

    Private Sub bt거래처붙여넣기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처붙여넣기.Click

        ' The clipboard text becomes the customer search text, and the customer lookup runs at
        ' once.
        tb거래처.Text = Clipboard.GetText()
        bt거래처_Click(sender, e)

    End Sub

    Private Sub bt품목붙여넣기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목붙여넣기.Click
        ' The clipboard text becomes the item name, and the item picker opens with it. Whether the
        ' pasted name is used as the search depends on the current value of 새로.
        tb품명.Text = Clipboard.GetText()
        bt품목선택_Click(sender, e)
    End Sub

    Private Sub tb규격_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb규격.TextChanged, tb품명.TextChanged
        시작시간 = Now
        ' Any edit to name or spec drops the chosen item code. 매출 then treats the row as having no
        ' item and asks whether to continue.
        lb품목코드.Text = ""

    End Sub

End Class
