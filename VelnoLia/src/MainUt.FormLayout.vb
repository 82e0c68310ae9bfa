Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports AxLGUBASEOPENAPILib
Partial Module MainUt

    ''' <summary>
    ''' Reads one packed font setting and applies its parts to fixed cells of a printed form, so the
    ''' cell coordinates below must match the sheet layout of the chosen form.
    ''' </summary>
    Public Sub F견적서청구서폰트(ByVal fpS As FarPoint.Win.Spread.SheetView, ByVal p양식 As Integer, Optional ByVal is을지 As Boolean = False)
		
		Dim nValue, lnValue, mnValue, rnValue, trnValue, hnValue As String 'fontname
        Dim tnSize, trnValue2 As String 'fontname
        Dim cKey, cCat As String
		Dim fnSize As Font
		Dim flnSize As Font
		Dim fmnSize As Font
		Dim frnSize As Font
		Dim ftrnSize As Font
		Dim fsSize As Font
		Dim fsmSize As Font
		
		cKey = "견적폰트"
		cCat = "견PRT"
		trnValue2 = cfgRead(cCat, cKey, "")
		' When nothing is stored under the key, the key text itself is cut into the slices below.
		If trnValue2 = "" Then trnValue2 = cKey
		
        ' The setting holds seven 30-character slots taken at offsets 1, 31, 61, 91, 121, 151 and
        ' 181; each slot is turned into a Font separately.
        nValue = SUBS(trnValue2, 1, 30)
        lnValue = SUBS(trnValue2, 31, 30)
        mnValue = SUBS(trnValue2, 61, 30)
        rnValue = SUBS(trnValue2, 91, 30)
        trnValue = SUBS(trnValue2, 121, 30)
        hnValue = SUBS(trnValue2, 151, 30)
        tnSize = SUBS(trnValue2, 181, 30)
		
        ' Every slot goes through F폰트변환 with the same gNAME and cFTYP, so all seven fonts are
        ' built before any cell is touched, even those the chosen layout never uses.
        fnSize = F폰트변환(nValue, gNAME, cFTYP)
        flnSize = F폰트변환(lnValue, gNAME, cFTYP)
        fmnSize = F폰트변환(mnValue, gNAME, cFTYP)
        frnSize = F폰트변환(rnValue, gNAME, cFTYP)
        ftrnSize = F폰트변환(trnValue, gNAME, cFTYP)
		
        fsSize = F폰트변환(hnValue, gNAME, cFTYP)
		
        fsmSize = F폰트변환(tnSize, gNAME, cFTYP)
        
        ' p양식 selects the layout: 1 statement, 2 quote, 3 shipping order or receipt, and any other
        ' value falls to the invoice layout.
        Select Case p양식
            Case 1 '거래명세서
                '받는사람
                fpS.Cells(3, 0).Font = flnSize
                fpS.Cells(6, 0).Font = frnSize
                fpS.Cells(7, 0).Font = fmnSize
                fpS.Cells(2, 0).Font = fsSize
                fpS.Cells(2, 3).Font = fsSize
            Case 2  '견적서 _ 을지 출력
                ' The second sheet of a quote only gets the cells at (31,1) and (0,0); every other
                ' cell keeps its existing font.
                If is을지 = True Then
                    fpS.Cells(31, 1).Font = ftrnSize
                    fpS.Cells(0, 0).Font = fsSize
                Else '견적서
                    '받는사람
                    fpS.Cells(3, 0).Font = flnSize
                    fpS.Cells(4, 0).Font = fsmSize
                    fpS.Cells(4, 2).Font = fsmSize
                    fpS.Cells(5, 0).Font = fsmSize
                    fpS.Cells(5, 2).Font = fsmSize
                    fpS.Cells(6, 0).Font = fmnSize
                    fpS.Cells(6, 2).Font = fmnSize
                    fpS.Cells(7, 0).Font = frnSize
                    fpS.Cells(31, 1).Font = ftrnSize
                    fpS.Cells(2, 0).Font = fsSize
                    
                    ' Column 8 of rows 4 to 7 and column 11 of rows 4, 6 and 7 all take the first
                    ' slot's font.
                    For i As Integer = 4 To 7
                        fpS.Cells(i, 8).Font = fnSize
                    Next
                    fpS.Cells(4, 11).Font = fnSize
                    fpS.Cells(6, 11).Font = fnSize
                    fpS.Cells(7, 11).Font = fnSize
                End If
                
            Case 3 '출하지시서,입금표
                fpS.Cells(3, 0).Font = flnSize
                ' Unlike the quote and invoice layouts, row 4 here uses the sixth slot rather than
                ' the seventh.
                fpS.Cells(4, 0).Font = fsSize
                fpS.Cells(5, 0).Font = fmnSize
                fpS.Cells(6, 0).Font = frnSize
                fpS.Cells(7, 0).Font = frnSize
                
                fpS.Cells(2, 0).Font = fsSize
                fpS.Cells(2, 6).Font = fsSize
                For i As Integer = 4 To 7
                    fpS.Cells(i, 8).Font = fnSize
                Next
                fpS.Cells(4, 11).Font = fnSize
                fpS.Cells(6, 11).Font = fnSize
                fpS.Cells(7, 11).Font = fnSize
            Case Else '4 invoice
                
                fpS.Cells(3, 0).Font = flnSize
                fpS.Cells(4, 0).Font = fsmSize
                fpS.Cells(5, 0).Font = fsmSize
                fpS.Cells(6, 0).Font = fmnSize
                fpS.Cells(7, 0).Font = frnSize
                fpS.Cells(2, 4).Font = fsSize
                
        End Select
        
		
	End Sub
	
	''' <summary>
	''' Splits a piece count into full boxes and loose pieces, formatted through the Dr_Web
	''' instance; counts are returned through retBoxUnit and retEa.
	''' </summary>
	Public Function Ea2Box(ByVal oDr As Dr_Web, ByVal BoxUnit As Decimal, ByVal nEa As Decimal, Optional ByVal is입수표시 As Boolean = True, Optional ByRef retBoxUnit As Decimal = 0, Optional ByRef retEa As Decimal = 0) As String
		Dim nBoxUnit As Integer
		Ea2Box = ""
		' A zero box size gives zero boxes, so every piece is counted as loose and no division by
		' zero occurs.
		If BoxUnit = 0 Then
			nBoxUnit = 0
		Else
			' Boxes come from the absolute count, so negative quantities are split the same way
			' and the sign is restored below; a quotient past Integer range raises an overflow on
			' assignment.
			nBoxUnit = Int(ABS(nEa) / BoxUnit)
		End If
		
		If is입수표시 = True Then
            ' The box size suffix is built first and appended after the count text, e.g. box size
            ' 12 adds "/12\".
            Ea2Box = "/" & oDr.TRA(BoxUnit, oDr.xxPICEA, "").Trim & "\"
		End If
		
		If nEa < 0 Then GoTo L0
		
		retBoxUnit = nBoxUnit
		retEa = nEa - nBoxUnit * BoxUnit
        ' For 30 pieces and box size 12: 2 boxes, 30 - 24 = 6 loose, giving the boxes formatted to
        ' width 4, then "x", then 6, then the suffix.
        Ea2Box = drSTR(nBoxUnit, 4) & "x" & oDr.TRA(retEa, oDr.xxPICEA, "").Trim & Ea2Box
		Exit Function
L0: '
		retBoxUnit = -1 * nBoxUnit
		' For -30 pieces and box size 12: retBoxUnit is -2 and retEa is -(30 - 24) = -6, and the
		' separator becomes "-".
		retEa = -(ABS(nEa) - nBoxUnit * BoxUnit)
        Ea2Box = drSTR(-1 * nBoxUnit, 4) & "-" & oDr.TRA(retEa, oDr.xxPICEA, "").Trim & Ea2Box
	End Function
	
	''' <summary>
	''' Same split without a Dr_Web instance, using a width of 5 for the box count; is박스만표시 returns
	''' only the trimmed box count.
	''' </summary>
	Public Function Ea2Box(ByVal BoxUnit As Decimal, ByVal nEa As Decimal, Optional ByVal is입수표시 As Boolean = True, Optional ByRef retBoxUnit As Decimal = 0, Optional ByRef retEa As Decimal = 0, Optional ByVal is박스만표시 As Boolean = False) As String
		Dim nBoxUnit As Integer
		Dim n잔량 As Decimal
		Ea2Box = ""
		If BoxUnit = 0 Then
			nBoxUnit = 0
		Else
			nBoxUnit = Int(ABS(nEa) / BoxUnit)
		End If
		
		If is입수표시 = True Then
			Ea2Box = "/" & TRA(BoxUnit, xxPICEA).Trim & "\"
		End If
		
		If nEa < 0 Then GoTo L0
		' Loose pieces are what remains after whole boxes, so they stay below the box size when it
		' is positive.
		n잔량 = nEa - nBoxUnit * BoxUnit
		retBoxUnit = nBoxUnit
		retEa = n잔량
		If is박스만표시 = True Then
			Ea2Box = drSTR(nBoxUnit, 5).Trim
			Exit Function
		End If
		
		Ea2Box = drSTR(nBoxUnit, 5) & "x" & TRA(n잔량, xxPICEA).Trim & Ea2Box
		
		Exit Function
L0: '
		' Remainder is taken from the absolute count and negated into retEa, so -30 with box size
		' 12 returns -2 boxes and -6 pieces.
		n잔량 = ABS(nEa) - nBoxUnit * BoxUnit
        retBoxUnit = -nBoxUnit
        retEa = -n잔량
		If is박스만표시 = True Then
			Ea2Box = drSTR(-nBoxUnit, 5).Trim
			Exit Function
		End If
		Ea2Box = drSTR(-nBoxUnit, 5) & "-" & TRA(-n잔량, xxPICEA).Trim & Ea2Box
		
		
	End Function
	
    Public Function F폼위치(ByVal f As System.Windows.Forms.Form, ByVal nTop As Integer, ByVal nLeft As Integer) As Boolean
		
		'mdi child창 loacations
		If nLeft < 0 Or nTop < 0 Then
			f.Location = New System.Drawing.Point(0, 0)
		Else
			f.Location = New System.Drawing.Point(nLeft, nTop)
		End If
    End Function
    Public Function F폼조정(ByVal f As System.Windows.Forms.Form, ByVal nTop As Integer, ByVal nLeft As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Boolean
		
		Dim nMaxTop As Integer
		Dim nMaxXeft As Integer
        Dim nMDI폼W, nMDI폼H As Integer

        ' Without the main form there is no area to size against, so nothing is changed.
        If IsNothing(n메인폼) = True Then
            Return False
        End If


        ' Usable area is the main form size less 29 wide and 145 high; a 1280x1024 main form gives
        ' 1251x879.
        nMDI폼W = n메인폼.Width - 29
        nMDI폼H = n메인폼.Height - 145
        ' A width or height under 50 is treated as unset and the form fills the whole area.
        If nHeight < 50 Or nWidth < 50 Then
            f.Size = New System.Drawing.Size(nMDI폼W, nMDI폼H)
        Else
            If f.IsMdiChild = True Then
                ' An MDI child larger than the area in either dimension is reset to the full area
                ' in both dimensions, not clipped per axis.
                If nMDI폼W < nWidth Or nMDI폼H < nHeight Then
                    f.Size = New System.Drawing.Size(nMDI폼W, nMDI폼H)
                Else
                    f.Size = New System.Drawing.Size(nWidth, nHeight)
                End If
            Else
                f.Size = New System.Drawing.Size(nWidth, nHeight)
            End If
        End If
		'mdi child창 loacations
        If nMDI폼W - 20 < nLeft Or nMDI폼H - 20 < nTop Or nLeft < 0 Or nTop < 0 Then
            f.Location = New System.Drawing.Point(0, 0)
        Else
            f.Location = New System.Drawing.Point(nLeft, nTop)
        End If

        nMaxXeft = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        nMaxTop = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

        Return True

	End Function

    ''' <summary>
    ''' Sizes and places a form against all monitors; is위치only skips resizing and only sets the
    ''' location.
    ''' </summary>
    Public Function F폼조정_독립(ByVal f As System.Windows.Forms.Form, ByVal nTop As Integer, ByVal nLeft As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, Optional ByVal is위치only As Boolean = False) As Boolean

        Dim nMDI폼W, nMDI폼H As Integer


        ' With the multi-monitor setting at 0, MDI children use the single main-form rules
        ' instead.
        If cfg숫자(CATinfo, "다중모니", "") = 0 AndAlso f.IsMdiChild = True Then
            Return F폼조정(f, nTop, nLeft, nWidth, nHeight)
        End If

        If IsNothing(n메인폼) = True Then
            Return False
        End If

        ' Width is the sum of all working areas and height is the smallest one; 1920x1040 plus
        ' 1280x984 gives 3200x984.
        Dim screens = System.Windows.Forms.Screen.AllScreens
        nMDI폼W = 0
        For i = 0 To screens.GetUpperBound(0)
            nMDI폼W += screens(i).WorkingArea.Width
        Next
        nMDI폼H = screens(0).WorkingArea.Height
        For i = 0 To screens.GetUpperBound(0)
            If screens(i).WorkingArea.Height < nMDI폼H Then nMDI폼H = screens(i).WorkingArea.Height
        Next

        If is위치only = False Then
            ' Small or oversized requests jump past resizing, so the form keeps its current size
            ' rather than being enlarged, but is still positioned.
            If nHeight < 50 Or nWidth < 50 Then GoTo L1
            If f.IsMdiChild = True Then
                If nMDI폼W < nWidth Or nMDI폼H < nHeight Then GoTo L1 'MDI창 사이즈 변경하지 않음.
            End If
            f.Size = New System.Drawing.Size(nWidth, nHeight)
            'mdi child창 loacations
        End If
L1: '
        If F독립폼유효XY(nLeft, nTop) = False Then
            f.Location = New System.Drawing.Point(0, 0)
        Else
            f.Location = New System.Drawing.Point(nLeft, nTop)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Returns True only when the point lies inside the working area of some monitor; with no
    ''' monitors it returns False.
    ''' </summary>
    Public Function F독립폼유효XY(ByVal i좌표X As Integer, ByVal i좌표Y As Integer) As Boolean

        Dim scr As System.Windows.Forms.Screen
        Dim scrs() As System.Windows.Forms.Screen
        Dim x시작, y시작 As Integer
        Dim cUseGB As String

        '다중모니 유무에 의한 폼 조절
        scrs = System.Windows.Forms.Screen.AllScreens

        '해상도 체크 및 영역 설정
        cUseGB = "모니터 화면 밖에 표시됨"
        For Each scr In scrs
            ' Both branches give the right edge as X plus width, since X is 0 in the first.
            If scr.WorkingArea.X = 0 Then
                x시작 = scr.WorkingArea.Width
            Else
                x시작 = scr.WorkingArea.Width + scr.WorkingArea.X
            End If
            If scr.WorkingArea.Y = 0 Then
                y시작 = scr.WorkingArea.Height
            Else
                y시작 = scr.WorkingArea.Height + scr.WorkingArea.Y
            End If

            ' The first monitor containing the point stops the loop; later monitors reset the
            ' marker text, so only a match leaves the text that the final comparison tests.
            If i좌표X >= scr.WorkingArea.X And i좌표X < x시작 And i좌표Y >= scr.WorkingArea.Y And i좌표Y < y시작 Then
                cUseGB = "모니터 화면 밖에 표시되었습니다."
                Exit For
            Else
                cUseGB = "사용되지 않는모니터-정상"
            End If
        Next scr

        Return BooIF(cUseGB = "모니터 화면 밖에 표시되었습니다.", True, False)

    End Function
    Public Sub F기간초기화(ByVal dt1 As DateTimePicker, ByVal dt2 As DateTimePicker, Optional ByVal is일년 As Boolean = True)
        ' Ranges are set before values so the new dates fall within them; the upper bound is
        ' December 31 of the x가상시계 year, or the next year when is일년 is False.
        dt1.MinDate = New Date(svSTARTYEAR, 1, 1) '기간 최소값
        dt1.MaxDate = New Date(x가상시계.Year + IIf(is일년, 0, 1), 12, 31)
        dt1.Value = New Date(x가상시계.Year, x가상시계.Month, 1)
        dt2.MinDate = dt1.MinDate
        dt2.MaxDate = dt1.MaxDate
        ' The period runs from the first day to the last day of the x가상시계 month, the last day
        ' taken from LASTDAY.
        dt2.Value = New Date(x가상시계.Year, x가상시계.Month, LASTDAY(x가상시계))
    End Sub

    ''' <summary>
    ''' Sales amount by transaction kind: kinds 1, 3 and 22 go through PANVAT, kind 19 subtracts vat
    ''' (11000 and 1000 give 10000), every other kind gives 0.
    ''' </summary>
    Public Function PANMAEF(ByVal kind As Decimal, ByVal gum As Decimal, ByVal vat As Decimal) As Decimal

        PANMAEF = 0
        Select Case kind
            Case 1, 3, 22
                PANMAEF = PANVAT(gum, vat)
            Case 19
                PANMAEF = gum - vat
        End Select

    End Function


    ''' <summary>
    ''' Purchase amount by kind: 2, 4 and 23 go through PANVAT, 16 and 20 return gum unchanged, all
    ''' others 0.
    ''' </summary>
    Public Function GUMAEF(ByVal kind As Decimal, ByVal gum As Decimal, ByVal vat As Decimal) As Decimal

        GUMAEF = 0
        Select Case kind
            Case 2, 4, 23
                GUMAEF = PANVAT(gum, vat)
            Case 16, 20
                GUMAEF = gum
        End Select

    End Function

    ''' <summary>
    ''' Builds a sort clause: the main column, optionally the part title column, then the start and
    ''' end columns with any text from the dot on removed.
    ''' </summary>
    Public Function P정렬범위(ByVal cOrderText As String, ByVal n시작 As String, ByVal n끝 As String, Optional ByVal is순서 As Boolean = True, Optional ByVal is품목대분류범위 As Boolean = False) As String

        Dim lLen1, lLen2 As Integer
        Dim cPart As String
        If is순서 = True Then cOrderText = cOrderText & " ASC"

        cPart = ""
        If is품목대분류범위 = True Then cPart = "," & PART_TITLE()

        n시작 = n시작.TrimEnd : n끝 = n끝.TrimEnd
        lLen1 = drAT(".", n시작, False)
        lLen2 = drAT(".", n끝, False)

        ' When drAT finds a dot, only the text before it is kept, so "ITEM.CODE" with the dot at 5
        ' becomes "ITEM".
        If lLen1 > 0 Then n시작 = SUBS(n시작, 1, lLen1 - 1)
        If lLen2 > 0 Then n끝 = SUBS(n끝, 1, lLen2 - 1)
        ' If both columns are empty after cutting, the clause ends with the fixed suffix in place
        ' of the two columns.
        If (n시작 + n끝).Trim = "" Then
            Return cOrderText & cPart & "<ORDER_SUFFIX>"
        Else
            ' "NAME", "ITEM.CODE" and "QTY" give "NAME ASC,ITEM ASC,QTY"; the end column carries
            ' no direction.
            Return cOrderText & cPart & "," & n시작 & " ASC," & n끝
        End If

    End Function


End Module
