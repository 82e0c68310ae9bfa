Imports System.Data.OleDb
Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    Dim ablv As DataTable
    Dim ablw As DataTable
    Dim ablx As DataTable
    Dim ably As DataTable
    Dim ablz As DataTable
    Dim abma As DataView

    Private abmc As Integer
    Dim abmd, abme, abmf, abmg, abmh As Decimal
    Dim abmi, abmj, abmk, abml, abmm As Decimal
    Dim abmn, abmo, abmp, abmq, abmr As Decimal
    Dim abms, abmt, abmu, abmv, abmw As Decimal
    Dim abmx, abmy, abmz, abna, abnb As Decimal
    Dim abnc, abnd, abne, abnf, abng As Decimal
    Dim abnh, abni, abnk, abnl, abnm As Decimal
    Dim abnn, abno, abnp, abnq, abnr As Decimal
    Dim abns, abnt, abnu, abnv, abnw As Decimal
    Dim abnx, abny, abnz As Decimal
    Dim aboa As String
    Dim abob, aboc As Decimal
    Dim aboi As String
    Dim abom, abon As Boolean
    Dim aboo As Integer
    Dim abow, abpe, abpf As Integer
    Dim abqe, abqf, abqg, abqh, abqi, abqj, abqk, abql, abqm, abqn As Integer
    Dim abqo, abqp, abqq, abqr, abqs, abqt, abqu, abqv, abqw, abqx As Integer
    Dim abqy, abqz, abra, abrb, abrc, abrd, abre, abrf, abrg, abrh As Integer
    Dim abri, abrj, abrk, abrl, abrm, abrn, abro, abrp, abrq, abrr As Integer

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call MainUt.PARTSEL(False)
    End Sub

    Private Sub rd본지점_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본지점.CheckedChanged, rd지점.CheckedChanged, rd본사.CheckedChanged
        If rd본사.Checked = True Then
            ablm = 1
            lst지점.Visible = False
            bt일괄선택.Visible = False
            bt일괄취소.Visible = False
        ElseIf rd지점.Checked = True Then
            ablm = 2
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        ElseIf rd본지점.Checked = True Then
            ablm = 3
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

    Private Sub subg_피변수값읽(ByVal row의fp행 As Integer)
        abmc = frm출력.fpS.Cells(row의fp행, abow).Value
        abmi = frm출력.fpS.Cells(row의fp행, abqg).Value
        abmj = frm출력.fpS.Cells(row의fp행, abqf).Value
        abmk = frm출력.fpS.Cells(row의fp행, abqe).Value
        abml = frm출력.fpS.Cells(row의fp행, abqj).Value
        abnc = frm출력.fpS.Cells(row의fp행, abpf).Value
        aboa = frm출력.fpS.Cells(row의fp행, abpe).Text
        abng = frm출력.fpS.Cells(row의fp행, abqk).Value
        abnh = frm출력.fpS.Cells(row의fp행, abql).Value
        abni = frm출력.fpS.Cells(row의fp행, abqm).Value
        abnk = frm출력.fpS.Cells(row의fp행, abqn).Value
        abnl = frm출력.fpS.Cells(row의fp행, abqo).Value
        abnm = frm출력.fpS.Cells(row의fp행, abqp).Value
        abnn = frm출력.fpS.Cells(row의fp행, abqq).Value
        abno = frm출력.fpS.Cells(row의fp행, abqr).Value
        abnp = frm출력.fpS.Cells(row의fp행, abqs).Value
        abnq = frm출력.fpS.Cells(row의fp행, abqt).Value
        abnr = frm출력.fpS.Cells(row의fp행, abqu).Value
        abns = frm출력.fpS.Cells(row의fp행, abqv).Value
        abnt = frm출력.fpS.Cells(row의fp행, abrc).Value
        abnu = frm출력.fpS.Cells(row의fp행, abqw).Value
        abnv = frm출력.fpS.Cells(row의fp행, abqx).Value
        abnw = frm출력.fpS.Cells(row의fp행, abqy).Value
        abnx = frm출력.fpS.Cells(row의fp행, abqz).Value
        abny = frm출력.fpS.Cells(row의fp행, abra).Value
        abnz = frm출력.fpS.Cells(row의fp행, abrb).Value
        abob = frm출력.fpS.Cells(row의fp행, abrd).Value
        aboc = frm출력.fpS.Cells(row의fp행, abre).Value
        abmt = frm출력.fpS.Cells(row의fp행, abrf).Value
        abmu = frm출력.fpS.Cells(row의fp행, abrg).Value
        abmv = frm출력.fpS.Cells(row의fp행, abrh).Value
        abmw = frm출력.fpS.Cells(row의fp행, abri).Value
        abmx = frm출력.fpS.Cells(row의fp행, abrj).Value
        abmy = frm출력.fpS.Cells(row의fp행, abrk).Value
        abmz = frm출력.fpS.Cells(row의fp행, abrl).Value
        abna = frm출력.fpS.Cells(row의fp행, abrm).Value
        abnb = frm출력.fpS.Cells(row의fp행, abrn).Value
        abnd = frm출력.fpS.Cells(row의fp행, abro).Value
        abne = util.ABS(CDec(frm출력.fpS.Cells(row의fp행, abrp).Value))
        abnf = abnd - abne
        abmp = frm출력.fpS.Cells(row의fp행, abqi).Value
        abmq = frm출력.fpS.Cells(row의fp행, abqh).Value
        abmr = frm출력.fpS.Cells(row의fp행, abrq).Value
        abms = frm출력.fpS.Cells(row의fp행, abrr).Value
        If abmc = 99 Then
            abmd = 0 : abmh = 0
            abmj = 0 : abmf = 0 : abmg = 0
            abmm = 0 : abmo = 0
        End If
    End Sub

    Private Sub subg_월단위읽(ByVal row의fp행 As Integer)
        Call subg_피변수값읽(row의fp행)
        If config.svFJEGO = 2 Then
            abmd = 0
            abme = 0
            abmf = 0
            abmg = 0
            abmm = 0
            abmn = 0
        Else
            abmd = abmi
            abme = abnq + abnv + abnw + abnx - abnr - abns - abnt - abnu
            abmm = abmp
            abmn = abmr - abms
        End If
        abmh = abmd + abme
        abmo = abmm + abmn
        If abmc = 99 Then
            abmd = 0 : abmh = 0
            abmj = 0 : abmf = 0 : abmg = 0
            abmm = 0 : abmo = 0
        End If
    End Sub

    Private Function subf_자료로드(ByVal cn As OleDbConnection, ByVal frm As frmPRINT) As Boolean
        Dim da As OleDbDataAdapter
        Dim str조건, str정렬, str정렬명, str지점목록, str조건2, str년도, str내년, str금년 As String
        Dim 끝년도 As Integer
        Dim 결과 As Boolean
        Dim 순번, 위치, 월 As Integer
        Dim sql As String
        Dim 시작년도 As Integer
        Dim 항목() As String = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)

        str조건 = 항목(0)
        str조건2 = 항목(1)
        str정렬 = 항목(2)
        str정렬명 = 항목(3)
        aboi = util.STRT(str정렬, "", "")
        위치 = util.drAT("", aboi, False)
        If 위치 > 0 Then
            aboi = util.drLEFT(aboi, 위치 - 1)
        End If
        If aboi.ToLower = "" Then
            ck소계.Checked = False
            tb소계유효길이.Text = 0
        ElseIf aboi.ToLower = "" Then
            tb소계유효길이.Text = 0
        End If
        With frm
            .SubTitle = New String() {util.YEAR4(ablo) & "" & util.YEAR4(ablp), ItemUT.JIG_NAME_PR(ablm, a지점번호), MainUt.P정렬범위(str정렬명, tb품목시작범위.Text, tb품목끝범위.Text, True, True)}
        End With

        sql = "" & str조건 & "" & str조건2
        aboo = CInt(util.drVAL(util.drLEFT(lb매입처.Text, 6), True))
        If aboo > 0 Then
            sql = sql & "" & aboo
        End If
        da = New OleDbDataAdapter(sql, cn)
        ablz = New DataTable
        da.Fill(ablz)
        abma = New DataView(ablz)
        abma.RowStateFilter = DataViewRowState.CurrentRows
        abma.Sort = util.STRT(str정렬, "", "")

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
        If 끝년도 < config.x가상시계.Year Then
            끝년도 = config.x가상시계.Year
        End If

        ably = New DataTable
        For 순번 = 시작년도 To 끝년도
            Select Case ablm
                Case 1
                    sql = "" & util.cYY(순번) & ""
                Case 2
                    sql = "" & util.cYY(순번) & "" & str지점목록 & "" & str지점목록 & ""
                Case 3
                    sql = "" & util.cYY(순번) & "" & str지점목록 & "" & str지점목록 & ""
            End Select
            If (abom Or abon) And 순번 < ablq Then
                sql = util.STRT(sql, "", "")
                sql = util.STRT(sql, "", "")
            End If
            sql = sql & ""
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
