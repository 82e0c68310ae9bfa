Imports dzSoft
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports System.Data.SqlClient
Imports VelnoLia.util

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' eho and ehp are overwritten for every detail row, so once 세부조회 finishes they hold the
    ''' Etime and ehp values of the last row loaded, or their earlier values if the query returned
    ''' no rows.
    ''' </summary>
    Private eho As String
    Private ehp As String
    ''' <summary>
    ''' ehz.pos turns a column name into a column index, and the same lookup is used on both FpS and
    ''' FpS세부, so every name used here has to resolve to the matching column on whichever sheet it
    ''' is applied to.
    ''' </summary>
    Private ehz As fp유틸
    ''' <summary>
    ''' eib is searched for the product name and the position found is used directly as
    ''' cb제품명.SelectedIndex, so its order has to match the combo box items one for one.
    ''' </summary>
    Private eib() As String

    ''' <summary>
    ''' Reads the key fields of row p in FpS, brings the product and user-count inputs in line with
    ''' them, then queries 가망회원 and rebuilds FpS세부 with one row per record returned.
    ''' </summary>
    Private Sub 세부조회(ByVal p As Integer)
        Dim row As Integer = FpS.Cells(p, ehz.pos("rowno", True, True)).Text

        Dim 제품명 As String = FpS.Cells(p, ehz.pos("제품명", True, True)).Text
        Dim 사용자수 As String = drVAL(FpS.Cells(p, ehz.pos("사용자수", True, True)).Text, True)
        Dim STime As String = FpS.Cells(p, ehz.pos("STime", True, True)).Text
        Dim FTime As String = FpS.Cells(p, ehz.pos("FTime", True, True)).Text
        Dim 사업장코드 As String = FpS.Cells(p, ehz.pos("사업장코드", True, True)).Text

        ' A product name that is not in eib leaves the current combo box selection as it is.
        If Array.IndexOf(eib, 제품명) > -1 Then
            cb제품명.SelectedIndex = Array.IndexOf(eib, 제품명)
        End If

        ' Only counts from 2 up to the control's Maximum are applied; a count of 1, or one above
        ' Maximum, leaves up사용자수 unchanged instead of setting a Value that NumericUpDown would
        ' reject as out of range.
        If 사용자수 >= 2 AndAlso 사용자수 <= CDbl(up사용자수.Maximum) Then
            up사용자수.Value = 사용자수
        End If

        Dim sql As String = ""
        ' With an empty STime or 사업장코드 only the selected row is fetched; otherwise rows sharing
        ' that ctime and 사업장코드 are added, newest 등록일 first, with single quotes doubled inside the
        ' SQL literals.
        If STime.Trim.Length = 0 Or 사업장코드.Trim.Length = 0 Then
            sql = "select * from 가망회원 Where rowno = " & row
        Else
            sql = "select * from 가망회원 Where rowno = " & row & _
                    " or ( ctime = '" & STime.Replace("'", "''") & "'" & _
                    " and 사업장코드 = '" & 사업장코드.Replace("'", "''") & "'" & _
                    " ) order by 등록일 desc "
        End If

        Dim dt As DataTable = UtilWebService.QryHome(sql, True)

        ' Setting the count to zero first drops every existing row, so colours set for an earlier
        ' lead do not carry over to the new rows.
        FpS세부.RowCount = 0

        FpS세부.RowCount = dt.Rows.Count

        For i As Integer = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                FpS세부.Cells(i, ehz.pos("제품명", True, True)).Text = STRT(NullToStr(.Item("제품명")), "사용자수", "")
                FpS세부.Cells(i, ehz.pos("사용자수", True, True)).Text = STRT(NullToStr(.Item("사용자수")), "건수:", "")

                FpS세부.Cells(i, ehz.pos("업체명", True, True)).Text = NullToStr(.Item("업체명"))
                FpS세부.Cells(i, ehz.pos("담당사원명", True, True)).Text = NullToStr(.Item("담당사원명"))

                ' 등수 is filled only when 등급 is 재파카 or 소개파카; for other grades the cell stays empty
                ' because the rows were just recreated.
                If Array.IndexOf(New String() {"재파카", "소개파카"}, NullToStr(.Item("등급"))) > -1 Then
                    FpS세부.Cells(i, ehz.pos("등수", True, True)).Text = NullToNum(.Item("등수"))
                End If

                '2005.12.13
                If Not IsDBNull(.Item("등록일")) AndAlso DTOC4(CDate(.Item("등록일")), False) > "" Then
                    FpS세부.Cells(i, ehz.pos("등록일", True, True)).Text = _
                StrIF(IsDBNull(.Item("등록일")), "", Format(.Item("등록일"), "yyyy-MM-dd HH:mm"))

                    ' The test compares DTOC4 strings, so it is a date test only as far as those
                    ' strings sort in date order; a row whose Stime is 30 or more days before the
                    ' server clock gets its 등록일 cell shown white on red.
                    If DTOC4(CDate(.Item("Stime")), False) <= DTOC4(config.x서버시계.AddDays(-30), False) Then
                        FpS세부.Cells(i, ehz.pos("등록일", True, True)).ForeColor = Color.White
                        FpS세부.Cells(i, ehz.pos("등록일", True, True)).BackColor = Color.Red
                    End If

                End If

                eho = NullToStr(.Item("Etime"))

                ehp = NullToStr(.Item("ehp"))

                FpS세부.Cells(i, ehz.pos("통화횟수_DB", True, True)).Text = eho
                FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).Text = ehp

                ' ehp is compared as text with DTOC4 of the server clock: empty gives a green
                ' label, earlier than now gives red, and up to ten days ahead gives blue, each
                ' also recolouring the row's text from column 0 through this column; later values
                ' keep the raw ehp text written just above.
                Select Case ehp
                    Case ""
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).Text = "DB취득후경과일"
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.White
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).BackColor = Color.Green
                        FpS세부.Cells(i, 0, i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.Green
                    Case Is < DTOC4(config.x서버시계, False)
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).Text = "경과일자"
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.White
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).BackColor = Color.Red
                        FpS세부.Cells(i, 0, i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.Red

                        '2010.11.16
                    Case Is <= DTOC4(config.x서버시계.AddDays(10), False)
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).Text = "진행후"
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.White
                        FpS세부.Cells(i, ehz.pos("DB취득후경과일", True, True)).BackColor = Color.Blue
                        FpS세부.Cells(i, 0, i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.Blue
                    Case ""
                        FpS세부.Cells(i, 0, i, ehz.pos("DB취득후경과일", True, True)).ForeColor = Color.Gray
                End Select

                FpS세부.Cells(i, ehz.pos("최종처리일", True, True)).Text = NullToStr(.Item("ttime"))
                FpS세부.Cells(i, ehz.pos("처리결과", True, True)).Text = NullToStr(.Item("처리결과"))
                FpS세부.Cells(i, ehz.pos("담당사원번호", True, True)).Text = NullToStr(.Item("담당사원번호"))
                FpS세부.Cells(i, ehz.pos("사용자ID", True, True)).Text = NullToStr(.Item("사용자ID"))

                FpS세부.Cells(i, ehz.pos("제품코드", True, True)).Text = NullToNum(.Item("제품코드"))
                FpS세부.Cells(i, ehz.pos("USN", True, True)).Text = NullToStr(.Item("USN"))
                FpS세부.Cells(i, ehz.pos("코드", True, True)).Text = NullToStr(.Item("코드"))

                FpS세부.Cells(i, ehz.pos("전화번호1", True, True)).Text = NullToNum(.Item("전화번호1"))
                FpS세부.Cells(i, ehz.pos("전화번호2", True, True)).Text = NullToStr(.Item("전화번호2"))
                FpS세부.Cells(i, ehz.pos("전화번호3", True, True)).Text = NullToStr(.Item("전화번호3"))
                FpS세부.Cells(i, ehz.pos("휴대폰", True, True)).Text = NullToStr(.Item("휴대폰"))

                ' The room is worked out from the phone text as it now sits in the cell, not from
                ' the raw field.
                Dim 전화 As String = FpS세부.Cells(i, ehz.pos("전화번호1", True, True)).Text

                ' The first six or seven characters of the phone text select a room label, which is joined
                ' to the SUBS result taken from position 7; for example "031-901-2345" starts with
                ' "031-90" and takes the 일파카 branch, while a number matching no case leaves 방
                ' empty.
                Select Case drLEFT(전화, 7)
                    Case "031-90" & Mid(전화, 7, 1)
                        FpS세부.Cells(i, ehz.pos("방", True, True)).Text = "일파카" & SUBS(전화, 7, 10000000)
                    Case "031-91" & Mid(전화, 7, 1)
                        FpS세부.Cells(i, ehz.pos("방", True, True)).Text = "소개파카" & SUBS(전화, 7, 10000000)
                    Case "02-9841"
                        FpS세부.Cells(i, ehz.pos("방", True, True)).Text = "강남파카" & SUBS(전화, 7, 10000000)
                    Case "02-3442"
                        FpS세부.Cells(i, ehz.pos("방", True, True)).Text = "인천파카" & SUBS(전화, 7, 10000000)
                    Case "02-7101"
                        FpS세부.Cells(i, ehz.pos("방", True, True)).Text = "구로파카" & SUBS(전화, 7, 10000000)
                    Case "02-2339"
                        FpS세부.Cells(i, ehz.pos("방", True, True)).Text = "부평파카" & SUBS(전화, 7, 10000000)
                End Select

                FpS세부.Cells(i, ehz.pos("최초등록일시", True, True)).Text = NullToStr(.Item("Stime"))
                FpS세부.Cells(i, ehz.pos("최근등록일시", True, True)).Text = NullToStr(.Item("Ctime"))
                FpS세부.Cells(i, ehz.pos("최초DB업체명", True, True)).Text = NullToStr(.Item("최초DB업체명"))
                FpS세부.Cells(i, ehz.pos("DB담당자", True, True)).Text = NullToStr(.Item("DB담당자"))
                FpS세부.Cells(i, ehz.pos("DB건수", True, True)).Text = NullToStr(.Item("DB건수"))

                FpS세부.Cells(i, ehz.pos("DB구분", True, True)).Text = NullToStr(.Item("DB구분"))
                FpS세부.Cells(i, ehz.pos("PSTN", True, True)).Text = NullToStr(.Item("PSTN"))
                FpS세부.Cells(i, ehz.pos("DB제품명", True, True)).Text = NullToStr(.Item("DB제품명"))

                ' 하부적용 always starts blank for each loaded row.
                FpS세부.Cells(i, ehz.pos("하부적용", True, True)).Text = ""
                FpS세부.Cells(i, ehz.pos("등록회사A", True, True)).Text = CStr(.Item("등록회사A"))
            End With
        Next
    End Sub

    ''' <summary>
    ''' Approval passes False to ejg and does nothing else in this handler.
    ''' </summary>

End Class
