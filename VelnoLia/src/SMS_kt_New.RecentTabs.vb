Imports FarPoint.Win.Spread

Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form

    Private amgf As fp유틸                          '20100810
    Private amgh As Integer                         '20100810
    ''' <summary>
    ''' Holds the last customer number loaded by amim; a call with the same number returns at
    ''' once without touching the database.
    ''' </summary>
    Private amgu As Integer                         '20120608

    ''' <summary>
    ''' Fills the customer info box and the recent-orders grid for one customer number. It opens
    ''' one OleDb connection, reads the amap row, queries the yearly order tables from newest to
    ''' oldest until amax rows are gathered, closes the connection and then writes each row into
    ''' Fp최근거래S through amgf's column positions. A zero number does nothing.
    ''' </summary>
    Private Sub amim(ByVal 거래처번호 As Integer)            '20120406 SUB
        If 거래처번호 = 0 Then Exit Sub
        If amgu = 거래처번호 Then Exit Sub

        Dim adt As OleDb.OleDbDataAdapter
        Dim da As String
        Dim dc As OleDb.OleDbConnection
        Dim i As Integer
        Dim r As Integer
        Dim dt, dt2 As DataTable
        Dim dv As DataView
        Dim f As Integer : Dim arow As Integer : Dim B거래처 As Integer : Dim B수신처 As Integer
        '20100127 amap테이블을 로드한다.
        '-------------------------------------------- '20110815 추가고도화
        Const amax = 100                            '20120810 50에서 100으로 변경
        dc = New OleDb.OleDbConnection(ConnStr)
        dc.Open()
        adt = New OleDb.OleDbDataAdapter("select top 1 * from amap where 프리束寬=" & 거래처번호, dc)
        dt = New DataTable
        Try
            adt.Fill(dt)
        Catch
            dc.Close()
            Throw
        End Try
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            lb선택거래처.Text = NullToStr(dr("프리束거래처"))   '씰채널
            Dim B거래처전화 = NullToStr(dr("프리束수신처"))
            tb거래처정보.Text = "거래처번호:" & 거래처번호 & " 씰채널전화:" & B거래처전화 & " 전화:" & NullToStr(dr("전화번호")) & " FAX:" & NullToStr(dr("FAX번호"))
            ' Each contact or policy part is appended only when its trimmed value is not
            ' blank. An empty name with an empty phone gives a single space, which Trim turns
            ' empty, so that label is skipped.
            da = NullToStr(dr("담당자1")) + " " + NullToStr(dr("담당자1전화"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 담당자1:" & da
            da = NullToStr(dr("담당자2")) + " " + NullToStr(dr("담당자2전화"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 담당자2:" & da
            da = NullToStr(dr("담당자3")) + " " + NullToStr(dr("담당자3전화"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 담당자3:" & da
            da = NullToStr(dr("담당자4")) + " " + NullToStr(dr("담당자4전화"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 담당자4:" & da
            da = NullToStr(dr("주문관련주의사항"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 주문관련주의사항:" & da
            da = NullToStr(dr("계산서관련사항"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 계산서관련사항:" & da
            da = NullToStr(dr("반품정책"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 반품정책:" & da
            da = NullToStr(dr("원가결정방식"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 원가결정방식:" & da
            da = NullToStr(dr("거래처신뢰도"))
            If da.Trim <> "" Then tb거래처정보.Text &= " 거래처신뢰도:" & da
            tb거래처정보.Text = tb거래처정보.Text.Trim
            dr = Nothing
        End If
        '----------------------amap 에서 받을거래처의 과거 유통거래내역을 로드한다.
        dt2 = New DataTable
        ' The view wraps dt2 before any rows exist; with CurrentRows it shows every row the
        ' yearly queries later add.
        dv = New DataView(dt2)
        dv.RowStateFilter = DataViewRowState.CurrentRows
        ' Walks back one year at a time from the server clock year to svSTARTYEAR, with each
        ' year's table name built through cYY.
        For y As Integer = x서버시계.Year To svSTARTYEAR Step -1
            da = "주문" & cYY(y) & "년 t상 left join (거래처담당자 t하 inner join amap t중  ON t하.거래처번호=t중.수신처번호) ON t상.주문거래처=t중.프리束거래처"
            ' & binds looser than -, so amax - dt2.Rows.Count is computed first. If the newest
            ' year returns 60 rows, the next year's query asks for top 40, keeping the total
            ' at or under 100.
            da = "select top " & amax - dt2.Rows.Count & " 프리束誌망, 프리束앓, 프리束신청制, 프리束신청, 프리束거래처, 프리束수신처, 프리束내용, 昑사고뉴面, 昑사고뉴, 유통束거래처, 유통束수신처, 입력束單價, 입력束금액, 매출束單價, 매출束금액, 매출束수량, 프리束실제수량, _XXXX일 From " & da
            da = da & " where t중.프리束寬=" & 거래처번호 & " or t상.昑사고뉴=" & 거래처번호 & " or t상.昑사고뉴面=" & 거래처번호 & " order by 프리束誌망 desc"
            Try
                adt = New OleDb.OleDbDataAdapter(da, dc)
                adt.Fill(dt2)
            Catch ex As Exception
                ' A failed query restores the cursor, shows the error and leaves without
                ' filling the grid, so rows already read from newer years are not shown.
                Me.Cursor = Cursors.Arrow
                dc.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' Stops searching older years once 100 rows are gathered.
            If dt2.Rows.Count >= amax Then Exit For
        Next y

        dc.Close()

        ' Setting the count to 0 first clears cells left from the previously shown customer
        ' before resizing to the new row count.
        Fp최근거래S.RowCount = 0
        Fp최근거래S.RowCount = dv.Count

        For r = 0 To dv.Count - 1
            Dim drv As DataRowView = dv(r)
            arow = r
            ' Read once per row; f and i are reused below to find the other party of the
            ' order.
            B수신처 = If(IsDBNull(drv("프리束수신처")), 0, CInt(drv("프리束수신처")))
            B거래처 = If(IsDBNull(drv("프리束거래처")), 0, CInt(drv("프리束거래처")))
            f = CInt(drv("昑사고뉴"))
            i = CInt(drv("昑사고뉴面"))
            da = CStr(drv("프리束앓"))
            With Fp최근거래S
                .Cells(arow, amgf.pos("주문일시", True, True)).Text = CStr(drv("프리束誌망"))              '20100805 주문일
                .Cells(arow, amgf.pos("프리束앓", True, True)).Text = CStr(drv("프리束앓"))                  '20100805 물건명
                .Cells(arow, amgf.pos("프리束신청제", True, True)).Text = CStr(drv("프리束신청制"))        '20100805 소전표
                .Cells(arow, amgf.pos("프리束녹구", True, True)).Text = KSTR2(B수신처, 0)              '20110106 그대로 수신처
                ' Rows with a 프리束거래처 show the ledger names and prices from the joined columns.
                ' Other rows only get a ledger name, and only when both order-party numbers
                ' are positive.
                If B거래처 > 0 Then
                    .Cells(arow, amgf.pos("원장명", True, True)).Text = NullToStr(drv("유통束거래처"))
                    .Cells(arow, amgf.pos("원장명대표", True, True)).Text = NullToStr(drv("유통束수신처"))
                    .Cells(arow, amgf.pos("원장금단가", True, True)).Text = TRA(CDec(drv("입력束單價")), xxPICEA, "", -1, -1)       '20110106 단가
                    .Cells(arow, amgf.pos("원장금액", True, True)).Text = TRA(CDec(drv("입력束금액")), xxPICPR, "", -1, -1)       '20110106 원장금액
                Else
                    ' Picks whichever party is not this customer. With 거래처번호 5, f = 5 and i =
                    ' 9, the name is read for 9; with f = 7, it is read for 7.
                    If f > 0 And i > 0 Then
                        If f <> 거래처번호 Then
                            .Cells(arow, amgf.pos("원장명", True, True)).Text = CStr(GuraeRead("거래처", f, False, False))                                '20110106 거래처명 거래처번호로 조회
                        Else
                            .Cells(arow, amgf.pos("원장명", True, True)).Text = CStr(GuraeRead("거래처", i, False, False))                                '20110106 거래처명 거래처번호로 조회
                        End If
                    End If
                End If
                ' The sales figure combines the unit price and amount through PANVAT, then is
                ' formatted with thousands separators and no decimals.
                .Cells(arow, amgf.pos("최종입금액", True, True)).Text = TRG(PANVAT(CDec(drv("매출束單價")), CDec(drv("매출束금액"))), "#,##0", "")   '20110106 매출액
                .Cells(arow, amgf.pos("수량", True, True)).Text = TRG(CDec(drv("매출束수량")), "0.##", "")    '20110106 수량
                .Cells(arow, amgf.pos("프리束실제수량", True, True)).Text = CStr(drv("프리束실제수량"))           '20110106 실제수량
                .Cells(arow, amgf.pos("昑사고뉴", True, True)).Text = NullToStr(drv("昑사고뉴"))                '20110106 배송통화
                .Cells(arow, amgf.pos("_XXXX일", True, True)).Text = CStr(drv("_XXXX일"))                '20110106 배송시각
            End With
            drv = Nothing
        Next r

        If Fp최근거래S.RowCount > 0 Then
            ' Rows are newest year first and newest first within each year, so selecting cell
            ' (0,0) lands on the latest order.
            Fp최근거래S.AddSelection(0, 0, 1, 1)
            Fp최근거래S.SetActiveCell(0, 0)
        End If
        amgu = 거래처번호
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Restores the saved message position and builds the recipient selection grid on fp. The
    ''' stored AMGH value is used only when it is below Fp메시지S's row count. In that case msg.xls
    ''' in XDIR is loaded into Fp메시지 when present; otherwise the message fields are cleared and
    ''' position 0 is used. The message columns are then formatted, and amge is rebuilt over fp
    ''' with its field list before checkbox, width, sort and lock settings are applied.
    ''' </summary>
    Public Sub F탭표시()
        Dim dlist As New ArrayList : Dim chk As Boolean
        amgh = Convert.ToInt32(cfg숫자("AMGH", "0", ""))               '20100713
        If amgh < Fp메시지S.RowCount Then
            chk = IO.File.Exists(XDIR & "\msg.xls")
            If chk = True Then
                Model.SpreadSerializer.OpenXml(Fp메시지, XDIR & "\msg.xls")      '20120809
                ' After loading the file, the row count is forced to 99, whatever the file
                ' held.
                Fp메시지S.RowCount = 99
                ' After either branch, amgg and amgh hold the same position.
                amgg = amgh
                F메시지처리(amgh, False)              '20100803
                F저장메시지위치(amgh)              '20100803
            Else
                amgh = 0
                amgg = 0
                tb휴대폰번호.Text = ""
                tb수신처메모.Text = "" : tb비고사항메모.Text = "" : tb전달내용.Text = ""     '20100803
                ' With no saved file, the phone, memo and content boxes are emptied before
                ' position 0 is passed with True.
                F메시지처리(0, True)
                F저장메시지위치(0)              '20100803
            End If
        Else
            ' An out-of-range saved position resets both to 0, and msg.xls is not read.
            amgh = 0
            amgg = 0
        End If
        Fp메시지S.ColumnHeader.Cells(0, 4).Text = "메시지 내용"
        Fp메시지S.RowHeader.Columns(0).Width = 22
        Fp메시지S.Columns(4).Width = 280

        ' Hides columns 0 to 3 so the content column, index 4, titled and widened above, is
        ' the first visible one.
        Fp메시지S.Columns(0, 3).Visible = False                     '20110602 순서 감춤

        amge = New fp유틸(fp)                                       '20110602 두번째 스프래드
        With amge
            ' Field names for amge's columns, in order. Each pos call below looks up a column
            ' by one of these names, so renaming an entry must be matched in those calls.
            .spFIELD = New String(,) { _
    {"선택", "", ""}, _
    {"순서", "", ""}, _
    {"거래처번호", "", ""}, _
    {"거래처명", "", ""}, _
    {"수신처번호", "", ""}, _
    {"수신처명", "", ""}, _
    {"주문번호", "", ""}, _
    {"주문명", "", ""}, _
    {"주문수량", "", ""}, _
    {"비고", "", ""}}
            .spEXTEND = New String(,) { _
            {"dr_no", ""}}
            .fp정의(False, True)
        End With
        ' Emptying the grid removes any earlier recipients. The checkbox type is two-state and
        ' has no caption text.
        fpS.RowCount = 0 : Dim cnt As New FarPoint.Win.Spread.CellType.CheckBoxCellType

        cnt.ThreeState = False : cnt.TextTrue = "" : cnt.TextFalse = ""
        fpS.Columns(amge.pos("선택", True, True)).CellType = cnt
        fpS.Columns(amge.pos("선택", True, True)).Locked = False

        fpS.Columns(amge.pos("순서", True, True)).Width = 48
        fpS.Columns(amge.pos("거래처번호", True, True)).Width = 85
        ' Sets width 80 on every column from 거래처명 through the last one.
        fpS.Columns(amge.pos("거래처명", True, True), fpS.ColumnCount - 1).Width = 80
        ' Starts at index 1, so column 0 keeps only the settings applied above.
        For i As Integer = 1 To fpS.Columns.Count - 1
            fpS.Columns(i).AllowAutoSort = True
            fpS.Columns(i).Locked = False
        Next i
        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.Rows.Default.Resizable = False
        ' Locked flags take effect only while the sheet is protected. The column-level unlocks
        ' above keep those columns editable, while DefaultStyle locks any column not set.
        fpS.Protect = True
        fpS.OperationMode = OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        ' One whole row is selected at a time.
        fpS.SelectionPolicy = Model.SelectionPolicy.Single
        fpS.SelectionUnit = Model.SelectionUnit.Row
    End Sub

    ''' <summary>
    ''' Shared by the order-sheet and estimate buttons. Both read the document number from the
    ''' active lstitem row and open a sheet form for it, reusing an existing form when F폼존재
    ''' returns one.
    ''' </summary>
    Private Sub bt서식입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt주문서입력.Click, bt견적입력.Click
        Dim DR_NO As Integer
        Dim KF As System.Windows.Forms.Form                             '20100805 서식
        Dim KIND As Integer
        If lstitem.RowCount = 0 Then Return
        Dim aROW = lstitem.ActiveRowIndex
        ' A zero document number means there is nothing to open, so the handler returns.
        DR_NO = CInt(drVAL(lstitem.Cells(aROW, 4).Text, True))
        If DR_NO = 0 Then Exit Sub
        ' The clicked button's name chooses the sheet kind: 8 for the order sheet, 6 for the
        ' estimate.
        Select Case sender.Name.ToString()                  '20100804
            Case "bt주문서입력" : KIND = 8                                  '20100816 주문서대신
            Case "bt견적입력" : KIND = 6                                '20100805 견적서
        End Select
        ' aComKind원본 is indexed from zero, so KIND 8 reads entry 7 and KIND 6 reads entry 5.
        KF = F폼존재("원본주문서", "SHEET" & ILUTIL.aComKind원본(KIND - 1) & ".xls")  '20100813
        If (KF Is Nothing) = True Then KF = New TIOSHEET(KIND, DR_NO)       '20100805 서식출력
        ' When the winM setting is 0, the sheet opens as an MDI child of n메인폼; otherwise it
        ' opens as a separate window.
        If cfg숫자("winM", "0", "") = 0 Then KF.MdiParent = CType(n메인폼, System.Windows.Forms.Form)   '20100806
        KF.WindowState = FormWindowState.Normal : KF.Show() : KF.Focus()
    End Sub

    Private Sub cmd_ClearUserMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_ClearUserMsg.Click
        ' Passes the literal marker "<clear>" to AddUserMsg as its message argument; this is
        ' the button's only action.
        AddUserMsg("<clear>")
    End Sub

End Class
