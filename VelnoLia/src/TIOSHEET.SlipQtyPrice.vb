Imports System.IO.StreamWriter
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices

Partial Public Class TIOSHEET
	Inherits System.Windows.Forms.Form
#Region "규격 관련"

#End Region

#Region "기타 전역변수 선언"

#End Region


       ''' <summary>
       ''' Recalculates the active row from its quantity and price text: it loads item data,
       ''' interprets price prefixes and suffixes, warns about price limits, has make금액부가세 compute
       ''' amount and VAT, writes the formatted values back and marks the row changed.
       ''' </summary>
       Private Sub 전표처리수량()
           Dim ITEM As Integer, SANG As Integer, SPC As Integer, p약칭 As String
           Dim R(3) As Decimal, ID As Integer, is규격환산 As Boolean
           Dim 단가 As Decimal, 수량 As Decimal, 금액 As Decimal, 부가세 As Decimal, 구금액 As Decimal
           Dim 단가문자열 As String, R9 As Decimal
           Dim 단가종류 As String, 거래구분 As String, 기준단가 As Decimal
           Dim mCnn As OleDb.OleDbConnection

           ID = fpS.ActiveRowIndex
           ITEM = fpS.Cells(ID, f.pos("ITEM", True, True)).Value : SANG = fpS.Cells(ID, f.pos("SANG", True, True)).Value
           SPC = fpS.Cells(ID, f.pos("SPC", True, True)).Value

           수량 = util.drVAL(fpS.Cells(ID, f.pos("SURYANG", True, True)).Text, True)
           단가문자열 = fpS.Cells(ID, f.pos("DANGA", True, True)).Text '단가
           ' Only for a negative quantity is the price text passed through util.STRT with "/"
           ' before parsing, and this text is the one later tested for a trailing "/".
           If 수량 < 0 Then 단가문자열 = util.STRT(단가문자열, "/", "")
           단가 = util.drVAL(단가문자열, True)
           금액 = util.drVAL(fpS.Cells(ID, f.pos("GUM", True, True)).Text, True) : 부가세 = util.drVAL(fpS.Cells(ID, f.pos("VAT", True, True)).Text, True)
           ' Snapshot of the values as typed; F비교d compares it with the recalculated values to
           ' decide whether the row is flagged as changed.
           R(0) = 수량 : R(1) = 단가 : R(2) = 금액 : R(3) = 부가세 '원본 백업

           ' With no item code the routine only moves the cursor; no amounts are touched and the
           ' row is not flagged.
           If ITEM = 0 Then
               F셀편집이동(ID, f.pos("SANG", True, True)) : Exit Sub  '000 입력시
           End If

           '로드--------------------------------------------------------------------------------------------------------------------------------------
           Dim NUM As Integer, p단가 As Decimal, p지급비율1 As Decimal, p공급가1 As Decimal, p부가세 As Decimal
           ' NUM is the item's tax class: values 1 and 3 skip the divide by 1.1 in the slash
           ' branch, and NUM also goes to make금액부가세.
           NUM = ItemUT.ItemRead("코드2", ITEM, False, False) '품목정보 로드
           p단가 = ItemUT.ItemRead("단가", ITEM, False, False) : p지급비율1 = ItemUT.ItemRead("지급비율1", ITEM, False, False)
           ' p부가세 acts as the consumer price here: it is the base for "$" discounts and the
           ' ceiling in the consumer-price warning.
           p공급가1 = ItemUT.ItemRead("공급가1", ITEM, False, False) : p부가세 = ItemUT.ItemRead("부가세", ITEM, False, False)
           p약칭 = ItemUT.ItemRead("약칭", ITEM, False, False)

           '파일특수업종설정--------------------혹시 나중에 화물차량품목코드가 별도로 필요할 수 있으니 아래cfg부분을 막지말고 계속 놔두세요
           If config.cfgFWORK = 17 Then
               ' The item's short name is read as fixed-width fields: characters 1-2 give the
               ' spec, 3-7 a sub-spec, and 8-12 the per-meter factor 규격M.
               Dim 규격 As Integer, 규규격 As Decimal, 규격M As Decimal, 단가양식 As String, 단가양식구분 As Integer '규격의 해석
               규격 = util.drVAL(util.SUBS(p약칭, 1, 2).Trim, True) : 규규격 = util.drVAL(util.SUBS(p약칭, 3, 5).Trim, True) : 규격M = util.drVAL(util.SUBS(p약칭, 8, 5).Trim, True)
               단가양식 = util.cfgRead("단가양식UNIT", "", "") : 단가양식구분 = util.drVAL(util.SUBS(단가양식, 16, 1), True)

               ' Only spec 4 rescales the price; for example, price text 500 with 규격M 6 gives 단가
               ' 3000 in cases 1 and 2.
               If 규격 = 4 Then
                   Select Case 단가양식구분
                       Case 1  'M단가,M수량
                           If 규격M = 0 Then
                               MsgBox("규격이 존재하지 않습니다")
                           Else
                               단가 = util.drVAL(단가문자열, True) * 규격M
                           End If

                       Case 2  'M단가,미터수량
                           ' Unlike case 1, a missing factor here silently keeps the parsed
                           ' price.
                           If 규격M = 0 Then Exit Select
                           단가 = util.drVAL(단가문자열, True) * 규격M

                       Case Else 'M단가/미터수량
                           ' This case multiplies only when the price text ends in "M"; any other
                           ' text keeps the plain parsed price.
                           If util.drRIGHT(단가문자열, 1) = "M" Then '슬래쉬는 M자 붙이기(반대로 M자 붙이면 슬래쉬 붙이지는 않는다), 앞으로 각각의 문자열은 M, 미터등으로 모두단일화하자
                               단가 = util.drVAL(단가문자열, True) * 규격M
                           End If
                   End Select
               End If

           ElseIf util.drRIGHT(단가문자열, 1) = "/" Then '슬래쉬단위단가
               is단가슬래시 = True : is단가슬래시_make금액부가세 = True '슬래시단위 단가일경우 플레그 변수 설정
               단가 = util.drVAL(util.drLEFT(단가문자열, 단가문자열.Length - 1), True)
               구금액 = 수량 * 단가
               ' Example: quantity 10 and "11000/" give 구금액 110000; for a taxable item 단가 becomes
               ' 10000, 금액 100000 and 부가세 10000.
               If NUM <> 1 And NUM <> 3 Then 단가 = 단가 / 1.1 ' 슬래시단위 단가일경우 면세가 아닐때 부가세포함 단가 역 추적
               금액 = util.ROUND(수량 * 단가, 0)  '슬래시단위 단가일경우 면세가 아닐때 부가세포함 단가로 역추적한 구하는금액
               부가세 = 구금액 - 금액     '슬래시단위 단가일경우 면세가 아닐때 부가세포함 금액 역 추적

           '특판가능도록(매출입력)------------------------------------------------------------------------------------------------------------
           ElseIf util.drAT("$", fpS.ColumnHeader.Cells(0, f.pos("SANG", True, True)).Text, False) > 0 Then  '특판가---S---중문자
               '중문자6의 포지션특판가기능('$30') - - 없으면 0, 4= $30, 8= PR4 = @ --  !t022717
               If util.drLEFT(단가문자열, 1) = "$" Then
                   ' "$30" takes 30% off the consumer price: with p부가세 10000 the price becomes
                   ' 7000 before per-unit rounding.
                   R9 = util.drVAL(util.SUBS(단가문자열, 2, 10000000), True)
                   단가 = (1 - (R9 / 100)) * p부가세
                   단가 = ILUTIL.F전표단가1원단위(단가)
                   ' The rounded price is written back as text and parsed again, so the value
                   ' used afterwards matches what the cell shows.
                   fpS.Cells(ID, f.pos("DANGA", True, True)).Text = util.TRA(단가, config.xxPICPR, "", -1, -1).TrimStart
                   단가 = util.drVAL(fpS.Cells(ID, f.pos("DANGA", True, True)).Text, True)
               End If
               ' Runs whenever the header has "$", even when the price text had no "$" prefix.
               OilUtil.F단위컬럼레코드(ID)

           ElseIf util.drAT("@", fpS.ColumnHeader.Cells(0, f.pos("SANG", True, True)).Text, False) > 0 Then '매출단가 0일경우 단가에 @문자에 따른 경비값 더해준다, !t022717
               '-추가전표에 PR4에 경비입력->PR4 = 경비 +매출단가 더해준다  PR4 = 일부업종에서는, 나중에 필요하면 크게 못쓰는건아니라. 나중에 8번 특수목적처리로 단가계산하면된다.
               If util.drLEFT(단가문자열, 1) = "@" Then
                   ' "@20" adds 20% to the item's base price: with p단가 5000 the price becomes
                   ' 6000 before rounding.
                   R9 = util.drVAL(util.SUBS(단가문자열, 2, 10000000), True)
                   단가 = (1 + (R9 / 100)) * p단가
                   단가 = ILUTIL.F전표단가1원단위(단가)
                   fpS.Cells(ID, f.pos("DANGA", True, True)).Text = util.TRA(단가, config.xxPICPR, "", -1, -1).TrimStart
                   단가 = util.drVAL(fpS.Cells(ID, f.pos("DANGA", True, True)).Text, True)
               End If
               OilUtil.F단위컬럼레코드(ID)

           ElseIf util.drAT("!", fpS.ColumnHeader.Cells(0, f.pos("SANG", True, True)).Text, False) > 0 Then '임의단가
               OilUtil.F단위컬럼레코드(ID)
           End If

           '이분단가------------------------------------------------------------------------------------------------------------------------------
           If SPC > 0 Then 거래구분 = DBUtil.GuraeRead("구분", SPC, False, False)

           '경고메시지()-----------------------------------------------------------------------------------------
           If config.cfgSOBIGA = 0 And p부가세 > 0 And 단가 > p부가세 Then
               ' Only a warning: the price is kept and processing continues.
               MsgBox("소비자 단가:" & util.TRA(p부가세, config.xxPICPR, "", -1, -1), MsgBoxStyle.Critical, "소비자가격 높습니다.")
           End If

           ' Unless ChkPass returns True, the below-cost check runs for real item codes.
           If config.ChkPass("10", 36, "") = False Then
               If ITEM > 0 Then
                   If util.ASCAN(config.x특수목적_비품목코드, ITEM) = -1 Then  '사무용품, 문구류는
                       If util.ASCAN({1, 3, 19, 22}, SANG) > -1 Then  '비과세,면세 아닐때, 디폴트 1
                           ' 특수공제 picks the cost column: 1, 2 and 3 map to specific columns, and
                           ' any other value falls back to 대리점단가.
                           Dim 특수공제 As Decimal = util.cfg숫자("특수공제", 0, "")
                           If 특수공제 = 1 Then
                               기준단가 = ItemUT.ItemRead("공급가3", ITEM, True, False)
                               단가종류 = "(공급가3)"
                           ElseIf 특수공제 = 2 Then
                               기준단가 = ItemUT.ItemRead("대리점단가1", ITEM, True, False)
                               단가종류 = "(대리점단가1)"
                           ElseIf 특수공제 = 3 Then
                               기준단가 = ItemUT.ItemRead("대리점단가2", ITEM, True, False)
                               단가종류 = "(대리점단가2)"
                           Else
                               기준단가 = ItemUT.ItemRead("대리점단가", ITEM, True, False)
                               단가종류 = "(대리점단가)"
                           End If
                           ' A strictly higher cost is needed, so a price equal to cost gives no
                           ' warning; the warning does not change the price.
                           If 기준단가 > 단가 Then
                               MsgBox("" + ItemUT.ItemRead("명칭", ITEM, False, False) + Chr(13) +
                                      "" + ItemUT.ItemRead("규격", ITEM, False, False) + Chr(13) +
                                      단가종류 & ("" & util.TRA(기준단가, config.xxPICPR, "", -1, -1)),
                                      MsgBoxStyle.Critical, "매입가보다 매출가가 낮습니다 " & 단가종류 & "")
                           End If
                       End If
                   End If
               End If
           End If

           is규격환산 = True
           If MainUt.F특수업종(50) Then
               ' The special-business helper decides whether spec conversion applies and may
               ' change the amount cell, so GUM is read again from the cell.
               is규격환산 = OilUtil.s50진도기업_3x규격환산(ID)
               금액 = util.drVAL(fpS.Cells(ID, f.pos("GUM", True, True)).Text, True)
           End If
           ILUTIL.make금액부가세(SANG, ITEM, 수량, 단가, 금액, 부가세, guraeVAT, NUM, False, True, is규격환산, mCust, is단가슬래시_make금액부가세)
           ' Cleared here so a later edit without a slash does not reuse the slash-based split.
           is단가슬래시_make금액부가세 = False

           '데이터그리드()-------------------------------------------------------------------------------------------------
           fpS.Cells(ID, f.pos("DANGA", True, True)).Value = 단가
           fpS.Cells(ID, f.pos("DANGA", True, True)).Text = util.TRA(단가, config.xxPICPR, "", -1, -1).TrimStart
           fpS.Cells(ID, f.pos("GUM", True, True)).Text = util.TRG(금액, config.xxPICGUM, "").TrimStart
           fpS.Cells(ID, f.pos("VAT", True, True)).Text = util.TRG(부가세, config.xxPICVAT, "").TrimStart
           ' Only when something actually changed are mUpdate and the row's ERR cell set to "1".
           If F비교d(R, 수량, 단가, 금액, 부가세) Then  '숫자변환해주고 비교한다
               mUpdate = True : fpS.Cells(ID, f.pos("ERR", True, True)).Text = "1" '파일전역변수로 변경추가!t022717
               If util.drAT("일부완료", fpS.ColumnHeader.Cells(0, f.pos("PTYPE", True, True)).Text, False) > 0 Then OilUtil.F단위컬럼레코드(ID)
           End If

           '특판가능도록,사원수수료기능(매출입력)------------------------------------------------------------------------
           If is사원수수료입력 = True Then
               ' Opens a fresh connection for each commission update and closes it right after;
               ' it is used only when an employee is set.
               If mSa > 0 Then
                   mCnn = New OleDb.OleDbConnection(config.ConnStr)
                   mCnn.Open() '사원수수료시스템--------------------------------------------------------사원별판매수수료 반영
                   OilUtil.F사원수수료(mCnn, ID, mSa, ITEM, 수량)
                   mCnn.Close()
               End If
           End If
           ' Refreshes the row's derived display after all cell writes.
           GF_DISP(ID, True, True)

       End Sub


       ''' <summary>
       ''' Handles a price edit: it recalculates through 전표처리수량 and then either moves from the
       ''' price column or hands off to 전표처리이동, depending on F필드칼럼커서 for the SANG column.
       ''' </summary>
       Private Sub 전표처리단가()
           Dim ID As Integer, SANG As Integer, ANAME As Integer
           ID = fpS.ActiveRowIndex : SANG = fpS.Cells(ID, f.pos("SANG", True, True)).Value

           If SANG > 0 Then
               ANAME = ItemUT.ItemRead("코드2", SANG, False, False)
           End If

           전표처리수량()
           If F필드칼럼커서(ID, f.pos("SANG", True, True)) = False Then
               '품목란금액란 처리
               F셀편집이동(ID, f.pos("DANGA", True, True))
           Else
               전표처리이동()
           End If
       End Sub


       ''' <summary>
       ''' Handles an amount or VAT edit working back from the typed amount; the ByRef flag reports
       ''' whether the memo marks VAT as included so the caller can pass it on.
       ''' </summary>
       Private Sub 전표처리부가세(Optional ByRef is부가세있음 As Boolean = False)
           Dim R(3) As Decimal, SPC As Integer, ID As Integer, 품목구분 As Integer
           Dim 단가 As Decimal, 수량 As Decimal, 금액 As Decimal, 부가세 As Decimal, 구금액 As Decimal


           ID = fpS.ActiveRowIndex : 품목구분 = fpS.Cells(ID, f.pos("ITEM", True, True)).Value
           SPC = fpS.Cells(ID, f.pos("SPC", True, True)).Value
           수량 = util.drVAL(fpS.Cells(ID, f.pos("SURYANG", True, True)).Text, True)
           단가 = util.drVAL(fpS.Cells(ID, f.pos("DANGA", True, True)).Text, True)
           금액 = util.drVAL(fpS.Cells(ID, f.pos("GUM", True, True)).Text, True)
           부가세 = util.drVAL(fpS.Cells(ID, f.pos("VAT", True, True)).Text, True)
           ' VAT-included is detected only by the text "포함" anywhere in the row's MEMO cell.
           is부가세있음 = util.BooIF(util.drAT("포함", fpS.Cells(ID, f.pos("MEMO", True, True)).Text, False) > 0, True, False)  '부가세포함여부,메모란에 포함 문자 확인-새분기추가로 인한재정리!t022717
           R(0) = 수량 : R(1) = 단가 : R(2) = 금액 : R(3) = 부가세               '잠시백업
           ' These item codes keep only the amount, and the early exit skips F비교d, so mUpdate and
           ' ERR are not set here.
           If util.ASCAN({5, 11, 6, 12, 28}, 품목구분) > -1 Then  '5=임대비, 11=운임, 6=톤로닝, 12=핸들링
               fpS.Cells(ID, f.pos("SANG", True, True)).Text = ""
               fpS.Cells(ID, f.pos("SURYANG", True, True)).Text = ""
               fpS.Cells(ID, f.pos("DANGA", True, True)).Text = ""
               fpS.Cells(ID, f.pos("GUM", True, True)).Text = util.TRG(금액, config.xxPICGUM, "").TrimStart
               GF_DISP(ID, True, True) : Exit Sub
           ElseIf Array.IndexOf(config.x특수목적_할인품목코드, SPC) > -1 Then  '사전에 선언된 배열반복내,발견되면
               fpS.Cells(ID, f.pos("SANG", True, True)).Text = ""
               fpS.Cells(ID, f.pos("SURYANG", True, True)).Text = ""
               fpS.Cells(ID, f.pos("DANGA", True, True)).Text = ""
               fpS.Cells(ID, f.pos("SURYANG", True, True)).Value = 1
               fpS.Cells(ID, f.pos("DANGA", True, True)).Value = 금액
               fpS.Cells(ID, f.pos("GUM", True, True)).Text = util.TRG(금액, config.xxPICGUM, "").TrimStart
               GF_DISP(ID, True, True) : Exit Sub
           End If
           ' Rows without an item code just advance to the next row.
           If 품목구분 = 0 Then
               GoNextRow(False, False) : Exit Sub
           End If

           Dim 비과세 As Integer, 명세서표시 As Integer
           If SPC > 0 Then
               비과세 = ItemUT.ItemRead("비과세", SPC, False, False) : 명세서표시 = ItemUT.ItemRead("거래명세서표시", SPC, False, False)
               ' In modes 2, 6 and 7 with VAT included, only the unit price (and for mode 2 the
               ' amount) is derived; 부가세 keeps the value typed in the cell.
               If is부가세있음 And (config.cfgFJUN_GUM = 2 Or config.cfgFJUN_GUM = 6 Or config.cfgFJUN_GUM = 7) Then
                   If config.cfgFJUN_GUM = 2 And guraeVAT = 0 Then
                       단가 = If(수량 = 0, 0, If(비과세 = 0, util.ROUND(금액 / 수량 / 1.1, 0), util.ROUND(금액 / 수량, 0)))
                       금액 = 단가 * 수량
                   ElseIf config.cfgFJUN_GUM = 6 Or config.cfgFJUN_GUM = 7 Then
                       단가 = If(수량 = 0, 0, util.ROUND(금액 / 수량, util.F소수자릿수(config.xxPICPR)))
                   End If
               Else
                   ' All other cases with an SPC code recompute through make금액부가세 with customer 0
                   ' and no slash mode.
                   ILUTIL.make금액부가세(품목구분, SPC, 수량, 단가, 금액, 부가세, guraeVAT, 비과세, False, False, True, 0, False)
               End If

           ElseIf is부가세있음 Then
               ' Example: an amount of 110000 splits into 금액 100000 and 부가세 10000.
               If InWorkKind = 7 Or InWorkKind = 8 Then
                   구금액 = 금액 : 금액 = util.ROUND(구금액 / 1.1, 0) : 부가세 = 구금액 - 금액
               End If
           End If

           '데이터그리드()-------------------------------------------------------------------------------------------------
           fpS.Cells(ID, f.pos("DANGA", True, True)).Value = 단가
           fpS.Cells(ID, f.pos("DANGA", True, True)).Text = util.TRA(단가, config.xxPICPR, "", -1, -1).TrimStart
           fpS.Cells(ID, f.pos("GUM", True, True)).Text = util.TRG(금액, config.xxPICGUM, "").TrimStart
           fpS.Cells(ID, f.pos("VAT", True, True)).Text = util.TRG(부가세, config.xxPICVAT, "").TrimStart
           ' Same change check as in 전표처리수량, comparing against the snapshot taken before the
           ' branches.
           If F비교d(R, 수량, 단가, 금액, 부가세) Then  '숫자변환해주고 비교한다
               mUpdate = True : fpS.Cells(ID, f.pos("ERR", True, True)).Text = "1" '파일전역변수로 변경추가!t022717
               If util.drAT("일부완료", fpS.ColumnHeader.Cells(0, f.pos("PTYPE", True, True)).Text, False) > 0 Then OilUtil.F단위컬럼레코드(ID)
           End If
           GF_DISP(ID, True, True)
       End Sub


       ''' <summary>
       ''' Runs the amount/VAT recalculation first so that its VAT-included result can be passed to
       ''' the cursor move.
       ''' </summary>
       Private Sub 전표처리부가세포함Check()
           Dim SANG As Integer, ID As Integer, 코드2 As Integer
           Dim is부가세있음 As Boolean

           ID = fpS.ActiveRowIndex : SANG = fpS.Cells(ID, f.pos("SANG", True, True)).Value
           If SANG > 0 Then
               코드2 = ItemUT.ItemRead("코드2", SANG, False, False)
           End If
           전표처리부가세(is부가세있음)
           전표처리이동(is부가세있음)
       End Sub

   End Class
