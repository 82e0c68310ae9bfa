Imports VelnoLia.MyLib
Partial Public Class ILGEPR : Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "
#End Region

    Private Sub F일계월계()
        ' Equal start and end dates mean a single-day report, which gets a one-line subtitle with
        ' the weekday.
        If MDAY1 = wcd Then
            wcv.SubTitle = New String() {YEAR4(MDAY1) & "년 " & YOIL(CTOD(MDAY1), False) & " 일보"}
        Else
            wcv.SubTitle = New String() {YEAR4(MDAY1) & "년 - " & YEAR4(wcd)}
        End If

        Dim wpArr(10) As Decimal

        wcv.Title = "일계/월계"
        If rd자금출납부.Checked Then
            wcv.Text = "자금출납부"
            wcv.Title = "금전출납정리부"
        ElseIf ck전표리스트.Checked Then
            wcv.Text = "전표리스트"
        ElseIf ck거래처집계.Checked Then
            wcv.Text = "거래처집계"
        ElseIf ck사원판매현황.Checked Then
            wcv.Text = "사원판매현황"
        ElseIf cfg숫자("일계코스", "5", "") = 2 Then
            wcv.Text = "일계[코스]집계표"
        ElseIf ck집계정상.Checked Then
            wcv.Text = "일계[집계]"
        Else
            wcv.Text = "일계/월계"
        End If

        ' A date range prints as multiple sheets, one per day that yields a page.
        If MDAY1 <> wcd Then
            wcv.is일반멀티쉬트 = True
        Else
            wcv.is일반멀티쉬트 = False
        End If

        wcv.is헤더 = ck헤더인쇄.Checked

        wcv.a복수쉬트Title = New ArrayList
        wcv.c환경폭디폴트 = "6,1;28,1;28,1;28,1;40,1;28,1;28,1;28,1;20,1;24,1;40,1"
        wcv.c환경줄디폴트 = "1,13"
        wcv.c환경폰트디폴트 = "Arial"

        ' The form's default sheet is removed, so only the pages added by 일계표작성 remain.
        wcv.fp.Sheets.Remove(wcv.fpS)

        Dim cn As New OleDb.OleDbConnection(ConnStr) : cn.Open()
        If F전표읽기(cn, True) = False Then : cn.Close() : Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Call F작업모드(False) : Exit Sub
        End If

        ' ILMAGAM works on this form's own DataSet, adapters and views, so its day closing changes
        ' what dv전표 shows for the following 일계표작성 call.
        Dim mject As New ILMAGAM
        mject.ds = ds : mject.ap = ap : mject.ap월계 = ap월계
        mject.dv전표 = dv전표 : mject.dv월계 = dv월계
        mject.oDatePrice = oDatePrice
        mject.WORKDATE = MDAY1
        mject.is거래처집계 = rd일계표.Checked And ck거래처집계.Checked

        If cfg숫자("일계코스", "5", "") = 2 Then
            dv전표.Sort = "업체코드"
        Else
            dv전표.Sort = "거래처코드,적요,원번호"
        End If

        Dim i_Page As Int32 = 0
        ' Each day advances n진행값 by six in total (1 + 1, then either 일계표작성 or +4). For example, a
        ' difference of 3 days gives a maximum of 18.
        PBar1.Maximum = F날짜차이(MDAY1, wcd) * 6
        n진행값 = 0
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Do Until mject.WORKDATE > wcd
            n진행값 = n진행값 + 1
            If mject.is거래처집계 Then mject.F거래처집계(Me, cn, mject.WORKDATE, ck거래처집계_상호순.Checked)
            If mject.ILMAGAMF(True) = False Then cn.Close() : MsgBox("루틴1 장애 - 실행취소" & vbCrLf & "전산실 연락요한번호 000-0000-0000 - 000002.") : Call F작업모드(False) : Exit Sub
            n진행값 = n진행값 + 1
            ' A single-day report always prints, even when there are no slips; in a range, empty
            ' days are skipped.
            If MDAY1 = wcd Or dv전표.Count > 0 Then
                Call 일계표작성(cn, i_Page, wcv, mject)
                i_Page = i_Page + 1
            Else
                n진행값 = n진행값 + 4
            End If

            ' Moves WORKDATE forward one day. The loop ends once it passes wcd.
            mject.WORKDATE = DTOC(CTOD(YEAR4(mject.WORKDATE)).AddDays(1), False, 0)
        Loop
        cn.Close()

        Page = 0

        If i_Page > 0 Then : wcb = True
        Else : MsgBox("출력할 데이터가 없습니다.") : Call F작업모드(False)
        End If
    End Sub

End Class
