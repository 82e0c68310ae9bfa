' Links customer rows in the 거래처 table to online-order login and settings, and keeps those
' settings in step with a limit fetched from a remote service. Load restores the form's size and
' fpS column widths from one fixed-width config string, then fills Fps대분류 with customers found by
' a query and fpS with every customer and its online-order fields. Register (bt등록), edit (bt수정),
' delete (bt삭제) and the button cell in fpS each load one 거래처 row by CUST_ID, write it back through
' an OleDbCommandBuilder, and call F읽기 to reload fpS. F읽기 builds the lookup lists that the
' AskOrderID dialog uses, so it must have run before either dialog opens. Saving writes choices
' into the ini table and config, then closes with OK; closing saves the layout string.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Public Class XORDER_RESIST
    Inherits System.Windows.Forms.Form

    Public is자금처리용 As Boolean
    ''' <summary>
    ''' Layout string used when the stored one is blank; bt인쇄 also takes its print column widths
    ''' from position 19 on.
    ''' </summary>
    Dim c폼조정기본값 As String
    ''' <summary>
    ''' Config key for the layout string; F변수정의 reads it with cfgRead and the Closing handler writes
    ''' it with cfg.
    ''' </summary>
    Dim c폼조정환경변수명 As String
    ''' <summary>
    ''' Layout string as loaded: positions 1-4 height, 5-8 width, 9-13 top, 14-18 left, then one
    ''' 3-character width per fpS column from 19 on. The Closing handler compares its rebuilt string
    ''' against this to decide whether to save.
    ''' </summary>
    Dim c폼조정변수 As String
    ''' <summary>
    ''' Part of the layout string from position 19 on, holding one 3-character slot per fpS column.
    ''' </summary>
    Dim c환경폭디폴트 As String
    Dim p_sender As Object
    Dim p_e As System.EventArgs
    ''' <summary>
    ''' When True, F자료저장 also writes the selection string into field F04 of the matching ini row.
    ''' </summary>
    Dim p_초기치환자료변경시자동저장여부 As Boolean
    ''' <summary>
    ''' Chooses the ini row in F자료저장: "대표" selects "상호없는대표"; any other value selects "상호없는대표-"
    ''' followed by this key.
    ''' </summary>
    Dim 초기치Key As String

    Dim b최초화면Load후 As Boolean

    ''' <summary>
    ''' NO values of 송장출력대분류 in DataView order, with 0 at index 0. It runs in parallel with
    ''' alORDER_ID정식이름, so a combo index from AskOrderID is turned back into a NO through this list.
    ''' </summary>
    Dim alORDER_ID전체 As System.Collections.ArrayList
    ''' <summary>
    ''' Display names matching alORDER_ID전체 index for index; index 0 is "전용".
    ''' </summary>
    Dim alORDER_ID정식이름 As System.Collections.ArrayList
    ''' <summary>
    ''' Names for the stored 단가처리법 number, which is used directly as an index into this list; index
    ''' 0 is the fallback for numbers out of range.
    ''' </summary>
    Dim al단가처리법 As System.Collections.ArrayList

    ''' <summary>
    ''' Used through pos() to turn field names from its spFIELD table into fpS column indices; fp유틸2
    ''' does the same for Fps대분류.
    ''' </summary>
    Dim fp유틸1 As fp유틸
    Dim fp유틸2 As fp유틸
    Private Sub XORDER_RESIST_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the Normal state first means the bounds read below are the restored size and
        ' position, not the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal

        Dim S As String = ""
        ' Fields are appended in the order and widths F변수정의 reads them back: 4, 4, 5 and 5
        ' characters, then 3 per column.
        S = S & drSTR(Me.Height, 4)
        S = S & drSTR(Me.Width, 4)
        S = S & drSTR(Me.Top, 5)
        S = S & drSTR(Me.Left, 5)

        Dim I As Integer
        For I = 0 To Me.fpS.Columns.Count - 1
            S = S & drSTR(Me.fpS.Columns(I).Width, 3)
        Next

        ' Writes the config only when the layout actually changed.
        If c폼조정변수 <> S Then
            cfg(c폼조정환경변수명, S)
        End If
    End Sub
    Private Sub XORDER_RESIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets form_KeyDown see Escape before the focused child control.
        Me.KeyPreview = True
        ' F폼정의 must come before F변수정의, because F변수정의 sets widths on the fpS columns that fp정의
        ' creates.
        Me.F폼정의()
        Me.F변수정의()

        Me.Cursor = Cursors.WaitCursor

        p_sender = sender
        p_e = e

        ' F읽기(-1) asks for no particular row, so it falls back to selecting row 0.
        F대분류읽기() : F읽기(-1)

        '----------------------------------------------------------------------
        b최초화면Load후 = True
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub F폼정의()
        fp유틸2 = New fp유틸(Me.Fp대분류)
        With fp유틸2
            ' Each spFIELD row is a "name, width, type" string; this list has just two text
            ' columns, name and CUST_ID.
            .spFIELD = New String(,) { _
            {"고객_CUST_NAME, 100, txt ", "", ""}, _
            {"고객_CUST_ID, 100, txt ", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With

        Me.fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.Fp대분류.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        ' Placeholder row count; F대분류읽기 replaces it with the query's row count.
        Me.Fps대분류.RowCount = 40

        ' Both list columns are read-only; the list is only used to pick a customer for bt등록.
        Me.Fps대분류.Columns(0, 1).Locked = True
        Me.Fps대분류.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect

        Me.Fps대분류.Rows.Default.Resizable = False
        Me.Fps대분류.Columns(0).Width = 40.0!
        Me.Fps대분류.Columns(1).Width = 200.0!

        '-------------------------------------------------------------
        fp유틸1 = New fp유틸(Me.fp)
        With fp유틸1
            ' Fourteen columns; pk holds CUST_ID hidden, and the chk and sel types set the cell
            ' kind for the other columns.
            .spFIELD = New String(,) { _
             {"pk, 100, hidden ", "", ""}, _
             {"temp, 100, txt ", "", ""}, _
             {"check, 40, chk ", "", ""}, _
             {"doit_ID, 100, txt ", "", ""}, _
             {"doit_pw, 100, txt ", "", ""}, _
             {"doit_Gukga, 35, chk ", "", ""}, _
             {"대표거래처정보, 40, sel ", "", ""}, _
             {"재고s, 30, sel ", "", ""}, _
             {"은행명, 100, txt ", "", ""}, _
             {"계좌번호, 120, txt ", "", ""}, _
             {"예금주, 90, txt ", "", ""}, _
             {"온라인주문_대대분류, 90, sel ", "", ""}, _
             {"전표번호범위정보, 90, txt ", "", ""}, _
             {"단가처리법, 100, sel ", "", ""}}
            .spEXTEND = New String(,) { _
             {"온라인주문_대대분류", "temp"}}
            .fp정의(False, True)
        End With


        ' Column 0 gets a two-state checkbox and is the only column unlocked below, and it is the
        ' column fp_CellClick toggles from its header.
        Dim celltype1 As FarPoint.Win.Spread.CellType.CheckBoxCellType
        celltype1 = New FarPoint.Win.Spread.CellType.CheckBoxCellType

        celltype1.ThreeState = False
        celltype1.TextTrue = "check"
        celltype1.TextFalse = ""

        Me.fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        ' Every cell is read-only by default, so edits to a customer go through the AskOrderID
        ' dialog instead of the sheet.
        Me.fpS.DefaultStyle.Locked = True
        '----------------------------------------
        '행선택영역=row

        Me.fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        ' Whole-row single selection, so ActiveRowIndex identifies one customer for the edit,
        ' delete and button handlers.
        Me.fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Me.fpS.Columns(0).CellType = celltype1

        Me.fpS.Rows.Default.Resizable = False
        Me.fpS.Columns(0).Locked = False

        '----------------------------------------
        '행선택영역=row
        Me.fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single

        Me.fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '----------------------------------------
        Me.fpS.Columns(1, Me.fpS.ColumnCount - 1).AllowAutoSort = True

        ' cfgFCOLOR 0 picks the dark skin and system colour; any other value picks the yellow
        ' skin, the configured back colour, and matching button colours.
        If cfgFCOLOR = 0 Then
            Me.Fps대분류.ActiveSkin = BlackSkin
            Me.fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.Fps대분류.ActiveSkin = YellowSkin
            Me.fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, New System.Windows.Forms.Button() {Me.bt등록, Me.bt삭제, Me.btSearch, Me.bt취소, Me.bt저장})
        End If
    End Sub
    Private Sub F변수정의()
        ' Falls back to c폼조정기본값 when nothing is stored, and also when the stored value is blank.
        Me.c폼조정변수 = cfgRead(c폼조정환경변수명 _
                             , c폼조정기본값 _
                             , "")

        If Me.c폼조정변수.Trim = "" Then
            Me.c폼조정변수 = Me.c폼조정기본값
        End If

        '화면상태조정=>lock설정
        F폼조정_독립(Me _
                   , drVAL(SUBS(Me.c폼조정변수, 9, 5), True) _
                   , drVAL(SUBS(Me.c폼조정변수, 14, 5), True) _
                   , drVAL(SUBS(Me.c폼조정변수, 5, 4), True) _
                   , drVAL(SUBS(Me.c폼조정변수, 1, 4), True) _
                   , False _
                 )

        Me.c환경폭디폴트 = SUBS(Me.c폼조정변수, 19, 10000000)

        Dim S As String
        Dim I As Integer, K As Integer
        S = Me.c환경폭디폴트
        For I = 0 To Me.fpS.Columns.Count - 1
            K = drVAL(SUBS(S, I * 3 + 1, 3), True)
            Me.fpS.Columns(I).Width = IIf(K = 0, 30, K)
        Next
    End Sub
    ''' <summary>
    ''' sql검색 is appended as raw SQL after "WHERE 1=1", so callers pass a clause starting with AND
    ''' and must quote its values themselves.
    ''' </summary>
    Public Sub F대분류읽기(Optional ByVal sql검색 As String = "")
        Dim DA As OleDbDataAdapter
        Dim DC As OleDbConnection
        Dim NAME_KEY As String
        Dim DT As DataTable
        Dim I As Integer
        Dim b공백검색that_initialloading As Boolean

        ' An empty search while cfgFGUR_START is 2 marks the initial load; the list is filled and
        ' then emptied below, so it stays blank until the user searches.
        If sql검색 = "" And cfgFGUR_START = 2 Then
            b공백검색that_initialloading = True
            sql검색 = " AND SUBSTRING(거래처등록정보,78,3)='no'" '최초에 온라인주문화면에 등록된 거래처는 보지않아도된다.
        End If

        DC = New OleDbConnection(ConnStr)
        NAME_KEY = "거래처명"
        If XDB = "mssql" Then
            NAME_KEY = "거래처명"
        Else
            NAME_KEY = "거래처명"
        End If

        ' Sorts descending on a key built from characters 2-78 and 107 onward of 거래처등록정보, then by
        ' name for ties.
        DA = New OleDbDataAdapter( _
            "" & _
            "SELECT " & _
                "CUST_ID, 거래처명, " & _
                "SUBSTRING(거래처등록정보,2,77) + SUBSTRING(거래처등록정보,107,10000000) AS 고객_ORDER" & vbCrLf & vbCrLf & _
            "FROM 거래처" & vbCrLf & _
            "WHERE 1=1" & sql검색 & vbCrLf & _
            "ORDER BY 고객_ORDER desc, " & NAME_KEY, DC)

        DT = New DataTable
        DA.Fill(DT)

        Me.Fps대분류.RowCount = DT.DefaultView.Count

        If DT.DefaultView.Count > 0 Then
            For I = 0 To DT.DefaultView.Count - 1
                Me.Fps대분류.Cells(I, fp유틸2.pos("고객_CUST_NAME None", True, True)).Text = DT.DefaultView.Item(I)("거래처명")
                Me.Fps대분류.Cells(I, fp유틸2.pos("고객_CUST_ID None", True, True)).Text = DT.DefaultView.Item(I)("CUST_ID")
            Next

            ' Selects the first row so bt등록 has an active row to read.
            Me.Fps대분류.SetActiveCell(0, 0)
            Me.Fps대분류.AddSelection(0, 0, 1, 1)
        End If

        If b공백검색that_initialloading Then
            Me.Fps대분류.RowCount = 0
        End If
    End Sub
    ''' <summary>
    ''' Row지정 is the fpS row to select after loading, with -1 meaning none. A non-empty ORDER_ID검색
    ''' overrides it with the row whose doit_ID equals it; if several rows match, the last one wins.
    ''' </summary>
    Public Sub F읽기(ByVal Row지정 As Integer, Optional ByVal ORDER_ID검색 As String = "")
        '--------------------------------------------------------------------------
        Dim DA As OleDbDataAdapter
        Dim DC As OleDbConnection
        Dim dtINFO, DT, dt온라인주문_대대분류 As DataTable
        Dim I, J As Integer
        Dim count대표거래처 As Integer

        Dim S As String
        Dim 최대등록개수 As Integer
        Dim S계좌번호, sql_GetID, S전표번호범위 As String
        Dim 단가처리법No, 대대분류No As Integer

        '-------------------온라인주문_대대분류
        sql_GetID = "(" & _
            "사용ID='" & STRT(svCOMPANY, "50", "").Replace("'", "''") & "' AND " & _
            "사업자번호='" & STRT(svCOMPNO, "20", "").Replace("'", "''") & "' AND " & _
            " 허용="
        dtINFO = UtilWebService.QryHome(sql_GetID, True)
        ' When the remote query returns no rows, the method returns before the lookup lists or fpS
        ' are touched. This leaves them as they were, or unset on first load.
        If dtINFO.Rows.Count = 0 Then
            MsgBox("주문웹변환에 서버와 접속할 수 없습니다." & vbCrLf & "인터넷을 확인하거나, 인터넷이 되더라도 서버접속이 지연되면 주문웹변환 기능사용이 어렵습니다.")
            Exit Sub
        End If
        최대등록개수 = Convert.ToInt32(NullToNum(dtINFO.Rows(0)("COMMENT")))

        DC = New OleDbConnection(ConnStr)
        DA = New OleDbDataAdapter( _
            "" & _
            "SELECT * FROM 송장출력대분류" & vbCrLf & _
            "", DC)

        dt온라인주문_대대분류 = New DataTable
        DA.Fill(dt온라인주문_대대분류)
        alORDER_ID전체 = New System.Collections.ArrayList
        alORDER_ID정식이름 = New System.Collections.ArrayList
        ' Index 0 is reserved for "전용" with NO 0, so a customer whose NO온라인주문_대대분류 is 0 shows
        ' "전용".
        alORDER_ID전체.Add(0)
        alORDER_ID정식이름.Add("전용")
        For I = 0 To dt온라인주문_대대분류.DefaultView.Count - 1
            With dt온라인주문_대대분류.DefaultView.Item(I)
                alORDER_ID전체.Add(.Item("NO"))
                alORDER_ID정식이름.Add(NullToStr(.Item("txt")))
            End With
        Next

        '-------------------단가처리법
        al단가처리법 = New System.Collections.ArrayList
        al단가처리법.Add("temp12")
        ' Retail mode, meaning F특수업종(5) plus the 소매유통업_현업 setting equal to 1, appends every entry
        ' of a단가처리법 after index 0. Otherwise only "temp14" is added, which gives two choices.
        If (F특수업종(5) AndAlso (cfg숫자("SYSTEM", "소매유통업_현업", "")) = 1) Then
            For I = 0 To a단가처리법.Length - 1
                al단가처리법.Add(a단가처리법(I))
            Next
        Else
            al단가처리법.Add("temp14")
        End If

        '-------------------거래처
        DA = New OleDbDataAdapter( _
           "" & _
           "SELECT " & _
               " * " & vbCrLf & _
           "FROM 거래처" & vbCrLf & _
           "WHERE 1=1" & vbCrLf & _
           "ORDER BY 거래처명 ASC" & vbCrLf & _
           "", DC)

        DT = New DataTable
        DA.Fill(DT)

        ' Setting the count to zero first drops the existing rows, so no values from the previous
        ' load remain in the new rows.
        Me.fpS.RowCount = 0
        Me.fpS.RowCount = DT.DefaultView.Count

        If DT.DefaultView.Count > 0 Then
            For I = 0 To DT.DefaultView.Count - 1
                With DT.DefaultView.Item(I)
                    Me.fpS.Cells(I, fp유틸1.pos("pk None", True, True)).Text = .Item("CUST_ID")
                    Me.fpS.Cells(I, fp유틸1.pos("temp None", True, True)).Text = .Item("거래처명")
                    Me.fpS.Cells(I, fp유틸1.pos("check None", True, True)).Text = NullToStr(.Item("CUST_ID"))
                    Me.fpS.Cells(I, fp유틸1.pos("doit_pw None", True, True)).Text = NullToStr(.Item("doit_pw"))

                    S = NullToStr(.Item("공지사항_비고2"))
                    ' Only checked when a search ID was given.
                    If ORDER_ID검색.Length > 0 And ORDER_ID검색 = NullToStr(.Item("doit_ID")) Then
                        Row지정 = I
                    End If

                    Me.fpS.Cells(I, fp유틸1.pos("doit_ID None", True, True)).Text = NullToStr(.Item("doit_ID"))
                    Me.fpS.Cells(I, fp유틸1.pos("doit_Gukga None", True, True)).Text = NullToNum(.Item("doit_Gukga"))

                    ' 계좌번호 is stored as "은행명-계좌번호-예금주" by bt등록 and bt수정; it is split back into its
                    ' three "-"-separated parts here.
                    S계좌번호 = NullToStr(.Item("계좌번호"))
                    Me.fpS.Cells(I, fp유틸1.pos("은행명 None", True, True)).Text = drSPLIT(S계좌번호, "-", 3, 1000)(0)
                    Me.fpS.Cells(I, fp유틸1.pos("계좌번호 None", True, True)).Text = drSPLIT(S계좌번호, "-", 3, 1000)(1)
                    Me.fpS.Cells(I, fp유틸1.pos("예금주 None", True, True)).Text = drSPLIT(S계좌번호, "-", 3, 1000)(2)

                    ' A leading "P" in 공지사항_비고2 means the customer is unchecked: the rest of the
                    ' text is shown and it is not counted. Any other value, including an empty
                    ' one, shows checked and counts. For example, "P123" shows 123 unchecked, and
                    ' "123" shows checked.
                    If drLEFT(S, 1) = "P" Then
                        Me.fpS.Cells(I, fp유틸1.pos("대표거래처정보 None", True, True)).Text = SUBS(S, 2, 10000000)
                    Else
                        count대표거래처 = count대표거래처 + 1
                        Me.fpS.Cells(I, fp유틸1.pos("대표거래처정보 Chk", True, True)).Value = True
                        Me.fpS.Cells(I, fp유틸1.pos("대표거래처정보 None", True, True)).Text = S
                    End If

                    Me.fpS.Cells(I, fp유틸1.pos("재고s Sel", True, True)).Text = NullToStr(.Item("재고ON"))

                    대대분류No = NullToNum(.Item("NO온라인주문_대대분류"))
                    ' An NO not found in the lookup list leaves the cell blank instead of showing
                    ' a wrong name.
                    J = Me.alORDER_ID전체.IndexOf(대대분류No)
                    If J > -1 Then
                        Me.fpS.Cells(I, fp유틸1.pos("온라인주문_대대분류 Sel", True, True)).Text = Me.alORDER_ID정식이름(J)
                    Else
                        Me.fpS.Cells(I, fp유틸1.pos("온라인주문_대대분류 Sel", True, True)).Text = ""
                    End If

                    '전표번호범위정보
                    S전표번호범위 = NullToStr(.Item("전표번호범위정보"))
                    ' Blank ranges leave the cell empty; otherwise the stored "start~end" is
                    ' rebuilt from its two parts.
                    If S전표번호범위.TrimEnd.Length > 0 Then
                        Me.fpS.Cells(I, fp유틸1.pos("전표번호범위정보 Sel", True, True)).Text = _
                            drSPLIT(S전표번호범위, "~", 2, 1000)(0) & "~" & _
                            drSPLIT(S전표번호범위, "~", 2, 1000)(1)
                    End If

                    단가처리법No = NullToNum(.Item("단가처리법"))
                    ' A stored number beyond the current list, which can happen when the list has
                    ' fewer entries outside retail mode, falls back to item 0.
                    If 단가처리법No < Me.al단가처리법.Count Then
                        Me.fpS.Cells(I, fp유틸1.pos("단가처리법 None", True, True)).Text = Me.al단가처리법(단가처리법No)
                    Else
                        Me.fpS.Cells(I, fp유틸1.pos("단가처리법 None", True, True)).Text = Me.al단가처리법(0)
                    End If
                End With
            Next

            ' The count shown uses the same rule as iCheck건수허용: every customer not marked with
            ' "P".
            Me.lb활성.Text = "화면등록 중 " & count대표거래처 & "개 에러없이 매칭.  최대가능개수[" & 최대등록개수 & "]"

            ' An out-of-range row, including -1, selects row 0 instead. An in-range row is also
            ' scrolled to the vertical centre.
            If Row지정 > -1 AndAlso Row지정 < Me.fpS.RowCount Then
                Me.fpS.SetActiveCell(Row지정, 0)
                Me.fpS.AddSelection(Row지정, 0, 1, 1)
                Me.fp.ShowRow(0, Row지정, FarPoint.Win.Spread.VerticalPosition.Center)
            Else
                Me.fpS.SetActiveCell(0, 0)
                Me.fpS.AddSelection(0, 0, 1, 1)
            End If
        End If
    End Sub
    Private Sub tb상호_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb상호.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.btSearch_Click(sender, e)
        End If
    End Sub
    Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        ' Filters by a substring match on the name with single quotes doubled. Because the filter
        ' is not empty, the initial-load clearing in F대분류읽기 is skipped.
        F대분류읽기(" AND 거래처명 like '%" & Me.tb상호.Text.Trim.Replace("'", "''") & "%'")

        ' After filtering, selects and centres the first row whose name begins with the typed
        ' text, if one exists.
        Dim I As Integer = GuraeStrFind(Me.tb상호.Text.TrimEnd)
        If I > -1 Then
            Me.Fps대분류.SetActiveCell(I, 0)
            Me.Fps대분류.AddSelection(I, 0, 1, 1)

            Me.Fp대분류.ShowRow(0, I, FarPoint.Win.Spread.VerticalPosition.Center)
        End If

        Me.tb상호.Focus()
    End Sub
    ''' <summary>
    ''' Returns True only when the remote limit can be read and fewer customers than that limit are
    ''' counted. Every 거래처 row not starting with "P" in 공지사항_비고2 is counted, blanks included. With a
    ''' limit of 5 and 5 counted, it returns False, so a sixth is refused. Any exception shows its
    ''' message and returns False.
    ''' </summary>
    Private Function iCheck건수허용() As Boolean
        '--------------------------------------------------------------------------
        Dim DA As OleDbDataAdapter
        Dim DC As OleDbConnection
        Dim dtINFO, DT As DataTable
        Dim I, K As Integer
        Dim 허용 As Integer
        Dim S As String
        Dim sql_GetID As String

        Try
            '-------------------온라인주문_대대분류
            sql_GetID = "(" & _
                "사용ID='" & STRT(svCOMPANY, "50", "").Replace("'", "''") & "' AND " & _
                "사업자번호='" & STRT(svCOMPNO, "20", "").Replace("'", "''") & "' AND " & _
                " 허용="
            dtINFO = UtilWebService.QryHome(sql_GetID, True)
            If dtINFO.Rows.Count = 0 Then
                MsgBox("주문웹변환에 서버와 접속할 수 없습니다." & vbCrLf & "인터넷을 확인하거나, 인터넷이 되더라도 서버접속이 지연되면 주문웹변환 기능사용이 어렵습니다.")
                Return False
            End If
            허용 = Convert.ToInt32(NullToNum(dtINFO.Rows(0)("COMMENT")))

            DC = New OleDbConnection(ConnStr)
            DA = New OleDbDataAdapter( _
                "" & _
                "SELECT * FROM 거래처" & vbCrLf & _
                "WHERE 1=1" & vbCrLf & _
                "", DC)

            DT = New DataTable
            DA.Fill(DT)
            If DT.DefaultView.Count > 0 Then

                For I = 0 To DT.DefaultView.Count - 1
                    With DT.DefaultView.Item(I)
                        S = NullToStr(.Item("공지사항_비고2"))
                        If drLEFT(S, 1) = "P" Then
                            '쎄트샾/옥션장터에서 주문했던 건들은 건수에서 빠진다.
                            '그러나, 대표거래처등록이 취소되버린 건들은 살아나버린다.
                        Else
                            K = K + 1
                        End If
                    End With
                Next

            End If

            ' The comparison is >=, so reaching the limit exactly already blocks further
            ' additions.
            If K >= 허용 Then
                MsgBox("거래처 지정개수 초과", MsgBoxStyle.Information, "거래처 지정개수 " & 허용)
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Return True
    End Function
    Private Sub bt등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt등록.Click
        ' Needs a customer in Fps대분류; the list is empty until a search when the initial-load
        ' clearing applied.
        If Me.Fps대분류.RowCount = 0 Then
            Exit Sub
        End If

        If Not Me.iCheck건수허용() Then
            Exit Sub
        End If

        '--------------------------------------------------------------------------
        Dim DA As OleDbDataAdapter
        Dim DCB As OleDbCommandBuilder
        Dim 거래처코드 As Integer
        Dim DC As OleDbConnection
        Dim DT As DataTable
        Dim row As Integer = Me.Fps대분류.ActiveRowIndex

        거래처코드 = Me.Fps대분류.Cells(row, fp유틸2.pos("고객_CUST_ID", True, True)).Text

        DC = New OleDbConnection(ConnStr)
        DA = New OleDbDataAdapter( _
           "" & _
           "SELECT * FROM 거래처" & vbCrLf & _
           "WHERE CUST_ID=" & 거래처코드, DC)

        ' The command builder generates the UPDATE that DA.Update runs. For this, the SELECT has
        ' to return the table's key column.
        DCB = New OleDbCommandBuilder(DA)
        DT = New DataTable
        DA.Fill(DT)
        If DT.Rows.Count > 0 Then
            ' A customer whose 공지사항_비고2 is already filled is treated as registered and is refused.
            If NullToStr(DT.Rows(0)("공지사항_비고2")).Trim.Length > 0 Then
                MsgBox("특정의 거래처에 대해 이미 인터넷주문화면에서 주문정보가 들어왔습니다." & vbCrLf & _
                       "인터넷주문에서 주문건된 상태에서는 다른거래처와 변환매칭할 수 없습니다.")
                Exit Sub
            End If

            Dim f As New AskOrderID


            '온라인주문_대대분류
            f.cb온라인주문_대대분류.Items.Clear()
            ' Both combos are filled from the same lists F읽기 built, so each SelectedIndex maps
            ' straight back to alORDER_ID전체 and to the stored 단가처리법 number.
            For I As Integer = 0 To Me.alORDER_ID정식이름.Count - 1
                f.cb온라인주문_대대분류.Items.Add(Me.alORDER_ID정식이름(I))
            Next

            '단가처리법
            f.cb단가처리법.Items.Clear()
            For I As Integer = 0 To Me.al단가처리법.Count - 1
                f.cb단가처리법.Items.Add(Me.al단가처리법(I))
            Next

            f.cb온라인주문_대대분류.SelectedIndex = 0
            f.cb단가처리법.SelectedIndex = 0
            f.p거래처코드 = 거래처코드
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                DT.Rows(0)("doit_ID") = f.tb주문아이디.Text.Trim
                DT.Rows(0)("doit_pw") = f.tb주문암호.Text
                DT.Rows(0)("doit_CUST") = f.mCust대표거래처
                DT.Rows(0)("재고ON") = f.cb재고ON.SelectedIndex
                ' Joined with "-" so that F읽기 can split the value back into bank, account and
                ' holder.
                DT.Rows(0)("계좌번호") = f.tb은행명.Text.Trim & "-" & _
                    f.tb계좌번호.Text.Trim & "-" & _
                    f.tb예금주.Text.Trim
                If f.cb온라인주문_대대분류.SelectedIndex >= 0 Then
                    DT.Rows(0)("NO온라인주문_대대분류") = Me.alORDER_ID전체(f.cb온라인주문_대대분류.SelectedIndex)
                End If

                DT.Rows(0)("공지사항_비고2") = f.tb공지사항_비고2.Text.Trim
                ' Both ends must be above zero: start 100 and end 200 store "100~200", and a blank
                ' or zero on either side stores "".
                If drVAL(f.tb전표번호범위시작.Text, True) > 0 And drVAL(f.tb전표번호범위끝.Text, True) > 0 Then
                    DT.Rows(0)("전표번호범위정보") = drVAL(f.tb전표번호범위시작.Text, True) & "~" & drVAL(f.tb전표번호범위끝.Text, True)
                Else
                    DT.Rows(0)("전표번호범위정보") = ""
                End If
                ' Stored as the index into al단가처리법, not as text.
                DT.Rows(0)("단가처리법") = f.cb단가처리법.SelectedIndex

                DA.Update(DT)

                ' Reloads fpS and selects the row whose doit_ID equals the entered ID.
                F읽기(-1, f.tb주문아이디.Text)
            End If
        End If
    End Sub
    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        If Me.fpS.RowCount = 0 Then
            Exit Sub
        End If

        '--------------------------------------------------------------------------
        Dim DA As OleDbDataAdapter
        Dim DCB As OleDbCommandBuilder
        Dim 거래처코드 As Integer
        Dim DC As OleDbConnection
        Dim DT As DataTable

        Dim 대표row As Integer

        대표row = Me.fpS.ActiveRowIndex
        ' The confirmation shows the customer name from the temp column as its title; answering No
        ' leaves the record unchanged.
        If MsgBox("해당거래처의 온라인주문화면에 등록을 해제하시겠습니까?", MsgBoxStyle.YesNo, Me.fpS.Cells(대표row, fp유틸1.pos("temp", True, True)).Text) = MsgBoxResult.No Then
            Exit Sub
        End If

        거래처코드 = Me.fpS.Cells(대표row, fp유틸1.pos("pk", True, True)).Text
        DC = New OleDbConnection(ConnStr)
        DA = New OleDbDataAdapter( _
           "" & _
           "SELECT * FROM 거래처" & vbCrLf & _
           "WHERE CUST_ID=" & 거래처코드, DC)

        DCB = New OleDbCommandBuilder(DA)
        DT = New DataTable
        DA.Fill(DT)
        If DT.Rows.Count > 0 Then

            ' Clears only the login, stock flag and account fields. 공지사항_비고2, the slip range, the
            ' 단가처리법 number and NO온라인주문_대대분류 keep their values.
            DT.Rows(0)("doit_ID") = ""
            DT.Rows(0)("doit_pw") = ""
            DT.Rows(0)("doit_CUST") = 0
            DT.Rows(0)("재고ON") = 0
            DT.Rows(0)("계좌번호") = ""

            DA.Update(DT)

            ' Reloads while keeping the same row index selected. The rows are reloaded in name
            ' order, so the index points at the same customer unless the sheet was sorted by a
            ' column header.
            Me.F읽기(Me.fpS.ActiveRowIndex)

            Me.fpS.SetActiveCell(대표row, 0)
            Me.fpS.AddSelection(대표row, 0, 1, 1)
        End If
    End Sub
    Public Function GuraeStrFind(ByVal cFindStr As String) As Integer
        Dim I As Integer
        For I = 0 To Me.Fps대분류.RowCount - 1
            ' Compares the first cFindStr.Length characters of each name with cFindStr and returns
            ' the first matching row, or -1.
            If drLEFT(Me.Fps대분류.Cells(I, fp유틸2.pos("고객_CUST_NAME", True, True)).Text, cFindStr.Length) = cFindStr Then
                Return I
            End If
        Next
        Return -1
    End Function
    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marking the key handled stops it from reaching the focused control before the
                ' form closes.
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    Private Sub tb상호_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb상호.GotFocus
        ' Setting 1 switches the box and the form to Hangul input, and 2 to Alpha; any other value
        ' leaves the IME mode as it is.
        Select Case cfg숫자("SYSTEM", "문자입력모드", "")
            Case 1 : Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Hangul : Me.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2 : Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Alpha : Me.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Public Sub F자료저장()
        Dim I As Integer
        Dim S As String
        Dim 선택개수 As Integer

        S = ""
        ' Scans the first 300 fpS rows. A row is selected when its check cell is True and its
        ' CUST_ID is above zero; its 1-based row number is then appended as a 3-character field.
        For I = 1 To 300
            If Me.fpS.Cells(I - 1, fp유틸1.pos("-고객_CUST_CHK", True, True)).Value = True And drVAL(Me.fpS.Cells(I - 1, fp유틸1.pos("-고객_CUST_ID", True, True)).Text, True) > 0 Then
                S = S & drSTR(I, 3)
                선택개수 = 선택개수 + 1
            End If
        Next

        ' The stored value is the 3-character count followed by the row fields; rows 2 and 5
        ' checked give a count of 2 followed by fields for 2 and 5.
        cfg("온라인주문거래처선택", drSTR(선택개수, 3) & S)

        If p_초기치환자료변경시자동저장여부 Then
            ini.F공통처리초기화읽기("", True)

            Dim ROW As Integer
            If Me.초기치Key = "대표" Then
                ROW = ini.dv.Find("상호없는대표")
            Else
                ROW = ini.dv.Find("상호없는대표" & "-" & Me.초기치Key)
            End If
            ' When no matching ini row exists, the optional copy into F04 is skipped.
            If ROW > -1 Then
                ini.dv(ROW)("F04") = drSTR(선택개수, 3) & S
                ini.ap.Update(ini.dt)
            End If
        End If
    End Sub
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ini.F공통처리초기화읽기("", True)

        Dim DCX As OleDbConnection
        Dim I As Integer
        Dim ROW As Integer

        ' Rows 1 to 400 are keyed by "온라인" plus STRZERO(I, 3), and each gets the numeric value of
        ' 대표거래처정보 from fpS row I-1.
        For I = 1 To 400
            ROW = ini.dv.Find("온라인" & STRZERO(I, 3))
            ini.dv(ROW)("F02") = drVAL(Me.fpS.Cells(I - 1, fp유틸1.pos("대표거래처정보", True, True)).Text, True)
        Next
        ' Written before F자료저장, which can call F공통처리초기화읽기 again and replace the ini data.
        ini.ap.Update(ini.dt)

        '----------------------------------------------------
        Call F자료저장()

        '----------------------------------------------------
        Initial.LoadCfg(False)


        DCX = New OleDbConnection(ConnStr)
        DCX.Open()

        ' Runs MakeYearTable for every year from svSTARTYEAR through the current year of x가상시계 on
        ' one open connection, then logs the save and closes that connection.
        For I = svSTARTYEAR To x가상시계.Year
            DBUtil.MakeYearTable(DCX, cYY(I), False, False)
        Next
        F작업로그기록(DCX, "", "★온라인주문거래처선택", False, "", 0, "")
        DCX.Close()

        ' Returning OK tells the caller that the settings were saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub fp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        If Me.fpS.RowCount = 0 Then
            Exit Sub
        End If
        Dim 거래처코드 As Integer
        Dim b대표거래처 As Boolean
        Dim col, row As Integer
        row = Me.fpS.ActiveRowIndex

        col = Me.fpS.ActiveColumnIndex
        ' Only the 대표거래처정보 column has a handler; clicks in other button columns do nothing.
        Select Case col

            Case fp유틸1.pos("대표거래처정보", True, True)
                거래처코드 = Me.fpS.Cells(row, fp유틸1.pos("pk", True, True)).Text
                ' The checkbox already holds its new state when this event runs, so b대표거래처 is the
                ' state the user just chose.
                b대표거래처 = Me.fpS.Cells(row, fp유틸1.pos("대표거래처정보 Chk", True, True)).Value

                '--------------------------------------------------------------------------
                Dim DA As OleDbDataAdapter
                Dim DCB As OleDbCommandBuilder
                Dim DC As OleDbConnection = New OleDbConnection(ConnStr)
                DA = New OleDbDataAdapter( _
                   "" & _
                   "SELECT * FROM 거래처" & vbCrLf & _
                   "WHERE CUST_ID=" & 거래처코드, DC)

                DCB = New OleDbCommandBuilder(DA)
                Dim DT As DataTable = New DataTable
                DA.Fill(DT)
                If DT.Rows.Count > 0 Then
                    Dim S As String = NullToStr(DT.Rows(0)("공지사항_비고2"))
                    If drLEFT(S, 1) = "P" Then
                        ' Any existing "P" is removed first, so the prefix is never doubled.
                        S = SUBS(S, 2, 10000000)
                    End If
                    ' Unchecking stores "P" plus the text, so "123" becomes "P123" and no longer
                    ' counts. Checking stores the text without the prefix, but only if iCheck건수허용
                    ' allows it.
                    If Not b대표거래처 Then
                        S = "P" & S
                    ElseIf Not iCheck건수허용() Then
                        ' On refusal, reloading fpS resets the checkbox to the value stored in the
                        ' database.
                        Me.F읽기(row)
                        Exit Sub
                    End If
                    DT.Rows(0)("공지사항_비고2") = S
                    DA.Update(DT)
                    Me.F읽기(row)
                End If
        End Select
    End Sub


    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click
        If Me.fpS.RowCount = 0 Then
            Exit Sub
        End If

        '--------------------------------------------------------------------------
        Dim DA As OleDbDataAdapter
        Dim DCB As OleDbCommandBuilder
        Dim 거래처코드 As Integer
        Dim DC As OleDbConnection
        Dim 온라인주문화면 As AskOrderID
        Dim S전표번호범위 As String
        Dim dtOLD, dtNEW As DataTable
        Dim row, col As Integer

        row = Me.fpS.ActiveRowIndex
        col = Me.fpS.ActiveColumnIndex
        거래처코드 = Me.fpS.Cells(row, fp유틸1.pos("pk", True, True)).Text

        ' Only checked customers can be edited.
        If Me.fpS.Cells(row, fp유틸1.pos("대표거래처정보 Chk", True, True)).Value = False Then
            MsgBox("수정시 체크를 되돌려 주시면 수정할 수 있습니다.")
            Exit Sub
        End If


        온라인주문화면 = New AskOrderID
        DC = New OleDbConnection(ConnStr)

        Dim 대대분류Index, K, 대대분류No As Integer
        Dim S온라인주문_비고2 As String
        Dim n1, n2 As Integer
        Dim s1, s2 As String

        '온라인주문_대대분류
        온라인주문화면.cb온라인주문_대대분류.Items.Clear()
        For I As Integer = 0 To Me.alORDER_ID정식이름.Count - 1
            온라인주문화면.cb온라인주문_대대분류.Items.Add(Me.alORDER_ID정식이름(I))
        Next

        '단가처리법
        온라인주문화면.cb단가처리법.Items.Clear()
        For I As Integer = 0 To Me.al단가처리법.Count - 1
            온라인주문화면.cb단가처리법.Items.Add(Me.al단가처리법(I))
        Next

        DA = New OleDbDataAdapter( _
            "SELECT * FROM 거래처" & vbCrLf & _
            "WHERE CUST_ID=" & 거래처코드, DC)

        dtOLD = New DataTable
        DA.Fill(dtOLD)

        dtNEW = New DataTable
        ' dtNEW holds a copy of the row as it was before the dialog opened, and the log below
        ' diffs against it.
        dtNEW = dtOLD.Copy


        온라인주문화면.p거래처코드 = 거래처코드
        온라인주문화면.tb주문아이디.Text = Me.fpS.Cells(row, fp유틸1.pos("doit_ID", True, True)).Text
        온라인주문화면.tb주문암호.Text = Me.fpS.Cells(row, fp유틸1.pos("doit_pw", True, True)).Text
        온라인주문화면.mCust대표거래처 = Me.fpS.Cells(row, fp유틸1.pos("대표거래처정보", True, True)).Text
        온라인주문화면.cb재고ON.SelectedIndex = drVAL(Me.fpS.Cells(row, fp유틸1.pos("재고s Sel", True, True)).Text, True)
        온라인주문화면.tb은행명.Text = Me.fpS.Cells(row, fp유틸1.pos("은행명", True, True)).Text
        온라인주문화면.tb계좌번호.Text = Me.fpS.Cells(row, fp유틸1.pos("계좌번호", True, True)).Text
        온라인주문화면.tb예금주.Text = Me.fpS.Cells(row, fp유틸1.pos("예금주", True, True)).Text
        온라인주문화면.Text = Me.fpS.Cells(row, fp유틸1.pos("temp None", True, True)).Text

        대대분류No = Convert.ToInt32(NullToNum(dtOLD.Rows(0)("NO온라인주문_대대분류")))
        대대분류Index = Me.alORDER_ID전체.IndexOf(대대분류No)
        ' An NO not in the list selects index 0, "전용".
        If 대대분류Index > -1 Then
            온라인주문화면.cb온라인주문_대대분류.SelectedIndex = 대대분류Index
        Else
            온라인주문화면.cb온라인주문_대대분류.SelectedIndex = 0 '전용
        End If

        온라인주문화면.tb공지사항_비고2.Text = NullToStr(dtOLD.Rows(0)("공지사항_비고2"))
        S전표번호범위 = NullToStr(dtOLD.Rows(0)("전표번호범위정보"))
        If S전표번호범위.TrimEnd.Length > 0 Then
            온라인주문화면.tb전표번호범위시작.Text = drSPLIT(S전표번호범위, "~", 2, 1000)(0)
            온라인주문화면.tb전표번호범위끝.Text = drSPLIT(S전표번호범위, "~", 2, 1000)(1)
        End If

        K = Convert.ToInt32(NullToNum(dtOLD.Rows(0)("단가처리법")))
        ' A stored number past the end of the combo falls back to index 0, as in F읽기.
        If K < 온라인주문화면.cb단가처리법.Items.Count Then
            온라인주문화면.cb단가처리법.SelectedIndex = K
        Else
            온라인주문화면.cb단가처리법.SelectedIndex = 0
        End If

        If 온라인주문화면.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The row is read again with a new adapter after the dialog closes, so the UPDATE is
            ' built against the row as it is now. The command builder is attached to this adapter.
            DA = New OleDbDataAdapter( _
            "SELECT * FROM 거래처" & vbCrLf & _
            "WHERE CUST_ID=" & 거래처코드, DC)

            DCB = New OleDbCommandBuilder(DA)
            dtOLD = New DataTable
            DA.Fill(dtOLD)

            dtOLD.Rows(0)("doit_ID") = 온라인주문화면.tb주문아이디.Text.Trim
            dtOLD.Rows(0)("doit_pw") = 온라인주문화면.tb주문암호.Text.Trim
            dtOLD.Rows(0)("doit_CUST") = 온라인주문화면.mCust대표거래처
            dtOLD.Rows(0)("재고ON") = 온라인주문화면.cb재고ON.SelectedIndex
            dtOLD.Rows(0)("계좌번호") = 온라인주문화면.tb은행명.Text.Trim & "-" & _
                온라인주문화면.tb계좌번호.Text.Trim & "-" & _
                온라인주문화면.tb예금주.Text.Trim
            If 온라인주문화면.cb온라인주문_대대분류.SelectedIndex >= 0 Then
                dtOLD.Rows(0)("NO온라인주문_대대분류") = Me.alORDER_ID전체(온라인주문화면.cb온라인주문_대대분류.SelectedIndex)
            End If
            dtOLD.Rows(0)("공지사항_비고2") = 온라인주문화면.tb공지사항_비고2.Text.Trim
            If drVAL(온라인주문화면.tb전표번호범위시작.Text, True) > 0 And drVAL(온라인주문화면.tb전표번호범위끝.Text, True) > 0 Then
                dtOLD.Rows(0)("전표번호범위정보") = drVAL(온라인주문화면.tb전표번호범위시작.Text, True) & "~" & drVAL(온라인주문화면.tb전표번호범위끝.Text, True)
            Else
                dtOLD.Rows(0)("전표번호범위정보") = ""
            End If
            dtOLD.Rows(0)("단가처리법") = 온라인주문화면.cb단가처리법.SelectedIndex

            DA.Update(dtOLD)
            '--------------------------------------------------------------
            S온라인주문_비고2 = ""
            ' Compares each column of the copy taken before the dialog with the saved row. Numeric
            ' columns are compared by value and all others as text. Each difference adds
            ' "|caption:old=>new"; for example, 재고ON going from 0 to 1 adds "|재고ON:0=>1".
            For I As Integer = 0 To dtNEW.Columns.Count - 1
                Dim drOLD As DataRow = dtNEW.Rows(0)
                Select Case dtNEW.Columns(I).DataType.ToString.ToUpper
                    Case "System.Int32".ToUpper, "System.Byte".ToUpper, "System.Decimal".ToUpper
                        n1 = NullToNum(drOLD.Item(I))
                        n2 = NullToNum(dtOLD.Rows(0)(I))
                        s1 = drOLD.Item(I).ToString
                        s2 = dtOLD.Rows(0)(I).ToString
                        If NullToNum(drOLD.Item(I)) = NullToNum(dtOLD.Rows(0)(I)) Then
                        Else
                            S온라인주문_비고2 = S온라인주문_비고2 & "|" & dtNEW.Columns(I).Caption & ":" & drOLD.Item(I).ToString & "=>" & dtOLD.Rows(0)(I).ToString
                        End If
                    Case Else
                        If drOLD.Item(I).ToString <> dtOLD.Rows(0)(I).ToString Then
                            S온라인주문_비고2 = S온라인주문_비고2 & "|" & dtNEW.Columns(I).Caption & ":" & drOLD.Item(I).ToString & "=>" & dtOLD.Rows(0)(I).ToString
                        End If
                End Select
            Next
            ' The log entry carries the customer code, the dialog title (the customer name), and
            ' the trimmed list of changes.
            F작업로그기록(DC, 거래처코드, "온라인확장주문에서변경:" & 온라인주문화면.Text, False, "", 0, S온라인주문_비고2.Trim)
            F읽기(row)
        End If
    End Sub

    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        ' Clicking the column 0 header sets every row to the opposite of row 0's value; if row 0
        ' is checked, every row becomes unchecked.
        If Me.fpS.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            Dim I As Integer, bCHECK As Boolean
            bCHECK = Not Me.fpS.Cells(0, 0).Value
            For I = 0 To Me.fpS.RowCount - 1
                Me.fpS.Cells(I, 0).Value = bCHECK
            Next
        End If
    End Sub
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If Me.fpS.RowCount = 0 Then
            Exit Sub
        End If


        Dim I, K As Integer
        ' The print form is added to al독립폼 and gets the same field and extend tables as fpS. Its
        ' widths come from the default layout string, not from the user's stored one.
        Dim frm As New frmPRINT()
        al독립폼.Add(New Object() {frm, ""})
        frm.spFIELD = Me.fp유틸1.spFIELD
        frm.spEXTEND = Me.fp유틸1.spEXTEND
        frm.Text = Me.Text
        frm.Title = frm.Text
        frm.c환경폭디폴트 = SUBS(c폼조정기본값, 19, 10000000)
        frm.fp정의(True, True)

        frm.fpS.RowCount = Me.fpS.RowCount
        For I = 0 To Me.fpS.RowCount - 1
            ' Copies the text of each column defined in spFIELD, row by row.
            For K = 0 To Me.fp유틸1.spFIELD.GetUpperBound(0)
                frm.fpS.Cells(I, K).Text = Me.fpS.Cells(I, K).Text
            Next
        Next

        ' With print preview set to 0, the print form opens as an MDI child of n메인폼; any other
        ' value opens it on its own.
        If cfg숫자("SYSTEM", "인쇄미리보기", "") = 0 Then
            frm.MdiParent = n메인폼
        End If

        frm.Show()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        F독립폼관리(New vbOrder입금내역(), "", False, False)
    End Sub
    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        F독립폼관리(New PARTEDIT, "", False, False)
    End Sub
    Private Sub bt주문화면바로가기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt주문화면바로가기.Click
        Try
            ' Opens the order page with the shell's default handler; a failure to launch is
            ' silently ignored.
            System.Diagnostics.Process.Start("https://order.example/USER/NEW/LOGIN.HTM", "")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt클라우드이미지_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt클라우드이미지.Click
        menuGO.클라우드이미지관리()
    End Sub
    Private Sub bt사용환경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사용환경.Click
        F독립폼관리(New GitaSuper(10), "", False, False)
    End Sub
End Class
