Option Strict Off
Option Explicit On
Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' f gives the column positions for even rows and for every cell read by record, and f2 gives
    ''' the active column's position when an odd row is selected.
    ''' </summary>
    Public f As fp유틸
    Public f2 As fp유틸
    ''' <summary>
    ''' m편집모드요청, m거래처포커스요청 and m달력표시요청 are one-shot requests that Timer2_Tick handles on its next tick and then
    ''' clears.
    ''' </summary>
    Private m편집모드요청 As Boolean
    Private m거래처포커스요청 As Boolean
    Private m달력표시요청 As Boolean
    ''' <summary>
    ''' Timer2_Tick redraws this calendar for dt날짜's date when m달력표시요청 has been set.
    ''' </summary>
    Private m달력그리드 As C달력
    ''' <summary>
    ''' m삭제L1자료 and m삭제L2자료 are always handed to m삭제취소종료처리 together and then replaced together; m삭제L1자료's count
    ''' decides whether the undo-delete menu is offered.
    ''' </summary>
    Private m삭제L1자료 As New System.Collections.ArrayList
    Private m삭제L2자료 As New System.Collections.ArrayList
#Region " Windows Form Designer generated code "

	Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents dt날짜 As System.Windows.Forms.DateTimePicker
	Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
	Friend WithEvents ctm삭제취소 As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' Runs only when the e6EgGHlmH check returns True; otherwise nothing is shown.
    ''' </summary>
    Private Sub ctm라인정보_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ctm라인정보.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10128) Then
            Dim 둘째값, 첫째값 As Integer
            ' The active row index goes through F줄번호, and that result goes through L1, before any
            ' cell is read; every field in the message comes from that one resulting row.
            Dim 실제행 As Integer = F줄번호(fpS.ActiveRowIndex)
            첫째값 = CInt(fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871420), True, True)).Value)
            둘째값 = CInt(fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871432), True, True)).Value)
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871444) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871458), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871468) & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871476) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871486), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871498) & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871506) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871516), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871528) & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871536) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871548), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871560) & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871568) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871584), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871594) & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871602) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871612), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871624) & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871632) & fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871642), True, True)).Value & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871650), _
                MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871658))
        End If
    End Sub
	
	''' <summary>
	''' Uses the opposite gate from the line-info handler: it returns early when the check is True.
	''' </summary>
	Private Sub bt검색_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt검색.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10132) Then Exit Sub

        ' m기본자료설정 runs before the active cell is read, on every path.
        m기본자료설정()

        Dim ActiveRow As Integer
        Dim ActiveCol As Integer
        Dim 바닥줄 As Boolean
        Dim col구분 As Integer
        Dim 실제행 As Integer

        ActiveCol = fpS.ActiveColumnIndex
        ActiveRow = fpS.ActiveRowIndex

        바닥줄 = util.BooIF(util.drMOD(ActiveRow, 2) = 0, True, False)
        실제행 = F줄번호(ActiveRow)

        ' The record's 구분 value also drives isACC in the odd-row branch.
        col구분 = fpS.Cells(L1(실제행), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871674), True, True)).Value


        ' Even rows (0, 2, 4…) take this branch and match the column against f; odd rows match it
        ' against f2. For example, with ActiveRow = 5, drMOD(5, 2) is not 0, so the f2 columns are
        ' checked.
        If 바닥줄 Then
            Select Case ActiveCol
                Case f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871686), True, True)
                    m결과줄()
                Case f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871696), True, True)
                    If ASCAN(New Integer() {7, 8, 9, 10}, col구분) = -1 Then m계산서폭이()
                Case f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871704), True, True)
                    F품목선택()
                Case f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871712), True, True)
                    F거래처선택()
            End Select
        Else
            ' In both odd-row columns, isACC(col구분) picks the invoice action (print or zero rate)
            ' over the description popup.
            Select Case ActiveCol
                Case f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871720), True, True)
                    If isACC(col구분) Then
                        m계산서출력()
                    Else
                        F적요입력()
                    End If
                Case f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1871728), True, True)
                    If isACC(col구분) Then
                        m영세율()
                    Else
                        F적요입력()
                    End If
            End Select
        End If

	End Sub
		
    ''' <summary>
    ''' Month moves skip m날짜, which the day buttons call. AddMonths clamps to the last valid day, so
    ''' Jan 31 plus one month becomes the last day of February.
    ''' </summary>
    Private Sub bt다음달_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt다음달.Click
        m기본자료설정()
        dt날짜.Value = dt날짜.Value.AddMonths(1)
    End Sub

    Private Sub bt전월_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전월.Click
        m기본자료설정()
        dt날짜.Value = dt날짜.Value.AddMonths(-1)
    End Sub

    ''' <summary>
    ''' The date comes from config.x가상시계, not the system clock.
    ''' </summary>
    Private Sub bt오늘_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt오늘.Click
        m기본자료설정()
        dt날짜.Value = config.x가상시계
        m날짜()
    End Sub

    ''' <summary>
    ''' AddDays crosses month and year boundaries; Mar 1 minus one day gives the last day of
    ''' February.
    ''' </summary>
    Private Sub bt어제_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt어제.Click
        m기본자료설정()
        dt날짜.Value = dt날짜.Value.AddDays(-1)
        m날짜()
    End Sub

    Private Sub bt내일_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt내일.Click
        m기본자료설정()
        dt날짜.Value = dt날짜.Value.AddDays(+1)
        m날짜()
    End Sub

    ''' <summary>
    ''' Each flag is cleared in the same tick it is handled, so each action runs once per request,
    ''' in this order: edit mode, then focus, then the calendar.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick, Timer1.Tick
        If m편집모드요청 Then
            fp.EditMode = True
            m편집모드요청 = False
        End If
        If m거래처포커스요청 Then
            m거래처포커스요청 = False
            tb거래처.Focus()
        End If
        If m달력표시요청 Then
            m달력표시요청 = False
            m달력그리드.F달력표시(dt날짜.Value, True, False)
        End If
    End Sub

    ''' <summary>
    ''' Every summary label shares this handler, and a click on any of them only calls m기본자료설정.
    ''' </summary>
    Private Sub lb매출_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lb경비.Click, lb매입부가세.Click, lb매입합계.Click, lb입금.Click, lb매입.Click, lb금일.Click, lb전일.Click, lb발생.Click, lb매출부가세.Click, lb출금.Click, lb매출합계.Click, lb매출.Click
        m기본자료설정()
    End Sub

    ''' <summary>
    ''' The lists are replaced only after m삭제취소종료처리 returns, so the next menu popup sees a count of
    ''' zero and disables the item.
    ''' </summary>
    Private Sub ctm삭제취소_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ctm삭제취소.Click
        m삭제취소종료처리(m삭제L1자료, m삭제L2자료, "삭제취소", True)
        m삭제L1자료 = New ArrayList
        m삭제L2자료 = New ArrayList
    End Sub

    Private Sub ct기타_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ct기타.Popup
        ' With three pending entries the item reads "삭제취소(3건)"; with none it is disabled.
        ctm삭제취소.Enabled = m삭제L1자료.Count > 0
        ctm삭제취소.Text = "삭제취소(" & m삭제L1자료.Count & "건)"
    End Sub
End Class
''' <summary>
''' A cell type for the sheet corner that always paints with an empty value, so the appearance,
''' selection and lock state are drawn but the cell's own value never is.
''' </summary>
Public Class SheetCorner
    Inherits FarPoint.Win.Spread.CellType.GeneralCellType
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Sub PaintCell(ByVal g As System.Drawing.Graphics, ByVal r As System.Drawing.Rectangle, ByVal appearance As FarPoint.Win.Spread.Appearance, ByVal value As Object, ByVal isSelected As Boolean, ByVal isLocked As Boolean, ByVal zoomFactor As Single)
        MyBase.PaintCell(g, r, appearance, "", isSelected, isLocked, zoomFactor)
    End Sub
End Class
''' <summary>
''' Packs and unpacks a 96-character fixed-width field laid out as 40+10+9+1+9+3+15+1+1+7;
''' Decoding's offsets (1, 41, 51, 60, 61, 70, 73, 88, 89, 90) are the running sums of these widths
''' and must change together with Encoding.
''' </summary>
Public Class IL91_BIGO2
    Public TimeStamp As String = ""
    Public autokey발주 As Integer
    Public 사원수수료 As Integer
    Public 사원확인 As String = ""
    Public 검수량 As Decimal
    Public PDA_엑셀변환표식 As String = ""
    Public 컴퓨터이름 As String = ""
    Public 거래품목해제 As String = ""
    Public 매입전표자동생성 As String = ""
    Public 매입전표자동생성_매출처 As Integer

    ''' <summary>
    ''' The host name is captured once at construction; if the lookup throws, it stays empty.
    ''' </summary>
    Dim hn As String = ""

    Public Sub New()
        Try
            hn = System.Net.Dns.GetHostName()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when the check is True. Otherwise a blank 컴퓨터이름 is overwritten with the host
    ''' name on this object itself before it is padded to 15 characters.
    ''' </summary>
    Public Function Encoding() As String
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10136) Then Exit Function

        If Me.컴퓨터이름.Trim.Length = 0 Then Me.컴퓨터이름 = hn
        Return _
            ASPACE(TimeStamp, 40) & _
            drSTR(autokey발주, 10) & _
            drSTR(사원수수료, 9) & _
            ASPACE(사원확인, 1) & _
            drSTR(검수량, 9) & _
            ASPACE(PDA_엑셀변환표식, 3) & _
            ASPACE(컴퓨터이름, 15) & _
            ASPACE(거래품목해제, 1) & _
            ASPACE(매입전표자동생성, 1) & _
            drSTR(매입전표자동생성_매출처, 7)

    End Function

    ''' <summary>
    ''' The first five fields are read only when the check returns False; the computer name and the
    ''' last three fields are always overwritten.
    ''' </summary>
    Public Function Decoding(ByVal BIGO2 As String) As String
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10140) Then
            TimeStamp = SUBS(BIGO2, 1, 40)
            autokey발주 = drVAL(SUBS(BIGO2, 41, 10), True)
            사원수수료 = drVAL(SUBS(BIGO2, 51, 9), True)
            사원확인 = SUBS(BIGO2, 60, 1)
            검수량 = drVAL(SUBS(BIGO2, 61, 9), True)
            PDA_엑셀변환표식 = SUBS(BIGO2, 70, 3)
        End If

        컴퓨터이름 = SUBS(BIGO2, 73, 15)
        거래품목해제 = SUBS(BIGO2, 88, 1)
        매입전표자동생성 = SUBS(BIGO2, 89, 1)
        매입전표자동생성_매출처 = drVAL(SUBS(BIGO2, 90, 7), True)

    End Function

End Class
''' <summary>
''' Packs four flag and id fields into a 13-character fixed-width string (1+1+10+1), in the same
''' order Decoding reads them at offsets 1, 2, 3 and 13.
''' </summary>
Public Class GTIT_BIGO
    Public 거래표인쇄여부 As String = ""
    Public 거래사실확인 As String = ""
    Public 아이디 As String = ""
    Public 원격전표전송 As String = ""

    Public Function Encoding() As String

        ' Any non-empty value in these two flags is normalized to "0" on the object before
        ' packing; an empty flag stays empty and is padded to one character.
        If 거래표인쇄여부 <> "" Then 거래표인쇄여부 = "0"
        If 거래사실확인 <> "" Then 거래사실확인 = "0"

        Return _
            ASPACE(거래표인쇄여부, 1) & _
            ASPACE(거래사실확인, 1) & _
            ASPACE(아이디, 10) & _
            ASPACE(원격전표전송, 1)

    End Function

    Public Function Decoding(ByVal BIGO As String) As String
        거래표인쇄여부 = SUBS(BIGO, 1, 1)
        거래사실확인 = SUBS(BIGO, 2, 1)
        아이디 = SUBS(BIGO, 3, 10)
        원격전표전송 = SUBS(BIGO, 13, 1)
    End Function
End Class
''' <summary>
''' Packs schedule data into 32 characters laid out as 10+2+1+19. 주기 has two characters and 휴일넘김
''' one, so Decoding reads them at offsets 11 and 13, and the saved timestamp starts at 14.
''' </summary>
Public Class GTIT_BOOK_INFO
    Public 기준일 As String = ""
    Public 주기 As Integer
    Public 휴일넘김 As Integer
    Public 최근저장일시 As String = ""

    Public Function Encoding() As String

        Return _
            ASPACE(기준일, 10) & _
            drSTR(주기, 2) & _
            drSTR(휴일넘김, 1) & _
            ASPACE(최근저장일시, 19)

    End Function

    Public Function Decoding(ByVal BOOK_INFO As String) As String
        기준일 = SUBS(BOOK_INFO, 1, 10)
        주기 = drVAL(SUBS(BOOK_INFO, 11, 2), True)
        휴일넘김 = drVAL(SUBS(BOOK_INFO, 13, 1), True)
        최근저장일시 = SUBS(BOOK_INFO, 14, 19)
    End Function
End Class
