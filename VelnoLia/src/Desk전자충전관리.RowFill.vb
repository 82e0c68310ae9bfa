Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports ed6Ijd6V48tSg9p6EG
Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one row of the fpS grid from the form's current record fields (답변at, 질문입력시간, 답변입력시간, iow,
    ''' 답변am, 질문qid, 질문jid, 질문업체, 질문자, 답변업체정보, ipd, 요청정보, 결과정보, 시리얼번호) and from 현재주문, which is loaded from ipd
    ''' partway through. Every column is found by header key through fpS유틸.pos, so the method does not
    ''' depend on column order. Colours are applied in layers: status, age, work type, keyword
    ''' matches in iow, then the paid and excluded states. Later layers override earlier ones on the
    ''' same cells. It also sets the row's visibility from the ctm충전완료제외 option, so it must run
    ''' again after that option changes.
    ''' </summary>
    Private Sub F행채우기(ByVal row As Integer, Optional ByVal clearRow As Boolean = False)

#If Not Debug Then
        ' In release builds the method returns at once when this check is true, and the row keeps
        ' whatever it showed before.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(3960) Then Return
#Else
#End If

        ' With clearRow set, every column of the row is blanked first, so no value from a previous
        ' record can survive in a column this method skips.
        If clearRow Then
            fpS.Cells(row, 0, row, fpS.ColumnCount - 1).Text = ""
        End If

        Dim grades As String() = {"", enOkNhWuVuCNOPbMVj.eaFkVdCf4(850360), enOkNhWuVuCNOPbMVj.eaFkVdCf4(850366), enOkNhWuVuCNOPbMVj.eaFkVdCf4(850372), enOkNhWuVuCNOPbMVj.eaFkVdCf4(850378), enOkNhWuVuCNOPbMVj.eaFkVdCf4(850384)}

        ' The icon cell is emptied before the lookup, so a failed lookup leaves it blank rather
        ' than showing the previous icon.
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850390), True, True)).Value = Nothing
        Try
            ' The image index is 결과정보's position in grades. Any exception from the lookup,
            ' including the one from an index of -1 when 결과정보 is not listed, is swallowed.
            If 결과정보 <> "" Then fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850396), True, True)).Value = i평가아이콘.Images(Array.IndexOf(grades, 결과정보))
        Catch ex As Exception
        End Try
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850402), True, True)).Text = 답변at
        ' Only the first two status values paint a background here. The last branch greys the text
        ' of every other status.
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850410), True, True)).ForeColor = Color.Black
        If 답변at = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850422) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850430), True, True)).BackColor = Color.Orange : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850438), True, True)).ForeColor = Color.White
        ElseIf 답변at = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850446) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850454), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850462), True, True)).ForeColor = Color.Black
            ' For the second status, the cell is dimmed further when iow starts with either of two
            ' prefixes, or when 질문자 starts with a given character.
            If util.drLEFT(iow, 5) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850470) Or util.drLEFT(iow, 6) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850484) Or util.drLEFT(질문자, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850500) Then
                fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850506), True, True)).ForeColor = Color.LightGray
            End If
        ElseIf 답변at = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850514) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850522), True, True)).BackColor = Color.Blue : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850530), True, True)).ForeColor = Color.White
        Else
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850538), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850546), True, True)).ForeColor = Color.LightGray
        End If

        ' lb질문일자 is a single form label, so after a batch of rows it shows the 질문입력시간 of the last row
        ' filled.
        lb질문일자.Text = 질문입력시간
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850554), True, True)).Text = 답변자

        ' For the status tested here, an existing value in the column is kept and 답변업체 only fills
        ' it when the column is empty. For every other status, 답변업체 always overwrites it.
        If 답변at <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(850564) Or fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850572), True, True)).Text = "" Then fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850582), True, True)).Text = 답변업체

        ' thisMonth is the first seven characters of today's date as util.DTOC4 formats it, the
        ' same width compared against 질문입력시간 and 답변입력시간 below.
        Dim thisMonth As String = util.drLEFT(util.DTOC4(Today, False), 7)

        ' The part of 질문입력시간 from position 9 is shown. When its first seven characters differ from
        ' thisMonth, a marker and those seven characters are appended, so dates from other months
        ' stay identifiable.
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850592), True, True)).Text = util.SUBS(질문입력시간, 9, 10000000) + util.StrIF(util.drLEFT(질문입력시간, 7) = thisMonth, "", enOkNhWuVuCNOPbMVj.eaFkVdCf4(850602) + util.drLEFT(질문입력시간, 7))
        ' 경과시간 is the elapsed time since 질문입력시간. CDate throws if 질문입력시간 cannot be parsed as a date, and
        ' that exception is not caught here.
        경과시간 = Now.Subtract(CDate(질문입력시간))

        ' These dates are compared as strings, which orders them correctly only because both sides
        ' use the same fixed-width DTOC4 layout. Rows dated before the dt1 filter date are greyed.
        If util.drLEFT(질문입력시간, 10) < util.DTOC4(dt1.Value, False) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850608), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850618), True, True)).ForeColor = Color.LightGray
        ElseIf 답변at = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850628) And 경과시간.TotalMinutes >= 10 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850636), True, True)).BackColor = Color.Red : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850646), True, True)).ForeColor = Color.White
        Else
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850656), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850666), True, True)).ForeColor = SystemColors.ControlText
        End If

        ' The same string date test as above, applied to 답변입력시간, greys only the text.
        If util.drLEFT(답변입력시간, 10) < util.DTOC4(dt1.Value, False) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850676), True, True)).ForeColor = Color.LightGray
        Else
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850686), True, True)).ForeColor = SystemColors.ControlText
        End If
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850696), True, True)).Text = 질문업체
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850704), True, True)).Text = util.SUBS(답변입력시간, 9, 10000000) + util.StrIF(util.drLEFT(답변입력시간, 7) = thisMonth, "", enOkNhWuVuCNOPbMVj.eaFkVdCf4(850714) + util.SUBS(답변입력시간, 1, 7))
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850720), True, True)).Text = iow
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850732), True, True)).Text = 답변am
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850744), True, True)).Text = 질문qid
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850752), True, True)).Text = 질문jid

        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850764), True, True)).Text = 질문업체

        ' workIndex comes from two characters of 답변업체정보 starting at position 6, parsed by util.drVAL.
        ' For example, "03" gives 3, which selects config.aFWORK(2), since the array is read at
        ' workIndex - 1.
        Dim workIndex As Integer = CInt(util.drVAL(util.SUBS(답변업체정보, 6, 2), True))

        ' Values of 0 or 1, including an unparsable substring if drVAL yields 0, leave the work
        ' column blank and keep config.aFWORK from being indexed at -1 or 0.
        If workIndex <= 1 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850772), True, True)).Text = ""
        Else
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850784), True, True)).Text = config.aFWORK(workIndex - 1)
        End If
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850796), True, True)).Text = iss()

        ' Decoding(ipd) loads 현재주문's fields. Every 현재주문 read below depends on this call coming
        ' first.
        현재주문.Decoding(ipd)
        ' Each flag from 현재주문 becomes a checkbox value by comparing it with one marker string. Any
        ' other value, including empty, gives False.
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850810), True, True)).Value = util.BooIF(현재주문.처리제외여부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850818), True, False)
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850824), True, True)).Text = 현재주문.제외자
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850834), True, True)).Value = util.BooIF(현재주문.입금여부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850842), True, False)
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850848), True, True)).Value = util.BooIF(현재주문.계산서발행여부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850858), True, False)

        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850864), True, True)).Value = util.BooIF(현재주문.영남지사처리여부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(850876), True, False)
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850882), True, True)).Value = util.BooIF(현재주문.충전수 > 0, True, False)
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850890), True, True)).Text = 현재주문.예금주
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850900), True, True)).Text = 현재주문.입금일자4자리DOT
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850910), True, True)).Text = util.TRA(CDec(현재주문.입금액), enOkNhWuVuCNOPbMVj.eaFkVdCf4(850920), enOkNhWuVuCNOPbMVj.eaFkVdCf4(850946), -1, -1)
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850952), True, True)).Text = 현재주문.dNo
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850962), True, True)).Text = 현재주문.V고객코드
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850976), True, True)).Text = 현재주문.VAT
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850986), True, True)).Text = 현재주문.SEQ
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(850996), True, True)).Text = 현재주문.PAPER
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851010), True, True)).Text = 현재주문.FWORK

        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851024), True, True)).Text = 현재주문.충전코드
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851036), True, True)).Text = 현재주문.충전기존
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851048), True, True)).Text = 현재주문.충전수

        ' statusKey joins the payment flag, the invoice flag and a marker for whether 충전수 is
        ' positive. The row-hiding and highlight rules below match this combined key.
        Dim statusKey As String = 현재주문.입금여부 + 현재주문.계산서발행여부
        If 현재주문.충전수 > 0 Then
            statusKey = statusKey + enOkNhWuVuCNOPbMVj.eaFkVdCf4(851058)
        Else
            statusKey = statusKey + enOkNhWuVuCNOPbMVj.eaFkVdCf4(851064)
        End If

        ' With the option checked, rows whose key equals this one combination are hidden. All
        ' other rows are made visible again, so unchecking and refilling restores them.
        If ctm충전완료제외.Checked AndAlso statusKey = enOkNhWuVuCNOPbMVj.eaFkVdCf4(851070) Then
            fpS.Rows(row).Visible = False
        Else
            fpS.Rows(row).Visible = True
        End If
        ' These three cells are reset to the control colour before highlighting, so an OrangeRed
        ' left from an earlier fill is removed when the state changes.
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851080), True, True)).BackColor = SystemColors.Control
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851088), True, True)).BackColor = SystemColors.Control
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851096), True, True)).BackColor = SystemColors.Control

        ' Unless the key is the excluded combination or blank, each of the three checkboxes still
        ' False is marked OrangeRed. Outstanding steps stand out, and checked ones keep the
        ' neutral colour.
        If statusKey <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(851106) And statusKey.Trim <> "" Then
            If fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851116), True, True)).Value = False Then fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851124), True, True)).BackColor = Color.OrangeRed
            If fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851132), True, True)).Value = False Then fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851140), True, True)).BackColor = Color.OrangeRed
            If fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851148), True, True)).Value = False Then fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851158), True, True)).BackColor = Color.OrangeRed
        End If

        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851168), True, True)).Text = 현재주문순번
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851186), True, True)).Text = 질문자
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851196), True, True)).Text = ipd
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851214), True, True)).Text = 요청정보
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851232), True, True)).Text = ""

        ' The work columns are coloured by workIndex. Values 2 and 5 or more get blue, 3 and 4 get
        ' cyan, and 0 and 1 get white.
        If workIndex > 1 And workIndex <> 3 And workIndex <> 4 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851244), True, True)).BackColor = Color.Blue
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851252), True, True)).ForeColor = Color.White
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851260), True, True)).BackColor = Color.Blue
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851270), True, True)).ForeColor = Color.White
        ElseIf workIndex = 3 Or workIndex = 4 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851280), True, True)).BackColor = Color.Cyan
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851288), True, True)).ForeColor = Color.Black
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851296), True, True)).BackColor = Color.Cyan
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851306), True, True)).ForeColor = Color.Black
        Else
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851316), True, True)).BackColor = Color.White
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851324), True, True)).ForeColor = Color.Black
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851332), True, True)).BackColor = Color.White
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851342), True, True)).ForeColor = Color.Black
        End If

        ' The font is cleared here because only the OrangeRed branch below sets 강조행폰트. Without this
        ' reset, a row refilled with a different iow would keep that font.
        fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851352), True, True)).Font = Nothing

        ' util.drAT searches iow and 답변am for keywords. A match on the first keyword alone is
        ' enough, while the other two cases need a keyword found in both iow and 답변am.
        Dim isGreenA As Boolean = (util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851364), iow, False) > 0) Or (util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851380), iow, False) > 0 AndAlso util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851396), 답변am, False) > 0)
        Dim isGreenB As Boolean = (util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851408), iow, False) > 0 AndAlso util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851422), 답변am, False) > 0)
        If isGreenA Or isGreenB Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851434), True, True)).BackColor = Color.Green : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851446), True, True)).ForeColor = Color.White
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851458), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851476), True, True)).BackColor = Color.Indigo : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851488), True, True)).ForeColor = Color.White
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851500), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851514), True, True)).BackColor = Color.LimeGreen : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851526), True, True)).ForeColor = Color.White
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851538), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851554), True, True)).BackColor = ColorTranslator.FromHtml(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851566)) : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851584), True, True)).ForeColor = Color.Black
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851596), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851612), True, True)).BackColor = Color.Violet : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851624), True, True)).ForeColor = Color.White
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851636), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851652), True, True)).BackColor = Color.Orange : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851664), True, True)).ForeColor = Color.White
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851676), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851700), True, True)).BackColor = Color.DarkGoldenrod : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851712), True, True)).ForeColor = Color.White
        ElseIf 답변자 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(851724) AndAlso 질문qid = enOkNhWuVuCNOPbMVj.eaFkVdCf4(851734) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851754), True, True)).BackColor = Color.Black : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851766), True, True)).ForeColor = Color.White
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851778), True, True)).BackColor = Color.Black : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851788), True, True)).ForeColor = Color.White
        ElseIf util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851798), iow, False) > 0 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851814), True, True)).BackColor = Color.OrangeRed : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851826), True, True)).ForeColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851838), True, True)).Font = 강조행폰트
        ElseIf util.drLEFT(질문자, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(851850) Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851856), True, True)).BackColor = Color.Goldenrod : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851868), True, True)).ForeColor = Color.White
        Else
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851880), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851892), True, True)).ForeColor = Color.Black
        End If

        ' A negative 시리얼번호 overrides whatever keyword colour was set above.
        If 시리얼번호 < 0 Then fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851904), True, True)).BackColor = ColorTranslator.FromHtml(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851916)) : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851934), True, True)).ForeColor = Color.Black

        ' A record that is paid, invoiced and topped up is reset to plain white and black,
        ' overriding the keyword and 시리얼번호 colours.
        If 현재주문.is입금여부 And 현재주문.충전수 > 0 And 현재주문.is계산서발행여부 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851946), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851958), True, True)).ForeColor = Color.Black
        End If
        ' Excluded records are checked last, so greying them wins over every earlier colour in
        ' this method.
        If 현재주문.is처리제외여부 Then
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851970), True, True)).BackColor = Color.White : fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851982), True, True)).ForeColor = Color.LightGray
            fpS.Cells(row, fpS유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(851994), True, True)).ForeColor = Color.LightGray
        End If
    End Sub


End Class
