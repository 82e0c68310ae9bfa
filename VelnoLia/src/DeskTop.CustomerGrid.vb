Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    Private Sub createFp거래처S(ByVal sender As Object, ByVal e As System.EventArgs)
        ' KeyPreview lets the form see key presses before the focused control does, so form-level
        ' key handling also works while a grid or text box has focus.
        KeyPreview = True

        XNotifyIcon.Add(NotifyIcon1)
        Dim dbq As New CL답변모음
        ' The combo box is bound straight to whatever QNA단답형DB returns for these arguments, so its
        ' items come from that query and not from the designer.
        cb단답형.DataSource = dbq.QNA단답형DB(False, 1103)

        '-----------------------------------------
        '-----------------------------------------
        m최근검색메뉴.Add(ctm최근검색1)
        m최근검색메뉴.Add(ctm최근검색2)
        m최근검색메뉴.Add(ctm최근검색3)
        m최근검색메뉴.Add(ctm최근검색4)
        m최근검색메뉴.Add(ctm최근검색5)
        m최근검색메뉴.Add(ctm최근검색6)
        m최근검색메뉴.Add(ctm최근검색7)
        m최근검색메뉴.Add(ctm최근검색8)
        m최근검색메뉴.Add(ctm최근검색9)
        m최근검색메뉴.Add(ctm최근검색10)
        m최근검색메뉴.Add(ctm최근검색11)
        m최근검색메뉴.Add(ctm최근검색12)
        m최근검색메뉴.Add(ctm최근검색13)
        m최근검색메뉴.Add(ctm최근검색14)
        m최근검색메뉴.Add(ctm최근검색15)
        m최근검색메뉴.Add(ctm최근검색16)
        m최근검색메뉴.Add(ctm최근검색17)
        m최근검색메뉴.Add(ctm최근검색18)
        m최근검색메뉴.Add(ctm최근검색19)
        m최근검색메뉴.Add(ctm최근검색20)
        Dim rstr() As String
        ' The saved recent-search text is split into entries, and the twenty menu items registered
        ' in m최근검색메뉴 above receive them in order. If the config value is empty, the loop below still
        ' assigns all twenty slots.
        rstr = drSPLIT( _
      cfgRead("최근검색", "", ""), _
      "ㅐㅐㅐㅐR", _
      20, 1000)
        ' Index i matches the order of the m최근검색메뉴.Add calls, so the first split entry goes to
        ' ctm최근검색1. The loop assumes rstr has at least twenty elements.
        For i As Integer = 0 To 19
            m최근검색메뉴(i).Text = rstr(i)
        Next

        ctm가비아서버.Visible = False

        '-----------------------------------------
        '통계메뉴 
        If xJIGWON <> "dorvaTec2001" Then
            ' The statistics and download menu items stay visible only when xJIGWON equals the
            ' single value tested above; any other value hides all six.
            ctm다운로드.Visible = False
            ctm다운로드전체.Visible = False
            ctm다운로드신규.Visible = False
            ctm다운로드데모.Visible = False
            ctm서비스통계.Visible = False
            ctmASP_log.Visible = False
        End If

        '-----------------------------------------
        '-----------------------------------------
        If xJIGWON명 = "SOLDANIX_HOUSE" Then
        ElseIf xJIGWON명 = "SOLDANIX_CWUT1" Then
        ElseIf xJIGWON명 = "SOLDANIX_CWUT2" Then
        ElseIf xJIGWON명 = "dorvaTec2001" Then
        ElseIf xJIGWON명 = "XDOCU_TEST1" Then
        ElseIf xJIGWON명 = "SOLDANIX_MARU1" Then
        ElseIf xJIGWON명 = "SOLDANIX_SEONGTAN" Then
        ElseIf xJIGWON명 = "SOLDANIX_CAT" Then
        ElseIf xJIGWON명 = "SOLDANIX_PARTES" Then
        Else
            ' The empty If/ElseIf branches act as an allow-list. Only the listed xJIGWON명 values
            ' keep the sales summary menu, and every other value, including an empty one, falls
            ' through to Else and hides it.
            ctm매출집계표.Visible = False
        End If
        '-----------------------------------------
        '공지사항 변경은 제한 
        '-----------------------------------------
        If xJIGWON명 = "dorvaTec2001" Then
        ElseIf xJIGWON명 = "SOLDANIX_POWER" Then
        ElseIf xJIGWON명 = "WORK_DUTY" Then
        Else
            ' A second allow-list with the same empty-branch pattern. Two of its three accepted
            ' names differ from the list above, so the notice-image and homepage-backup items can
            ' be visible where the sales summary is hidden.
            ctm로그인공지이미지변경.Visible = False
            ctm백업HomePage.Visible = False
        End If

        ctm버전업데이트.Text = "BUILD-"

        ' The saved layout string is read under key guy. When nothing usable is stored, the
        ' default gux is used, so the fixed-width parsing below always gets some text.
        m화면배치 = cfgRead(guy, gux, "")
        If m화면배치.Trim = "" Then m화면배치 = gux
        ' m화면배치 is parsed as fixed-width fields: characters 1–4, 5–8, 9–13 and 14–18. For example,
        ' "0010002000800600" followed by "00600" passes 800, 600, 20 and 10 to F폼조정_독립, in that
        ' argument order.
        F폼조정_독립(Me, CInt(drVAL(SUBS(m화면배치, 9, 5), True)), CInt(drVAL(SUBS(m화면배치, 14, 5), True)), CInt(drVAL(SUBS(m화면배치, 5, 4), True)), CInt(drVAL(SUBS(m화면배치, 1, 4), True)), False)

        ' Everything from position 19 onward is kept in m화면배치나머지 as the remainder of the layout string.
        m화면배치나머지 = SUBS(m화면배치, 19, 10000000)
        '-------------------------------------------------
        '거래처 리스트 
        '-------------------------------------------------
        m거래처열 = New fp유틸(Fp거래처)
        With Fp거래처
            ' Each row of spFIELD is one grid column. The first item is the header text, and the
            ' two empty strings leave the other per-column settings blank. The row order is the
            ' column order.
            m거래처열.spFIELD = New String(,) { _
  {"업체명", "", ""}, _
  {"대표자", "", ""}, _
  {"사업자번호", "", ""}, _
  {"업태", "", ""}, _
  {"종목", "", ""}, _
  {"거래처1", "", ""}, _
  {"거래처비고", "", ""}, _
  {"전화", "", ""}, _
  {"삭제", "", ""}, _
  {"FAX", "", ""}, _
  {"담당자", "", ""}, _
  {"거래은행", "", ""}, _
  {"계좌번호", "", ""}, _
  {"자료1", "", ""}, _
  {"자료2", "", ""}, _
  {"자료3", "", ""}, _
  {"자료4", "", ""}, _
  {"자료5", "", ""}, _
  {"주소", "", ""} _
 }
            m거래처열.spEXTEND = New String(,) {}
            ' spFIELD and spEXTEND are both assigned before fp정의 runs, so the grid is built from
            ' these arrays.
            m거래처열.fp정의(False, True)
            .ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        End With
        With Fp거래처S
            ' The same block follows every grid: fixed row height, single-row selection, no row
            ' header, left-aligned text headers, and click-to-sort on every column that exists by
            ' this point.
            .Rows.Default.Resizable = False
            .OperationMode = OperationMode.SingleSelect

            .RowHeaderVisible = False
            .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .ColumnHeader.Rows(0).CellType = TxtCell
            For i As Int32 = 0 To .ColumnCount - 1
                .Columns(i).AllowAutoSort = True
            Next
        End With
        '-------------------------------------------------
        '최근거래처 
        '-------------------------------------------------
        m최근거래열 = New fp유틸(Fp최근거래)
        With Fp최근거래
            ' Unlike the customer grid, some columns here carry xxPICEA, xxPICPR or xxPICGUM in
            ' the second slot, and there is no 주소 column.
            m최근거래열.spFIELD = New String(,) { _
  {"업체명", "", ""}, _
  {"대표자", "", ""}, _
  {"사업자번호", "", ""}, _
  {"업태", "", ""}, _
  {"종목", "", ""}, _
  {"거래처1", "", ""}, _
  {"거래처비고", "", ""}, _
  {"전화", xxPICEA, ""}, _
  {"삭제", xxPICPR, ""}, _
  {"FAX", xxPICGUM, ""}, _
  {"담당자", xxPICGUM, ""}, _
  {"거래은행", "", ""}, _
  {"계좌번호", xxPICGUM, ""}, _
  {"자료1", "", ""}, _
  {"자료2", "", ""}, _
  {"자료3", "", ""}, _
  {"자료4", "", ""}, _
  {"자료5", "", ""} _
 }
            m최근거래열.spEXTEND = New String(,) {}
            m최근거래열.fp정의(False, True)
        End With
        With Fp최근거래S
            .Rows.Default.Resizable = False
            .OperationMode = OperationMode.SingleSelect

            .RowHeaderVisible = False
            .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .ColumnHeader.Rows(0).CellType = TxtCell
            For i As Int32 = 0 To .ColumnCount - 1
                .Columns(i).AllowAutoSort = True
            Next
        End With
        '-------------------------------------------------
        '품목 
        '-------------------------------------------------
        m품목열 = New fp유틸(Fp품목)

        With Fp품목
            m품목열.spFIELD = New String(,) { _
  {"품명", "", ""}, _
{"규격", "", ""}, _
{"수량", "", ""}, _
{"단가", "", ""}, _
{"금액", "", ""}, _
{"비고", "", ""} _
}

            m품목열.spEXTEND = New String(,) {}
            m품목열.fp정의(False, True)
        End With
        With Fp품목S
            .Rows.Default.Resizable = False
            .OperationMode = OperationMode.SingleSelect

            .RowHeaderVisible = False
            .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .ColumnHeader.Rows(0).CellType = TxtCell

            '품목목록설정 
            '-------------------------------------------------
            J희망품목()
            '-------------------------------------------------
            .Columns(0).Visible = False
            ' gwa runs before column 0 is hidden and sorting is switched on, so both steps apply
            ' to the columns as they stand after gwa.
            For i As Int32 = 0 To .ColumnCount - 1
                .Columns(i).AllowAutoSort = True
            Next
        End With
        '-------------------------------------------------
        '용지 
        '-------------------------------------------------
        Fp용지.ContextMenu = Me.ContextMenu1
        ' The paper grid alone gets ContextMenu1, so that menu appears on right-click here.
        m용지목록열 = New fp유틸(Fp용지)

        With Fp용지
            m용지목록열.spFIELD = New String(,) { _
 {"수신시각", "", ""}, _
{"업체명", "", ""}, _
{"종류", "", ""}, _
{"검색키", "", ""}, _
{"대표자", "", ""}, _
{"주소", "", ""}, _
{"업태", "", ""}, _
{"종목", "", ""}, _
{"전화", "", ""}, _
{"FAX", "", ""}, _
{"담당자", "", ""}, _
{"거래은행", "", ""}, _
{"계좌번호", "", ""} _
}

            m용지목록열.spEXTEND = New String(,) {}
            m용지목록열.fp정의(False, True)
        End With
        With Fp용지S
            .Rows.Default.Resizable = False
            .OperationMode = OperationMode.SingleSelect

            .RowHeaderVisible = False
            .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .ColumnHeader.Rows(0).CellType = TxtCell
            For i As Int32 = 0 To .ColumnCount - 1
                .Columns(i).AllowAutoSort = True
            Next
        End With
        '-------------------------------------------------
        '메신저 
        '-------------------------------------------------
        m메신저목록열 = New fp유틸(Fp메신저)
        With Fp메신저
            m메신저목록열.spFIELD = New String(,) { _
{"수신시간", "", ""}, _
{"업체명", "", ""}, _
{"담당자", "", ""}, _
{"직급", "", ""}, _
{"부서", "", ""}, _
{"주소", "", ""}, _
{"전화", "", ""}, _
{"FAX", "", ""}, _
{"E-MAIL", "", ""}, _
{"HOMEPAGE", "", ""}, _
{"담당업무", "", ""}, _
{"검색키", "", ""}, _
{"Ver", "", ""} _
}
            m메신저목록열.spEXTEND = New String(,) {}
            m메신저목록열.fp정의(False, True)
        End With
        With Fp메신저S
            .Rows.Default.Resizable = False
            .OperationMode = OperationMode.SingleSelect

            .RowHeaderVisible = False
            .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .ColumnHeader.Rows(0).CellType = TxtCell
            For i As Int32 = 0 To .ColumnCount - 1
                .Columns(i).AllowAutoSort = True
            Next
        End With
        '-------------------------------------------------
        '세금계산서 
        '-------------------------------------------------
        m계산서열 = New fp유틸(Fp계산서)
        With Fp계산서
            ' Header text for the invoice grid columns; the last two columns get empty headers.
            m계산서열.spFIELD = New String(,) { _
                {"작성일", "", ""}, _
                {"거래처", "", ""}, _
                {"사업자번호", "", ""}, _
                {"업무", "", ""}, _
                {"품명", "", ""}, _
                {"진행상황", "", ""}, _
                {"종류", "", ""}, _
                {"거래처-1", "", ""}, _
                {"전화", "", ""}, _
                {"입금일", "", ""}, _
                {"공급가액", "", ""}, _
                {"부가세", "", ""}, _
                {"금액", "", ""}, _
                {"담당자", "", ""}, _
                {"비고", "", ""}, _
                {"", "", ""}, _
                {"", "", ""} _
            }
            m계산서열.spEXTEND = New String(,) {}
            m계산서열.fp정의(False, True)
        End With
        With Fp계산서S
            .Rows.Default.Resizable = False
            .OperationMode = OperationMode.SingleSelect

            .RowHeaderVisible = False
            .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .ColumnHeader.Rows(0).CellType = TxtCell
            For i As Int32 = 0 To .ColumnCount - 1
                .Columns(i).AllowAutoSort = True
            Next
        End With
        '-------------------------------------------------
        '-------------------------------------------------
        If cfgFCOLOR = 0 Then
            ' When cfgFCOLOR is 0, the five sheets use BlackSkin and the form and info boxes use
            ' the system control colour. Any other value switches to YellowSkin and cfg가변창바탕색.
            Fp거래처S.ActiveSkin = BlackSkin
            Fp최근거래S.ActiveSkin = BlackSkin
            Fp품목S.ActiveSkin = BlackSkin
            Fp용지S.ActiveSkin = BlackSkin
            Fp메신저S.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
            tb거래처비고.BackColor = SystemColors.Control
            tb거래처정보.BackColor = SystemColors.Control
            tb거래처다운.BackColor = SystemColors.Control

        Else
            Fp거래처S.ActiveSkin = YellowSkin
            Fp최근거래S.ActiveSkin = YellowSkin
            Fp품목S.ActiveSkin = YellowSkin
            Fp용지S.ActiveSkin = YellowSkin
            Fp메신저S.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            tb거래처비고.BackColor = cfg가변창바탕색
            tb거래처정보.BackColor = cfg가변창바탕색
            tb거래처다운.BackColor = cfg가변창바탕색
            ' Button colours are adjusted only in the coloured theme; in the default theme the
            ' four buttons keep their designer colours.
            F버튼색상처리(BackColor, bt검색, bt상담기록, bt항목수정, bt항목추가)
        End If

        ' With no fixed sales code (0), m고정영업명 stays empty, the search box keeps its default title
        ' and consultation records are disabled. Otherwise the name read for that code becomes
        ' both m고정영업명 and the group title.
        If cfg영업고정코드 = 0 Then
            m고정영업명 = ""
            gb검색.Text = "거래처검색"
            bt상담기록.Enabled = False
        Else
            m고정영업명 = CStr(SaRead("SOLDANIX_HOUSE/고정님/영업명/", cfg영업고정코드, False))
            gb검색.Text = m고정영업명
        End If
        sub배치읽기()


        ' The lookup data is loaded only when al행정품목 is still Nothing. dt행정사원 is filled in the
        ' same block, so both are set together and are not reloaded once the list exists.
        If al행정품목 Is Nothing Then
            al행정품목 = New ArrayList
            Dim o행정conn As New OleDb.OleDbConnection(ConnStr)
            Dim dt As New DataTable, da As OleDbDataAdapter

            ' OleDbDataAdapter.Fill opens and closes the connection itself when it is closed, so
            ' o행정conn is never opened explicitly here.
            da = New OleDbDataAdapter("select * from tbl_om순서 ", o행정conn)
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' al행정품목 receives only the 품목 column of each row, in the order the query returns
                ' them.
                al행정품목.Add(dt.Rows(i)("품목"))
            Next

            dt행정사원 = New DataTable
            ' Only staff whose 사원소속 is '행정' are cached, with their number and name.
            da = New OleDbDataAdapter("select 사원번호, 사원성명 from tbl_회사사원 where 사원소속='행정'", o행정conn)
            da.Fill(dt행정사원)
        End If

        gb검색.Focus()
        ' Focus is set twice. tb거래처검색 is called last, so it ends up holding focus and typing goes
        ' straight into the customer search.
        tb거래처검색.Focus()
        Fp거래처S.RowHeaderVisible = False
        Fp품목S.RowHeaderVisible = False
        Fp용지S.RowHeaderVisible = False
        Fp최근거래S.RowHeaderVisible = False
        Fp메신저S.RowHeaderVisible = False
        ' The timer is started only after every grid, menu and cache is prepared, so its ticks
        ' never meet a half-built screen.
        Timer_2sec.Enabled = True

        Me.Cursor = Cursors.Arrow
        ' m초기설정완료 is set as the very last step, marking that the whole setup above has completed.
        m초기설정완료 = True
    End Sub

End Class
