Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.util

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Taken from the first checked row and used as the CUST_CODE and ADDR003 parameter in the
    ''' lookups below; as a field it keeps its value between calls.
    ''' </summary>
    Dim F사원번호 As Integer
    Dim F공급가액 As Decimal
    Dim F세액 As Decimal
    Dim F총금액 As Decimal
    Dim F면세금액 As Decimal
    Dim FP유틸 As fp유틸
    Dim FP유틸DB As fp유틸

    Public Function F복수선택1건외발행(ByVal ParamConn As OleDb.OleDbConnection) As Boolean
        Dim A As Integer
        Dim XXA() As String

        Dim 현재번호 As Integer
        Dim 첫줄 As Boolean
        Dim 품목 As String
        Dim 지출명 As String
        Dim 증빙명 As String

        Dim SAUP정식 As Integer

        Dim 공급가액, 세액, 총금액 As Decimal
        Dim 행 As Integer
        Const dbug = False

        ' dbug is a constant False, so the Else branch always runs and 행 always holds the new
        ' FpsDB row index before the unconditional writes that follow it.
        If dbug Then
        Else
            첫줄 = True
            증빙명 = ""
            품목 = ""
            SAUP정식 = 0
            ' The Decimal locals start at 0, so the sums cover only checked rows; after the loop
            ' 현재번호 is the last checked row, or 0 when none is checked, in which case row 0
            ' supplies the copied fields and the sums stay 0.
            For 행 = 0 To FpS.RowCount - 1
                If FpS.Cells(행, 0).Value = True Then
                    공급가액 = 공급가액 + drVAL(FpS.Cells(행, FP유틸.pos("공급가액", True, True)).Text, True)
                    세액 = 세액 + drVAL(FpS.Cells(행, FP유틸.pos("세금액", True, True)).Text, True)
                    총금액 = 총금액 + drVAL(FpS.Cells(행, FP유틸.pos("총금액", True, True)).Text, True)

                    현재번호 = 행
                    ' Only the first checked row sets the F fields, A, 증빙명 and the starting 품목.
                    If 첫줄 Then
                        첫줄 = False
                        F사원번호 = FpS.Cells(현재번호, FP유틸.pos("사원번호", True, True)).Value
                        F공급가액 = 0
                        F세액 = 0
                        F면세금액 = drVAL(FpS.Cells(현재번호, FP유틸.pos("면세금액", True, True)).Text, True)
                        F총금액 = drVAL(FpS.Cells(현재번호, FP유틸.pos("총금액", True, True)).Text, True)
                        A = FpS.Cells(현재번호, FP유틸.pos("출장증빙", True, True)).Value

                        증빙명 = FpS.Cells(현재번호, FP유틸.pos("증빙종류", True, True)).Text
                        품목 = FpS.Cells(현재번호, FP유틸.pos("품목명", True, True)).Text
                    Else
                        ' Keeps the item name that compares greatest, so with 식대 and 교통비 selected
                        ' the larger of the two survives for the 외 summary.
                        If 품목 < FpS.Cells(현재번호, FP유틸.pos("품목명", True, True)).Text Then
                            품목 = FpS.Cells(현재번호, FP유틸.pos("품목명", True, True)).Text
                        End If
                    End If
                End If
            Next

            Me.FpsDB.RowCount += 1
            행 = FpsDB.RowCount - 1
            FpsDB.Cells(행, FP유틸DB.pos("삽입", True, True)).Value = True
            ' Supplier code, name and owners all come from the last checked row's 출장처.
            SAUP정식 = drVAL(FpS.Cells(현재번호, FP유틸.pos("출장처", True, True)).Text, True)

            FpsDB.Cells(행, FP유틸DB.pos("지출처", True, True)).Text = sv공급자대체("FAC_CODE", "", "", False, SAUP정식)

            지출명 = sv공급자대체("FAC_MYUNG", "", "", False, SAUP정식)
            ' With no supplier name, the trimmed FIRM_SANGHO setting is used instead.
            If 지출명 = "" Then 지출명 = cfgRead("FIRM_SANGHO", "", "").Trim


            FpsDB.Cells(행, FP유틸DB.pos("지출명", True, True)).Text = 지출명
            FpsDB.Cells(행, FP유틸DB.pos("지출명2", True, True)).Text = sv공급자대체("OWNER_NAME1", "", "", False, SAUP정식)
            FpsDB.Cells(행, FP유틸DB.pos("지출명3", True, True)).Text = sv공급자대체("OWNER_NAME2", "", "", False, SAUP정식)
            FpsDB.Cells(행, FP유틸DB.pos("사원번호", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("사원번호", True, True)).Text
            FpsDB.Cells(행, FP유틸DB.pos("품목", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("품목", True, True)).Text
            ' For example 증빙명 카드 and 품목 식대 give 카드 외 식대.
            FpsDB.Cells(행, FP유틸DB.pos("적요", True, True)).Text = 증빙명 + " 외 " + 품목
            FpsDB.Cells(행, FP유틸DB.pos("비고", True, True)).Text = ""
            FpsDB.Cells(행, FP유틸DB.pos("기준", True, True)).Text = util.drVAL(FpS.Cells(현재번호, FP유틸.pos("기준", True, True)).Text, True)
            FpsDB.Cells(행, FP유틸DB.pos("과세", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("과세", True, True)).Text
            FpsDB.Cells(행, FP유틸DB.pos("결재자", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("결재자", True, True)).Text
            FpsDB.Cells(행, FP유틸DB.pos("출장ID", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("출장ID", True, True)).Text
            FpsDB.Cells(행, FP유틸DB.pos("구분", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("구분", True, True)).Text

        End If

        FpsDB.Cells(행, FP유틸DB.pos("사용일", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("사용일", True, True)).Text
        ' This 세액 value is replaced at the later 세액 write, which stores the summed tax.
        FpsDB.Cells(행, FP유틸DB.pos("세액", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("세금계산서", True, True)).Text
        FpsDB.Cells(행, FP유틸DB.pos("부서", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("부서", True, True)).Text


        If ck작성일지정.Checked = True Then
            FpsDB.Cells(행, FP유틸DB.pos("발행일", True, True)).Text = util.DTOC4(dt발행일.Value, False)
        Else
            ' A trimmed value of 21 characters, such as two 10-character dates joined by one
            ' separator, is cut from position 12 onward; any other length keeps its first 10
            ' characters.
            If FpS.Cells(현재번호, FP유틸.pos("사용일", True, True)).Text.Trim.Length = 21 Then
                FpsDB.Cells(행, FP유틸DB.pos("발행일", True, True)).Text = util.SUBS(FpS.Cells(현재번호, FP유틸.pos("사용일", True, True)).Text, 12, 10000000)
            Else
                FpsDB.Cells(행, FP유틸DB.pos("발행일", True, True)).Text = util.drLEFT(FpS.Cells(현재번호, FP유틸.pos("사용일", True, True)).Text, 10)
            End If
        End If

        FpsDB.Cells(행, FP유틸DB.pos("공급가액", True, True)).Text = TRG(공급가액, xxPICGUM)

        FpsDB.Cells(행, FP유틸DB.pos("세액", True, True)).Text = TRG(세액, xxPICGUM)
        FpsDB.Cells(행, FP유틸DB.pos("합계금액", True, True)).Text = TRG(총금액, xxPICGUM)


        FpsDB.Cells(행, FP유틸DB.pos("거래처", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("거래처", True, True)).Text

        ' All three lookups pass F사원번호 as the query parameter, so they describe the first checked
        ' row's 사원번호.
        FpsDB.Cells(행, FP유틸DB.pos("사업자번호", True, True)).Text = DBUtil.GuraeReadFast(ParamConn, "SELECT CUST_NOMBER1 from CUST_MAIN  where CUST_CODE=?", F사원번호, False, False)
        FpsDB.Cells(행, FP유틸DB.pos("대표", True, True)).Text = DBUtil.GuraeReadFast(ParamConn, "SELECT CUST_OWNER from CUST_MAIN where CUST_CODE=?", F사원번호, False, False)
        FpsDB.Cells(행, FP유틸DB.pos("주소", True, True)).Text = DBUtil.GuraeReadFast(ParamConn, "SELECT  rtrim(ADDR002) FROM CUST_ADDR WHERE   ADDR003 =  ?", F사원번호, False, False)

        ' Splits on single spaces; ReDim Preserve then forces exactly six slots, leaving missing
        ' words as Nothing and dropping any beyond the sixth.
        XXA = Split(FpS.Cells(현재번호, FP유틸.pos("적요", True, True)).Text, " ")

        ReDim Preserve XXA(5)
        ' Slot 2 is skipped: for A B C D E F, 적요3 gets D, 적요4 gets E and 연결증빙 gets F.
        FpsDB.Cells(행, FP유틸DB.pos("적요1", True, True)).Text = XXA(0)
        FpsDB.Cells(행, FP유틸DB.pos("적요2", True, True)).Text = XXA(1)
        FpsDB.Cells(행, FP유틸DB.pos("적요3", True, True)).Text = XXA(3)
        FpsDB.Cells(행, FP유틸DB.pos("적요4", True, True)).Text = XXA(4)
        FpsDB.Cells(행, FP유틸DB.pos("연결증빙", True, True)).Text = XXA(5)
        FpsDB.Cells(행, FP유틸DB.pos("거래ID", True, True)).Text = ""

        FpsDB.Cells(행, FP유틸DB.pos("출장증빙", True, True)).Text = CStr(A)
        FpsDB.Cells(행, FP유틸DB.pos("출장일지사원번호", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("사원번호", True, True)).Value
        FpsDB.Cells(행, FP유틸DB.pos("관리번호", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("관리번호", True, True)).Text
        FpsDB.Cells(행, FP유틸DB.pos("JOBCODE", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("JOBCODE", True, True)).Text
        FpsDB.Cells(행, FP유틸DB.pos("JOBCODE명", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("JOBCODE명", True, True)).Text
        ' The employee name, two spaces and the 품목 already written to this FpsDB row.
        If Me.ck사원별집계.Checked Then FpsDB.Cells(행, FP유틸DB.pos("사원별품목", True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("사원명", True, True)).Text & "  " & FpsDB.Cells(행, FP유틸DB.pos("품목", True, True)).Text
        If Me.ck작성일지정.Checked Then
            FpsDB.Cells(행, FP유틸DB.pos("작성일자" & PSTR(1), True, True)).Text = util.DTOC4(dt발행일.Value, False)
        Else
            ' Same date rule as 발행일, applied to the last checked row's 작성일자.
            If FpS.Cells(현재번호, FP유틸.pos("작성일자", True, True)).Text.Trim.Length = 21 Then
                FpsDB.Cells(행, FP유틸DB.pos("작성일자" & PSTR(1), True, True)).Text = util.SUBS(FpS.Cells(현재번호, FP유틸.pos("작성일자", True, True)).Text, 12, 10000000)
            Else
                FpsDB.Cells(행, FP유틸DB.pos("작성일자" & PSTR(1), True, True)).Text = util.drLEFT(FpS.Cells(현재번호, FP유틸.pos("작성일자", True, True)).Text, 10)
            End If
        End If
        ' A slip number without @ gets one appended, so 1234 becomes 1234@, and the stored value
        ' always contains @.
        If drAT("@", FpS.Cells(현재번호, FP유틸.pos("작성전표번호", True, True)).Text, False) > 0 Then
            FpsDB.Cells(행, FP유틸DB.pos("작성전표번호" & PSTR(1), True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("작성전표번호", True, True)).Text
        Else
            FpsDB.Cells(행, FP유틸DB.pos("작성전표번호" & PSTR(1), True, True)).Text = FpS.Cells(현재번호, FP유틸.pos("작성전표번호", True, True)).Text & "@"

        End If
        FpsDB.Cells(행, FP유틸DB.pos("출장알림번호" & PSTR(1), True, True)).Text = ""
        ' F공급가액 and F세액 are reset to 0 when a checked row is found, so these two columns receive
        ' that zero formatted with xxPICEA.
        FpsDB.Cells(행, FP유틸DB.pos("면세금액" & PSTR(1), True, True)).Text = TRG(F공급가액, xxPICEA)
        FpsDB.Cells(행, FP유틸DB.pos("부가세" & PSTR(1), True, True)).Text = TRG(F세액, xxPICEA)
        ' These receive the summed supply and tax amounts, the same values written to 공급가액 and 세액.
        FpsDB.Cells(행, FP유틸DB.pos("일반금액" & PSTR(1), True, True)).Text = TRG(공급가액, xxPICGUM)
        FpsDB.Cells(행, FP유틸DB.pos("가지급금액" & PSTR(1), True, True)).Text = TRG(세액, xxPICGUM)


        ' Every path that reaches here returns True; errors from the lookups or cell access
        ' propagate as exceptions.
        Return True
    End Function
End Class
