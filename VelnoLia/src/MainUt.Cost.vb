Imports System.Math
Imports System.Data

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports dznet.dzni
Imports dznet.dzn2
Imports dznet.dzq3


Imports BarcodeLib


Partial Module MainUt

    ''' <summary>
    ''' Works out an age, a notional amount from a size text, and an item's cost price for sales and
    ''' inventory work. NAI compares the year and month-day parts of the birth value with those of
    ''' the virtual clock: with pWORK 1 it gives the year difference plus one, otherwise the full
    ''' age, one less until the month-day is reached. For a birth year 30 years before the clock
    ''' year that is 31 with pWORK 1, else 30 or 29. Q원가 picks the cost from the item's stored
    ''' prices, its FIFO value or the latest purchase row, and hands some cases to SUN_DANGA, which
    ''' adds branch stock and passes the filtered movement view to SUN_SUB.
    ''' </summary>
    Public Function NAI(ByVal cBIRTH As String, ByVal pWORK As Integer) As Integer 'pWORK 0 - 일자차이 1 - 사업년도포함  
        Dim dd_1 As String
        Dim cYY1, cYY2 As Integer
        dd_1 = DTOC4(x가상시계)

        If SUBS(cBIRTH, 6, 2) = padl("공백", 2, "0") Then
            NAI = 0
            Exit Function
        End If
        cYY1 = Val(SUBS(dd_1, 1, 4)) : cYY2 = Val(SUBS(cBIRTH, 1, 4))

        If pWORK = 1 Then
            NAI = cYY1 - cYY2 + 1
        ElseIf SUBS(dd_1, 6, 5) >= SUBS(cBIRTH, 6, 5) Then
            NAI = cYY1 - cYY2
        Else
            NAI = cYY1 - cYY2 - 1
        End If
    End Function
    '---------------------------------------------------------------------------------------------------
    '가상금액 = [대] * [중] * [소] / 12
    Public Function SAI(ByVal MGYU As String) As Decimal
        Dim i As Integer, MDAE As Integer, MJUNG As Integer, mSO As Integer

        ' The text is cut at three separators found in turn by drAT, and each piece before a
        ' separator becomes one factor; segments 10, 6 and 4 give 10 * 6 * 4 / 12 = 20.
        i = drAT("6Q", MGYU)
        MDAE = SUBS(MGYU, 1, i - 1)
        MGYU = SUBS(MGYU, i + 1, 10000000)
        i = drAT("7PT", MGYU)
        MJUNG = SUBS(MGYU, 1, i - 1)
        MGYU = SUBS(MGYU, i + 1, 10000000)
        i = drAT("A5S", MGYU)
        mSO = SUBS(MGYU, 1, i - 1)
        SAI = Val(MDAE) * Val(MJUNG) * Val(mSO) / 12
    End Function
    '---------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------원가 
    Public Function Q원가(ByVal oDatePrice As CDatePrice, ByVal MDATE As String, _
         ByVal MNO As Integer, ByVal MKIND As Integer, ByVal MITEMCODE As Integer, ByVal MEA As Decimal, ByVal MPRICE As Decimal, ByVal autokey As Integer, _
         Optional ByRef c최종매입처 As Integer = -1, Optional ByRef c최종매입일 As String = "") As Decimal


        Dim v_fifo As Decimal               '재고평가금액
        Dim v_sundanga As Decimal          '최종매입단가

        Dim dr As System.Data.DataRowView
        Dim k, v_GBN As Integer, K_list As Boolean, S As Decimal, L As Decimal, A_Price As Decimal
        Dim eg As Boolean

        Dim ST As String, AD As Decimal, AM As Integer, SM_NO As Integer, SM_EA As Decimal, M_CUST As Integer

        ' The year objects are set to MDATE first, so every table and view read below belongs to
        ' that date's year.
        oDatePrice.f연도객체지정(MDATE)
        K_list = False
        eg = False

        ' The item table's default view is searched by item code, and an unknown item costs 0.
        k = oDatePrice.dt품목.DefaultView.Find(MITEMCODE)
        If k > -1 Then
            dr = oDatePrice.dt품목.DefaultView.Item(k)
            v_GBN = dr.Item("GBN") : A_Price = dr.Item("ALLSUB")
            ' When svFWONGA2 is above 1 only FIFO is read, so S and L stay 0 in that mode.
            If svFWONGA2 > 1 Then
                v_fifo = NullToNum(dr.Item("FIFO")) '재고평가금액
            Else
                S = dr.Item("MEJANGGA") : L = dr.Item("MEJANGEA")
            End If
            dr = Nothing

        Else
            Q원가 = 0
            Exit Function
        End If


        ' GBN 99 marks a freight item: svFGANEE 1 or less makes its cost 0, and 4 makes it cost
        ' the passed-in MPRICE, as item code 0 always does.
        If v_GBN = 99 Then eg = True                '운임여부 ---------------------
        If eg And svFGANEE <= 1 Then Q원가 = 0 : Exit Function
        If MITEMCODE = 0 OrElse eg And svFGANEE = 4 Then
            Q원가 = MPRICE : Exit Function
        End If

        '---------------출고와 입고로 계산 시점-----------------------------------
        If svFWONGA2 <= 1 Or eg And svFGANEE = 3 Then '--단가

            ' The stored-price path returns S when svIG_OUTB is nonzero, otherwise L, S or ALLSUB
            ' as cfgFIG_OUTAB is 1, 2 or another value.
            If svIG_OUTB = 0 Then
                Select Case cfgFIG_OUTAB
                    Case 1
                        Q원가 = L
                    Case 2
                        Q원가 = S
                    Case Else
                        Q원가 = A_Price
                End Select
            Else
                Q원가 = S
            End If
            Exit Function                            '-----------------------------
        End If
        '-----------------
        If (svFWONGA2 = 3 Or svFWONGA2 = 4 Or svFWONGA2 = 5) _
            And ASCAN(New Integer() {1, 3, 19, 22}, MKIND) > -1 And MEA >= 0 Then
            ' In modes 3 to 5, kinds 1, 3, 19 and 22 with a quantity of zero or more are valued
            ' through SUN_DANGA.
            Q원가 = SUN_DANGA(oDatePrice, MDATE, MNO, MITEMCODE, MEA, MPRICE, autokey)
            Exit Function
        End If


        '----------------------------------------------------------------------------- 단가시점--------------- 최종매입단가 상품최종매입일
        c최종매입일 = "" : c최종매입처 = -1

        With oDatePrice.dv최종매입전표

            ' Mode 2 compares the full date YYMMDD with MDATE, and the other modes compare YYMM.
            If svFWONGA2 = 2 Then
                .RowFilter = " ITEMCODE = " & MITEMCODE & " and YYMMDD <= '" & MDATE & "'"
            Else
                .RowFilter = " ITEMCODE = " & MITEMCODE & " and YYMM <= '" & MDATE & "'"
            End If

            '-------
            For i As Integer = 0 To .Count - 1
                ' The first row that passes the skip test is taken, so the view's sort order
                ' decides which purchase counts; the outputs are set before the test, so they hold
                ' the last row seen even if every row is skipped.
                ST = .Item(i)("YYMMDD")
                SM_NO = .Item(i)("NO_SEQ") : AM = .Item(i)("GBN")
                SM_EA = .Item(i)("EA") : AD = .Item(i)("DANGA") : M_CUST = .Item(i)("BALEA")

                c최종매입일 = YEAR4(ST) : c최종매입처 = M_CUST

                ' Rows on MDATE numbered after MNO are skipped, and so are rows with quantity 0 or
                ' less in mode 2.
                If ST = MDATE And SM_NO > MNO Or svFWONGA2 = 2 And SM_EA <= 0 Then
                    Continue For
                End If

                c최종매입일 = YEAR4(ST) : c최종매입처 = M_CUST
                v_sundanga = AD : K_list = True : Exit For    '최종매입단가

            Next
        End With
        '-------

        If K_list = False Then
            ' With no usable purchase row, the FIFO value is used, and ALLSUB if that is 0.
            v_sundanga = v_fifo : If v_sundanga = 0 Then v_sundanga = A_Price
        End If

        Q원가 = v_sundanga
    End Function


    '역할 날짜 수량
    Public Function SUN_DANGA(ByVal oDatePrice As CDatePrice, ByVal MDATE As String, ByVal MNO As Integer, _
                              ByVal MITEMCODE As Integer, ByVal MEA As Decimal, ByVal MPRICE As Decimal, ByVal autokey As Integer) As Decimal
        Dim K As Integer, SM_STOCK As Decimal, SM_STOCK2 As Decimal
        Dim dr As System.Data.DataRowView, dv As System.Data.DataView


        ' A missing item starts with zero FIFO and lastsu instead of stopping.
        k = oDatePrice.dt품목.DefaultView.Find(MITEMCODE)
        If k > -1 Then
            dr = oDatePrice.dt품목.DefaultView.Item(k)
            SM_STOCK = NullToNum(dr.Item("FIFO"))
            SM_STOCK2 = NullToNum(dr.Item("lastsu"))
            dr = Nothing
        Else
            SM_STOCK = 0
            SM_STOCK2 = 0
        End If
        '-------------------------------------------------------------------------------------------------- 기존자료
        If svFJIJOM = 1 Then
            ' With svFJIJOM 1, the EA of every branch row is added, walking forward from the found
            ' row while ITEMCODE still matches.
            If oDatePrice.dt지점재고.Rows.Count > 0 Then
                dv = oDatePrice.dt지점재고.DefaultView
                K = dv.Find(MITEMCODE)
                If K > -1 Then
                    For i As Integer = K To dv.Count - 1
                        If dv.Item(i).Item("ITEMCODE") <> MITEMCODE Then Exit For
                        SM_STOCK = SM_STOCK + NullToNum(dv.Item(i).Item("EA"))
                    Next
                End If
                dv = Nothing
            End If
        End If
        '-------------------------------------------------------------------------------------------------- 기존자료
        With oDatePrice.dv입출고전표
            ' The movement view is limited to this item up to MDATE before SUN_SUB receives it
            ' with the starting stock.
            .RowFilter = " ITEMCODE = " & MITEMCODE & " and YYMMDD <= '" & MDATE & "'"
            SUN_DANGA = SUN_SUB(oDatePrice.dv입출고전표, SM_STOCK, SM_STOCK2, MDATE, MNO, MITEMCODE, MEA, autokey)
            '-----직전 재고로는 서브루틴
        End With
    End Function


End Module
