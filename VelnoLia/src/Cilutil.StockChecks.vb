Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.OleDb
Imports System.Math
Imports dbnet
Imports dznet
Imports JsonUT


Partial Public Class Cilutil

    ''' <summary>
    ''' Copies the slip header, the label texts, the grid and the field map from oTio onto a new
    ''' TGPR. It then returns whatever that object's F인쇄 returns. The two flags are passed through
    ''' unchanged.
    ''' </summary>
    Function TGPR인쇄(ByVal is입금전표 As Boolean, Optional ByVal is공거래표인쇄 As Boolean = False) As Boolean
        Dim oGPR As New TGPR
        oGPR.is입금전표 = is입금전표
        oGPR.is공거래표인쇄 = is공거래표인쇄

        oGPR.mDate = oTio.mDate
        oGPR.mJunNo = oTio.mJunNo
        oGPR.InWorkKind = oTio.InWorkKind
        oGPR.InWork = oTio.InWork
        oGPR.mCust = oTio.mCust
        oGPR.mCustName = oTio.mCustName
        oGPR.mJi = oTio.mJi
        oGPR.mJiName = oTio.mJiName
        oGPR.mSa = oTio.mSa
        oGPR.mSaName = oTio.mSaName
        oGPR.f = oTio.f
        oGPR.FpS전표 = oTio.fpS
        ' The label values are passed as their displayed Text, not as numbers.
        oGPR.lb사원 = oTio.lb사원.Text
        oGPR.lb부가세값 = oTio.lb부가세값.Text
        oGPR.lb잔액값 = oTio.lb잔액값.Text
        oGPR.lb전잔액값 = oTio.lb전잔액값.Text
        oGPR.lb입금액값 = oTio.lb입금액값.Text
        oGPR.lb출고액값 = oTio.lb출고액값.Text
        oGPR.RSUMEXEA = oTio.RSUMEXEA

        oGPR.p주문번호 = oTio.tb주문번호.Text
        oGPR.p대표비고1 = oTio.tb비고1.Text
        oGPR.p대표비고2 = oTio.tb비고2.Text

        oGPR.p거래처공급률 = oTio.p거래처공급률
        oGPR.p거래처판매율 = oTio.p거래처판매율

        oGPR.is확인인쇄 = oTio.is확인인쇄

        ' The result of F창제목(True) on the sheet becomes the slip's p거래광고문.
        oGPR.p거래광고문 = oTio.F창제목(True)
        Return oGPR.F인쇄

    End Function


    ''' <summary>
    ''' Runs in two passes. The first pass only looks for any row with 구분 2, 4 or 23, so the
    ''' database is opened only when such a row exists. The second pass compares each such row's 입고
    ''' cell with the item's 매입단가 and stops at the first row that is higher. An empty grid returns
    ''' True.
    ''' </summary>
    Function F입고가초과구매검사() As Boolean
        Dim 전표구분, i, 품목코드 As Integer
        Dim 전표입고가, 매입단가 As Decimal
        Dim is입고포함 As Boolean
        Dim oConn As OleDbConnection
        ' F입력행수 gives the number of logical entries and F입력첫행 gives each entry's grid row. In 전체입력
        ' mode each entry spans two grid rows and is read from the even one.
        For i = 0 To F입력행수() - 1
            전표구분 = CInt(oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("구분", True, True)).Value)
            If 전표구분 = 2 Or 전표구분 = 4 Or 전표구분 = 23 Then
                is입고포함 = True
                Exit For
            End If
        Next
        If is입고포함 = False Then
            Return True
        End If
        ' One connection serves every lookup in the loop and is closed on both return paths.
        oConn = New OleDbConnection(ConnStr)
        oConn.Open()
        For i = 0 To F입력행수() - 1
            전표구분 = CInt(oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("구분", True, True)).Value)
            품목코드 = CInt(oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("품목코드", True, True)).Value)
            전표입고가 = CDec(oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("입고", True, True)).Value)
            ' Rows whose 품목코드 is 0 or below are skipped even when the 구분 matches.
            If 품목코드 > 0 AndAlso (전표구분 = 2 Or 전표구분 = 4 Or 전표구분 = 23) Then
                매입단가 = ItemReadFast(oConn, "매입단가", 품목코드, True, False)
                ' Only a strictly higher value fails. For example, 입고 1,200 against a 매입단가 of
                ' 1,000 stops the check, while 1,000 against 1,000 passes.
                If 전표입고가 > 매입단가 Then
                    MsgBox(PSTR(i + 1) & "행 [" & ItemReadFast(oConn, "품목명", 품목코드, False, False) & VBCR & _
                        "]의" & ItemReadFast(oConn, "", 품목코드, False, False) & VBCR & _
                        "매입단가(" & TRA(매입단가, xxPICPR), MsgBoxStyle.Critical, "경고!")
                    oConn.Close()
                    Return False
                End If
            End If
        Next
        oConn.Close()
        Return True
    End Function

    ''' <summary>
    ''' Builds a net change per item in three parallel lists. Stored slip quantities are added back
    ''' and current grid quantities are subtracted, then each net is added to live stock and tested
    ''' below zero. A p품목코드 above 0 limits the check to that one item.
    ''' </summary>
    Function F재고부족검사(Optional ByVal p품목코드 As Integer = 0, Optional ByVal is경고 As Boolean = True) As Boolean
        Dim al품목들, al품목수량, al구분 As ArrayList
        Dim 전표수량, p품목재고 As Decimal
        Dim i, 전표구분, 품목코드, p품목IDX, 입고처코드 As Integer
        Dim is대상, is부족 As Boolean
        al품목들 = New ArrayList
        al품목수량 = New ArrayList
        al구분 = New ArrayList

        ' Each al원본전표 entry is read positionally: 1 is 구분, 4 is 품목코드, 5 is 입고처 and 6 is the
        ' quantity.
        For i = 0 To oTio.al원본전표.Count - 1
            전표구분 = CInt(oTio.al원본전표(i)(1))
            품목코드 = CInt(oTio.al원본전표(i)(4))
            입고처코드 = CInt(oTio.al원본전표(i)(5))
            전표수량 = CDec(oTio.al원본전표(i)(6))

            is대상 = True '대상여부 설정
            If p품목코드 > 0 Then
                If p품목코드 <> 품목코드 Then
                    is대상 = False
                End If
            End If
            ' Entries with 입고처 99 are excluded in both passes.
            If is대상 = True AndAlso 입고처코드 <> 99 Then
                If ASCAN({1, 3, 17, 18, 19, 22, 26}, 전표구분) > -1 Then
                    ' The lists stay aligned by index. al구분 keeps the 구분 of the first entry seen
                    ' for an item, and that value later chooses which stock source is checked.
                    p품목IDX = al품목들.IndexOf(품목코드)
                    If p품목IDX = -1 Then
                        al품목들.Add(품목코드)
                        al품목수량.Add(전표수량)
                        al구분.Add(전표구분)
                    Else
                        ' Worked example: a stored quantity of 5, a grid quantity of 8 and stock
                        ' of 2 give a net of 5 − 8 = −3. Then −3 + 2 = −1, which is a shortage.
                        al품목수량(p품목IDX) += 전표수량
                    End If
                End If
            End If
        Next

        For i = 0 To F입력행수() - 1
            전표구분 = oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("구분", True, True)).Value
            품목코드 = oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("품목코드", True, True)).Value
            입고처코드 = oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("입고처", True, True)).Value

            ' In 전체입력 mode the numeric 출고 cell is used. Otherwise the 수량 cell's text is parsed
            ' with drVAL.
            If oTio.is전체입력 = True Then
                전표수량 = oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("출고", True, True)).Value
            Else
                전표수량 = drVAL(oTio.fpS.Cells(F입력첫행(i), oTio.f.pos("수량", True, True)).Text, True)
            End If

            is대상 = True '대상여부 설정
            If p품목코드 > 0 Then
                If p품목코드 <> 품목코드 Then
                    is대상 = False
                End If
            End If
            If is대상 = True AndAlso 입고처코드 <> 99 AndAlso 품목코드 > 0 Then
                If ASCAN({1, 3, 17, 18, 19, 22, 26}, 전표구분) > -1 Then
                    p품목IDX = al품목들.IndexOf(품목코드)
                    If p품목IDX = -1 Then
                        al품목들.Add(품목코드)
                        ' An item first seen in the grid is stored negated, so later rows for it
                        ' keep subtracting.
                        al품목수량.Add(-전표수량)
                        al구분.Add(전표구분)
                    Else
                        al품목수량(p품목IDX) -= 전표수량
                    End If
                End If
            End If
        Next

        For i = 0 To al품목들.Count - 1
            전표구분 = al구분(i)
            품목코드 = al품목들(i)
            전표수량 = CDec(al품목수량(i))
            ' 구분 1, 3 and 17 test element 1 of C본사재고.F본사재고. 구분 18, 19, 22 and 26 test element 1 of
            ' JIG_JEGO for the slip's mCust.
            Select Case 전표구분
                Case 1, 3, 17
                    p품목재고 = C본사재고.F본사재고(False, 품목코드, -1, False)(1)
                    If 전표수량 + p품목재고 < 0 Then
                        is부족 = True
                    End If
                Case 18, 19, 22, 26
                    ' In this branch a connection is opened and closed once per item.
                    Dim oConn As New OleDbConnection(ConnStr)
                    oConn.Open()
                    p품목재고 = ItemUT.JIG_JEGO(oConn, 품목코드, New Integer() {oTio.mCust}, "")(1)
                    oConn.Close()
                    If 전표수량 + p품목재고 < 0 Then
                        is부족 = True
                    End If
            End Select
            ' The first short item ends the check with False. is경고 only selects which message is
            ' shown.
            If is부족 = True Then
                If is경고 = True Then
                    MsgBox("IDX행: 전표재고 부족!" & VBCRLF & _
                    "백엔드 품목재고: " & TRA(p품목재고, xxPICEA), MsgBoxStyle.Information)
                Else
                    MsgBox("[" + ItemRead("품목명", 품목코드, False, False) + VBCR + _
                        "]의" + ItemRead("", 품목코드, False, False) + VBCR + _
                        ")보다 재고(" + TRA(p품목재고, xxPICEA), MsgBoxStyle.Critical, "경고!")
                End If
                Return False
            End If
        Next
        ' Reached when no item's net plus stock falls below zero, including when no row qualifies.
        Return True
    End Function

    ''' <summary>
    ''' Each entry spans two grid rows in 전체입력 mode, so the logical count is half of RowCount.
    ''' </summary>
    Private Function F입력행수() As Integer
        If oTio.is전체입력 = True Then
            Return oTio.fpS.RowCount / 2
        Else
            Return oTio.fpS.RowCount
        End If
    End Function

    ''' <summary>
    ''' Maps entry a to its first grid row. For example, entry 3 maps to row 6 in 전체입력 mode and to
    ''' row 3 otherwise.
    ''' </summary>
    Private Function F입력첫행(ByVal a As Integer) As Integer
        If oTio.is전체입력 = True Then
            Return a * 2
        Else
            Return a
        End If
    End Function
    ''' <summary>
    ''' Maps entry a to its second grid row, so entry 3 maps to row 7 in 전체입력 mode. In the other
    ''' mode it gives the same row as F입력첫행.
    ''' </summary>
    Private Function F입력둘째행(ByVal a As Integer) As Integer
        If oTio.is전체입력 = True Then
            Return (a * 2) + 1
        Else
            Return a
        End If
    End Function
End Class
