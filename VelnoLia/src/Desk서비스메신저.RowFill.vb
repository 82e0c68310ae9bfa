Imports System.Math
Imports System.Convert
Imports System.ServiceProcess
Imports OpenNETCF.Desktop.Communication
Imports System.Management
Imports System.Web
Imports Microsoft.Win32

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form


#Region "변수 선언"

    ''' <summary>
    ''' Written to the M견적 column.
    ''' </summary>
    Dim hqr As String
    ''' <summary>
    ''' A leading "V" turns the 수정일시 text red unless hqv contains 클릭.
    ''' </summary>
    Dim hrf As String
    ''' <summary>
    ''' Latest 상담일시 already announced with a balloon; each chart row with a later time raises it.
    ''' </summary>
    Dim 최근알림상담일시 As String
    '----------------------------------------------------------
    Dim hqj As System.Drawing.Font

#End Region


#Region "shared 선언"
    '-------------------------------------------------------------------------------------------------
    Private Sub F행표시(ByVal iRow As Integer, Optional ByVal bClear As Boolean = False)
        'iRow : 해당row

        If bClear Then
            ' Blanks every column of the row, so values from an earlier record do not remain where
            ' this record writes nothing.
            fpS.Cells(iRow, 0, iRow, fpS.ColumnCount - 1).Text = ""
        End If
        ' Index 0 is the empty string, so "1.대기" maps to image 1 and so on; the position in this
        ' array is the ImageList index.
        Dim ar평가 As String() = New String() {"", "1.대기", "2.산부인과", "3.소아과", "4.피부과", "5.정형외과"}


        '평점 이미지
        fpS.Cells(iRow, hqk.pos("평점1", True, True)).Value = Nothing
        ' A rating not in ar평가 gives IndexOf -1, and Images(-1) throws; the empty Catch then
        ' leaves the icon cell without an image instead of stopping the row fill.
        Try
            If hre.Trim <> "" Then
                fpS.Cells(iRow, hqk.pos("평점1", True, True)).Value = i평가아이콘.Images(Array.IndexOf(ar평가, hre))
            End If
        Catch ex As Exception

        End Try
        '-----------------------------------

        fpS.Cells(iRow, hqk.pos("상담결과", True, True)).Text = hqx
        fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.Black
        If hqx = "A.완료" Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Orange
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White
        ElseIf hqx = "B.진행" Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.White
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.Black
            ' Rows whose member text starts with one of these prefixes, or whose memo starts with
            ' "1", are drawn in light grey text.
            If util.drLEFT(hqv, 5) = "010-9" Or
                    util.drLEFT(hqv, 4) = "0130" Or
                    util.drLEFT(hqv, 7) = "0303925" Or
                    util.drLEFT(hqt, 1) = "1" Then
                fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.LightGray
            End If
        ElseIf hqx = "C.홍보" Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Blue
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White
        Else
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.White
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.LightGray
        End If

        fpS.Cells(iRow, hqk.pos("구분", True, True)).Text = hqy.Trim
        ' For C.홍보 rows, a title already in the cell is kept and hqz is written only when the cell
        ' is empty; all other results always overwrite the title.
        If hqx <> "C.홍보" Or fpS.Cells(iRow, hqk.pos("상담제목", True, True)).Text.Trim = "" Then
            fpS.Cells(iRow, hqk.pos("상담제목", True, True)).Text = hqz
        End If

        '최종 상담일시 
        Dim hqfAA As String = util.drLEFT(util.DTOC4(Today, False), 7)
        ' When the first 10 characters equal today's DTOC4 text, the date part is replaced by 11
        ' spaces and only the text from character 12 onward is shown, so today's rows show just
        ' the time while still lining up.
        If util.drLEFT(hqo, 10) = util.DTOC4(Today, False) Then
            fpS.Cells(iRow, hqk.pos("상담일시", True, True)).Text = util.SPACE(11) & util.SUBS(hqo, 12, 10000000)
        Else
            fpS.Cells(iRow, hqk.pos("상담일시", True, True)).Text = hqo
        End If
        '최종 수정일시  
        If util.SUBS(hrf, 1, 1) = "V" AndAlso util.drAT("클릭", hqv, False) = 0 Then
            fpS.Cells(iRow, hqk.pos("수정일시", True, True)).ForeColor = Color.Red
        Else
            fpS.Cells(iRow, hqk.pos("수정일시", True, True)).ForeColor = Color.Black
        End If

        fpS.Cells(iRow, hqk.pos("수정일시", True, True)).Text = hqs

        ' Same trimming rule as 상담일시, applied to hqp in the 상담자료 column.
        If util.drLEFT(hqp, 10) = util.DTOC4(Today, False) Then
            fpS.Cells(iRow, hqk.pos("상담자료", True, True)).Text = util.SPACE(11) & util.SUBS(hqp, 12, 10000000)
        Else
            fpS.Cells(iRow, hqk.pos("상담자료", True, True)).Text = hqp
        End If


        fpS.Cells(iRow, hqk.pos("상담회원", True, True)).Text = hqv
        fpS.Cells(iRow, hqk.pos("연락처", True, True)).Text = hqw

        '----------------------------
        fpS.Cells(iRow, hqk.pos("상담자", True, True)).Text = hqq.Trim
        fpS.Cells(iRow, hqk.pos("M견적", True, True)).Text = hqr '업무M

        ' Example: if characters 6 and 7 of hrb read as 5, i is 5 and the 업무 cell shows
        ' config.aFWORK(4); a value of 0 or 1 leaves the cell blank.
        Dim i As Integer = CInt(util.drVAL(util.SUBS(hrb, 6, 2), True)) '업무코드

        If i <= 1 Then '상담필요
            fpS.Cells(iRow, hqk.pos("업무", True, True)).Text = ""
        Else
            fpS.Cells(iRow, hqk.pos("업무", True, True)).Text = config.aFWORK(i - 1)
        End If
        ' Must run before any hrp property is read below, including the shortcut checks at the
        ' end; otherwise the values left from the previous row would be shown.
        hrp.Decoding(hrc)
        fpS.Cells(iRow, hqk.pos("입금", True, True)).Value = util.BooIF(hrp.입금여부 = "입", True, False)         'Object    CheckBox 
        fpS.Cells(iRow, hqk.pos("계산서", True, True)).Value = util.BooIF(hrp.계산서발행여부 = "발행", True, False)          'Object    CheckBox 
        ' Checked when the paper is approved or when 충전수 is above zero.
        fpS.Cells(iRow, hqk.pos("승인", True, True)).Value = util.BooIF(hrp.용지승인여부 = "승인" Or hrp.충전수 > 0, True, False)       '   Object    CheckBox 

        fpS.Cells(iRow, hqk.pos("예금주", True, True)).Text = hrp.예금주
        fpS.Cells(iRow, hqk.pos("입금일", True, True)).Text = hrp.입금일자4자리DOT

        ' Formatted with the 999,999,999 mask for thousands separators.
        fpS.Cells(iRow, hqk.pos("입금액", True, True)).Text = util.TRA(hrp.입금액, "999,999,999", "", -1, True)
        fpS.Cells(iRow, hqk.pos("상환", True, True)).Text = CStr(hrp.dNo)
        fpS.Cells(iRow, hqk.pos("VAT", True, True)).Text = CStr(hrp.VAT)
        fpS.Cells(iRow, hqk.pos("SEQ", True, True)).Text = CStr(hrp.SEQ)
        fpS.Cells(iRow, hqk.pos("용지", True, True)).Text = CStr(hrp.PAPER)
        fpS.Cells(iRow, hqk.pos("후가공", True, True)).Text = CStr(hrp.FWORK)


        '----------------------------

        fpS.Cells(iRow, hqk.pos("횟수", True, True)).Text = CStr(hql)
        fpS.Cells(iRow, hqk.pos("메모", True, True)).Text = hqt
        fpS.Cells(iRow, hqk.pos("결제메모", True, True)).Text = hrc
        fpS.Cells(iRow, hqk.pos("오더수정", True, True)).Text = hrd

        '----------------
        '상담완료 
        If i > 1 And i <> 3 And i <> 4 Then
            fpS.Cells(iRow, hqk.pos("업무", True, True)).BackColor = Color.Blue
            fpS.Cells(iRow, hqk.pos("업무", True, True)).ForeColor = Color.White
            fpS.Cells(iRow, hqk.pos("M견적", True, True)).BackColor = Color.Blue
            fpS.Cells(iRow, hqk.pos("M견적", True, True)).ForeColor = Color.White
        ElseIf i = 3 Or i = 4 Then
            '상담진행중
            fpS.Cells(iRow, hqk.pos("업무", True, True)).BackColor = Color.Cyan
            fpS.Cells(iRow, hqk.pos("업무", True, True)).ForeColor = Color.Black
            fpS.Cells(iRow, hqk.pos("M견적", True, True)).BackColor = Color.Cyan
            fpS.Cells(iRow, hqk.pos("M견적", True, True)).ForeColor = Color.Black
        Else
            fpS.Cells(iRow, hqk.pos("업무", True, True)).BackColor = Color.White
            fpS.Cells(iRow, hqk.pos("업무", True, True)).ForeColor = Color.Black
            fpS.Cells(iRow, hqk.pos("M견적", True, True)).BackColor = Color.White
            fpS.Cells(iRow, hqk.pos("M견적", True, True)).ForeColor = Color.Black
        End If

        ' Resets the font, so a font set earlier on this cell does not carry over.
        fpS.Cells(iRow, hqk.pos("후가공", True, True)).Font = Nothing

        Dim hqf1 As Boolean = (util.drAT("전화걸기", hqv, False)) > 0
        Dim hqf2 As Boolean = (util.drAT("전화걸기", hqv, False) > 0 AndAlso util.drAT("≡", hqw, False) > 0)
        Dim hqf3 As Boolean = (util.drAT("전화걸기", hqv, False) > 0 AndAlso util.drAT(config.mOneTel, hqw, False) > 0)
        ' The first matching test wins, so a member text containing both 통화중1 and 접수 is coloured
        ' Indigo, not Violet. Every branch sets both colours of 상담결과 again.
        If (hqf1 Or hqf2 Or hqf3) Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Green
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White

        ElseIf (util.drAT("통화중1", hqv, False)) > 0 Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Indigo
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White

        ElseIf (util.drAT("마감통계", hqv, False)) > 0 Or (util.drAT("클릭", hqv, False)) > 0 Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.LimeGreen
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White

        ElseIf (util.drAT("진행", hqv, False)) > 0 OrElse
            (util.drAT("인쇄", hqv, False)) > 0 OrElse
            (util.drAT("교정", hqv, False)) > 0 OrElse
            (util.drAT("인터넷가입", hqv, False)) > 0 OrElse
            (util.drAT("제작", hqv, False)) > 0 OrElse
            (util.drAT("택배", hqv, False)) > 0 OrElse
            (util.drAT("전화번호변경", hqv, False)) > 0 Then '진행
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = ColorTranslator.FromHtml("#FFEDED")
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.Black

        ElseIf (util.drAT("접수", hqv, False)) > 0 Then '접수
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Violet
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White
        ElseIf (util.drAT("미결", hqv, False)) > 0 Then '미결
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = ColorTranslator.FromHtml("#FA58F4")
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White

        ElseIf (util.drAT("상담요청", hqv, False)) > 0 Then '상담요청
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Orange
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White
        ElseIf (util.drAT("후교정", hqv, False)) > 0 Then '후교정
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.DarkGoldenrod
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White
        ElseIf hqy = "핸드폰" AndAlso hqq = "테스트" Then
            fpS.Cells(iRow, hqk.pos("평점1", True, True)).BackColor = Color.Black
            fpS.Cells(iRow, hqk.pos("평점1", True, True)).ForeColor = Color.White
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Black
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White

        ElseIf (util.drAT("챠트", hqv, False)) > 0 Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.OrangeRed
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White

            ' hqj is the shared font field and is not created here; if it is Nothing, the cell
            ' font is cleared.
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).Font = hqj
            '--------------------------------------------------------------------
            If hqo > 최근알림상담일시 Then
                최근알림상담일시 = hqo '우선순위
                ' The balloon shows on the main form's tray icon for 5000 ms, with hqv and hqw as
                ' its text.
                util.Notify풍선알림(config.n메인폼.NotifyIcon1, "상담알림", hqv, hqw, 5000, True, ToolTipIcon.Info)
            End If
            '--------------------------------------------------------------------

        ElseIf util.drLEFT(hqt, 1) = "1" Then
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.Goldenrod
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.White
        Else
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).BackColor = Color.White
            fpS.Cells(iRow, hqk.pos("상담결과", True, True)).ForeColor = Color.Black
        End If

        '검색 대상자
        If hqm < 0 Then
            fpS.Cells(iRow, hqk.pos("상담회원", True, True)).BackColor = ColorTranslator.FromHtml("#E4F7BA") '연두색
            fpS.Cells(iRow, hqk.pos("상담회원", True, True)).ForeColor = Color.Black
        End If

        ' The raw counts are shown even when they are zero or negative.
        lb상세도움말1.Text = CStr(hqm)
        lb상세도움말2.Text = CStr(hqn)
        bt상세도움말1.Text = "◁ 순방향"
        bt상세도움말2.Text = "역방향 ▷"
        ' Both buttons start hidden, then each is shown by its own count or by the decoded order's
        ' menu shortcut, so a positive 메뉴바로가기 value shows a button even when its count is zero.
        bt상세도움말1.Visible = False
        bt상세도움말2.Visible = False

        If hqm > 0 Then
            bt상세도움말1.Visible = True
        End If

        If hqn > 0 Then
            bt상세도움말2.Visible = True
        End If


        ' Depends on the Decoding call above; the values come from this row's hrc.
        If hrp.메뉴바로가기1 > 0 Then
            bt상세도움말1.Visible = True
            bt상세도움말1.Text = "◁ 순방향"
        End If

        If hrp.메뉴바로가기2 > 0 Then
            bt상세도움말2.Visible = True
            bt상세도움말2.Text = "역방향 ▷"
        End If

    End Sub

#End Region

End Class
