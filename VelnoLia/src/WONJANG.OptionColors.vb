Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Objects whose Checked and ForeColor are read late-bound by the option-box handler below,
    ''' which recolours every entry in this array.
    ''' </summary>
    Private 옵션상자목록() As Object
    ''' <summary>
    ''' Gate for the option-box handler: until this is True, ticking a box leaves its colour
    ''' unchanged.
    ''' </summary>
    Private is옵션색상사용 As Boolean
    Private i출력행 As Integer

    Private Sub 출력조건_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck일계출력.CheckedChanged, ck월계출력.CheckedChanged, ck전체.CheckedChanged, ck수량.CheckedChanged, ck단가.CheckedChanged, ck금액.CheckedChanged, ck적요.CheckedChanged, ckVAT.CheckedChanged, ck단가0.CheckedChanged, ck로트.CheckedChanged, rd관리비선택.CheckedChanged, rd전체관리비.CheckedChanged, rd매입장.CheckedChanged, rd매출장.CheckedChanged, rd기타.CheckedChanged, ck전체계정.CheckedChanged, rdAND.CheckedChanged, rdOR.CheckedChanged, ck수량마이너스.CheckedChanged, ck지점거래포함.CheckedChanged, ck현금대체합산.CheckedChanged, ck개별거래처.CheckedChanged, ck개별사원.CheckedChanged, ck개별품목.CheckedChanged, ck외부파일작성용.CheckedChanged, rd본지점.CheckedChanged, rd지점.CheckedChanged, rd본사.CheckedChanged, ck구분선표시.CheckedChanged, ck반제품.CheckedChanged, ck재공품.CheckedChanged, ck부재료.CheckedChanged, ck원재료.CheckedChanged, ck제품.CheckedChanged, ck상품.CheckedChanged, ck예비.CheckedChanged, ck면세.CheckedChanged, ck과세.CheckedChanged, ck영세.CheckedChanged, ck부가0아님.CheckedChanged, ck한건소계표시.CheckedChanged, ck수량플러스.CheckedChanged, ck제조전표부품표시.CheckedChanged, ck수신처검색.CheckedChanged, ck발신처검색.CheckedChanged, ck건계출력.CheckedChanged, ck동일품명합산_brinoVia.CheckedChanged, ck이력제.CheckedChanged, ck품목별집계.CheckedChanged, ck견적수발주표시.CheckedChanged, rd소비가기준체크_초과.CheckedChanged, rd소비가기준체크_미만.CheckedChanged, rd소비가기준체크_동일.CheckedChanged, ck소비가기준체크.CheckedChanged
        ' Ignore events fired before the gate is opened.
        If Not is옵션색상사용 Then Exit Sub
        ' Every entry is recoloured, not only the sender, so any single change refreshes all
        ' option colours at once.
        For cc As Integer = 0 To 옵션상자목록.Length - 1
            If CBool(옵션상자목록(cc).Checked) Then
                옵션상자목록(cc).ForeColor = Color.Blue
            Else
                옵션상자목록(cc).ForeColor = Color.Black
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a sortable text line per qualifying row, sorts them, then writes them into the print
    ''' window's sheet grouped by account and affiliation, with a running subtotal per group.
    ''' </summary>
    Private Sub asgm()
        Dim 목록 As ArrayList
        Dim split() As String
        Dim i As Integer
        Dim nACC As Integer
        Dim lb출력 As Boolean
        Dim drv As DataRowView
        Dim sAC As Object
        Dim s구분 As String
        Dim sNAM As String
        Dim sBANK As String
        Dim n원장 As Integer
        Dim n수신 As Integer
        Dim n발신 As Integer
        Dim n예산 As Integer
        Dim n로트 As Integer
        Dim n소속 As Integer
        목록 = New ArrayList
        ascw.DefaultView.RowFilter = "" & CByte(19) & "=" & CByte(22)
        For i = 0 To ascw.DefaultView.Count - 1
            drv = ascw.DefaultView(i)
            nACC = drv("ACC")
            i거래처A = drv("SMTB")
            i거래처B = drv("BMTB")
            i사원 = drv("ROG")
            n소속 = dt품목.DefaultView.Find(nACC)
            lb출력 = True
            ' When a fixed employee is configured and util.cfg숫자 returns 0, rows whose ROG differs
            ' from that employee are dropped.
            If lb출력 AndAlso config.x사원고정 > 0 AndAlso util.cfg숫자("", "", "") = 0 _
            AndAlso i사원 <> config.x사원고정 Then lb출력 = False
            ' Rows with neither SMTB nor BMTB are dropped unless is거래처전체 is set; later, nACC of 0
            ' needs is품목전체 and ROG of 0 needs is사원전체.
            If lb출력 AndAlso i거래처A = 0 And i거래처B = 0 AndAlso Not is거래처전체 Then lb출력 = False
            If lb출력 AndAlso nACC = 0 AndAlso Not is품목전체 Then lb출력 = False
            If lb출력 AndAlso i사원 = 0 AndAlso Not is사원전체 Then lb출력 = False
            ' All lookup results start at -1, meaning not found, before the optional Find calls
            ' below.
            n수신 = -1 : n소속 = -1 : n발신 = -1 : n예산 = -1 : n로트 = -1
            If lb출력 AndAlso (i거래처A > 0 Or i거래처B > 0) Then
                ' An i계정 of 99 skips every lookup; 98 looks up only SMTB; any other value looks
                ' up three keys.
                If i계정 <> 99 Then
                    If i계정 = 98 Then
                        n수신 = dt거래처.DefaultView.Find(i거래처A)
                    Else
                        n수신 = dt거래처.DefaultView.Find(i거래처A)
                        n발신 = dt거래처.DefaultView.Find(i거래처B)
                        n예산 = dt거래처.DefaultView.Find(i거래처C)
                    End If
                End If
                ' With is거래처전체 off, the row survives only if at least one lookup hit, so with i계정 of
                ' 99 every such row is dropped.
                If Not is거래처전체 AndAlso n수신 = -1 AndAlso n발신 = -1 AndAlso n예산 = -1 Then lb출력 = False
            End If
            If lb출력 AndAlso i사원 > 0 Then
                n로트 = dt사원.DefaultView.Find(i사원)
                ' A ROG missing from dt사원 drops the row unless is사원전체 is set.
                If Not is사원전체 AndAlso n로트 = -1 Then lb출력 = False
            End If
            If lb출력 AndAlso nACC > 0 Then
                n소속 = dt품목.DefaultView.Find(nACC)
                ' Only when the account is found in dt품목 is PART_FOUND consulted; a missing
                ' account keeps the row.
                If n소속 > -1 Then
                    n원장 = drv("REC")
                    If Not MainUt.PART_FOUND(nACC, n원장) Then
                        lb출력 = False
                    End If
                End If
            End If
            If lb출력 AndAlso nACC > 0 Then
                sAC = drv("AC").Trim
                ' The trimmed AC code maps to a short label; any value other than 0, 1, 2, 3 or 9
                ' shows "?".
                If sAC = "0" Then
                    s구분 = "본사"
                ElseIf sAC = "1" Then
                    s구분 = "지  "
                ElseIf sAC = "2" Then
                    s구분 = "본지"
                ElseIf sAC = "3" Then
                    s구분 = "예산"
                ElseIf sAC = "9" Then
                    s구분 = "-"
                Else
                    s구분 = "?"
                End If
                ' Rows whose GURIP equals config.xKIND.지외 show ONAM instead of NAM.
                If drv("GURIP") = config.xKIND.지외 Then
                    sNAM = drv("ONAM")
                Else
                    sNAM = drv("NAM")
                End If
                sBANK = drv("BANK").ToString.Trim
                ' A blank bank field becomes "-".
                sBANK = util.StrIF(sBANK.Length = 0, "-", sBANK)
                목록.Add(If(n소속 > -1, util.NullToStr(dt품목.DefaultView(n소속)("ONO")), "") & ". " & drv("NOC") & " " & s구분 & " " & drv("SANO") & " " & util.TRA(drv("BUSI"), config.xxPICEA, "", -1, -1).Trim & sBANK & drv("DAM") & " " & sNAM & "")
            End If
            drv = Nothing
        Next
        ' An empty list resets the cursor, calls F작업중설정(False) and leaves without setting up the
        ' window.
        If 목록.Count = 0 Then
            F작업중설정(False)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        목록.Sort()
        frm출력.Text = "거래처코드도우미리스트"
        frm출력.c환경폭디폴트 = "거래처코드명,,,,500,계정,,,,150,소속,,,,200,개인번호,,,,200,구분,,,,50,사업자번호,,,,250,업태.종목,,,,400,우편번호,,,,80,주소,,,,500,은행,,,,120,계좌번호,,,,200,예금주,,,,150,"

        ' Two field definitions of five slots each; slot 3 of each row stays unset.
        frm출력.spFIELD = New String(1, 4) {}
        frm출력.spFIELD(0, 0) = "거래처코드명" : frm출력.spFIELD(0, 1) = "" : frm출력.spFIELD(0, 2) = "" : frm출력.spFIELD(0, 4) = ""
        frm출력.spFIELD(1, 0) = "소속" : frm출력.spFIELD(1, 1) = "" : frm출력.spFIELD(1, 2) = "" : frm출력.spFIELD(1, 4) = ""
        frm출력.spEXTEND = New String(2, 1) {}
        frm출력.spEXTEND(0, 0) = "sel" : frm출력.spEXTEND(0, 1) = ""
        frm출력.spEXTEND(1, 0) = "star" : frm출력.spEXTEND(1, 1) = ""
        frm출력.spEXTEND(2, 0) = "end" : frm출력.spEXTEND(2, 1) = ""
        frm출력.fp정의(False, True)
        frm출력.Title = frm출력.Text
        frm출력.c환경폰트디폴트 = "9,10,10,9,9,10,7,10,7,10,10,10,10,"
        frm출력.SubTitle = New String(1) {}
        frm출력.SubTitle(0) = (util.YEAR4(asak) & " ~ " & util.YEAR4(asal))
        frm출력.SubTitle(1) = s사원범위
        frm출력.fpS.RowCount = 0

        Dim s계정 As String = ""
        Dim s소속 As String = ""
        Dim s거래처 As String = ""
        ' Maximum text length of a sheet row before wrapping; values under 30 fall back to 70.
        Dim 행길이 As Integer = System.Convert.ToInt32(util.cfg숫자("출력문자열길이", 70, ""))
        Dim ks As Decimal
        Dim ff As System.Drawing.Font
        ff = New System.Drawing.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point)
        If 행길이 < 30 Then 행길이 = 70
        For i = 0 To 목록.Count - 1
            split = util.drSPLIT(목록(i), "", 4, 1000)
            ' Entries are sorted, so all entries of one account are contiguous; on a new account
            ' the pending subtotal is appended to the current row first, then a bold heading row
            ' is added.
            If s계정 <> split(0) Then
                If ks <> 0 Then
                    frm출력.fpS.Cells(i출력행, 1).Text = frm출력.fpS.Cells(i출력행, 1).Text & " [" & util.TRA(ks, config.xxPICEA, "", -1, -1).Trim & "]"
                    ks = 0
                End If
                frm출력.fpS.RowCount += 1
                i출력행 = frm출력.fpS.RowCount - 1
                frm출력.fpS.Cells(i출력행, 0).Font = CType(ff, System.Drawing.Font)
                frm출력.fpS.Cells(i출력행, 0).Text = split(0)
                s계정 = split(0)
            End If
            ' The same flush-and-heading step repeats for each change of affiliation, so a
            ' subtotal covers one affiliation within one account.
            If s소속 <> split(2) Then
                If ks <> 0 Then
                    frm출력.fpS.Cells(i출력행, 1).Text = frm출력.fpS.Cells(i출력행, 1).Text & " [" & util.TRA(ks, config.xxPICEA, "", -1, -1).Trim & "]"
                    ks = 0
                End If
                frm출력.fpS.RowCount += 1
                i출력행 = frm출력.fpS.RowCount - 1
                frm출력.fpS.Cells(i출력행, 0).Text = split(2)
                s소속 = split(2)
            End If
            s거래처 = frm출력.fpS.Cells(i출력행, 1).Text & " " & split(3)
            ' Wrap check: if the row holds 65 characters and split(3) is 10, then 65 + 1 + 10 = 76
            ' > 70, so a new row is started and the text begins there with a leading space.
            If s거래처.Length > 행길이 Then
                frm출력.fpS.RowCount += 1
                i출력행 = frm출력.fpS.RowCount - 1
            End If
            frm출력.fpS.Cells(i출력행, 1).Text = frm출력.fpS.Cells(i출력행, 1).Text & " " & split(3)
            ' The numeric value of split(3), via util.drVAL, adds to the group subtotal shown in
            ' brackets when the group closes.
            ks = ks + util.drVAL(split(3), True)
        Next
        ' Flushes the last group's subtotal, which no heading change closed.
        If ks <> 0 Then
            frm출력.fpS.Cells(i출력행, 1).Text = frm출력.fpS.Cells(i출력행, 1).Text & " [" & util.TRA(ks, config.xxPICEA, "", -1, -1).Trim & "]"
        End If
        ' Marks the list as built.
        is출력완료 = True
    End Sub
End Class
