Imports System.Data.OleDb

Partial Public Class TGPR
    Inherits System.Windows.Forms.Form

#Region "거래명세표외 프린트"
    ''' <summary>
    ''' Builds the paged print sheet FpsDB from the voucher grid FpS전표 and hands it to C거래명세표
    ''' for printing or faxing, returning True only when that hand-off happens. Voucher rows
    ''' pass through three stages: they are copied into parallel arrays, where rows with the
    ''' same key may be summed; then kept rows go into arr1, with a matching sort key in arr2;
    ''' then, in sorted order, they are written into numbered line slots (행1, 행2 …), and a new
    ''' sheet row starts through AddSlipRow whenever the slot count passes 페이지줄수. One OleDb connection
    ''' is opened after the optional options dialog and used for every item lookup. It is closed
    ''' before the fax checks, which can still return False without printing. Running sums are
    ''' built up during the slot loop and copied onto every page at the end: 총수량, 매출할인총금액, and
    ''' the per-group subtotals used when 출력순서 is 6.
    ''' </summary>
    Public Function F인쇄() As Boolean
        Dim arr1 As ArrayList
        Dim arr2 As ArrayList
        Dim cn As OleDbConnection
        Dim 코드 As Integer
        Dim 품번 As Integer
        Dim 대분류코드 As Integer
        Dim 거래구분 As Integer
        Dim 범위 As String
        Dim 품명 As String
        Dim 단가 As Decimal
        Dim 금액 As Decimal
        Dim 전단가 As String
        Dim 전금액 As String
        Dim 단가A As String
        Dim 부가세 As Decimal
        Dim 후공정 As String
        Dim 감액 As Decimal
        Dim 순서 As Integer
        Dim 전표번호 As Integer
        Dim 사이즈 As String
        Dim 바코드 As String
        Dim 출력바코드 As String
        Dim 묶음키 As String
        Dim 위치 As Integer
        Dim idx As Integer
        Dim 순번 As Integer
        Dim 중복 As Integer
        Dim 출력순서 As Integer
        Dim i묶음 As Integer
        Dim 페이지수 As Integer
        Dim i행 As Integer
        Dim s공통 As String
        Dim 전적요 As String
        Dim 적요 As String
        Dim 개별 As String
        Dim s상품명 As String
        Dim 앞문자수 As Integer
        Dim 환산수량 As Integer
        Dim 대분류 As Decimal
        Dim 금액일반 As Decimal
        Dim 금액박스 As Decimal
        Dim 금액전표 As Decimal
        Dim 금액전표2 As Decimal
        Dim 총수량 As Decimal
        Dim 수량합 As Decimal
        Dim 공급가합 As Decimal
        Dim 부가세합 As Decimal
        Dim 매출할인총금액 As Decimal
        Dim 소계수량 As Decimal
        Dim 소계공급가 As Decimal
        Dim 소계부가세 As Decimal
        Dim mcust상호 As String
        Dim mcust팩스 As String
        Dim mcust휴대폰 As String
        Dim mCustKi As Integer
        Dim 팩스실행 As Boolean
        Dim 팩스환경충족 As Boolean
        Dim cmb As String

        ' The statement total is the shipped amount plus VAT, both parsed from the label
        ' texts. It is shown on each page and also used in the figure that excludes the sales
        ' discount.
        Dim 총합계금액 As Decimal = drVAL(lb출고액값, True) + drVAL(lb부가세값, True)
        If cfgCONWIN_GPR = 1 Then cfg("CONWIN_GPR", 0)
        Dim 금액단위 As Integer = cfg숫자("CONWIN_GPR", "금액단위", "")
        금액단위 = IntIF(금액단위 <= 0 Or 금액단위 > 5, 2, 금액단위)
        ' The options dialog appears only for an ordinary statement with cfgCONWIN_GPR at 0.
        ' Cancelling it returns False before any connection is opened. m개별환경적용 records whether
        ' the dialog was accepted and is later passed on as is개별환경적용.
        If Not is입금전표 AndAlso Not is공거래표인쇄 AndAlso cfgCONWIN_GPR = 0 Then
            Dim frm As Tio거래표 = New Tio거래표
            frm.is팩스메일처리 = True
            frm.mCust = mCust
            frm.mCustName = mCustName
            frm.mJi = mJi
            frm.mJiName = mJiName
            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.Arrow
                Return False
            End If
            m개별환경적용 = True
        Else
            m개별환경적용 = False
        End If
        ' Work kinds 17 and 18 with svFJIJAN set to 1 force cfgFPJAN to 0. Every other case
        ' takes the 반복출력 setting.
        If (InWorkKind = 17 Or InWorkKind = 18) AndAlso svFJIJAN = 1 Then
            cfgFPJAN = 0
        Else
            cfgFPJAN = cfg숫자("CONWIN_GPR", "반복출력", "")
        End If
        ' These settings are read once here and then steer the quantity text and grouping for
        ' every row in the slot loop.
        cfgDANGA_PR = cfg숫자("CONWIN_GPR", "단가표시", "")
        cfgKSINIT = cfg숫자("CONWIN_GPR", "묶음출력여부", "")
        cfgGPR_YONGSU = cfg숫자("CONWIN_GPR", "소계출력", "")
        cfgPRINT_PR = cfg숫자("CONWIN_GPR", "상품출력", "")
        cfgGRP_DANWI = cfg숫자("CONWIN_GPR", "단위묶음", "")
        cfgGRP_BOXEA2 = cfg숫자("CONWIN_GPR", "박스묶음", "")
        ' 페이지줄수 is the number of line slots per page. Each sheet row of FpsDB receives at most
        ' this many item, note and subtotal lines.
        Dim 페이지줄수 As Integer = GPR_PageLine()

        Dim i최대수량 As Boolean
        ' i최대수량 is set when 메모위치 is neither 2 nor 3 on a paid installation, or, failing that,
        ' when 시트구성 is 4 for business type 13.
        If (cfg숫자("CONWIN_GPR", "메모위치", "") <> 2 And cfg숫자("CONWIN_GPR", "메모위치", "") <> 3) AndAlso VIP유료(False) Then
            i최대수량 = True
        Else
            i최대수량 = False
        End If
        If Not i최대수량 Then
            If cfg숫자("CONWIN_GPR", "시트구성", "") = 4 AndAlso F특수업종(13) Then i최대수량 = True
        End If
        ' When grouping mode 2 is on as well, each of the three combo settings that is set, is
        ' not "사용안함", and has "0" in its digit of 행순서 takes one slot from every page. For
        ' example, 48 slots with two such combos leave 46.
        If i최대수량 AndAlso cfgKSINIT = 2 Then
            Dim 콤보들 As ArrayList = New ArrayList
            Dim cut As String = cfgRead("CONWIN_GPR", "행순서", "")
            If cfgFCOMPB1 <> "" AndAlso cfgFCOMPB1 <> "사용안함" AndAlso SUBS(cut, 1, 1) = "0" Then 콤보들.Add(cfgFCOMPB1)
            If cfgFCOMPB2 <> "" AndAlso cfgFCOMPB2 <> "사용안함" AndAlso SUBS(cut, 2, 1) = "0" Then 콤보들.Add(cfgFCOMPB2)
            If cfgFCOMPB3 <> "" AndAlso cfgFCOMPB3 <> "사용안함" AndAlso SUBS(cut, 3, 1) = "0" Then 콤보들.Add(cfgFCOMPB3)
            페이지줄수 = 페이지줄수 - 콤보들.Count
        End If
        Dim eSheet01 As Boolean
        Me.Cursor = Cursors.WaitCursor
        FORM_거래명세표_판매_DEFINE()
        cn = New OleDbConnection(ConnStr)
        cn.Open()
        eSheet01 = False
        ' With cfgPR_PART at 1, the scan stops at the first voucher item whose 장기수리물품 flag is
        ' 1. eSheet01 then makes the hiding rule in the slot loop apply.
        If cfgPR_PART = 1 Then
            For idx = 0 To FpS전표.RowCount - 1
                품번 = CInt(FpS전표.Cells(idx, f.pos("품번", True, True)).Value)
                If 품번 > 0 Then
                    중복 = CInt(ItemReadFast(cn, "장기수리물품", 품번, True, False))
                    If 중복 = 1 Then
                        eSheet01 = True
                        Exit For
                    End If
                End If
            Next
        End If
        ' The related-customer lookup happens only for a chosen customer on a paid
        ' installation with svRCOMP set. Otherwise 연관거래처 stays 0 and m거래처등록정보 is not built from
        ' it.
        Dim 연관거래처 As Integer = 0
        If mCust > 0 And (svRCOMP > 0 And VIP유료(False)) Then
            연관거래처 = CInt(GuraeReadFast(cn, "연관거래처", mCust, False, False))
        End If
        ' Twelve supplier items for the related customer are joined with CRLF into one text
        ' block. That block is passed to the printer as p지점이동공급자.
        If 연관거래처 > 0 Then
            m거래처등록정보 = sv공급자대체("항목1", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목2", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목3", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목4", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목5", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목6", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목7", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목8", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목9", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목10", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목11", "", "", False, 연관거래처) & vbCrLf &
                sv공급자대체("항목12", "", "", False, 연관거래처)
        End If
        ' Work kind 26 runs after the block above, so for that kind the customer's own
        ' registration fields replace any related-customer text in m거래처등록정보. Each field ends with
        ' CRLF, including the last.
        If InWorkKind = 26 AndAlso mCust > 0 Then
            m거래처등록정보 = GuraeReadFast(cn, "사업자번호", mCust, False, False) & vbCrLf & GuraeReadFast(cn, "상호", mCust, False, False) & vbCrLf & GuraeReadFast(cn, "사업장소재지", mCust, False, False) & vbCrLf & GuraeReadFast(cn, "대표자성명", mCust, False, False) & vbCrLf & GuraeReadFast(cn, "업종", mCust, False, False) & vbCrLf & GuraeReadFast(cn, "업태", mCust, False, False) & vbCrLf
        End If
        s공통 = GetSupplierCaption(cn)
        ' The sheet is emptied before filling. al금액거래 is recreated so that it holds only this
        ' run's tax and discount lines.
        FpsDB.RowCount = 0
        al금액거래 = New ArrayList
        ' A blank statement starts with one selected sheet row already in place, before any
        ' item is written.
        If is공거래표인쇄 Then
            FpsDB.RowCount = FpsDB.RowCount + 1
            FpsDB.Cells(0, 0).Value = True
        End If
        arr1 = New ArrayList
        arr2 = New ArrayList
        ' These lists start empty, with an upper bound of -1, and grow by one entry per kept
        ' voucher row through the append helpers. The same index refers to the same row across
        ' all of them.
        Dim 키목록(-1) As String
        Dim 범위목록(-1) As String
        Dim 품명목록(-1) As String
        Dim 전단가목록(-1) As String
        Dim 전금액목록(-1) As String
        Dim 단가A목록(-1) As String
        Dim 후공정목록(-1) As String
        Dim 출력바코드목록(-1) As String
        Dim 사이즈목록(-1) As String
        Dim 바코드목록(-1) As String
        Dim 코드목록(-1) As Integer
        Dim 품번목록(-1) As Integer
        Dim 대분류목록(-1) As Integer
        Dim 거래구분목록(-1) As Integer
        Dim 전표번호목록(-1) As Integer
        Dim 순서목록(-1) As Integer
        Dim 단가목록(-1) As Decimal
        Dim 금액목록(-1) As Decimal
        Dim 부가세목록(-1) As Decimal
        Dim 감액목록(-1) As Decimal
        ' The first pass copies every voucher grid row. Numbers are parsed with drVAL, and
        ' display texts are kept as they appear in the grid.
        For idx = 0 To FpS전표.RowCount - 1
            코드 = CInt(FpS전표.Cells(idx, f.pos("코드", True, True)).Value)
            품번 = CInt(FpS전표.Cells(idx, f.pos("품번", True, True)).Value)
            대분류코드 = CInt(FpS전표.Cells(idx, f.pos("대분류코드", True, True)).Value)
            거래구분 = CInt(FpS전표.Cells(idx, f.pos("거래구분", True, True)).Value)
            범위 = FpS전표.Cells(idx, f.pos("범위", True, True)).Text
            품명 = FpS전표.Cells(idx, f.pos("품명", True, True)).Text
            단가 = drVAL(FpS전표.Cells(idx, f.pos("단가", True, True)).Text, True)
            금액 = drVAL(FpS전표.Cells(idx, f.pos("금액", True, True)).Text, True)
            전단가 = FpS전표.Cells(idx, f.pos("전단가", True, True)).Text
            전금액 = FpS전표.Cells(idx, f.pos("전금액", True, True)).Text
            단가A = FpS전표.Cells(idx, f.pos("단가A", True, True)).Text
            부가세 = drVAL(FpS전표.Cells(idx, f.pos("부가세", True, True)).Text, True)
            후공정 = FpS전표.Cells(idx, f.pos("후공정", True, True)).Text
            감액 = drVAL(FpS전표.Cells(idx, f.pos("감액", True, True)).Text, True)
            순서 = CInt(drVAL(FpS전표.Cells(idx, f.pos("순번", True, True)).Text, True))
            전표번호 = CInt(FpS전표.Cells(idx, f.pos("전표번호", True, True)).Value)
            사이즈 = FpS전표.Cells(idx, f.pos("SIZE", True, True)).Text
            바코드 = FpS전표.Cells(idx, f.pos("바코드", True, True)).Text
            ' When barcode editing is off and 바코드사용 is 1 or higher, mode 1 prints the item
            ' name and mode 2 prints the item's 품번 field. When editing is on, or 바코드사용 is
            ' below 1, the grid's barcode text is printed.
            If cfg숫자("CONWIN_GPR", "바코드출력수정", "") = 0 AndAlso cfg숫자("CONWIN_GPR", "바코드사용", "") >= 1 Then
                Dim d바코드사용 As Decimal = cfg숫자("CONWIN_GPR", "바코드사용", "")
                If d바코드사용 = 1 Then
                    출력바코드 = 품명
                ElseIf d바코드사용 = 2 Then
                    출력바코드 = CStr(ItemReadFast(cn, "품번", 품번, False, False))
                End If
            Else
                출력바코드 = FpS전표.Cells(idx, f.pos("바코드", True, True)).Text
            End If
            ' Merging applies only to rows with an item and 비고자동변경 at 1 or higher. The mode
            ' selects the key source: 1 is 묶음단위, 2 is the item number, 3 is 위치, 4 is 비고2, and
            ' 5 is the item number plus the name.
            If cfg숫자("CONWIN_GPR", "비고자동변경", "") >= 1 And 품번 > 0 Then
                Dim d비고자동변경 As Decimal = cfg숫자("CONWIN_GPR", "비고자동변경", "")
                If d비고자동변경 = 1 Then
                    묶음키 = CStr(ItemReadFast(cn, "묶음단위", 품번, False, False))
                ElseIf d비고자동변경 = 2 Then
                    묶음키 = 품번.ToString()
                ElseIf d비고자동변경 = 3 Then
                    묶음키 = CStr(ItemReadFast(cn, "위치", 품번, False, False))
                ElseIf d비고자동변경 = 4 Then
                    묶음키 = CStr(ItemReadFast(cn, "비고2", 품번, False, False))
                ElseIf d비고자동변경 = 5 Then
                    묶음키 = 품번.ToString() & 품명
                End If
                묶음키 &= 단가A
                위치 = Array.IndexOf(키목록, 묶음키)
                ' A row opens a new entry when its key has not been seen or is empty, so rows
                ' with an empty key are never merged. A repeated key adds 단가, 금액, 부가세 and 감액
                ' into the first entry and keeps that entry's texts. For example, two rows
                ' keyed "1203500" with 단가 3 and 2 print as one line with 5.
                If 위치 = -1 Or 묶음키.Length = 0 Then
                    arrStrADD(키목록, 묶음키)
                    arrStrADD(범위목록, 범위)
                    arrStrADD(품명목록, 품명)
                    arrStrADD(전단가목록, 전단가)
                    arrStrADD(전금액목록, 전금액)
                    arrStrADD(단가A목록, 단가A)
                    arrStrADD(후공정목록, 후공정)
                    arrStrADD(출력바코드목록, 출력바코드)
                    arrStrADD(사이즈목록, 사이즈)
                    arrStrADD(바코드목록, 바코드)
                    AADD(코드목록, 코드)
                    AADD(품번목록, 품번)
                    AADD(대분류목록, 대분류코드)
                    AADD(거래구분목록, 거래구분)
                    AADD(전표번호목록, 전표번호)
                    AADD(순서목록, 순서)
                    arrDecADD(단가목록, 단가)
                    arrDecADD(금액목록, 금액)
                    arrDecADD(부가세목록, 부가세)
                    arrDecADD(감액목록, 감액)
                Else
                    단가목록(위치) += 단가
                    금액목록(위치) += 금액
                    부가세목록(위치) += 부가세
                    감액목록(위치) += 감액
                End If
            Else
                ' Rows outside merge mode are appended unchanged, one entry per grid row.
                arrStrADD(키목록, "")
                arrStrADD(범위목록, 범위)
                arrStrADD(품명목록, 품명)
                arrStrADD(전단가목록, 전단가)
                arrStrADD(전금액목록, 전금액)
                arrStrADD(단가A목록, 단가A)
                arrStrADD(후공정목록, 후공정)
                arrStrADD(출력바코드목록, 출력바코드)
                arrStrADD(사이즈목록, 사이즈)
                arrStrADD(바코드목록, 바코드)
                AADD(코드목록, 코드)
                AADD(품번목록, 품번)
                AADD(대분류목록, 대분류코드)
                AADD(거래구분목록, 거래구분)
                AADD(전표번호목록, 전표번호)
                AADD(순서목록, 순서)
                arrDecADD(단가목록, 단가)
                arrDecADD(금액목록, 금액)
                arrDecADD(부가세목록, 부가세)
                arrDecADD(감액목록, 감액)
            End If
        Next
        출력순서 = cfg숫자("CONWIN_GPR", "출력순서", "")
        ' The second pass reads the entries back in list order, decides which ones to print,
        ' and builds the sort key for each.
        For idx = 0 To 코드목록.GetUpperBound(0)
            코드 = 코드목록(idx)
            품번 = 품번목록(idx)
            대분류코드 = 대분류목록(idx)
            거래구분 = 거래구분목록(idx)
            범위 = 범위목록(idx)
            품명 = 품명목록(idx)
            단가 = 단가목록(idx)
            금액 = 금액목록(idx)
            전단가 = 전단가목록(idx)
            전금액 = 전금액목록(idx)
            단가A = 단가A목록(idx)
            부가세 = 부가세목록(idx)
            후공정 = 후공정목록(idx)
            감액 = 감액목록(idx)
            순서 = 순서목록(idx)
            전표번호 = 전표번호목록(idx)
            사이즈 = 사이즈목록(idx)
            출력바코드 = 출력바코드목록(idx)
            바코드 = 바코드목록(idx)
            ' With 부가세구분_주문이면 on, the displayed quantity, converted quantity, supply amount
            ' and VAT texts are rebuilt from the numeric fields. After a merge they then show
            ' the summed values instead of the first row's texts.
            If cfg숫자("CONWIN_GPR", "부가세구분_주문이면", "") >= 1 And 품번 > 0 Then
                전단가 = TRA(단가, xxPICEA, , -1, -1)
                전금액 = TRA(금액, xxPICEA, , -1, -1)
                후공정 = TRG(부가세, xxPICGUM)
                출력바코드 = TRG(감액, xxPICVAT)
            End If
            ' An entry is kept when it has an item, or when 부가세 plus 감액 is not zero. An entry
            ' with 품번 0 and both amounts at 0 is dropped.
            If 품번 > 0 Or 부가세 + 감액 <> 0 Then
                ' The 20-field layout here is read back by position in the slot loop. 순서 is
                ' stored at both index 6 and index 15.
                arr1.Add(New Object() {코드, 품번, 대분류코드, 거래구분, 범위, 품명, 순서, 단가, 전단가, 전금액, 단가A, 부가세, 후공정, 감액, 출력바코드, 순서, 전표번호, 사이즈, 금액, 바코드})
                Dim s순번 As String = drSTR(arr1.Count - 1, 5)
                ' The sort key is a prefix chosen by 출력순서, followed by s순번, the entry's arr1 index. The slot
                ' loop takes the rightmost five characters back as 순번 to fetch the arr1 entry.
                ' Non-item and special-purpose codes get a single space in place of the
                ' looked-up prefix.
                Select Case 출력순서
                    Case 1
                        If 품번 > 0 And Array.IndexOf(x특수목적품목코드, 품번) = -1 Then
                            arr2.Add(ItemReadFast(cn, "거래구분", 품번, False, False) & ItemReadFast(cn, "TRAIL", 품번, False, False) & s순번)
                        Else
                            arr2.Add(" " & s순번)
                        End If
                    Case 2
                        If 품번 > 0 And Array.IndexOf(x특수목적품목코드, 품번) = -1 Then
                            arr2.Add(ItemReadFast(cn, "분류코드", 품번, False, False) & s순번)
                        Else
                            arr2.Add(" " & s순번)
                        End If
                    Case 3
                        If 품번 > 0 And Array.IndexOf(x특수목적품목코드, 품번) = -1 Then
                            arr2.Add(ItemReadFast(cn, "분류", 품번, False, False) & ItemReadFast(cn, "분류코드", 품번, False, False) & ItemReadFast(cn, "TRAIL", 품번, False, False) & s순번)
                        Else
                            arr2.Add(" " & s순번)
                        End If
                    Case 4
                        If 품번 > 0 And Array.IndexOf(x특수목적품목코드, 품번) = -1 Then
                            arr2.Add(ItemReadFast(cn, "거래구분", 품번, False, False) & ItemReadFast(cn, "분류코드", 품번, False, False) & ItemReadFast(cn, "TRAIL", 품번, False, False) & s순번)
                        Else
                            arr2.Add(" " & s순번)
                        End If
                    Case 5
                        If 품번 > 0 And Array.IndexOf(x특수목적품목코드, 품번) = -1 Then
                            arr2.Add(ItemReadFast(cn, "거래구분", 품번, False, False) & ItemReadFast(cn, "분류", 품번, False, False) & ItemReadFast(cn, "분류코드", 품번, False, False) & s순번)
                        Else
                            arr2.Add(" " & s순번)
                        End If
                    ' Mode 6 puts the 대분류 name, passed through ASPACE with width 20, at the
                    ' front of the key. The slot loop cuts the first 20 characters back out as
                    ' 적요 and uses them as the subtotal group label.
                    Case 6
                        If 품번 > 0 And Array.IndexOf(x특수목적품목코드, 품번) = -1 Then
                            arr2.Add(ASPACE(F대분류명(cn, 0, 품번), 20) & ItemReadFast(cn, "분류", 품번, False, False) & ItemReadFast(cn, "분류코드", 품번, False, False) & s순번)
                        Else
                            arr2.Add(" " & s순번)
                        End If
                    ' Any other order setting sorts by the position text alone.
                    Case Else
                        arr2.Add(s순번)
                End Select
            End If
        Next
        ' ArrayList.Sort compares the key strings with the default string comparer, so the
        ' prefixes decide the order and the trailing position text only breaks ties.
        arr2.Sort()
        전적요 = Nothing

        소계수량 = 0
        소계공급가 = 0
        소계부가세 = 0
        ' i행 is the sheet row being filled. i묶음 is the last used line slot on it and starts at
        ' 0 by default.
        i행 = 0
        ' The slot loop visits entries in sorted-key order, not list order, and looks up each
        ' arr1 entry through the position text at the end of its key.
        For idx = 0 To arr1.Count - 1
            순번 = CInt(drVAL(drRIGHT(CStr(arr2(idx)), 5), True))
            코드 = arr1(순번)(0)
            품번 = arr1(순번)(1)
            대분류코드 = arr1(순번)(2)
            거래구분 = arr1(순번)(3)
            범위 = arr1(순번)(4)
            품명 = arr1(순번)(5)
            순서 = arr1(순번)(6)
            단가 = arr1(순번)(7)
            전단가 = arr1(순번)(8)
            전금액 = arr1(순번)(9)
            단가A = arr1(순번)(10)
            부가세 = arr1(순번)(11)
            후공정 = arr1(순번)(12)
            감액 = arr1(순번)(13)
            출력바코드 = arr1(순번)(14)
            순서 = arr1(순번)(15)
            전표번호 = arr1(순번)(16)
            사이즈 = arr1(순번)(17)
            금액 = arr1(순번)(18)
            바코드 = arr1(순번)(19)
            적요 = drLEFT(CStr(arr2(idx)), 20).Trim()
            ' Codes 5, 6, 11, 12, 28 and 31 that carry an amount are recorded in al금액거래 and
            ' marked with 품번 -1. They get a slot only when 순번뒤출력사용 is 1.
            Dim colar() As Integer = {5, 6, 11, 12, 28, 31}
            If ASCAN(colar, 코드) > -1 AndAlso 부가세 + 감액 <> 0 Then
                al금액거래.Add(New Object() {코드, 거래구분, 부가세, 감액, 범위})
                품번 = -1
            End If
            ' With cfgPR_PART at 1, codes 98 and 99 are hidden by setting 품번 to 0. When
            ' eSheet01 is set, low voucher codes for items with 중복사용 of 2 or more are also
            ' hidden if the name test passes.
            If cfgPR_PART = 1 AndAlso 품번 > 0 AndAlso 부가세 + 감액 = 0 Then
                중복 = CInt(ItemRead("중복사용", 품번, True, False))
                If 코드 = 98 Or 코드 = 99 Then 품번 = 0
                If eSheet01 AndAlso (코드 <= 4 Or 코드 = 22 Or 코드 = 23) AndAlso 중복 >= 2 AndAlso drAT("", 품명, False) > 0 Then
                    품번 = 0
                End If
            End If
            ' With 금액표시여부 at 0 and business type 55, the listed required and deposit item
            ' codes are hidden.
            If cfg숫자("CONWIN_GPR", "금액표시여부", "") = 0 AndAlso F특수업종(55) AndAlso (x코사마트필수품목코드(0) = 품번 Or Array.IndexOf(x코사마트보증금품목코드, 품번) > -1) Then
                품번 = 0
            End If
            개별 = cfgRead("CONWIN_GPR", "", "").Trim()
            ' Only visible items, and marked tax lines when 순번뒤출력사용 is 1, use a slot. Hidden
            ' rows still count toward nothing on the sheet.
            If 품번 > 0 Or (cfg숫자("CONWIN_GPR", "순번뒤출력사용", "") = 1 AndAlso 품번 = -1) Then
                i묶음 = i묶음 + 1
                ' If an item would land on the last slot and a note line has to follow it, the
                ' slot is stepped past the end, so the item starts a new page together with
                ' its note. For example, with 20 slots, slot 20 becomes 21.
                If i묶음 = 페이지줄수 Then
                    If 개별.Length > 0 Or (범위.Trim().Length > 0 AndAlso cfg숫자("CONWIN_GPR", "출력물전표번호출력", "") = 1) Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = "성명"
                        FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = ""
                        i묶음 = i묶음 + 1
                    End If
                End If
                ' A new sheet row is started when the slot passes the page size, and also when
                ' the sheet has no row yet, so the first visible entry always opens page one.
                If i묶음 > 페이지줄수 Or FpsDB.RowCount = 0 Then
                    AddSlipRow(페이지수, i행, i묶음, cn, 코드, 대분류코드, 거래구분, 순서, s공통)
                End If
                ' A marked tax or discount line shows its code text, the 대분류 name of 거래구분 when
                ' it is positive, and the 범위. The item text follows, starting after the same
                ' print width. For example, a 12-width prefix keeps the item text from its
                ' 13th position.
                If 품번 = -1 Then
                    If 거래구분 > 0 Then
                        s상품명 = KSTR2(코드, 0) & " " & GuraeRead("대분류명", 거래구분, False, False) & " " & 범위
                    Else
                        s상품명 = KSTR2(코드, 0) & "  " & 범위
                    End If
                    앞문자수 = prtLEN(s상품명)
                    FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = s상품명 & prtSUBS(F품목란(cn, arr1, 순번), 앞문자수 + 1, 1000)
                    ' For codes 28 and 31 the linked party's 업태 goes into 성명. For other lines
                    ' with a 대분류코드, that party's business number goes into 주소.
                    If (코드 = 28 Or 코드 = 31) And 거래구분 > 0 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("성명", True, True)).Text = GuraeReadFast(cn, "업태", 거래구분, False, False)
                    ElseIf 대분류코드 > 0 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("주소", True, True)).Text = GuraeReadFast(cn, "사업자번호", 대분류코드, False, False)
                    End If
                    ' VAT mode 1 prints the combined amount with 감액 labelled as VAT. Mode 2
                    ' prints the 후공정 text instead of the sum. Any other mode prints the sum
                    ' and leaves the 수신자 slot empty.
                    Dim 부가세구분 As Decimal = cfg숫자("CONWIN_GPR", "부가세구분", "")
                    If 부가세구분 = 1 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("공급자" & PSTR(i묶음), True, True)).Text = TRG(부가세 + 감액, xxPICGUM)
                        FpsDB.Cells(i행, mFpDB유틸.pos("수신자" & PSTR(i묶음), True, True)).Text = TRG(감액, xxPICVAT) & "부가세"
                    ElseIf 부가세구분 = 2 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("공급자" & PSTR(i묶음), True, True)).Text = 후공정
                        FpsDB.Cells(i행, mFpDB유틸.pos("수신자" & PSTR(i묶음), True, True)).Text = TRG(감액, xxPICVAT) & "부가세"
                    Else
                        FpsDB.Cells(i행, mFpDB유틸.pos("공급자" & PSTR(i묶음), True, True)).Text = TRG(부가세 + 감액, xxPICGUM)
                        FpsDB.Cells(i행, mFpDB유틸.pos("수신자" & PSTR(i묶음), True, True)).Text = ""
                    End If
                Else
                    ' In order mode 6, a change of group label writes a subtotal line for the
                    ' previous group, resets the sums and uses one slot before the item is
                    ' placed. That slot may start a new page. For example, group rows with
                    ' quantities 3 and 2 give a subtotal of 5.
                    If 출력순서 = 6 Then
                        ' The first item entry placed here seeds the label so that it does not trigger a
                        ' subtotal. The sums are parsed from the display texts, not from the
                        ' numeric fields.
                        If 전적요 Is Nothing Then 전적요 = 적요
                        If 전적요 <> 적요 Then
                            FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = "성명" & 전적요
                            FpsDB.Cells(i행, mFpDB유틸.pos("수량" & PSTR(i묶음), True, True)).Text = TRA(소계수량, xxPICEA, , -1, -1)
                            FpsDB.Cells(i행, mFpDB유틸.pos("공급가" & PSTR(i묶음), True, True)).Text = TRA(소계공급가, xxPICEA, , -1, -1)
                            FpsDB.Cells(i행, mFpDB유틸.pos("부가세" & PSTR(i묶음), True, True)).Text = TRA(소계부가세, xxPICEA, , -1, -1)
                            소계수량 = 0
                            소계공급가 = 0
                            소계부가세 = 0
                            i묶음 = i묶음 + 1
                            If i묶음 > 페이지줄수 Then
                                AddSlipRow(페이지수, i행, i묶음, cn, 코드, 대분류코드, 거래구분, 순서, s공통)
                            End If
                            전적요 = 적요
                        End If
                        소계수량 = 소계수량 + drVAL(전단가, True)
                        소계공급가 = 소계공급가 + drVAL(후공정, True)
                        소계부가세 = 소계부가세 + drVAL(출력바코드, True)
                    End If
                    ' Item lines fill the text, unit, quantity, unit price, supply amount and
                    ' VAT slots, all with the slot number appended to the column name.
                    FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = F품목란(cn, arr1, 순번)
                    FpsDB.Cells(i행, mFpDB유틸.pos("단위" & PSTR(i묶음), True, True)).Text = ItemReadFast(cn, "단위2", 품번, False, False)
                    환산수량 = CInt(drVAL(전금액, True))
                    ' With both grouping flags on, the quantity text is the quantity, then the
                    ' packing unit, then the converted quantity. With only 단위묶음 it is the
                    ' quantity and the packing unit. With only 박스묶음 it is the quantity, a
                    ' space and the converted quantity. Otherwise it is the quantity text
                    ' alone.
                    If 품번 > 0 And cfgGRP_DANWI = 1 And cfgGRP_BOXEA2 = 1 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("수량" & PSTR(i묶음), True, True)).Text = 전단가.Trim() & ItemReadFast(cn, "포장단위", 품번, False, False) & drSTR(환산수량, 금액단위)
                    ElseIf 품번 > 0 And cfgGRP_DANWI = 1 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("수량" & PSTR(i묶음), True, True)).Text = 전단가.Trim() & ItemReadFast(cn, "포장단위", 품번, False, False)
                    ElseIf 품번 > 0 And cfgGRP_BOXEA2 = 1 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("수량" & PSTR(i묶음), True, True)).Text = 전단가.Trim() & " " & drSTR(환산수량, 금액단위)
                    Else
                        FpsDB.Cells(i행, mFpDB유틸.pos("수량" & PSTR(i묶음), True, True)).Text = 전단가
                    End If
                    FpsDB.Cells(i행, mFpDB유틸.pos("단가" & PSTR(i묶음), True, True)).Text = 단가A
                    FpsDB.Cells(i행, mFpDB유틸.pos("공급가" & PSTR(i묶음), True, True)).Text = 후공정
                    FpsDB.Cells(i행, mFpDB유틸.pos("부가세" & PSTR(i묶음), True, True)).Text = 출력바코드
                    총수량 = 총수량 + 단가
                    수량합 = drVAL(FpsDB.Cells(i행, mFpDB유틸.pos("수량", True, True)).Text, True) + 단가
                    공급가합 = drVAL(FpsDB.Cells(i행, mFpDB유틸.pos("공급가", True, True)).Text, True) + 부가세
                    부가세합 = drVAL(FpsDB.Cells(i행, mFpDB유틸.pos("부가세", True, True)).Text, True) + 감액
                    FpsDB.Cells(i행, mFpDB유틸.pos("수량", True, True)).Text = TRA(수량합, xxPICEA, , -1, -1)
                    FpsDB.Cells(i행, mFpDB유틸.pos("공급가", True, True)).Text = TRG(공급가합, xxPICGUM)
                    FpsDB.Cells(i행, mFpDB유틸.pos("부가세", True, True)).Text = TRG(부가세합, xxPICGUM)
                    ' When m박스표기 is "일반", the item amount is added to the sheet row's amount
                    ' cell. For other non-empty values, Ea2Box splits 단가 by the item's 대분류
                    ' into plain and box amounts, which are added to the amount and VAT cells.
                    If m박스표기 <> "" Then
                        If m박스표기 = "일반" Then
                            금액전표 = drVAL(FpsDB.Cells(i행, mFpDB유틸.pos("금액", True, True)).Text, True) + 금액
                            FpsDB.Cells(i행, mFpDB유틸.pos("금액", True, True)).Text = TRA(금액전표, "부가구분", "전표", -1, -1)
                        Else
                            대분류 = ItemRead("대분류", 품번, False, False)
                            Ea2Box(대분류, 단가, False, 금액일반, 금액박스, False)
                            금액전표 = drVAL(FpsDB.Cells(i행, mFpDB유틸.pos("금액", True, True)).Text, True) + 금액일반
                            금액전표2 = drVAL(FpsDB.Cells(i행, mFpDB유틸.pos("부가세", True, True)).Text, True) + 금액박스
                            FpsDB.Cells(i행, mFpDB유틸.pos("금액", True, True)).Text = TRA(금액전표, "부가구분", "전표", -1, -1)
                            FpsDB.Cells(i행, mFpDB유틸.pos("부가세", True, True)).Text = TRA(금액전표2, "부가구분", "전표", -1, -1)
                        End If
                    End If
                End If
                ' A note line takes the next slot. It carries the 범위 text when 출력물전표번호출력 is 1,
                ' and otherwise a 성명 marker when 개별 is set.
                If 개별.Length > 0 Or (범위.Trim().Length > 0 AndAlso cfg숫자("CONWIN_GPR", "출력물전표번호출력", "") = 1) Then
                    i묶음 = i묶음 + 1
                    If 범위.Trim().Length > 0 AndAlso cfg숫자("CONWIN_GPR", "출력물전표번호출력", "") = 1 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = "성명" & 범위
                    ElseIf 개별.Length > 0 Then
                        FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = "성명"
                    End If
                    FpsDB.Cells(i행, mFpDB유틸.pos("단위" & PSTR(i묶음), True, True)).Text = ""
                End If
                ' Sales-discount item codes add to 매출할인총금액 instead of rewriting the row's
                ' quantity and supply cells.
                If Array.IndexOf(x특수목적_매출할인품목코드, 품번) > -1 Then
                    매출할인총금액 = 매출할인총금액 + (부가세 + 감액)
                Else
                    FpsDB.Cells(i행, mFpDB유틸.pos("수량", True, True)).Text = TRA(수량합, xxPICEA, , -1, -1)
                    FpsDB.Cells(i행, mFpDB유틸.pos("공급가", True, True)).Text = TRG(공급가합, xxPICGUM)
                End If
            End If
        Next
        ' Order mode 6 always writes a final subtotal for the last group after the loop. That
        ' line may open one more page.
        If 출력순서 = 6 Then
            i묶음 = i묶음 + 1
            If i묶음 > 페이지줄수 Then
                AddSlipRow(페이지수, i행, i묶음, cn, 코드, 대분류코드, 거래구분, 순서, s공통)
            End If
            FpsDB.Cells(i행, mFpDB유틸.pos("행" & PSTR(i묶음), True, True)).Text = "성명" & 전적요
            FpsDB.Cells(i행, mFpDB유틸.pos("수량" & PSTR(i묶음), True, True)).Text = TRA(소계수량, xxPICEA, , -1, -1)
            FpsDB.Cells(i행, mFpDB유틸.pos("공급가" & PSTR(i묶음), True, True)).Text = TRA(소계공급가, xxPICEA, , -1, -1)
            FpsDB.Cells(i행, mFpDB유틸.pos("부가세" & PSTR(i묶음), True, True)).Text = TRA(소계부가세, xxPICEA, , -1, -1)
        End If
        ' Header fields go onto every sheet row once the count is final, so each page shows
        ' the same total page count, statement number, balances and 총수량.
        If Not is입금전표 AndAlso FpsDB.RowCount > 0 Then
            For idx = 0 To FpsDB.RowCount - 1
                FpsDB.Cells(idx, mFpDB유틸.pos("페이지", True, True)).Text = STRT(FpsDB.Cells(idx, mFpDB유틸.pos("행페이지", True, True)).Text, "페이지폭", PSTR(페이지수))
                FpsDB.Cells(idx, mFpDB유틸.pos("페이지번호", True, True)).Text = CStr(페이지수)
                FpsDB.Cells(idx, mFpDB유틸.pos("선택", True, True)).Value = True
                FpsDB.Cells(idx, mFpDB유틸.pos("lbA거래년월", True, True)).Text = YEAR4(mDate)
                FpsDB.Cells(idx, mFpDB유틸.pos("lbA번호", True, True)).Text = CStr(mJunNo)
                FpsDB.Cells(idx, mFpDB유틸.pos("lbA계약금액", True, True)).Text = lb입금액값
                FpsDB.Cells(idx, mFpDB유틸.pos("lbA등록일", True, True)).Text = lb전잔액값
                FpsDB.Cells(idx, mFpDB유틸.pos("lbA등록자", True, True)).Text = lb잔액값
                ' 합계금액출력 set to 1 shows the balance label, 2 leaves the field blank, and any
                ' other value shows the statement total.
                Select Case cfg숫자("CONWIN_GPR", "합계금액출력", "")
                    Case 1
                        FpsDB.Cells(idx, mFpDB유틸.pos("lbA품명", True, True)).Text = lb잔액값
                    Case 2
                        FpsDB.Cells(idx, mFpDB유틸.pos("lbA품명", True, True)).Text = ""
                    Case Else
                        FpsDB.Cells(idx, mFpDB유틸.pos("lbA품명", True, True)).Text = TRG(총합계금액, xxPICGUM)
                End Select
                FpsDB.Cells(idx, mFpDB유틸.pos("lbA전잔액", True, True)).Text = TRA(총수량, xxPICEA, , -1, -1)
                ' The label reads 미수금계 when the carried-over and outstanding texts are
                ' identical, and 거래계 otherwise.
                If FpsDB.Cells(idx, mFpDB유틸.pos("거래이월", True, True)).Text = FpsDB.Cells(idx, mFpDB유틸.pos("이월잔액", True, True)).Text Then
                    FpsDB.Cells(idx, mFpDB유틸.pos("구분9", True, True)).Text = "미수금계"
                Else
                    FpsDB.Cells(idx, mFpDB유틸.pos("구분9", True, True)).Text = "거래계"
                End If
                Dim s오늘 As Date = CTOD(mDate)
                ' The issue date is written out as year, month and day from mDate, followed by
                ' the weekday from YOIL.
                FpsDB.Cells(idx, mFpDB유틸.pos("발행일", True, True)).Text = s오늘.Year & "년" & s오늘.Month & "월" & s오늘.Day & "일" & YOIL(s오늘, False) & "요일"
                FpsDB.Cells(idx, mFpDB유틸.pos("매출할인(음수)", True, True)).Text = TRG(매출할인총금액, xxPICGUM)
                ' For example, a total of 110,000 with discount items summing to -10,000 gives
                ' 120,000 here.
                FpsDB.Cells(idx, mFpDB유틸.pos("매출할인제외", True, True)).Text = TRG(총합계금액 - 매출할인총금액, xxPICGUM)
            Next
        End If

        ' ApplyPageTotals receives the statement total only when cfgGPAGESOGE is above 0.
        If cfgGPAGESOGE > 0 Then
            ApplyPageTotals(총합계금액)
        End If
        ' A deposit voucher, or a run that put nothing on the sheet, goes through anrj with
        ' the page count.
        If is입금전표 OrElse FpsDB.RowCount = 0 Then
            anrj(cn, 페이지수)
        End If
        If FpsDB.RowCount > 0 Then
            ' The work log entry is built from the first sheet row's title, customer, business
            ' number and balance cells, together with the configured output method.
            F작업로그기록(cn, FpsDB.Cells(0, mFpDB유틸.pos("거래명세서", True, True)).Text & " 상호 " & FpsDB.Cells(0, mFpDB유틸.pos("lbA상호", True, True)).Text & " 사업자번호 " & FpsDB.Cells(0, mFpDB유틸.pos("LBA사업자번호", True, True)).Text & " 거래이월 " & FpsDB.Cells(0, mFpDB유틸.pos("거래이월", True, True)).Text & " 거래계 " & FpsDB.Cells(0, mFpDB유틸.pos("lbA거래계", True, True)).Text.Trim() & " 이월잔액 " & FpsDB.Cells(0, mFpDB유틸.pos("lbA이월잔액", True, True)).Text.Trim(), a거래표출력방법(CInt(cfg숫자("CONWIN_GPR", "출력방법", ""))) & "거래명세서발행", False, "", 0)
        End If
        ' The connection closes here. The fax checks below use only the sheet and the
        ' configuration.
        cn.Close()
        팩스실행 = True
        ' The folder text and the executable name are joined directly, so the existence check
        ' finds the file only when the folder text ends with a separator.
        cmb = F이지팩스실행폴더()
        If cfg숫자("CONWIN_GPR", "팩스사용", "") = 1 AndAlso cfg숫자("CONWIN_GPR", "팩스출력사용안함", "") <> 1 AndAlso VIP유료(False) AndAlso System.IO.File.Exists(cmb & "EZFAX45.EXE") Then
            팩스환경충족 = True
        Else
            팩스환경충족 = False
        End If
        팩스환경충족 = 팩스환경충족 AndAlso cfg숫자("CONWIN_GPR", "메일발송개별사용", "") = 2 AndAlso Not is입금전표
        ' The recipient name, history key, fax number and 거래처이메일 text are taken from the first
        ' sheet row only.
        If FpsDB.RowCount > 0 Then
            mcust상호 = FpsDB.Cells(0, mFpDB유틸.pos("lbA상호", True, True)).Text
            mCustKi = CInt(drVAL(FpsDB.Cells(0, mFpDB유틸.pos("이력키", True, True)).Text, True))
            mcust팩스 = FpsDB.Cells(0, mFpDB유틸.pos("거래처팩스", True, True)).Text
            mcust휴대폰 = FpsDB.Cells(0, mFpDB유틸.pos("거래처이메일", True, True)).Text
        End If
        If 팩스환경충족 Then
            If 팩스실행 Then
                ' Every other sheet row must have the same history key as the first one. A
                ' mixed sheet stops the run with False and prints nothing.
                For idx = 1 To FpsDB.RowCount - 1
                    If mCustKi <> drVAL(FpsDB.Cells(idx, mFpDB유틸.pos("이력키", True, True)).Text, True) Then
                        MsgBox("거래처가 다른 거래명세표가 포함되어 있습니다", MsgBoxStyle.Critical, "주의")
                        팩스실행 = False
                        Me.Cursor = Cursors.Arrow
                        Return False
                    End If
                Next
                ' A fax number shorter than 9 characters after trimming is asked for again. If
                ' it is still short, the run returns False. For example, "02-123" has 6
                ' characters and triggers the prompt.
                If 팩스실행 AndAlso mcust팩스.Trim().Length < 9 Then
                    mcust팩스 = InputBox("팩스번호를(-이 포함된 형태) 입력하세요.", "", mcust팩스, -1, -1)
                    If mcust팩스.Trim().Length < 9 Then
                        SIGN("팩스번호가 비어있습니다.", 2, , True, False, True)
                        팩스실행 = False
                        Me.Cursor = Cursors.Arrow
                        Return False
                    End If
                End If
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The printer receives the filled sheet, the voucher grid and all the flags. 라인48
        ' compares the unreduced GPR_PageLine() value with 48, not the reduced 페이지줄수.
        Dim 출력 As New C거래명세표
        출력.is입금전표 = is입금전표
        출력.fDB = mFpDB유틸
        출력.FpsDB = FpsDB
        출력.p지점이동공급자 = m거래처등록정보
        출력.is확인인쇄 = is확인인쇄
        출력.is개별환경적용 = m개별환경적용
        출력.p상호 = mcust상호
        출력.p팩스 = mcust팩스
        출력.p휴대폰 = mcust휴대폰
        출력.is팩스출력 = 팩스실행
        출력.is팩스환경충족 = 팩스환경충족
        출력.is공거래표인쇄 = is공거래표인쇄
        출력.p문서명 = "거래명세서"
        출력.p대표비고1_삭제용 = m대표비고1삭제용
        출력.라인48 = BooIF(GPR_PageLine() = 48, True, False)
        출력.f전표 = f
        출력.FpS전표 = FpS전표
        ' Work kinds 22 and 23 address e-mail to mJi. All others use mCust.
        If InWorkKind = 22 Or InWorkKind = 23 Then
            출력.p이메일거래처 = mJi
        Else
            출력.p이메일거래처 = mCust
        End If
        출력.GoGo()

        Me.Cursor = Cursors.Arrow
        ' The form closes after printing, so the sheet built here is not reused for another
        ' run.
        Me.Close()
        Return True
    End Function
#End Region

End Class
