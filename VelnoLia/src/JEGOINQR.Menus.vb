Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Win32

Imports Microsoft.Office.Interop
Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch fields that the LOT, merge, photo and exclude handlers overwrite with the active
    ''' row's code, name and spec before use.
    ''' </summary>
    Dim 입고LOT检索_품목코드 As Integer
    Dim 입고LOT检索_품명 As String
    Dim 입고LOT检索_규격 As String
    Dim fp As fp유틸

    Dim Reg타이틀 As String
    Dim Reg환경폭 As String
    Dim Reg환경폰트 As String
    ''' <summary>
    ''' Holds the ten recent-search menu items in order; index 0 is the newest entry, and both
    ''' ct최근검색처_Click and F해당검색어_최근검색어에추가 index it from 0 to 9.
    ''' </summary>
    Dim 최근검색 As ArrayList

    ''' <summary>
    ''' Copies the visible list, cell text by cell text, into a new print form, so the printout
    ''' shows formatted text rather than raw values.
    ''' </summary>
    Private Sub ctm인쇄_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm인쇄.Click

        If lstItem.RowCount = 0 Then Exit Sub

        Dim RCnt As Integer
        Dim CCnt As Integer

        Dim frm입력폼1 As New frmPRINT
        config.al독립폼.Add(New Object() {frm입력폼1, ""})

        frm입력폼1.spFIELD = fp.spFIELD
        frm입력폼1.F항목변경값불러오기("입력구분", 0)
        frm입력폼1.spEXTEND = fp.spEXTEND

        Reg타이틀 = "품목과거"

        ' The window title comes from the 품목과거 config key when it is set; otherwise the fixed
        ' fallback title is used.
        If util.cfgRead(Reg타이틀, "", "") <> "" Then
            frm입력폼1.Text = util.TRIM(util.cfgRead(Reg타이틀, "", ""))
        Else
            frm입력폼1.Text = "과거"
        End If

        frm입력폼1.Title = frm입력폼1.Text

        frm입력폼1.c환경폭디폴트 = Reg환경폭
        frm입력폼1.c환경폰트디폴트 = Reg환경폰트

        frm입력폼1.fp정의(True, True)

        ' Columns 0 to 2 of the copied sheet are hidden in the print form.
        frm입력폼1.fp.Sheets(0).Columns(0, 2).Visible = False

        frm입력폼1.fpS.RowCount = lstItem.RowCount

        For RCnt = 0 To lstItem.RowCount - 1
            For CCnt = 0 To lstItem.ColumnCount - 1
                frm입력폼1.fpS.Cells(RCnt, CCnt).Text = lstItem.Cells(RCnt, CCnt).Text
            Next
        Next

        ' The print form is attached to the main MDI window only when the 독립폼/MDI setting reads 0;
        ' otherwise it opens as a free window.
        If util.cfg숫자("독립폼", "MDI", "") = 0 Then
            frm입력폼1.MdiParent = config.n메인폼
        End If

        frm입력폼1.Show()

    End Sub

    ''' <summary>
    ''' Replaces the main search text with the clipboard text and focuses the box so the search can
    ''' be run next.
    ''' </summary>
    Private Sub lb주검색_Click(ByVal a As Object, ByVal b As EventArgs) Handles lb주검색.Click
        tb품명.Text = Clipboard.GetText()
        tb품명.Focus()
    End Sub

    Private Sub lb보조검색_Click(ByVal a As Object, ByVal b As EventArgs) Handles lb보조검색.Click
        tb규격.Text = Clipboard.GetText()
        tb규격.Focus()
    End Sub

    Private Sub ctmLOT조회_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctmLOT조회.Click

        If lstItem.RowCount = 0 Then Exit Sub

        Dim ROW As Integer
        ROW = lstItem.ActiveRowIndex
        입고LOT检索_품목코드 = lstItem.Cells(ROW, fp.pos("품목코드", True, True)).Value

        ' A zero code means the row has no valid item, so the LOT dialog is not opened.
        If 입고LOT检索_품목코드 = 0 Then MsgBox("품목코드를 확인하십시요") : Exit Sub

        Dim frm1입고LOT検索 As New LOT_seek
        frm1입고LOT検索.pitemcode = 입고LOT检索_품목코드
        frm1입고LOT検索.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reloads the menu text from config before showing it, so the list reflects searches saved
    ''' since the form opened.
    ''' </summary>
    Private Sub bt과거검색이력_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt과거검색이력.Click
        Call ct최근검색처_Click()
        ct최근검색처.Show(bt과거검색이력, New Point(18, 0))
    End Sub

    ''' <summary>
    ''' Shared by all ten history entries. Entries are stored as code, colon and name, so a positive
    ''' leading number searches by code.
    ''' </summary>
    Private Sub ctm최근검색1_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm최근검색1.Click, ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, ctm최근검색5.Click, ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, ctm최근검색9.Click, ctm최근검색10.Click

        Dim LEFT숫자 As Integer

        LEFT숫자 = util.drVAL(a.Text, True)

        If LEFT숫자 > 0 Then
            Call F품목과거(LEFT숫자)
        Else
            ' When the leading number is 0, the text from the eighth character on is used as the
            ' name; for "000000:볼트" that gives "볼트".
            tb품명.Text = util.SUBS(a.Text, 8, 10000000)
            Call F품목과거()
        End If

    End Sub

    ''' <summary>
    ''' With a positive code, the list is loaded for that one item. Otherwise the normal name search
    ''' handler runs with whatever is in tb품명.
    ''' </summary>
    Private Sub F품목과거(Optional ByVal 품목코드 As Integer = 0)

        If 품목코드 > 0 Then

            ' The code is appended after a literal 0, so code 123 gives "품목코드=0123", which
            ' compares numerically as 123.
            sql검색 = " and 품목코드=0" & 품목코드
            watch.Start()

            DataLoad(True, False, 0)
            Call FPintegral(True)

            Cursor = Cursors.Arrow
            FpItem.Focus()

        Else
            ctl품목과거_Click(New Object, New EventArgs)

        End If

    End Sub

    Private Sub ct최근검색처_Click()

        Dim str검색이력() As String
        Dim RCnt As Integer

        ' The stored history is one pipe-joined string, and it is split into ten parts because the
        ' loop below reads indexes 0 to 9.
        str검색이력 = util.drSPLIT(util.cfgRead("검색기록_품목", "", ""), "|", 10, 1000)

        For RCnt = 0 To 9
            최근검색(RCnt).Text = str검색이력(RCnt)
        Next

    End Sub

    ''' <summary>
    ''' Pushes a search onto the front of the ten-entry history and saves it to config.
    ''' </summary>
    Private Sub F해당검색어_최근검색어에추가(ByVal 품목코드 As Integer, ByVal 품명 As String)

        Dim 기록내용 As String
        Dim 스킵 As String
        Dim RCnt As Integer

        기록내용 = util.STRZERO(품목코드, 6) & ":" & 품명

        ' Reads the saved history into the menu first, so the shift below works on current data
        ' and not on stale menu text.
        Call ct최근검색처_Click() '먼저읽어다놓고

        ' Only a match with the newest entry is skipped. The same entry further down is kept, so
        ' it can appear twice.
        If ctm최근검색1.Text = 기록내용 Then
            Exit Sub
        End If

        ' Shifts entries down by one from the bottom up so no entry is overwritten before it is
        ' copied; the entry at index 9 is dropped.
        For RCnt = 9 To 1 Step -1
            최근검색(RCnt).Text = 최근검색(RCnt - 1).Text
        Next

        ctm최근검색1.Text = 기록내용

        스킵 = ""

        ' The saved string always ends with a trailing pipe after the tenth entry.
        For RCnt = 0 To 9
            스킵 = 스킵 & 최근검색(RCnt).Text & "|"
        Next

        util.cfg("검색기록_품목", 스킵)

    End Sub

    Private Sub ctm출력대분류선택_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm출력대분류선택.Click
        Call MainUt.PARTSEL(True)
    End Sub

    Private Sub ctm품목코드합병_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm품목코드합병.Click

        Dim ROW As Integer

        If lstItem.RowCount = 0 Then Exit Sub

        ' The merge dialog opens only when the 품목코드합병 permission check passes.
        If config.ChkPass("품목코드합병", 8, "") = False Then
            MsgBox("권한이 없습니다. 관리자에게 문의하십시요!")
            Exit Sub
        End If

        ROW = lstItem.ActiveRowIndex

        입고LOT检索_품목코드 = lstItem.Cells(ROW, fp.pos("품목코드", True, True)).Value
        입고LOT检索_품명 = lstItem.Cells(ROW, fp.pos("품명", True, True)).Value
        입고LOT检索_규격 = lstItem.Cells(ROW, fp.pos("규격", True, True)).Value

        Dim frm품목코드합병 As New ITEMMOVE
        ' The merge dialog gets the active row's code, name and spec as one object array in that
        ' order.
        frm품목코드합병.p외부호출정보 = New Object() {입고LOT检索_품목코드, 입고LOT检索_품명, 입고LOT检索_규격}

        frm품목코드합병.ShowDialog()

    End Sub

    Private Sub ctm품목코드합병이동_Click(ByVal a As Object, ByVal b As EventArgs)

    End Sub

    Private Sub ctm품목사진보기_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm품목사진보기.Click

        If lstItem.RowCount = 0 Then Exit Sub

        Dim ROW As Integer
        ROW = lstItem.ActiveRowIndex

        입고LOT检索_품목코드 = lstItem.Cells(ROW, fp.pos("품목코드", True, True)).Value
        If 입고LOT检索_품목코드 = 0 Then MsgBox("품목코드를 확인하십시요") : Exit Sub

        Dim str사진1 As String
        Dim str사진2 As String

        ' Two stored photo fields are read. The first is a direct path list or URL; the second is
        ' a file-name stem searched for in the photo folder.
        str사진1 = ItemUT.ItemRead(100, 입고LOT检索_품목코드, False, False)
        str사진2 = ItemUT.ItemRead(101, 입고LOT检索_품목코드, False, False)

        Dim 사진크기 As Integer

        사진크기 = 0

        Dim 경로 As String
        경로 = util.cfgRead("품목사진경로", "", "")

        Dim 네트웍 As String
        네트웍 = util.cfgRead("품목사진네트웍", "", "")

        Dim 사진AR As ArrayList
        사진AR = New ArrayList

        Dim str파트 As String()
        Dim Cnt파트 As Integer
        Dim Dir경로 As DirectoryInfo

        ' The direct path in str사진1 is used when it is non-empty or when both fields are empty.
        ' The folder search runs only when str사진1 is blank, str사진2 is set and a photo folder is
        ' configured.
        If str사진1.Trim.Length > 0 Or str사진2.Trim.Length = 0 Then
            Try
                ' Paths containing http or ftp skip network prefixing and are opened as a single
                ' image further down.
                If util.drAT("http", str사진1, False) > 0 Then GoTo PASS
                If util.drAT("ftp", str사진1.ToLower, False) > 0 Then GoTo PASS

                ' Each backslash-separated part without an underscore gets the network prefix.
                ' With prefix "\\srv\p\", the parts "a.jpg" and "b_1.jpg" become "\\srv\p\a.jpg"
                ' and "b_1.jpg".
                If 네트웍.Length > 0 Then
                    str파트 = util.drSPLIT(str사진1, "\", 0, 1000)
                    사진AR = New ArrayList
                    For Cnt파트 = 0 To str파트.Length - 1
                        If util.drAT("_", str파트(Cnt파트).ToLower, False) = 0 Then
                            사진AR.Add(네트웍 & str파트(Cnt파트))
                        Else
                            사진AR.Add(str파트(Cnt파트))
                        End If
                    Next
                End If

PASS:

            Catch ex As Exception
            End Try
            If 사진AR.Count > 0 Then 사진크기 = 0
        ElseIf 경로.Trim.Length > 0 Then
            ' A trailing backslash is added so DirectoryInfo and the pattern search resolve inside
            ' the folder.
            If util.drRIGHT(경로, 1) <> "\" Then 경로 = 경로 & "\"
            Dir경로 = New DirectoryInfo(경로)
            If Dir경로.Exists Then

                Dim fTEXT As FileInfo
                Dim Ptrn As String
                Dim farr As FileInfo()


                사진AR = New ArrayList()

                ' Matches files named stem plus "_1" with any extension. A failed search leaves
                ' the list empty, and the fallbacks below then apply.
                Try

                    ' "_1"는 확장자 무관하게 서치. 
                    ' 만약 확장자를 지정하고 싶다면, 그냥 뒤에 .*대신 사진.jpg 라고 정하면된다.
                    ' 파일은 어쨌던 선언했던 사진AR내에 든다.
                    Ptrn = str사진2.Trim & "_1.*"
                    farr = Dir경로.GetFiles(Ptrn) ' 파일을 어레이에 담는다.

                    For Each fTEXT In farr
                        사진AR.Add(fTEXT.FullName)
                    Next fTEXT

                    '목록을 정렬한다. (음 여기엔 필요할 거같아서. 최초의 1장을 표시하기위해)
                    사진AR.Sort()
                Catch ex As Exception

                End Try

                If 사진AR.Count > 0 Then 사진크기 = 0
            End If

        Else
            util.SIGN("사진파일위치를 확인하십시요!", 1, "", True, False, True)
            Exit Sub
        End If

        ' A non-empty list opens the multi-image viewer. Otherwise a direct path opens one image
        ' titled with that path, and with neither a warning is shown.
        If 사진AR.Count > 0 Then
            Dim Z1 As New ZoomImage(사진AR, 사진크기)
            Z1.ShowDialog()
        ElseIf str사진1.Length > 0 Then
            Dim Z1 As New ZoomImage(str사진1)

            Z1.Text = str사진1
            Z1.ShowDialog()
        Else
            util.SIGN("사진파일위치를 확인하십시요!", 1, "", True, False, True)
            Exit Sub
        End If

        Exit Sub

    End Sub

    Private Sub bt거래품목제외_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt거래품목제외.Click
        Dim ROW As Integer

        If lstItem.RowCount = 0 Then Exit Sub

        ROW = lstItem.ActiveRowIndex
        입고LOT检索_품목코드 = lstItem.Cells(ROW, fp.pos("품목코드", True, True)).Value

        Dim con As OleDbConnection
        Dim cmd As OleDbCommand

        con = New OleDbConnection(config.ConnStr)
        con.Open()

        cmd = con.CreateCommand

        ' The mark is cleared only if the customer's 주거래처코드 still equals the selected item code;
        ' otherwise no row changes.
        cmd.CommandText = "update 거래처마스타 set 주거래처코드=0 where 주거래처코드=" & 입고LOT检索_품목코드 & "  and 일련번호=" & p거래처코드

        ' The Finally block closes the connection even when the error branch exits, and on failure
        ' the list is not reloaded.
        Try
            cmd.ExecuteNonQuery()
        Catch ee As Exception
            Call util.F에러리포트("주거래처코드변경", "주거래처코드변경오류", False)
            Exit Sub
        Finally
            con.Close()
        End Try

        DataLoad(False, False, 0)
        Call FPintegral(False)

        Call rdo타이틀확성화(입고LOT检索_품목코드)

    End Sub

    ''' <summary>
    ''' Rebuilds the slip-code-to-item mapping table across a range of yearly slip tables after the
    ''' user confirms.
    ''' </summary>
    Private Sub bt거래일괄마킹_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt거래일괄마킹.Click
        Dim con As OleDbConnection
        Dim cmd As OleDbCommand

        Dim MaxYY As Integer
        Dim MinYY As Integer
        Dim SQL타이틀 As String
        Dim Cnt As Integer

        SQL타이틀 = ""

        MaxYY = config.x서버시계.Year
        MinYY = config.svSTARTYEAR

        Dim Num기간설정 As Integer

        Num기간설정 = util.cfg숫자("게시기간설정", "게시기간설정", "")

        ' If the server year is Y and the setting is 3, MinYY is Y-2. The value is never allowed
        ' below the system start year.
        If Num기간설정 > 0 Then

            MinYY = config.x서버시계.Year - Num기간설정 + 1

            If MinYY < config.svSTARTYEAR Then MinYY = config.svSTARTYEAR

        End If

        ' When next year's slip table already exists, it is included in the range.
        If util.StrASCAN(config.x전체테이블, "전표" & util.cYY(MaxYY + 1)) > -1 Then

            MaxYY = MaxYY + 1

        End If

        If MsgBox(MinYY & "년도부터 " & MaxYY & "년도까지의 전표자료가 즉시 실행됩니다!!!", MsgBoxStyle.OkCancel, "실행") <> MsgBoxResult.Ok Then
            Exit Sub
        Else
            Cursor = Cursors.WaitCursor
        End If

        Dim SQL로그 As String

        SQL로그 = ""

        Dim UPDATE_전표거래처품목코드UPDATE As String
        Dim UPDATE_전표거래처품목코드INSERT As String
        Dim SQL_전표거래목록 As String = ""
        Dim SQL_전표임시거래처코드 As String = "임시거래처코드"

        ' Builds a union over the yearly slip tables from MinYY to MaxYY, used below as derived
        ' table X.
        SQL_전표임시거래처코드 = util.UNION_ALL_전표(MinYY, MaxYY, SQL_전표임시거래처코드, 1)

        con = New OleDbConnection(config.ConnStr)
        con.Open()
        cmd = con.CreateCommand
        Dim trans As OleDbTransaction = con.BeginTransaction()
        cmd.Transaction = trans

        ' The mapping table is emptied first, and any failure here aborts before anything is
        ' inserted.
        Try
            cmd.CommandText = "delete 거래처품목코드2004전표코드 "
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Cursor = Cursors.Arrow
            con.Close()
            util.F에러리포트("거래처품목코드2004전표코드:" & ex.Message, "전표코드변환오류", False)
            Exit Sub
        End Try

        UPDATE_전표거래처품목코드UPDATE = "UPDATE strCODEMATCH S INNER JOIN " & SQL_전표임시거래처코드 & " X" & _
            " ON S.전표품목코드 = X.품명전부코드 " & _
            " SET S.거래처코드=X.품목코드 "


        UPDATE_전표거래처품목코드INSERT = "INSERT INTO 거래처품목코드2004전표코드  (전표품목코드, 거래처코드, 품목코드)  SELECT " & _
            " X.품명전부코드, " & _
            " X.거래처코드, " & _
            " X.품목코드 " & _
            " FROM " & SQL_전표임시거래처코드 & " X " & _
            " WHERE X.거래처코드>0 " & _
            " and X.품명전부코드 Not In (SELECT S.전표품목코드 FROM strCODEMATCH S) "

        ' Selects distinct slip rows with a positive 거래처코드 whose 품명전부코드 has no match in
        ' strCODEMATCH.
        SQL_전표거래목록 = "SELECT DISTINCT X.품명전부코드 AS 전표품목코드, X.거래처코드, X.품목코드 FROM " & SQL_전표임시거래처코드 & " X " & _
            " WHERE X.거래처코드>0 " & _
            " and X.품명전부코드 Not In (SELECT Y.품명전부코드 FROM " & SQL_전표임시거래처코드 & " Y INNER JOIN strCODEMATCH S ON S.전표품목코드 = Y.품명전부코드) "

        Dim adp목록 As OleDbDataAdapter
        Dim tbl목록 As DataTable

        ' In UPDATE mode, the UPDATE and the INSERT run as two separate commands, in that order.
        If config.XDB = "UPDATE" Then

            SQL로그 = UPDATE_전표거래처품목코드UPDATE

            Try
                cmd.CommandText = SQL로그
                cmd.ExecuteNonQuery()
                SQL로그 = UPDATE_전표거래처품목코드INSERT
                cmd.CommandText = SQL로그
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Cursor = Cursors.Arrow
                con.Close()
                util.F에러리포트("전표자료:" & ex.Message & ":" & SQL로그, "전표코드변환오류", False)
                Exit Sub
            End Try

        Else

            ' Otherwise the distinct list is read into memory and inserted one row at a time.
            adp목록 = New OleDbDataAdapter(SQL_전표거래목록, con)
            adp목록.SelectCommand.Transaction = trans
            tbl목록 = New DataTable

            Try
                adp목록.Fill(tbl목록)

                For Cnt = 0 To tbl목록.Rows.Count - 1
                    Dim 행 As DataRow = tbl목록.Rows(Cnt)

                    ' OleDb binds "?" markers by position, so the three AddWithValue calls must
                    ' stay in the column order of the INSERT.
                    SQL로그 = "INSERT INTO 거래처품목코드2004전표코드 (전표품목코드, 거래처코드, 품목코드) VALUES (?, ?, ?)"
                    cmd.CommandText = SQL로그
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@전표품목코드", 행("전표품목코드"))
                    cmd.Parameters.AddWithValue("@거래처코드", 행("거래처코드"))
                    cmd.Parameters.AddWithValue("@품목코드", 행("품목코드"))
                    cmd.ExecuteNonQuery()

                    행 = Nothing
                Next

            Catch ex As Exception
                Cursor = Cursors.Arrow
                con.Close()
                util.F에러리포트("전표거래처품목INSERT:" & ex.Message & ":" & SQL로그, "전표코드변환오류", False)
                Exit Sub
            End Try

        End If

        ' The list is reloaded only after a full run; every error path exits before this point.
        trans.Commit()
        con.Close()
        Cursor = Cursors.Arrow
        MsgBox("작업을 종료합니다.")
        DataLoad(False, False, 0)
        Call FPintegral(False)

    End Sub

    ''' <summary>
    ''' Opens cloud image management; nothing from the selected row is passed.
    ''' </summary>
    Private Sub ctm클라우드이미지관리_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm클라우드이미지관리.Click

        Call menuGO.클라우드이미지관리()

    End Sub

End Class
