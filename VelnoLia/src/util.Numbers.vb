Option Strict Off
Option Explicit On


Partial Module util
	
    '---------------------------------------------------------------------------
    'NAME : TRA
    '       Convert numeric or dec. value to a string using SPACE 및 ZERO option
    'SYNTAX : TRA(NUM,PIC,STAR,SPAC_ZERO)
    'PAREMETER: NUM : numeric 혹은 decimal value.
    '           PIC : picture value
    '           STAR : N->no 기호 S->star기호
    'RETURNS : string value.
    '---------------------------------------------------------------------------
    Function TRA(ByVal NUM As Decimal, Optional ByVal PIC As String = "", Optional ByVal STAR As String = "N", Optional ByVal TRA_SPACE강제 As Integer = -1, Optional ByVal TRA_ZERO강제 As Integer = -1) As String

        'PIC에서 소수점 이하 자리수 계산하기
        Dim sTRA As String

        ' Formats NUM with TRANS and then reworks the text: a zero value may become a blank field,
        ' star fill can be turned to spaces, and the fraction is rewritten digit by digit under
        ' the zero option. The space and zero options come from the global cfgTRA_SPACE and
        ' cfgTRA_ZERO unless a value of 0 or more is passed to override them. When the formatted
        ' text does not read back through drVAL as NUM rounded to the picture's places, the result
        ' comes from TRA오버플로우 instead.
        Dim pPOINT As Integer
        Dim pPIC_POINT As Integer
        Dim NUM_SUSO As String
        Dim SOSU As String
        Dim RT As String

        Dim i As Integer
        Dim cTemp As String
        Dim TRA_SPACE As Integer


        '-> 사용법
        'NUM = 0 AND TRA_SPACE_TYPE = 1 인 경우 -------> 모두 SPACE
        If NUM = 0 Then
            ' The space option only matters for a zero value. 1 returns RSPACE of an empty string
            ' and 2 returns SPACE, both sized to the picture length. Any other value falls through
            ' to normal formatting.
            If TRA_SPACE강제 > -1 Then
                TRA_SPACE = TRA_SPACE강제
            Else
                TRA_SPACE = cfgTRA_SPACE
            End If

            Select Case TRA_SPACE
                Case 1
                    Return RSPACE("", PIC.Length)

                Case 2
                    Return SPACE(PIC.Length)

                Case Else
                    '-> 처리내용 없음 <-
            End Select
        End If

        ' This is reached only when the space option did not return. For a zero value with STAR
        ' "N", the result is a blank field of the picture length, so no digits are
        ' formatted.
        If STAR = "N" And NUM = 0 Then '-> STAR = "N" 일 경우에만 별표대신 저장
            TRA = SPACE(LEN(PIC))
            Exit Function

        End If

        sTRA = TRANS(NUM, PIC)

        pPOINT = drAT(".", sTRA, False)

        ' With no point in the text there is no fraction to rework. The check compares the
        ' whole-unit rounding of NUM with the text read back, and a mismatch sends the value to
        ' TRA오버플로우.
        If pPOINT = 0 Then
            TRA = sTRA
            If ROUND(NUM, 0) <> drVAL(TRA) Then
                Return TRA오버플로우(NUM, PIC)
            Else
                Return TRA
            End If

        End If


        ' NUM_SUSO keeps the text before the point. SOSU keeps the point and everything after it,
        ' so the loop below sees the point as its first character.
        NUM_SUSO = SUBS(sTRA, 1, pPOINT - 1)

        ' A blank integer part gets its last character replaced with "0" so the width is kept:
        ' three spaces become two spaces and "0".
        If NUM_SUSO.Trim = "" Then
            NUM_SUSO = SUBS(NUM_SUSO, 1, LEN(NUM_SUSO) - 1) & "0"
        End If

        ' With STAR "N", any star fill in the integer part is replaced by spaces; other STAR
        ' values keep it.
        If STAR = "N" Then
            NUM_SUSO = STRT(NUM_SUSO, "*", " ")
        End If

        SOSU = SUBS(sTRA, pPOINT, 10000000)

        Dim nSOSU자리수 As Integer = LEN(SOSU)

        RT = ""

        Dim TRA_ZERO As Integer

        ' Under the zero option, 0 or 1 keeps every fraction zero, 2 blanks trailing zeros, and 3
        ' also trims those blanks away. Values of 1 and above also blank the point itself when the
        ' whole fraction reads as zero.
        If TRA_ZERO강제 > -1 Then
            TRA_ZERO = TRA_ZERO강제
        Else
            TRA_ZERO = cfgTRA_ZERO
        End If

        For i = 1 To nSOSU자리수
            cTemp = SUBS(SOSU, i, 1) '-> i번째 문자 추출 
            Select Case cTemp
                ' drVAL reads the point and all digits after it, so ".000" reads as 0 and the
                ' point is replaced by a space.
                Case "."
                    '----------------------------------------------------------------
                    '-> 그 후의 문자는 SPACE로 대체 ( TRA_ZERO = 1) 2006.09.20
                    If TRA_ZERO >= 1 And drVAL(SUBS(SOSU, i, 10000000)) = 0 Then
                        RT = RT & " " '-> 소수점 이후에 모두 SPACE인 경우 SPACE로 채워준다  
                    Else
                        RT = RT & "."
                    End If
                Case "0"

                    ' Under option 2 or 3, a zero is blanked only when every digit after it reads
                    ' as zero. So the zero in ".05" stays, while ".500" becomes ".5" followed by
                    ' two spaces.
                    If TRA_ZERO <= 1 Then '-> 2007.01.11 "0" -> " "
                        RT = RT & "0" '-> "0"
                    Else
                        If drVAL(SUBS(SOSU, i + 1, 10000000)) > 0 Then '-> "0.xx"

                            RT = RT & "0" '-> "0"

                        Else '-> "0.00"

                            RT = RT & " " '-> ""
                        End If
                    End If
                Case Else
                    RT = RT & SUBS(SOSU, i, 1)
            End Select

        Next

        ' Option 3 drops the blanks the loop left at the end, e.g. ".5  " becomes ".5", so the
        ' result can be shorter than the picture.
        If TRA_ZERO = 3 Then RT = RT.TrimEnd()


        TRA = NUM_SUSO & RT

        ' The overflow check uses the count of picture characters after the point, with commas
        ' removed. It compares against sTRA, the text before the zero rework, so blanked zeros
        ' never cause a fallback.
        pPIC_POINT = drAT(".", PIC, False)
        SOSU = SUBS(PIC, pPIC_POINT + 1, 10000000).Trim

        SOSU = STRT(SOSU, ",", "")


        If ROUND(NUM, SOSU.Length) <> drVAL(sTRA) Then
            Return TRA오버플로우(NUM, PIC)

        Else

            Return TRA

        End If


    End Function

    ''' <summary>
    ''' This is the fallback formatter used by TRA. It replaces the integer part of the picture with
    ''' nineteen nines and keeps the picture from its point on, then trims the result, so it is no
    ''' longer padded to the picture width. Pictures without a point return right after formatting,
    ''' using eighteen nines and a trailing "-" when PIC contains "-". Pictures with a point and a
    ''' "+" also return at once. Only the remaining case gets the same fraction zero rework as TRA,
    ''' using cfgTRA_ZERO unless overridden.
    ''' </summary>
    Function TRA오버플로우(ByVal NUM As Decimal, ByVal PIC As String, Optional ByVal TRA_ZERO강제 As Integer = -1) As String
        Dim sTRA As String

        Dim pPOINT As Integer
        Dim NUM_SUSO As String
        Dim SOSU As String
        Dim RT As String

        Dim TRA_ZERO As Integer
        Dim i As Integer
        Dim cTemp As String

        Dim ch_point As Integer


        'PIC에서 소수점 이하 자리수 계산하기

        ch_point = drAT(".", PIC, False)

        If ch_point > 0 Then
            ' SUBS from ch_point keeps the point, so "###.##" becomes nineteen nines followed by
            ' ".##".
            sTRA = TRANS(NUM, "9999999999999999999" & SUBS(PIC, ch_point, 10000000)).Trim()
            If drAT("+", PIC, False) > 0 Then Return sTRA
        Else
            If drAT("-", PIC, False) > 0 Then
                sTRA = TRANS(NUM, "999999999999999999-").Trim()
                Return sTRA
            Else
                sTRA = TRANS(NUM, "9999999999999999999").Trim()
                Return sTRA
            End If
        End If

        pPOINT = drAT(".", sTRA, False)

        If pPOINT = 0 Then
            TRA오버플로우 = sTRA
            Exit Function
        End If

        NUM_SUSO = SUBS(sTRA, 1, pPOINT - 1)

        ' This is the same blank-integer repair as in TRA; no star handling is done here.
        If NUM_SUSO.Trim = "" Then
            NUM_SUSO = SUBS(NUM_SUSO, 1, LEN(NUM_SUSO) - 1) & "0"
        End If

        SOSU = SUBS(sTRA, pPOINT, 10000000)

        Dim nSOSU자리수 As Integer = LEN(SOSU)

        RT = ""

        If TRA_ZERO강제 > -1 Then
            TRA_ZERO = TRA_ZERO강제
        Else
            TRA_ZERO = cfgTRA_ZERO
        End If


        For i = 1 To nSOSU자리수
            cTemp = SUBS(SOSU, i, 1) '-> i번째 문자 추출 
            Select Case cTemp
                Case "."
                    If TRA_ZERO >= 1 And drVAL(SUBS(SOSU, i, 10000000)) = 0 Then
                        RT = RT & " " '-> 소수점 이후에 모두 SPACE인 경우 SPACE로 채워준다  
                    Else
                        RT = RT & "."
                    End If
                Case "0"
                    If TRA_ZERO <= 1 Then '-> 2007.01.11 "0" -> " "
                        RT = RT & "0" '-> "0"
                    Else
                        If drVAL(SUBS(SOSU, i + 1, 10000000)) > 0 Then '-> "0.xx"

                            RT = RT & "0" '-> "0"
                        Else '-> "0.00"

                            RT = RT & " " '-> ""
                        End If
                    End If
                Case Else
                    RT = RT & SUBS(SOSU, i, 1)
            End Select

        Next

        If TRA_ZERO = 3 Then RT = RT.TrimEnd()


        ' Unlike TRA, the result is trimmed on both sides, so callers get no fixed width.
        TRA오버플로우 = (NUM_SUSO & RT).Trim()


    End Function

    ''' <summary>
    ''' Formats with TRA, first passing the picture through the same rewrite as GUMPIC whenever the
    ''' global svGUMSOSU is nonzero. The space and zero options are left to the global settings.
    ''' </summary>
    ''' <summary>TRG with the money picture xxPICGUM.</summary>
    Function TRG(ByVal NUM As Decimal) As String
        Return TRG(NUM, xxPICGUM)
    End Function

    <System.Runtime.CompilerServices.Extension()> Function TRG(ByVal NUM As Decimal, ByVal PIC As String, Optional ByVal STAR As String = "N") As String
        Dim strPIC As String

        If svGUMSOSU = 0 Then '출고단가 0인 경우
            TRG = TRA(NUM, PIC, STAR, -1, -1)
            Exit Function
        End If

        ' Appending cSPC15 and keeping the rightmost LEN(PIC) characters leaves the picture length
        ' unchanged. When PIC is longer than cSPC15, this drops as many leading picture characters
        ' as cSPC15 has and pads the end with it. A leading cSPC1 is then replaced by cCPI.
        strPIC = Right(PIC & cSPC15, LEN(PIC))

        If Left(strPIC, 1) = cSPC1 Then
            strPIC = cCPI & SUBS(strPIC, 2, 10000000)
        End If

        TRG = TRA(NUM, strPIC, STAR, -1, -1)

    End Function

    ''' <summary>
    ''' Formats a value with a picture of up to ten decimal places and no trailing fraction zeros.
    ''' The global cfgTRA_ZERO is set to 3 only for the TRA call and then restored, so other callers
    ''' keep their setting.
    ''' </summary>
    Function disp수량단가원본값(ByVal p원본값 As Decimal) As String
        Dim int소숫점 As Integer

        disp수량단가원본값 = ""

        int소숫점 = cfgTRA_ZERO
        cfgTRA_ZERO = 3
        disp수량단가원본값 = TRA(p원본값, "###,###,###,###.##########")
        cfgTRA_ZERO = int소숫점

        Return disp수량단가원본값.Trim()


    End Function

    ''' <summary>
    ''' Returns the picture unchanged while svGUMSOSU is 0, and otherwise applies the rewrite TRG
    ''' uses. So TRG(n, p, s) gives the same text as TRA(n, GUMPIC(p), s).
    ''' </summary>
    Function GUMPIC(ByVal PIC As String) As String
        Dim strPIC As String

        If svGUMSOSU = 0 Then '출고단가 0인 경우
            GUMPIC = PIC

            Exit Function

        End If


        strPIC = Right(PIC & cSPC15, LEN(PIC))

        If Left(strPIC, 1) = cSPC1 Then
            strPIC = cCPI & SUBS(strPIC, 2, 10000000)
        End If

        GUMPIC = strPIC

    End Function

    ''' <summary>
    ''' Counts the picture characters after the position drAT returns for cCPO. A picture without it
    ''' gives 0, and cCPO at position 4 of a 6-character picture gives 2.
    ''' </summary>
    Function F소수자릿수(ByVal PIC As String) As Integer
        Dim f점 As Integer

        f점 = drAT(cCPO, PIC, False)

        If f점 = 0 Then
            F소수자릿수 = 0
            Exit Function

        End If


        F소수자릿수 = LEN(PIC) - f점


    End Function

    ''' <summary>
    ''' Appends by reallocating with ReDim Preserve, one element per call; a Nothing array becomes a
    ''' one-element array. AADD and arrStrADD below do the same for Integer and String.
    ''' </summary>
    Sub arrDecADD(ByRef mArray() As Decimal, ByVal nValue As Decimal)
        Dim pos1 As Integer

        If mArray Is Nothing Then
            pos1 = 0
        Else
            pos1 = mArray.Length
        End If

        ReDim Preserve mArray(pos1)
        mArray(pos1) = nValue

    End Sub

    Sub AADD(ByRef mArray() As Integer, ByVal nValue As Integer)
        Dim pos1 As Integer

        If mArray Is Nothing Then
            pos1 = 0
        Else
            pos1 = mArray.Length
        End If

        ReDim Preserve mArray(pos1)
        mArray(pos1) = nValue

    End Sub

    Sub arrStrADD(ByRef mArray() As String, ByVal nValue As String) 'ADD,AADD One Dimension
        Dim pos1 As Integer

        If mArray Is Nothing Then
            pos1 = 0
        Else
            pos1 = mArray.Length
        End If

        ReDim Preserve mArray(pos1)
        mArray(pos1) = nValue

    End Sub

    ''' <summary>
    ''' Copies each item through CStr into a new array. An empty list gives a zero-length array,
    ''' since ReDim with an upper bound of -1 creates one.
    ''' </summary>
    Function alTOarr(ByVal al As ArrayList) As String()
        Dim arr() As String
        Dim i As Integer

        ReDim arr(al.Count - 1)

        For i = 0 To al.Count - 1
            arr(i) = CStr(al(i))
        Next

        Return arr
    End Function

    '---------------------------------------------------------------------------
    'NAME : arrObjADD
    '---------------------------------------------------------------------------
    Sub arrObjADD(ByRef mArray(,) As Object, ByVal ParamArray Args() As Object)

        '----------------------------------------------------------------
        'Arrays are 0 based, but recorded the number for
        '   the 1 dimension of the array.
        Dim pos1, pos2 As Integer
        ' Appends Args as a new row of a two-dimensional array. ReDim Preserve can only change the
        ' last dimension, so a new array one row taller is built and the old rows are copied by
        ' hand. The row width is fixed by the existing array, and only an array with no rows takes
        ' its width from Args. Extra Args are ignored, too few raise an index error, and mArray
        ' must not be Nothing, since GetUpperBound is called on it.
        Dim NewArray(,) As Object
        Dim UpperBound1 As Integer
        Dim UpperBound2 As Integer


        '----------------------------------------------------------------
        'Get the current size of the array.
        UpperBound1 = mArray.GetUpperBound(0)
        UpperBound2 = mArray.GetUpperBound(1)

        '----------------------------------------------------------------
        'Determine if empty.  If array empty, UpperBound = -1
        If UpperBound1 = -1 Then
            UpperBound2 = Args.Length - 1

        End If

        'Increment the number of elements by 1.
        UpperBound1 += 1
        ' For example, an array with bounds 1 and 2 grows to bounds 2 and 2; rows 0 and 1 are
        ' copied and Args(0) to Args(2) fill row 2.
        ReDim NewArray(UpperBound1, UpperBound2)

        '----------------------------------------------------------------
        'Read the values to the old array.
        For pos1 = 0 To UpperBound1 - 1
            For pos2 = 0 To UpperBound2
                NewArray(pos1, pos2) = mArray(pos1, pos2)
            Next
        Next

        '----------------------------------------------------------------
        'Add the new element to the end of the array.
        For pos2 = 0 To UpperBound2
            NewArray(UpperBound1, pos2) = Args(pos2)
        Next

        '----------------------------------------------------------------
        'Set the old array equal to the new.
        mArray = NewArray

    End Sub

    ''' <summary>
    ''' This is the String twin of arrObjADD, with the same width and Nothing rules.
    ''' </summary>
    Sub AADD2(ByRef mArray(,) As String, ByVal Args() As String)

        '----------------------------------------------------------------
        'Arrays are 0 based, but recorded the number for
        '   the 1 dimension of the array.
        Dim pos1, pos2 As Integer
        Dim NewArray(,) As String
        Dim UpperBound1 As Integer
        Dim UpperBound2 As Integer


        '----------------------------------------------------------------
        'Get the current size of the array.
        UpperBound1 = mArray.GetUpperBound(0)
        UpperBound2 = mArray.GetUpperBound(1)

        '----------------------------------------------------------------
        'Determine if empty.  If array empty, UpperBound = -1
        If UpperBound1 = -1 Then
            UpperBound2 = Args.Length - 1

        End If

        'Increment the number of elements by 1.
        UpperBound1 += 1
        ReDim NewArray(UpperBound1, UpperBound2)

        '----------------------------------------------------------------
        'Read the values to the old array.
        For pos1 = 0 To UpperBound1 - 1
            For pos2 = 0 To UpperBound2
                NewArray(pos1, pos2) = mArray(pos1, pos2)
            Next
        Next

        '----------------------------------------------------------------
        'Add the new element to the end of the array.
        For pos2 = 0 To UpperBound2
            NewArray(UpperBound1, pos2) = Args(pos2)
        Next

        '----------------------------------------------------------------
        'Set the old array equal to the new.
        mArray = NewArray

    End Sub


    '-> 2006.01.22 추가
    Function al소트정렬(ByVal al As ArrayList, ByVal n소트컬럼 As String, ByVal n총컬럼갯수 As Integer) As ArrayList
        ' Returns a new list whose rows are the source rows ordered by one column, each cut to the
        ' first n총컬럼갯수 columns; the input list is not reordered. Sorting is done on text keys
        ' rather than on the rows. Each key carries its source row index so the rows can be
        ' rebuilt in order.
        Dim ALT As New ArrayList            '인덱스와 소트컬럼 담을 arralylist
        Dim NEW_ARR As New ArrayList
        Dim i As Integer
        Dim n원배열인덱스 As Integer

        Dim al_TEMP As New ArrayList


        ' This pass only creates row containers of the right size; their values are overwritten in
        ' the last loop.
        For i = 0 To al.Count - 1
            For j As Integer = 0 To n총컬럼갯수 - 1
                al_TEMP.Add(al(i)(j))
            Next
            NEW_ARR.Add(al_TEMP)
            al_TEMP = New ArrayList
        Next

        ' Each key is the sort column padded to 100 characters by ASPACE, followed by the row
        ' index from drSTR in 10 characters. ArrayList.Sort compares these as strings with the
        ' default culture-aware comparer.
        For i = 0 To al.Count - 1
            '--> 소트에서 숫자 순서대로 안됨 100이 1보다 앞에와야 되는데 다음과 같이 100을 000000100 770 010로 표기
            ALT.Add(ASPACE(al(i)(n소트컬럼).ToString, 100) & drSTR(i, 10))
        Next
        '<--
        ALT.Sort()

        ' The last 10 characters of the key give back the source row index, whose columns are
        ' copied into position i.
        For i = 0 To ALT.Count - 1
            n원배열인덱스 = drRIGHT(ALT(i), 10)
            For j As Integer = 0 To n총컬럼갯수 - 1
                NEW_ARR(i)(j) = al(n원배열인덱스)(j)
            Next
        Next


        Return NEW_ARR

    End Function

    ''' <summary>
    ''' Returns the index of the first row whose column n컬럼 equals cSEAR, or -1. With Option Strict
    ''' Off, the comparison is late bound on the cell's runtime type.
    ''' </summary>
    Function altASCAN(ByVal al As ArrayList, ByVal cSEAR As String, Optional ByVal n컬럼 As Integer = 0) As Integer
        For i As Integer = 0 To al.Count - 1
            If al.Item(i)(n컬럼) = cSEAR Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the nReturn값컬럼 value of the first row whose nSear컬럼 equals cSEAR. No match gives an
    ''' empty string, which callers cannot tell apart from an empty cell.
    ''' </summary>
    Function ASCAN값(ByVal al As ArrayList, ByVal cSEAR As String, ByVal nSear컬럼 As Integer,
                    ByVal nReturn값컬럼 As Integer) As String


        For i As Integer = 0 To al.Count - 1

            If al.Item(i)(nSear컬럼) = cSEAR Then

                Return al.Item(i)(nReturn값컬럼)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Array.IndexOf gives the first matching index or -1, and a Nothing array raises
    ''' ArgumentNullException. BooASCAN and ASCAN wrap it the same way.
    ''' </summary>
    Function StrASCAN(ByVal mArray() As String, ByVal cSEAR As String) As Integer

        Return Array.IndexOf(mArray, cSEAR)


    End Function
    Function BooASCAN(ByVal mArray() As Boolean, ByVal cSEAR As Boolean) As Integer

        Return Array.IndexOf(mArray, cSEAR)


    End Function
    Function ASCAN(ByVal mArray() As Integer, ByVal cSEAR As Integer) As Integer

        Return Array.IndexOf(mArray, cSEAR)


    End Function
    ''' <summary>
    ''' Rewrites the caller's array in place, then searches it. Each element in the set 20, 21, 28,
    ''' 29, 25, 27, 31, 33 becomes -1, and the Select then maps other codes, e.g. 22 to 20 and 46 to
    ''' 32. Clearing runs before mapping for each element, so a code mapped onto 20 stays 20.
    ''' Because the changes persist, a second call on the same array works on the new codes: 22
    ''' becomes 20 on the first call and -1 on the next.
    ''' </summary>
    Function ASCAN옛날계정(ByVal mArray() As Integer, ByVal cSEAR As Integer) As Integer

        Dim i As Integer

        For i = 0 To mArray.Length - 1
            Dim aryTax As Integer() = {20, 21, 28, 29, 25, 27, 31, 33}
            If ASCAN(aryTax, mArray(i)) > -1 Then
                mArray(i) = -1
            End If
            Select Case mArray(i)
                Case 22 '   (C31)매입세액       visicaltodrnet
                    mArray(i) = 20 '     (C31)매입세액      drnet2000
                Case 23 '   (C32)경감·공제세액   visicaltodrnet
                    mArray(i) = 21 '     (C32)경감·공제세액   drnet2000
                Case 24 '   (C33)예정신고미환급세액   visicaltodrnet
                    mArray(i) = 22 '     (C33)예정신고미환급세액   drnet2000
                Case 26 '   (C34)예정고지세액   visicaltodrnet
                    mArray(i) = 23 '     (C34)예정고지세액   drnet2000
                Case 44 '   (C16)수출영세율매출세액   visicaltodrnet
                    mArray(i) = 24 '     (C16)수출영세율매출세액  drnet2000
                Case 45 '   (C17)세금계산서교부분매출세액   visicaltodrnet
                    mArray(i) = 25 '     (C17)세금계산서교부분매출세액  drnet2000
                Case 46 '   (C20)전자화폐결제기기매출세액  visicaltodrnet
                    mArray(i) = 32 '     (C20)전자화폐결제기기매출세액  drnet2000
                Case 30 '   (C35) 납부할세액 drnet2000
                    mArray(i) = 26 '   (C35) 납부할세액   visicaltodrnet
                Case 37 '   (C36)납부할총세액                    
                    mArray(i) = 27 '     (C36)납부할총세액    
                Case 32 '   (C117)전자신고세액공제          
                    mArray(i) = 28 '     (C117)전자신고세액공제         
                Case 34 '   (C16)수출영세율매출세액수입금액     
                    mArray(i) = 29 '     (C16)수출영세율매출세액수입금액      
                Case 35 '   (C17)세금계산서교부분매출세액수입금액   
                    mArray(i) = 30 '   (C17)세금계산서교부분매출세액수입금액   
                Case Else
            End Select
        Next


        ' cSEAR is looked up among the rewritten codes, so it must be given in the new numbering.
        Return Array.IndexOf(mArray, cSEAR)


    End Function

    ''' <summary>
    ''' Fills every element in place. The array reference is passed ByVal, but the elements are
    ''' shared with the caller, so the caller sees the change. arrDecFILL, arrIntFILL and arrStrFILL
    ''' repeat this for their types, and a Nothing array throws.
    ''' </summary>
    Sub AFILL(ByVal mArray() As Decimal, ByVal VALUE As Decimal)
        Dim iArrayPos As Integer

        For iArrayPos = 0 To mArray.GetUpperBound(0)
            mArray(iArrayPos) = VALUE
        Next iArrayPos

    End Sub
    Sub arrDecFILL(ByVal mArray() As Decimal, ByVal VALUE As Decimal)
        Dim iArrayPos As Integer

        For iArrayPos = 0 To mArray.GetUpperBound(0)
            mArray(iArrayPos) = VALUE
        Next iArrayPos

    End Sub
    Sub arrIntFILL(ByVal mArray() As Integer, ByVal VALUE As Integer)
        Dim iArrayPos As Integer

        For iArrayPos = 0 To mArray.GetUpperBound(0)
            mArray(iArrayPos) = VALUE
        Next iArrayPos

    End Sub


    Sub arrStrFILL(ByVal mArray() As String,
                    ByVal VALUE As String) 'FILL ,AFILL,ARRAYFILL one D
        '<arrStrFILL>
        Dim iArrayPos As Integer

        For iArrayPos = 0 To mArray.GetUpperBound(0)
            mArray(iArrayPos) = VALUE
        Next iArrayPos

    End Sub

    Function is짝수(ByVal cNum As Decimal) As Boolean
        is짝수 = drMOD(cNum, 2) = 0
    End Function

    ''' <summary>
    ''' Text that IsNumeric rejects, including an empty string or Nothing, gives 0; accepted text is
    ''' then read with CDbl.
    ''' </summary>
    Function drVAL진짜숫자(ByVal nSTR As String) As Double
        '--------------------------------------------'
        '숫자여부확인하여 숫자면 변환후 리턴        '
        '--------------------------------------------'
        If IsNumeric(nSTR) = True Then
        Else
            Return 0
        End If

        Return CDbl(nSTR)
    End Function
    ''' <summary>
    ''' Truncates toward zero: 2.7 gives 2 and -2.7 gives -2, because negatives are truncated on
    ''' their absolute value and then negated.
    ''' </summary>
    Function drINT(ByVal nNum As Decimal) As Double

        If nNum > 0 Then
            Return Int(nNum)
        Else
            Return Int(ABS(nNum)) * -1
        End If

    End Function
    ''' <summary>
    ''' Reads a number from formatted text: Nothing gives 0, and commas, plus, minus and underscores
    ''' are removed. Anything from the first inner space on is dropped before Val parses the rest.
    ''' The sign is not kept, so "-1,234" reads as 1234.
    ''' </summary>
    Function drVAL(ByVal nSTR As String, Optional ByVal is연산자제거 As Boolean = True) As Double
        '--------------------------------------------'
        '문자열을 처음부터 숫자로 변환후 리턴       '
        'drVAL("1234567890-++_+")    ---> 1234567890 '
        '--------------------------------------------'

        Dim CurNum As Decimal
        Dim 공백위치 As Integer

        Try
            nSTR = nSTR.Trim()
        Catch ex As Exception
            Return 0
        End Try


        If is연산자제거 Then
            ' Only this step depends on is연산자제거; the other removals always run.
            nSTR = nSTR.Replace(cSPC1, "")
        End If


        nSTR = nSTR.Replace(",", "")
        nSTR = nSTR.Replace("+", "")
        nSTR = nSTR.Replace("-", "")
        nSTR = nSTR.Replace("_", "")
        공백위치 = drAT(" ", nSTR, False)
        ' Val skips spaces, so without this cut "12 34" would read as 1234 instead of 12.
        If 공백위치 > 1 Then
            nSTR = SUBS(nSTR, 1, 공백위치 - 1)
        End If
        ' Text left empty after the removals, such as "-" or ",", gives 0.
        If nSTR.Trim.Length = 0 Then
            Return 0
        End If
        Try
            CurNum = Val(nSTR) '-> 012345678 969696 형태 때문에 decimal로 변환후 리턴
            Return Val(nSTR)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    '---------------------------------------------------------------------------
    'NAME : ABS
    'SYNTAX : ABS(number)
    'PAREMETER: expression은 숫자 식임.
    'RETURNS : expression의 절대값.
    '---------------------------------------------------------------------------
    Function ABS(ByVal value As Decimal) As Decimal
        '<ABS>
        Return Math.Abs(value)
    End Function

    ''' <summary>
    ''' IsNumeric accepts whole numeric strings such as "12.5", not just single digits.
    ''' </summary>
    Function ISDIGIT(ByVal value As String) As Boolean
        Return IsNumeric(value)
    End Function


    ' 반올림
    ''' <summary>
    ''' 반올림
    ''' </summary>
    ''' <param name="nNUM">값 decimal</param>
    ''' <param name="nPOSI">소숫점 이하 몇자리</param>
    Function ROUND(ByVal nNUM As Decimal, ByVal nPOSI As Integer) As Decimal

        ' Rounds nNUM to 10 places first, then adds r, which is 1E-16 carrying nNUM's sign, before
        ' the final rounding. A negative nPOSI rounds left of the point by scaling down, rounding
        ' to whole units through a recursive call, and scaling back: ROUND(1234, -2) goes 12.34,
        ' then 12, then 1200. Math.Round without a mode argument uses banker's rounding.
        Dim r As Decimal
        Dim bMinus As Boolean

        r = 1 / 10 ^ 16
        bMinus = BooIF(nNUM < 0, True, False)
        nNUM = Math.Round(nNUM, 10)

        If bMinus Then
            r = r * -1
        End If

        If nPOSI >= 0 Then
        Else
            nPOSI = nPOSI * -1
            nNUM = nNUM / (10 ^ nPOSI)
            nNUM = ROUND(nNUM + r, 0)
            nNUM = nNUM * (10 ^ nPOSI)
            Return nNUM
        End If


        If nPOSI = 0 Then
            Return Math.Round(nNUM + r, 0)
        Else
            Return Math.Round(nNUM + r, nPOSI)
        End If


    End Function
    ''' <summary>버림</summary>
    ''' <param name="nNUM">값</param>
    ''' <param name="nPOSI">소숫점 이하 몇자리</param>
    ''' <returns>decimal</returns>
    Function ROUND버림(ByVal nNUM As Decimal, ByVal nPOSI As Integer) As Decimal
        ' Floors after scaling by 10^nPOSI, so positives truncate and negatives move away from
        ' zero: 1.239 at 2 places gives 1.23, and -1.25 at 1 place gives -1.3.
        Return Math.Floor(nNUM * (10 ^ nPOSI)) / (10 ^ nPOSI)
    End Function

End Module
