Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Threading

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    Dim xProcess접속 As String
    Dim xProcess접속서비스 As String
    Dim xa종료 As DateTime
    Dim xPROGRAM창설정보기 As String
    Dim xPROGRAM창설정 As String
    Dim PROGRAM창설정 As String
    Dim 고객관리 As String
    Dim sv필드보기설정 As String
    Dim sv필드보기설정I As String
    Dim xif창유효 As Boolean
    Dim x명령어 As String
    Dim xrf명령어 As String
    Dim sxM필수 As String
    Dim xsv업체 As String
    Dim xx0상담SMS As String
    Dim svFAQMS As String
    Dim sv추가설정1 As String
    Dim sv주문형식 As String
    Dim svFAQ맞춤 As String
    Dim svFAQ맞춤I As String
    Dim xxx명령어 As String
    Dim xx0답변일보내기 As String
    Dim xx0답변일확인 As String
    Dim svFAQ조회명령어 As String   '자주하는 질문조회
    Dim sv추가설정2 As String
    Dim sv추가설정3 As String
    Dim sv추가설정4 As String
    Dim QNA목록 As String()
    Dim xPOSFPPOS As fp유틸
    Dim xPOS계좌조회 As fp유틸

    Private Sub Desk용지주문관리_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    ''' <summary>
    ''' Before closing, the window is set back to normal size. If the save button is still visible,
    ''' an edit is in progress, so the user is asked what to do. Yes saves first and then closes. No
    ''' closes without saving. Cancel, or closing the message box, stops the close and skips cnWidthS.
    ''' </summary>
    Private Sub Desk용지주문관리_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
        If bt저장보내기.Visible Then
            Select Case MsgBox("수정 작업이 완료되지 않았습니다. " + vbCrLf + "지금 종료하시면, 저장되지 않습니다.", MsgBoxStyle.YesNoCancel, "종료전 확인")
                Case MsgBoxResult.Yes
                    Msn_Save(sender, e)
                Case MsgBoxResult.No
                Case Else
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        cnWidthS()
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order. The layout string is read first, then the grid column
    ''' definitions are built, then columns are styled, and only after that are widths applied, view
    ''' options set and the timer started.
    ''' </summary>
    Private Sub Desk용지주문관리_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        x질문과답변화면 = True
        Me.ContextMenu = ctFAQ

        Dim cb As CL답변모음 = New CL답변모음
        QNA목록 = cb.QNA배열()

        ' Reads the saved layout under the 고객관리 section. If nothing is saved, the PROGRAM창설정 value
        ' itself is used as the layout string.
        xPROGRAM창설정 = cfgRead(고객관리, PROGRAM창설정, "")
        If xPROGRAM창설정.Trim = "" Then xPROGRAM창설정 = PROGRAM창설정
        ' The first 18 characters of the layout string are four numeric fields: characters 1-4,
        ' 5-8, 9-13 and 14-18. They are passed to F폼조정_독립 in the order 9, 14, 5, 1.
        MainUt.F폼조정_독립(Me, drVAL(SUBS(xPROGRAM창설정, 9, 5), True), drVAL(SUBS(xPROGRAM창설정, 14, 5), True), drVAL(SUBS(xPROGRAM창설정, 5, 4), True), drVAL(SUBS(xPROGRAM창설정, 1, 4), True), False)
        ' Everything from character 19 onward holds the column widths, three characters per
        ' column, and F필드폭 reads it.
        xPROGRAM창설정보기 = SUBS(xPROGRAM창설정, 19, 10000000)
        ' If the saved width text is shorter than the default width text, the whole default is
        ' used instead. Every column then gets a width, even those the saved string does not
        ' cover.
        If xPROGRAM창설정보기.TrimEnd.Length < SUBS(PROGRAM창설정, 19, 10000000).TrimEnd.Length Then xPROGRAM창설정보기 = SUBS(PROGRAM창설정, 19, 10000000)

        ' Each fp유틸 holds the field list for one grid. Its pos method turns a field name into the
        ' column index used all through this form.
        xPOS계좌조회 = New fp유틸(Fp계좌조회)
        With xPOS계좌조회
            .spFIELD = New String(,) { _
            {"게시물이름", "", ""}, _
            {"상호", "", ""}, _
            {"문자", "작성자이름", ""}, _
            {"축약", "상태", ""}}
            .spEXTEND = New String(,) {{"마스터항목", ""}}
            .fp정의(False, True)
        End With

        xPOSFPPOS = New fp유틸(fp)
        With xPOSFPPOS
            .spFIELD = New String(,) { _
            {"통신대상", "", ""}, _
            {"인터넷", "", ""}, _
            {"실상호", "", ""}, _
            {"전화번호", "", ""}, _
            {"HP", "", ""}, _
            {"주소내용1", "", ""}, _
            {"주소내용2", "", ""}, _
            {"문의사항", "", ""}, _
            {"설명", "", ""}, _
            {"축약보기", "", ""}, _
            {"주문일자", "", ""}, _
            {"설치일자", "", ""}, _
            {"문자", "접수답변일", ""}, _
            {"진행사항", "", ""}, _
            {"진행예정일", "", ""}, _
            {"서버번호", "", ""}, _
            {"업체번호", "", ""}, _
            {"설치번호", "", ""}, _
            {"작성자번호", "", ""}, _
            {"작성자이름", "", ""}, _
            {"결제자번호", "", ""}, _
            {"문자", "결제자이름", ""}, _
            {"설치방문예정일", "", ""}, _
            {"설치방문내용", "", ""}, _
            {"통신운영체계", "", ""}, _
            {"통신버전", "", ""}, _
            {"통신프로그램명", "", ""}, _
            {"통신PATH", "", ""}}
            .spEXTEND = New String(,) {{"마스터항목", ""}, {"통신필드", ""}, {"", ""}, {"", ""}, {"", ""}}
            .fp정의(False, True)
        End With

        With fp
            .SetCursor(CursorType.Normal, Cursors.Arrow)

            With Fp계좌조회S

                .Protect = True
                .DefaultStyle.Locked = True
                .SelectionUnit = SelectionUnit.Row
                .OperationMode = OperationMode.SingleSelect
                .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
                .ColumnHeader.Rows(0).CellType = TxtCell
                .Rows.Default.Resizable = False
                ' Column 1 takes the width the other three columns leave. For example, a grid 300
                ' wide gives 300 - 67 - 60 - 27 - 20 = 126.
                Fp계좌조회S.Columns(0).Width = 67
                Fp계좌조회S.Columns(2).Width = 60
                Fp계좌조회S.Columns(3).Width = 27
                Fp계좌조회S.Columns(1).Width = Fp계좌조회.Width - Fp계좌조회S.Columns(0).Width - Fp계좌조회S.Columns(2).Width - Fp계좌조회S.Columns(3).Width - 20

                ' Hides every column from 축약 through the last one, so only the columns before it
                ' stay visible.
                Fp계좌조회S.Columns(xPOS계좌조회.pos("축약", True, True), Fp계좌조회S.Columns.Count - 1).Visible = False
                Fp계좌조회S.RowHeader.Visible = False
                Fp계좌조회S.ColumnHeader.Visible = False
            End With

            With fpS
                ' The sheet is protected and locked by default. Only columns unlocked one by one
                ' below can be edited.
                .Protect = True
                .OperationMode = OperationMode.Normal
                .DefaultStyle.Locked = True
                .SelectionPolicy = SelectionPolicy.Single  '선택방식  '-한줄반전
                .SelectionUnit = SelectionUnit.Row        '선택유닛  '-한줄반전
                .ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
                .ColumnHeader.Rows(0).CellType = TxtCell
                .Rows.Default.Resizable = False
            End With
            .ContextMenu = ctFAQ
            With fpAI
                fpAIS.Protect = True
                fpAI.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
                fpAIS.ColumnHeaderVisible = False
                fpAIS.OperationMode = OperationMode.Normal
                fpAIS.DefaultStyle.Locked = True
                fpAIS.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
                fpAIS.DefaultStyle.CellType = TxtCellWordwrap
                fpAIS.ColumnCount = 6
                fpAIS.Columns(0).Width = 65
                fpAIS.Columns(3).Width = 65
                ' The four remaining data columns share equally whatever width is left after the
                ' row header and the two 65-wide columns. For example, (600 - 40 - 65 - 65) / 4 =
                ' 107.5 per column.
                fpAIS.Columns(1).Width = (fpAI.Width - fpAIS.RowHeader.Columns(0).Width - fpAIS.Columns(0).Width - fpAIS.Columns(3).Width) / 4
                fpAIS.Columns(2).Width = fpAIS.Columns(1).Width
                fpAIS.Columns(4).Width = fpAIS.Columns(1).Width
                fpAIS.Columns(5).Width = fpAIS.Columns(1).Width
            End With
        End With
        ' When cfgFCOLOR is 0, the dark skin and the system control color are used. Any other
        ' value uses the yellow skin, the configured background color and matching button colors.
        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt새로고침, bt수정답하기, bt서비스등록, bt저장보내기, bt종료)
        End If
        ' The text boxes always use the yellow skin's cell color, whichever skin the grid has.
        tb질문.BackColor = YellowSkin.CellBackColor
        tb질문업체.BackColor = YellowSkin.CellBackColor
        tb질문업체정보.BackColor = YellowSkin.CellBackColor
        tb검색.BackColor = YellowSkin.CellBackColor

        Dim I As Integer
        '정열 칼럼 지정
        For I = 0 To fpS.ColumnCount - 1
            ' A column whose index matches any of the listed fields is left unsortable. Every
            ' other column gets automatic sorting.
            Select Case I
                Case xPOSFPPOS.pos("통신대상", True, True), xPOSFPPOS.pos("인터넷", True, True), xPOSFPPOS.pos("설치번호", True, True), xPOSFPPOS.pos("축약보기", True, True), xPOSFPPOS.pos("서버번호", True, True)
                Case Else
                    fpS.Columns(I).AllowAutoSort = True
            End Select
        Next
        ' Each check-box column gets its own two-state cell type. It shows its label text when
        ' checked and nothing when unchecked.
        Dim xCH As New CheckBoxCellType
        xCH.TextTrue = "확인" : xCH.ThreeState = False : xCH.TextFalse = ""
        fpS.Columns(xPOSFPPOS.pos("답변확인", True, True)).ForeColor = Color.Red
        fpS.Columns(xPOSFPPOS.pos("답변확인", True, True)).CellType = xCH
        ' Unlocking this column makes it editable even though the sheet is protected and locked by
        ' default.
        fpS.Columns(xPOSFPPOS.pos("답변완료", True, True)).Locked = False

        Dim xDR As New CheckBoxCellType
        xDR.TextTrue = "미납" : xDR.ThreeState = False : xDR.TextFalse = ""
        fpS.Columns(xPOSFPPOS.pos("거절부", True, True)).ForeColor = Color.Red
        fpS.Columns(xPOSFPPOS.pos("거절부", True, True)).CellType = xDR

        Dim xOK As New CheckBoxCellType
        xOK.TextTrue = "주문" : xOK.ThreeState = False : xOK.TextFalse = ""
        fpS.Columns(xPOSFPPOS.pos("주문부", True, True)).ForeColor = Color.Red
        fpS.Columns(xPOSFPPOS.pos("주문부", True, True)).CellType = xOK
        Dim xOK2 As New CheckBoxCellType
        xOK2.TextTrue = "보류" : xOK2.ThreeState = False : xOK2.TextFalse = ""
        fpS.Columns(xPOSFPPOS.pos("완료부", True, True)).ForeColor = Color.Red
        fpS.Columns(xPOSFPPOS.pos("완료부", True, True)).CellType = xOK2
        Dim xOK3 As New CheckBoxCellType
        xOK3.TextTrue = "완료" : xOK3.ThreeState = False : xOK3.TextFalse = ""
        fpS.Columns(xPOSFPPOS.pos("외주통신", True, True)).ForeColor = Color.Red
        fpS.Columns(xPOSFPPOS.pos("외주통신", True, True)).CellType = xOK3

        ' Like the 답변완료 column, this column is unlocked so it can be edited.
        fpS.Columns(xPOSFPPOS.pos("통신운영체계", True, True)).Locked = False
        '이미지 칼럼 조정 (칼라확인)
        Dim xIMGC As New ImageCellType
        fpS.Columns(xPOSFPPOS.pos("확인", True, True)).CellType = xIMGC

        ' The earliest selectable date is January 1 of the year text taken from svSTARTYEAR.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "/01/01")
        dt1.Value = x서버시계  '지정안하면 첫화면에 ""
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년 M월 d일 (dddd)"

        ' Auto refresh starts checked.
        ck자동갱신.Checked = True  '세팅된값
        cb자주사용.DataSource = cb.QNA단답형DB(True, 116)

        ' F필드폭 must run after the column definitions above, because it sets a width for every
        ' column that exists at this point.
        F필드폭()
        F화면옵션()
        ' The timer is started only after setup is finished. xa종료 and xif창유효 record when setup
        ' finished and that it did.
        tm1Sec.Enabled = True
        xa종료 = Now
        xif창유효 = True
    End Sub

    ''' <summary>
    ''' Reads each column's width from xPROGRAM창설정보기, then the two view-menu flags from the
    ''' field-view setting.
    ''' </summary>
    Private Sub F필드폭()
        Dim i As Integer
        For i = 0 To fpS.Columns.Count - 1
            ' Column i reads characters i*3+1 to i*3+3. For example, column 2 reads characters
            ' 7-9, so "120" gives a width of 120, and a value of 0 falls back to 50.
            Dim x이전크기 As Integer = (drVAL(SUBS(xPROGRAM창설정보기, ((i * 3) + 1), 3), True))
            fpS.Columns(i).Width = IIf(x이전크기 = 0, 50, x이전크기)
        Next
        ' The field-view setting falls back to its default when nothing is stored. Character 1
        ' drives ctm제외보기 and character 2 drives ctm맞춤제작보기. Only "Y" counts as checked.
        Dim xFIELD읽기 As String = cfgRead(sv필드보기설정I, sv필드보기설정, "")
        If xFIELD읽기 = "" Then xFIELD읽기 = sv필드보기설정
        ctm제외보기.Checked = BooIF(SUBS(xFIELD읽기, 1, 1) = "Y", True, False)
        ctm맞춤제작보기.Checked = BooIF(SUBS(xFIELD읽기, 2, 1) = "Y", True, False)
    End Sub

    ''' <summary>
    ''' Chooses the company and contact to serve, fixes the table and command names used by the rest
    ''' of the form, resets column visibility and runs the rank query.
    ''' </summary>
    Private Sub F화면옵션()
        lb안내.Text = ""
        xProcess접속 = sv데모실상호.Trim
        xProcess접속서비스 = sv데모실전화.Trim
        ' A placeholder or blank company name is replaced by the service company.
        If xProcess접속 = "<업체미지정>" Or xProcess접속 = "" Or xProcess접속 = "" Or xProcess접속.Trim = "<전체>" Then
            xProcess접속 = sv서비스상호
        End If
        ' A contact number of seven characters or fewer is replaced by the service phone number.
        If xProcess접속서비스.Length <= 7 Then
            xProcess접속서비스 = sv서비스전화
        End If

        sxM필수 = xProcess접속
        xsv업체 = xProcess접속서비스
        xx0상담SMS = xCPU
        x명령어 = "Contact"
        xrf명령어 = "SELECT * FROM Contact"
        sv주문형식 = "퀵서비스"                     '처음 로딩될때 디폴트 주문구분
        xxx명령어 = "Contact"   '통신

        xx0답변일보내기 = "답변보낸날"
        xx0답변일확인 = "답변확인날"
        svFAQ조회명령어 = "FAQ"                 '자주하는 질문조회
        svFAQ맞춤 = "F맞춤"      '보류에서 다시 진행
        svFAQ맞춤I = "F맞V"
        svFAQMS = "FAQNA"
        sv추가설정1 = ""
        sv추가설정2 = ""
        sv추가설정3 = ""
        sv추가설정4 = ""

        bt추가답하기.ForeColor = Color.Black
        ' All columns are made visible first, so an earlier hide does not persist. When xJIGWON is
        ' "기계", every column from 기계부 to the end is hidden again.
        fpS.Columns(0, fpS.ColumnCount - 1).Visible = True
        If xJIGWON = "기계" Then
            fpS.Columns(xPOSFPPOS.pos("기계부", True, True), fpS.ColumnCount - 1).Visible = False
        End If


        ' A connection is opened only for F테이블순위번호쿼리 and closed right after it.
        Dim con As New OleDbConnection(HostConnStr)
        con.Open()
        Try
            F테이블순위번호쿼리(con, -1)
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds an OR chain of prefix LIKE tests on one field, one test per search term. Terms are
    ''' separated by "#&amp;#".
    ''' </summary>
    Public Function F멀티조건SQL(ByVal c필드 As String, ByVal c검색열 As String) As String
        Dim s조건 As String() = Split(c검색열, "#&#")
        Dim i As Integer
        Dim 조건SQL As String = " "
        For i = 0 To s조건.Length - 1
            ' Blank terms are skipped. Each kept term is trimmed and its single quotes are doubled
            ' so it stays inside the SQL string. For example, field 상호 and "가나#&# 다'라 #&#" give "
            ' 상호 LIKE '가나%' OR 상호 LIKE '다''라%'".
            If s조건(i).Trim = "" Then Continue For
            조건SQL = 조건SQL & c필드 & " LIKE '" & s조건(i).Trim.Replace("'", "''") & "%' OR "
        Next
        ' After any term is appended, the text ends with " OR ", so its last four characters are
        ' cut. With no usable terms, the result is a single space.
        If drAT(" OR ", 조건SQL, False) > 0 Then
            조건SQL = SUBS(조건SQL, 1, 조건SQL.Length - 4)   '맨마지막의 " OR " 제거
        End If
        Return 조건SQL
    End Function
End Class
