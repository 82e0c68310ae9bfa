' Handles the branch and include-option controls, loads the data sets for the stock ledger, and
' derives per-row figures. subf_자료로드 fills dt품목 with its sorted view dv품목, then ablv, then ablw
' and ablx when their conditions hold, and finally ably, which is filled once per year in a loop.
' subg_월단위읽 reads one frmPRINT row through subg_피변수값읽 into shared Decimal fields and then derives
' the work-in-progress and nonconforming totals. The sheet columns come from the Integer fields
' abow to abrr, which must all hold valid column indexes before any row is read. The branch radio
' handler sets n본지점구분 to 1, 2 or 3, and the year loop switches on that value.
Imports System.Data.OleDb
Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ably is replaced with a new table before the year loop and filled repeatedly in it, so it
    ''' ends up holding the rows of every year read.
    ''' </summary>
    Dim ablv As DataTable
    Dim ablw As DataTable
    Dim ablx As DataTable
    Dim ably As DataTable
    ''' <summary>
    ''' dv품목 shows the current rows of dt품목, sorted by the sort string from NTXITEM.
    ''' </summary>
    Dim dt품목 As DataTable
    Dim dv품목 As DataView

    ''' <summary>
    ''' The row code read from column abow. The value 99 clears the work-in-progress and disposal
    ''' figures in both row readers.
    ''' </summary>
    Private abmc As Integer
    ''' <summary>
    ''' These figures are class-level state, so reading a row overwrites the values from the
    ''' previous one. abmd, abme, abmf, abmg and abmm are never read from the sheet; they are only
    ''' derived or cleared.
    ''' </summary>
    Dim abmd, abme, abmf, abmg, d작업재공량 As Decimal
    Dim abmi, d금가공, d불량, abml, abmm As Decimal
    Dim d부적합이동수량, d부적합폐기수량, d부적합수량, abmq, d부적합분류 As Decimal
    Dim d부적합현재고, abmt, d가감금액, d회수금액, abmw As Decimal
    Dim d회출고금액, abmy, abmz, d현재고, d전공재고 As Decimal
    Dim d박스입수, abnd, abne, abnf, abng As Decimal
    Dim abnh, abni, abnk, abnl, abnm As Decimal
    Dim abnn, abno, abnp, d전공수량, d당일출고 As Decimal
    Dim abns, d공량입고, d전도, d미가공, abnw As Decimal
    Dim abnx, abny, abnz As Decimal
    Dim c단위중량 As String
    Dim abob, aboc As Decimal
    Dim c정렬필드 As String
    ''' <summary>
    ''' abon is True when frm.pos체크 finds its column, and abom also needs MainUt.VIP유료. Either flag
    ''' moves the first year back to svSTARTYEAR.
    ''' </summary>
    Dim abom, abon As Boolean
    Dim n매입처코드 As Integer
    ''' <summary>
    ''' Column indexes into frm출력.fpS that subg_피변수값읽 uses for each cell it reads.
    ''' </summary>
    Dim abow, abpe, abpf As Integer
    Dim abqe, abqf, abqg, abqh, abqi, abqj, abqk, abql, abqm, abqn As Integer
    Dim abqo, abqp, abqq, abqr, abqs, abqt, abqu, abqv, abqw, abqx As Integer
    Dim abqy, abqz, abra, abrb, abrc, abrd, abre, abrf, abrg, abrh As Integer
    Dim abri, abrj, abrk, abrl, abrm, abrn, abro, abrp, abrq, abrr As Integer

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call MainUt.PARTSEL(False)
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so it runs for both the button being cleared and
    ''' the one being set. Only the button that is now checked decides the result: 본사 gives 1 and
    ''' hides the branch list and bulk buttons, while 지점 and 본지점 give 2 and 3 and show them.
    ''' </summary>
    Private Sub rd본지점_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본지점.CheckedChanged, rd지점.CheckedChanged, rd본사.CheckedChanged
        If rd본사.Checked = True Then
            n본지점구분 = 1
            lst지점.Visible = False
            bt일괄선택.Visible = False
            bt일괄취소.Visible = False
        ElseIf rd지점.Checked = True Then
            n본지점구분 = 2
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        ElseIf rd본지점.Checked = True Then
            n본지점구분 = 3
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        End If
    End Sub

    Private Sub bt일괄선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim 체크 As Integer
        For 체크 = 0 To lst지점.Items.Count - 1
            lst지점.Items(체크).Checked = True
        Next
    End Sub

    Private Sub bt일괄취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click
        Dim 체크 As Integer
        For 체크 = 0 To lst지점.Items.Count - 1
            lst지점.Items(체크).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Only Enabled is changed here, so the Checked states stay as they are and are still saved on
    ''' Closing.
    ''' </summary>
    Private Sub ck전체출력_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체출력.CheckedChanged
        If ck전체출력.Checked = True Then
            bt출력대분류.Enabled = False
            rd기말재고.Enabled = False
            rd입출고있는품목only.Enabled = False
            rd입출고OR재고있는품목only.Enabled = False
            rd입출고AND재고있는품목only.Enabled = False
            rd입출고없고재고있는품목only.Enabled = False
            rd마이너스현재고only.Enabled = False
            rdonly해제.Enabled = False
            ck이름없는.Enabled = False
            ck제외.Enabled = False
            ck자유품목제외.Enabled = False
        Else
            bt출력대분류.Enabled = True
            rd기말재고.Enabled = True
            rd입출고있는품목only.Enabled = True
            rd입출고OR재고있는품목only.Enabled = True
            rd입출고AND재고있는품목only.Enabled = True
            rd입출고없고재고있는품목only.Enabled = True
            rd마이너스현재고only.Enabled = True
            rdonly해제.Enabled = True
            ck이름없는.Enabled = True
            ck제외.Enabled = True
            ck자유품목제외.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads every figure for sheet row row의fp행 into the fields in one pass. c단위중량 takes the cell's
    ''' Text, while every other field takes its Value.
    ''' </summary>
    Private Sub subg_피변수값읽(ByVal row의fp행 As Integer)
        abmc = frm출력.fpS.Cells(row의fp행, abow).Value
        abmi = frm출력.fpS.Cells(row의fp행, abqg).Value
        d금가공 = frm출력.fpS.Cells(row의fp행, abqf).Value
        d불량 = frm출력.fpS.Cells(row의fp행, abqe).Value
        abml = frm출력.fpS.Cells(row의fp행, abqj).Value
        d박스입수 = frm출력.fpS.Cells(row의fp행, abpf).Value
        c단위중량 = frm출력.fpS.Cells(row의fp행, abpe).Text
        abng = frm출력.fpS.Cells(row의fp행, abqk).Value
        abnh = frm출력.fpS.Cells(row의fp행, abql).Value
        abni = frm출력.fpS.Cells(row의fp행, abqm).Value
        abnk = frm출력.fpS.Cells(row의fp행, abqn).Value
        abnl = frm출력.fpS.Cells(row의fp행, abqo).Value
        abnm = frm출력.fpS.Cells(row의fp행, abqp).Value
        abnn = frm출력.fpS.Cells(row의fp행, abqq).Value
        abno = frm출력.fpS.Cells(row의fp행, abqr).Value
        abnp = frm출력.fpS.Cells(row의fp행, abqs).Value
        d전공수량 = frm출력.fpS.Cells(row의fp행, abqt).Value
        d당일출고 = frm출력.fpS.Cells(row의fp행, abqu).Value
        abns = frm출력.fpS.Cells(row의fp행, abqv).Value
        d공량입고 = frm출력.fpS.Cells(row의fp행, abrc).Value
        d전도 = frm출력.fpS.Cells(row의fp행, abqw).Value
        d미가공 = frm출력.fpS.Cells(row의fp행, abqx).Value
        abnw = frm출력.fpS.Cells(row의fp행, abqy).Value
        abnx = frm출력.fpS.Cells(row의fp행, abqz).Value
        abny = frm출력.fpS.Cells(row의fp행, abra).Value
        abnz = frm출력.fpS.Cells(row의fp행, abrb).Value
        abob = frm출력.fpS.Cells(row의fp행, abrd).Value
        aboc = frm출력.fpS.Cells(row의fp행, abre).Value
        abmt = frm출력.fpS.Cells(row의fp행, abrf).Value
        d가감금액 = frm출력.fpS.Cells(row의fp행, abrg).Value
        d회수금액 = frm출력.fpS.Cells(row의fp행, abrh).Value
        abmw = frm출력.fpS.Cells(row의fp행, abri).Value
        d회출고금액 = frm출력.fpS.Cells(row의fp행, abrj).Value
        abmy = frm출력.fpS.Cells(row의fp행, abrk).Value
        abmz = frm출력.fpS.Cells(row의fp행, abrl).Value
        d현재고 = frm출력.fpS.Cells(row의fp행, abrm).Value
        d전공재고 = frm출력.fpS.Cells(row의fp행, abrn).Value
        abnd = frm출력.fpS.Cells(row의fp행, abro).Value
        ' abne is a magnitude, so abnf subtracts it whatever the cell's sign. For example, abnd 10
        ' and a cell value of -3 give abnf 7.
        abne = util.ABS(CDec(frm출력.fpS.Cells(row의fp행, abrp).Value))
        abnf = abnd - abne
        d부적합수량 = frm출력.fpS.Cells(row의fp행, abqi).Value
        abmq = frm출력.fpS.Cells(row의fp행, abqh).Value
        d부적합분류 = frm출력.fpS.Cells(row의fp행, abrq).Value
        d부적합현재고 = frm출력.fpS.Cells(row의fp행, abrr).Value
        ' For code 99, abmd, abmf, abmg, abmm, d작업재공량, d부적합폐기수량 and the d금가공 just read from the
        ' sheet are set to 0.
        If abmc = 99 Then
            abmd = 0 : d작업재공량 = 0
            d금가공 = 0 : abmf = 0 : abmg = 0
            abmm = 0 : d부적합폐기수량 = 0
        End If
    End Sub

    Private Sub subg_월단위읽(ByVal row의fp행 As Integer)
        Call subg_피변수값읽(row의fp행)
        ' With svFJEGO = 2 every part is cleared, so d작업재공량 and d부적합폐기수량 both come out 0.
        If config.svFJEGO = 2 Then
            abmd = 0
            abme = 0
            abmf = 0
            abmg = 0
            abmm = 0
            d부적합이동수량 = 0
        Else
            abmd = abmi
            ' Example: d전공수량 100, d미가공 5, abnw 3 and abnx 2 add up to 110. Subtracting d당일출고 40,
            ' abns 10, d공량입고 20 and d전도 5 leaves abme = 35.
            abme = d전공수량 + d미가공 + abnw + abnx - d당일출고 - abns - d공량입고 - d전도
            abmm = d부적합수량
            ' Example: d부적합분류 12 and d부적합현재고 4 give 8.
            d부적합이동수량 = d부적합분류 - d부적합현재고
        End If
        ' Continuing the example, with abmi 15 the total is 15 + 35 = 50.
        d작업재공량 = abmd + abme
        d부적합폐기수량 = abmm + d부적합이동수량
        ' The code-99 clearing is done again here because the lines above have just recomputed the
        ' cleared fields.
        If abmc = 99 Then
            abmd = 0 : d작업재공량 = 0
            d금가공 = 0 : abmf = 0 : abmg = 0
            abmm = 0 : d부적합폐기수량 = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills the tables in a fixed order over cn. If the ablv fill or any yearly ably fill throws,
    ''' it leaves work mode, shows the message and returns False. It returns True only after the
    ''' last year has been filled.
    ''' </summary>
    Private Function subf_자료로드(ByVal cn As OleDbConnection, ByVal frm As frmPRINT) As Boolean
        Dim da As OleDbDataAdapter
        Dim str조건, str정렬, str정렬명, str지점목록, str조건2, str년도, str내년, str금년 As String
        Dim 끝년도 As Integer
        Dim 결과 As Boolean
        Dim 순번, 위치, 월 As Integer
        Dim sql As String
        Dim 시작년도 As Integer
        ' NTXITEM receives the 1-based sort index and the range texts, and its elements 0 to 3 are
        ' used below as two conditions, the sort and the sort name.
        Dim 항목() As String = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)

        str조건 = 항목(0)
        str조건2 = 항목(1)
        str정렬 = 항목(2)
        str정렬명 = 항목(3)
        c정렬필드 = util.STRT(str정렬, "", "")
        위치 = util.drAT("", c정렬필드, False)
        If 위치 > 0 Then
            c정렬필드 = util.drLEFT(c정렬필드, 위치 - 1)
        End If
        If c정렬필드.ToLower = "" Then
            ck소계.Checked = False
            tb소계유효길이.Text = 0
        ElseIf c정렬필드.ToLower = "" Then
            tb소계유효길이.Text = 0
        End If
        With frm
            ' The three subtitle parts are the period's years, the branch name from JIG_NAME_PR
            ' and the sort range text.
            .SubTitle = New String() {util.YEAR4(ablo) & "" & util.YEAR4(ablp), ItemUT.JIG_NAME_PR(n본지점구분, a지점번호), MainUt.P정렬범위(str정렬명, tb품목시작범위.Text, tb품목끝범위.Text, True, True)}
        End With

        sql = "" & str조건 & "" & str조건2
        ' The first six characters of lb매입처 are turned into a number. For example, text beginning
        ' "000123" gives 123, and only a value above 0 adds the code to the query.
        n매입처코드 = CInt(util.drVAL(util.drLEFT(lb매입처.Text, 6), True))
        If n매입처코드 > 0 Then
            sql = sql & "" & n매입처코드
        End If
        da = New OleDbDataAdapter(sql, cn)
        dt품목 = New DataTable
        da.Fill(dt품목)
        dv품목 = New DataView(dt품목)
        dv품목.RowStateFilter = DataViewRowState.CurrentRows
        dv품목.Sort = util.STRT(str정렬, "", "")

        ' The year in the queries comes from the first two characters of the start date ablo.
        str년도 = util.drLEFT(ablo, 2)
        str금년 = util.cYY(config.x가상시계.Year)
        str내년 = util.cYY(config.x가상시계.AddYears(1).Year)
        월 = CInt(util.drVAL(util.SUBS(ablo, 4, 2), True))
        da = New OleDbDataAdapter("" & str년도, cn)
        ablv = New DataTable
        Try
            da.Fill(ablv)
        Catch ex As Exception
            작업모드설정(False)
            MsgBox(ex.Message)
            결과 = False
            Return 결과
        End Try
        ablv.DefaultView.Sort = ""

        str지점목록 = ""
        ' ablw is filled only when at least one branch number was chosen. Otherwise it keeps
        ' whatever it held before.
        If a지점번호.Length > 0 Then
            For 순번 = 0 To a지점번호.Length - 1
                str지점목록 = str지점목록 & a지점번호(순번) & ""
            Next
            str지점목록 = util.drLEFT(str지점목록, str지점목록.Length - 1)
            If config.XDB = "" Then
                sql = "" & str년도 & "" & str지점목록 & ""
            Else
                sql = "" & str년도 & "" & str지점목록 & ""
            End If
            da = New OleDbDataAdapter(sql, cn)
            ablw = New DataTable
            da.Fill(ablw)
            ablw.DefaultView.Sort = ""
        End If

        ' ablx is filled only when cfgFJUNINP5 is 5.
        If config.cfgFJUNINP5 = 5 Then
            If config.XDB = "" Then
                sql = "" & str년도 & ""
            Else
                sql = "" & str년도 & ""
            End If
            da = New OleDbDataAdapter(sql, cn)
            ablx = New DataTable
            da.Fill(ablx)
            ablx.DefaultView.Sort = ""
        End If

        abom = util.BooIF(frm.pos체크("", True) > -1 AndAlso MainUt.VIP유료(False), True, False)
        abon = util.BooIF(frm.pos체크("", True) > -1, True, False)
        시작년도 = ablq
        끝년도 = ablr
        If abom Or abon Then
            시작년도 = config.svSTARTYEAR
        End If
        ' The end year is never earlier than the x가상시계 year. If ablr lies two years before it, the
        ' loop reads two more years.
        If 끝년도 < config.x가상시계.Year Then
            끝년도 = config.x가상시계.Year
        End If

        ably = New DataTable
        For 순번 = 시작년도 To 끝년도
            ' Case 1 uses only the year. Cases 2 and 3 also insert str지점목록 twice.
            Select Case n본지점구분
                Case 1
                    sql = "" & util.cYY(순번) & ""
                Case 2
                    sql = "" & util.cYY(순번) & "" & str지점목록 & "" & str지점목록 & ""
                Case 3
                    sql = "" & util.cYY(순번) & "" & str지점목록 & "" & str지점목록 & ""
            End Select
            ' Years before ablq, which are read only because of abom or abon, have their query
            ' changed by two STRT replacements.
            If (abom Or abon) And 순번 < ablq Then
                sql = util.STRT(sql, "", "")
                sql = util.STRT(sql, "", "")
            End If
            sql = sql & ""
            ' The form name and the query are recorded before each fill, so x에러위치 names the last
            ' query that was tried.
            config.x에러위치 = Me.Name & "" & sql
            da = New OleDbDataAdapter(sql, cn)
            Try
                da.Fill(ably)
            Catch ex As Exception
                작업모드설정(False)
                MsgBox(ex.Message)
                결과 = False
                Return 결과
            End Try
        Next
        Return True
    End Function
End Class
