Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    Private sCuCOD As String
    Private iacntid As Integer '매출데이터ID
    Private iPAcntID As Integer
    Private i매입매출 As Integer
    Private iCuID As Integer
    Private iFpTYP As Integer
    Private dec금액, dec부가세, dec공급가, dec세액 As Decimal
    Private iPSum공급액 As Integer
    Private sNum As String '전표번호
    Private sNum2 As String
    Private isREV As Boolean
    Private b복수선택1건발행 As Boolean
    ''' <summary>
    ''' DataView of sales data; F세부발행 resets its RowFilter for each selected row, so its contents
    ''' only hold for the row being processed.
    ''' </summary>
    Private arrVATNO As DataView


    ''' <summary>
    ''' One entry per issue, indexed like the FpsDB rows. Each entry is a list of line records, and
    ''' fields 1 to 9 of each record are copied when the issue is recorded.
    ''' </summary>
    Private arr계산서발행 As ArrayList()
    ''' <summary>
    ''' arr품목 through arrBIGO are parallel arrays: every append in F세부발행 adds one element to each,
    ''' so one index describes one invoice line.
    ''' </summary>
    Private arr품목 As String()
    Private arr매입매출 As Integer()
    Private arr전표번호 As Integer()
    Private arr공급가 As Decimal()
    Private arr부가세 As Decimal()
    Private arr합계금액 As Decimal()
    Private arr세액금액 As Decimal()
    Private arr품목수 As Integer()
    Private arr공급자USR As String()
    Private arrBIGO As String()

    ''' <summary>
    ''' fpu finds columns in FpS (the selection sheet) and fput finds columns in FpsDB (the issue
    ''' sheet); mixing them up would read the wrong column.
    ''' </summary>
    Private fpu As fp유틸
    Private fput As fp유틸


    ''' <summary>
    ''' Issues invoices for the checked rows of FpS. When allYes is True it validates every row and
    ''' the supplier, authenticates, records each issue and e-mails it, passing cExcel on to the
    ''' sender; when allYes is False it skips the checks, records the issues and prints them. Every
    ''' path ends early on the first failed check.
    ''' </summary>
    Private Sub F출력처리(allYes As Boolean, cExcel As Boolean)
        Dim arrList As New ArrayList
        arrList.Add(VatUtil.sv공급자대체("회사명", "", "", False, 0))
        ' The connection is needed only until the line building below, and every early exit before
        ' then closes it.
        Dim dbCon As New Data.OleDb.OleDbConnection(config.ConnStr)
        Dim i As Integer
        dbCon.Open()
        VatUtil.P전자계산서SYNC(dbCon, sNum, sNum2, arrList, False)
        Dim sCU, sFirstCU As String
        Dim II, jj As Integer
        Dim bOk As Boolean
        bOk = True
        If allYes = True Then
            Dim bFirst As Boolean = False
            '유효성 검사
            For i = 0 To FpS.RowCount - 1
                If FpS.Cells(i, 0).Value = True Then
                    Dim dSum, dAmt, dVAT As Decimal
                    ' Supply, tax and total are all parsed from the row text; if any one is
                    ' negative the whole run stops and nothing is issued.
                    dSum = util.drVAL(FpS.Cells(i, fpu.pos("공급", True, True)).Text, True)
                    dVAT = util.drVAL(FpS.Cells(i, fpu.pos("세", True, True)).Text, True)
                    dAmt = util.drVAL(FpS.Cells(i, fpu.pos("계", True, True)).Text, True)
                    If dSum < 0 Or dVAT < 0 Or dAmt < 0 Then
                        MsgBox("금액이 마이너스입니다.    역발행을 해야하나요? 행 " & CStr(i + 1), MsgBoxStyle.Information, "마이너스금액 에러")
                        dbCon.Close()
                        Exit Sub
                    End If

                    Dim grName As String
                    ' The date checked is the fixed issue date when ck작성일지정 is ticked. Otherwise,
                    ' if the trimmed 작성일자 text is exactly 21 characters, util.SUBS takes the 거래일자
                    ' text from position 12; any other length uses the first 10 characters of
                    ' 작성일자.
                    If Me.ck작성일지정.Checked Then
                        grName = util.DTOC4(dt발행일.Value, False)
                    Else
                        If FpS.Cells(i, fpu.pos("작성일자", True, True)).Text.Trim.Length = 21 Then
                            grName = util.SUBS(FpS.Cells(i, fpu.pos("거래일자", True, True)).Text, 12, 10000000)
                        Else
                            grName = util.drLEFT(FpS.Cells(i, fpu.pos("작성일자", True, True)).Text, 10)
                        End If
                    End If
                    ' bFirst is passed along with every row, so the date check sees the same flag
                    ' on each call.
                    If Not VatUtil.F전자계산서작성일자체크(grName, "1", "행 " & CStr(i + 1), bFirst) Then
                        dbCon.Close()
                        Exit Sub
                    End If


                    Dim sEMAIL As String
                    sEMAIL = FpS.Cells(i, fpu.pos("이메일", True, True)).Text
                    Dim arEMAIL() As String
                    arEMAIL = Split(sEMAIL, ";")
                    ' Growing the split array to six elements means arEMAIL(3) exists even when
                    ' the cell holds fewer than four addresses. For example, "a@x;b@y" yields a
                    ' fourth element of Nothing, which is then tested as empty text.
                    ReDim Preserve arEMAIL(5)
                    If (util.EmailAddressCheck(arEMAIL(3) & "", False) = False) Then
                        If MsgBox("공급받는자 이메일 주소가 아닙니다. 행 " & CStr(i + 1) & "   계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "이메일주소체크") = MsgBoxResult.No Then
                            dbCon.Close()
                            Exit Sub
                        End If
                    End If
                End If
            Next
        End If

        ' FpsDB is cleared so that only issues built in this run are checked, recorded and sent.
        FpsDB.RowCount = 0 '초기 본체 초기화
        sCU = ""
        ' Sized from FpS.RowCount, giving RowCount + 1 slots; the recording loop reads them by
        ' FpsDB row index.
        ReDim arr계산서발행(FpS.RowCount)
        ' In this mode F복수선택1건외발행 builds the issues for all selected rows in a single call instead
        ' of one call per row.
        If b복수선택1건발행 Then
            '복수아이템인데, 1건만 발행가능한 거래처
            If F복수선택1건외발행(dbCon) = False Then dbCon.Close() : Exit Sub
        Else
            For i = 0 To FpS.RowCount - 1
                If FpS.Cells(i, 0).Value = True Then
                    ' Rows get itemised lines from F세부발행 when per-item summing is on, or when
                    ' issuing per slip without the single-line option; every other case uses
                    ' F한줄발행.
                    If ck품목별합산처리.Checked Or (rd전표번호별.Checked = True And ck외한줄발행.Checked = False) Then
                        If F세부발행(dbCon, i) = False Then dbCon.Close() : Exit Sub
                    Else
                        If F한줄발행(dbCon, i) = False Then
                            dbCon.Close() : Exit Sub
                        End If
                    End If
                End If
            Next
        End If
        dbCon.Close()

        ' When no row produced an issue, the user is told and nothing is recorded, sent or
        ' printed.
        If FpsDB.RowCount = 0 Then util.SIGN("대상자료가 없습니다", 2, "확인", True, False, True) : Exit Sub

        sFirstCU = ""
        '품목라인수가 99를 넘으면...
        If allYes = True Then
            For II = 0 To arr계산서발행.Length - 1
                If Not (arr계산서발행(II) Is Nothing) Then
                    jj = arr계산서발행(II).Count
                    ' Any issue with more than 99 line records stops the whole run before anything
                    ' is recorded.
                    If jj > 99 Then MsgBox("입력가능한 품목라인수를 초과했습니다.", MsgBoxStyle.Critical, "품목라인수 초과") : Exit Sub
                End If
            Next

            ' The supplier registration number must be at least 12 characters after trimming, and
            ' the company name must not be empty.
            If VatUtil.sv공급자대체("사업자NO", "", "", False, 0).Trim.Length < 12 Then
                util.SIGN("공급자 사업자번호가 설정되어있지않습니다.", 2, "인증 Error", True, False, True) : Exit Sub
            End If
            If VatUtil.sv공급자대체("회사명", "", "", False, 0).Trim.Length = 0 Then
                util.SIGN("공급자 회사명이없습니다", 2, "인증 Error", True, False, True) : Exit Sub
            End If
            If util.EmailAddressCheck(VatUtil.sv공급자대체("OUR_EMAIL", "", "", False, 0), False) = False Then
                If MsgBox("공급자 이메일주소가 세금계산서 Email주소가 아닙니다. 계속 진행하시겠습니까?", MsgBoxStyle.YesNo, VatUtil.sv공급자대체("회사명", "", "", False, 0)) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim sCU2 As String
            Dim sit, sbigo As String
            Dim II2 As Integer
            sCU2 = "" : sit = "" : sbigo = ""
            For i = 0 To FpsDB.RowCount - 1
                ' The first 12 characters of the 발행일 column are compared with the buyer's 발행_UL
                ' number. The value from the first row, sFirstCU, is the one passed to
                ' authentication.
                sCU = util.drLEFT(FpsDB.Cells(i, fput.pos("발행일", True, True)).Text, 12).Trim
                If sFirstCU = "" Then sFirstCU = sCU
                sCU2 = util.drLEFT(FpsDB.Cells(i, fput.pos("발행_UL", True, True)).Text, 12).Trim
                sit = FpsDB.Cells(i, fput.pos("매출품목", True, True)).Text
                sbigo = FpsDB.Cells(i, fput.pos("비고계산서", True, True)).Text.Trim
                II2 = CInt(util.drVAL(FpsDB.Cells(i, fput.pos("발행번호", True, True)).Text, True))
                If sCU2.Trim.Length < 12 Then util.SIGN("발행처의 사업자번호가 없습니다. 발행번호 " & CStr(II2 + 1), 2, "발행 Error", True, False, True) : Exit Sub
                If sCU = sCU2 Then
                    If MsgBox("발행처[" & CStr(II2 + 1) & "]가 공급자측 사업자번호와 같습니다. 계속 진행하시겠습니까?", MsgBoxStyle.YesNo, sCU) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                If sit.Trim.Length = 0 Then
                    util.SIGN("거래내역이 비어있습니다. 발행건 " & CStr(II2 + 1), 2, "발행 Error", True, False, True) : Exit Sub
                End If
                ' A remark is optional, but when present it must be exactly 4 digits; for example
                ' "0123" passes, while "123" and "12a4" stop the run.
                If sbigo.Length > 0 Then
                    If Not (sbigo.Length = 4) Or Not util.is진짜숫자로만(sbigo) Then
                        util.SIGN("비고입력이 잘못되었습니다. 발행건 " & CStr(II2 + 1), 2, "발행 Error", True, False, True) : Exit Sub
                    End If
                End If
                ' An issue is rejected when its buyer number is blank or its total is zero.
                If (FpsDB.Cells(i, fput.pos("발행_UL", True, True)).Text.Trim.Length = 0 Or util.drVAL(FpsDB.Cells(i, fput.pos("발행합계", True, True)).Text, True) = 0) OrElse (FpsDB.Cells(i, fput.pos("이메일", True, True)).Text = "" AndAlso util.drVAL(FpsDB.Cells(i, fput.pos("발행합계", True, True)).Text, True) = 0) Then
                    util.SIGN("발행업체 또는 발행금액이 잘못되었습니다. 발행건 " & CStr(II2 + 1), 2, "발행 Error", True, False, True) : Exit Sub
                End If
            Next
            ' Authentication runs once for the whole batch, after all rows have passed the checks
            ' and before any of them is recorded.
            If VatUtil.P전자계산서인증(FpsDB.RowCount, 0, False, sFirstCU, True) = False Then
                Exit Sub
            End If
        End If

        Dim bCFM As Boolean = True
        Dim bFirst2 As Boolean = True
        Dim strCU As String = ""
        Dim dOK As Boolean = True
        Dim bFirst3 As Boolean = True
        For i = 0 To FpsDB.RowCount - 1
            Dim iREV As Integer = 0
            ' The issuing department and person are stamped on every row just before it is
            ' recorded.
            FpsDB.Cells(i, fput.pos("발행부서", True, True)).Text = config.SV부서
            FpsDB.Cells(i, fput.pos("발행담당", True, True)).Text = config.SV담당
            If bCFM = True OrElse iREV = 0 Then

                Dim arrSP As New ArrayList
                If Not arr계산서발행(i) Is Nothing AndAlso arr계산서발행(i).Count > 0 Then
                    For II = 0 To arr계산서발행(i).Count - 1
                        ' Each line record is rebuilt with 0 in slot 0 and fields 1 to 9 copied
                        ' over unchanged.
                        arrSP.Add(New Object() {0, arr계산서발행(i)(II)(1), arr계산서발행(i)(II)(2), arr계산서발행(i)(II)(3), arr계산서발행(i)(II)(4), arr계산서발행(i)(II)(5), arr계산서발행(i)(II)(6), arr계산서발행(i)(II)(7), arr계산서발행(i)(II)(8), arr계산서발행(i)(II)(9)})
                    Next
                End If
                ' Records the issue for FpsDB row i. The issue number returned in iREV is written
                ' back into the sheet before the invoice is sent or printed.
                VatUtil.F계산서발행기록(1, FpsDB, fput, i, iREV, arrSP)
                FpsDB.Cells(i, fput.pos("발행번호", True, True)).Text = CStr(iREV)

                If allYes = True Then
                    If bFirst2 = True Then
                        dOK = VatUtil.P전자계산서발송(FpsDB, fput, False, i, 0, cExcel, iREV, arrSP)
                        ' On the first send failure the loop ends, so later rows are neither
                        ' recorded nor sent, and dOK being False suppresses the completion
                        ' message.
                        If dOK = False Then MsgBox("다시 발송 체크해야되는 발행건이 발생했습니다.", MsgBoxStyle.Information, "다시체크" & CStr(i)) : Exit For
                    End If
                End If

            End If
        Next
        If allYes = True Then
            If bFirst2 = True Then
                If dOK = True Then
                    MsgBox("메일발송이 완료되었습니다.", MsgBoxStyle.Information, "완료")
                End If
            End If
        Else
            ' In print mode every recorded row is printed in a single call after the loop.
            VatUtil.P계산서인쇄(FpsDB, fput, False, False, True, True, True)
        End If

        ' Rebuilds the screen so that the sent rows show their new state.
        bt검색_Click(New Object(), New EventArgs)
    End Sub
    ''' <summary>
    ''' Builds the invoice lines for FpS row s from the filtered sales data into the parallel
    ''' arrays, then returns the result of F낱장분리기, which turns those arrays into issues.
    ''' </summary>
    Public Function F세부발행(ParamConn As System.Data.OleDb.OleDbConnection, s As Integer) As Boolean

        ' sCuCOD starts as the 거래처명 text from position 3 and is overwritten by each data row in
        ' the loop below.
        sCuCOD = util.SUBS(FpS.Cells(s, fpu.pos("거래처명", True, True)).Text, 3, 10000000)
        iCuID = FpS.Cells(s, fpu.pos("거래처ID", True, True)).Value
        iPAcntID = util.drVAL(FpS.Cells(s, fpu.pos("매출ID", True, True)).Text, True)

        ' With per-item summing, the filter keeps every row for the customer ID. Otherwise it
        ' keeps only rows matching the same customer, item and sales ID.
        If ck품목별합산처리.Checked Then
            arrVATNO.RowFilter = "VIP매출ID=" & iCuID
        Else
            arrVATNO.RowFilter = "VIP매출ID=" & iCuID & " and 매출품목='" & sCuCOD & "' and 매출ID=" & iPAcntID
        End If
        ' ReDim to -1 leaves zero-length arrays, so lines from a previous row never carry over.
        ReDim arr품목(-1)
        ReDim arr매입매출(-1)
        ReDim arr전표번호(-1)
        ReDim arr공급가(-1)
        ReDim arr부가세(-1)
        ReDim arr합계금액(-1)
        ReDim arr세액금액(-1)
        ReDim arr품목수(-1)
        ReDim arr공급자USR(-1)
        ReDim arrBIGO(-1)
        For i As Integer = 0 To arrVATNO.Count - 1
            ' A null issue count becomes 0.
            Dim iiREV As Integer = Convert.ToInt32(util.NullToNum(arrVATNO.Item(i)("발행횟수")))
            Dim dAMT_NO1 As Decimal = CType(arrVATNO.Item(i)("전표AMT1"), Decimal)

            sCuCOD = arrVATNO.Item(i)("매출품목")
            i매입매출 = arrVATNO.Item(i)("매출ID")
            iacntid = Convert.ToInt32(util.NullToNum(arrVATNO.Item(i)("매출ID")))
            iPSum공급액 = Convert.ToInt32(util.NullToNum(arrVATNO.Item(i)("공급액")))
            dec금액 = CType(arrVATNO.Item(i)("매출금액"), Decimal)
            dec부가세 = CType(arrVATNO.Item(i)("Surtax"), Decimal)
            dec공급가 = CType(arrVATNO.Item(i)("공급가"), Decimal)
            dec세액 = CType(arrVATNO.Item(i)("부가세"), Decimal)


            Dim bNoTAX As Boolean = True
            ' The first entry of cb출력조건 is case 1. With nothing selected (SelectedIndex -1) no
            ' case matches and the row is kept.
            Select Case cb출력조건.SelectedIndex + 1
                Case 1 : If dAMT_NO1 = 0 Then bNoTAX = False
                Case 2 : If Not (dAMT_NO1 <> 0 Or iiREV = 0) Then bNoTAX = False
                Case 3 : If iiREV <> 1 Then bNoTAX = False
                Case 4 : If Not (dAMT_NO1 = 0 And iiREV = 3) Then bNoTAX = False
                Case 5 : If Not (dAMT_NO1 = 0 And iiREV = 3) And Not (dAMT_NO1 = 0 And iiREV = 0) Then bNoTAX = False
            End Select
            ' Even a row that passes the condition above is skipped when MainUt.PART_FOUND returns
            ' False for its sales ID and supply amount.
            If bNoTAX = True AndAlso MainUt.PART_FOUND(iacntid, iPSum공급액) = False Then bNoTAX = False
            If bNoTAX = False Then Continue For

            Dim sng공급 As Decimal
            Dim sng세액 As Decimal
            Dim sng합계 As Decimal
            Dim sng세액금액 As Decimal
            ' When isREV is set and the tax is zero, the tax is split out of 공급가. For example, 공급가
            ' 110 gives sng세액 = ROUND(110 / 1.1) = 100 and sng세액금액 = 110 - 100 = 10.
            If isREV And dec세액 = 0 Then
                sng공급 = dec금액
                sng세액 = util.ROUND(dec공급가 / 1.1, 0)
                If dec금액 = 0 Then
                    sng합계 = sng세액
                Else
                    sng합계 = sng세액 / dec금액
                End If
                sng세액금액 = dec공급가 - sng세액
            Else
                sng공급 = dec금액
                sng합계 = dec부가세
                sng세액 = dec공급가
                sng세액금액 = dec세액
            End If

            ' Each data row becomes its own line unless per-item summing is on with cb품목합산처리 index
            ' other than 1.
            If ck품목별합산처리.Checked = False Or (ck품목별합산처리.Checked = True And cb품목합산처리.SelectedIndex = 1) Then
                util.arrStrADD(arr품목, sCuCOD)
                util.AADD(arr매입매출, i매입매출)
                util.AADD(arr전표번호, iacntid)
                util.arrDecADD(arr공급가, sng공급)
                util.arrDecADD(arr부가세, sng합계)
                util.arrDecADD(arr합계금액, sng세액)
                util.arrDecADD(arr세액금액, sng세액금액)
                util.AADD(arr품목수, iFpTYP)
                util.arrStrADD(arr공급자USR, "")
                util.arrStrADD(arrBIGO, "")
            Else '합산처리면 전표번호가 같으면 한 라인으로 합친다.
                ' Lines are merged by slip number (the sales ID). Only supply, 합계금액 and tax
                ' amounts accumulate, so two rows with supply 100 and 50 give one line of 150,
                ' while the other arrays keep the first row's values.
                Dim iNO As Integer = util.ASCAN(arr전표번호, iacntid)
                If iNO = -1 Then
                    util.arrStrADD(arr품목, sCuCOD)
                    util.AADD(arr매입매출, i매입매출)
                    util.AADD(arr전표번호, iacntid)
                    util.arrDecADD(arr공급가, sng공급)
                    util.arrDecADD(arr부가세, sng합계)
                    util.arrDecADD(arr합계금액, sng세액)
                    util.arrDecADD(arr세액금액, sng세액금액)
                    util.AADD(arr품목수, iFpTYP)
                    util.arrStrADD(arr공급자USR, "")
                    util.arrStrADD(arrBIGO, "")
                Else
                    arr공급가(iNO) += sng공급
                    arr합계금액(iNO) += sng세액
                    arr세액금액(iNO) += sng세액금액
                End If
            End If
        Next
        F세부발행 = F낱장분리기(ParamConn, s)
    End Function

End Class
