Partial Module util
    ''' <summary>
    ''' Builds one SQL text that runs pSQL against every yearly voucher table from stYEAR to enYEAR.
    ''' The tables are visited in the order the years are stepped, and the pieces are joined with
    ''' UNION ALL. Years whose table is not listed in config.x전체테이블 are skipped silently. If none of
    ''' the years has a table, the result is an empty string, so callers must handle that case.
    ''' </summary>
    Public Function UNION_ALL_전표(ByVal stYEAR As Integer, _
                               ByVal enYEAR As Integer, _
                               ByVal pSQL As String, _
                               Optional ByVal step증분 As Integer = 1) As String

        Dim AL전표들 As System.Collections.ArrayList
        Dim c전표 As String
        Dim C_Union As String
        Dim Y As Integer

        ' (config is a module: its members are named in full)

            AL전표들 = New System.Collections.ArrayList
            ' step증분 lets callers sample every Nth year. With a step of 2, the years 2020 to 2024
            ' visit 2020, 2022 and 2024 only.
            For Y = stYEAR To enYEAR Step step증분
                c전표 = "전표" & cYY(Y)
                If Array.IndexOf(config.x전체테이블, (c전표)) > -1 Then '전표YY테이블이 있는 경우만
                    AL전표들.Add(c전표)
                End If
            Next
            C_Union = ""

        
        ' Each table name replaces the 전표YY placeholder in its own copy of pSQL. The separator
        ' goes only between pieces, so a single table yields pSQL alone. For example, two found
        ' tables give "query1 UNION ALL" + newline + "query2".
        For Y = 0 To AL전표들.Count - 1
            C_Union = C_Union & STRT(pSQL, "전표YY", AL전표들(Y))
            If AL전표들.Count > 1 AndAlso Y < AL전표들.Count - 1 Then
                C_Union = C_Union & " UNION ALL" & ControlChars.NewLine
            End If
        Next
        Return C_Union

    End Function

    ''' <summary>
    ''' Returns the names of KnownColor members whose enum value is above 27. Names come back in the
    ''' order Enum.GetNames gives them.
    ''' </summary>
    Public Function GetColors2() As List(Of String)

        Dim list As New List(Of String)
        Dim namearray() As String = System.Enum.GetNames(GetType(System.Drawing.KnownColor))
        For Each s As String In namearray
            Dim knowncolor As System.Drawing.KnownColor = _
              CType([Enum].Parse(GetType(System.Drawing.KnownColor), s), System.Drawing.KnownColor)
            If knowncolor > 27 Then
                list.Add(s)
            End If
        Next
        Return list

    End Function
    ''' <summary>
    ''' Same filter as GetColors2, but returns a non-generic ArrayList for callers that bind to one.
    ''' </summary>
    Public Function GetColors() As System.Collections.ArrayList
        Dim list As New System.Collections.ArrayList
        Dim namearray() As String = System.Enum.GetNames(GetType(System.Drawing.KnownColor))
        For Each s As String In namearray
            Dim knowncolor As System.Drawing.KnownColor = _
                CType([Enum].Parse(GetType(System.Drawing.KnownColor), s),  _
                System.Drawing.KnownColor)
            If knowncolor > 27 Then list.Add(s)
        Next
        Return list

    End Function
    ''' <summary>
    ''' Keeps only the text between the opening and closing body tags and trims it. The cut starts
    ''' six characters after the position drAT reports for "&lt;BODY", which skips a bare
    ''' "&lt;BODY&gt;" tag. If a tag is not found (position 0), that end of the text is left as is.
    ''' </summary>
    Public Function HtmlBody(ByVal Html As String) As String
        Dim nPOS As Integer
        nPOS = drAT("<BODY", Html, False)
        If nPOS > 0 Then Html = SUBS(Html, nPOS + 6, 10000000)   '<BODY> >=13 or <Body>
        nPOS = drAT("</Body", Html, False)
        If nPOS > 0 Then Html = SUBS(Html, 1, nPOS - 1)  '</BODY> >=14 or </Body>
        Return Html.Trim

    End Function
    ''' <summary>
    ''' Swaps every ampersand for the full-width ＆ so a Windows Forms label shows it literally
    ''' instead of treating it as an access-key marker.
    ''' </summary>
    Public Function Label_Amp_And(ByVal c원본 As String) As String

        Return STRT(c원본, "&", "＆")

    End Function

    ''' <summary>
    ''' GDI+ reports a file that is not a readable image as OutOfMemoryException, and that case is
    ''' mapped to False. Other exceptions, such as a missing file, still propagate. The Using block
    ''' disposes the image at once, so the file is not left locked.
    ''' </summary>
    Public Function IsValidImage(ByVal filename As String) As Boolean
        Try
            Using Imge As Image = Image.FromFile(filename)
            End Using
        Catch e As System.OutOfMemoryException
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Splits c원본 into exactly n배열갯수 strings, padding missing slots with "" and discarding extra
    ''' pieces. For example, splitting "a,b" by "," with a count of 4 gives {"a","b","",""}.
    ''' </summary>
    Public Function drSPLIT(ByVal c원본 As String, _
                          ByVal c스플리터문자 As String, _
                          ByVal n배열갯수 As Integer, _
                          Optional ByVal n디폴트갯수 As Integer = 1000) As String()

        Dim i As Integer
        Dim c배열() As String
        Dim B가변 As Boolean = BooIF((n배열갯수 <= 0), True, False)    '배열원소 가변인경우
        c배열 = Split(c원본, c스플리터문자)
        ' A count of zero or less means variable length. The array is first padded to n디폴트갯수
        ' entries, then trailing blank or whitespace-only entries are cut off. So "a,,b, " gives
        ' {"a","","b"}. If every entry is blank, no cut happens and all n디폴트갯수 entries remain.
        If B가변 Then n배열갯수 = n디폴트갯수
        '스트링분리문에서 배열수 나보다 큰건 버려요
        ReDim Preserve c배열(0 To n배열갯수 - 1)
        For i = 0 To n배열갯수 - 1
            If c배열(i) Is Nothing Then c배열(i) = ""
        Next

        If B가변 Then  ' Nothing 제거준다
            For i = n배열갯수 - 1 To 0 Step -1
                If c배열(i).Trim <> "" Then
                    ReDim Preserve c배열(0 To i)
                    Exit For
                End If
            Next i

        End If

        Return c배열

    End Function
    ''' <summary>
    ''' Evaluates a flat +, -, *, / expression strictly left to right, with no operator precedence
    ''' and no parentheses. is한개숫자 tells the caller whether any operator was found after the
    ''' optional leading sign. If none was, the whole original text goes through drVAL in its signed
    ''' mode.
    ''' </summary>
    Public Function F사칙연산(ByVal nSTR As String, _
                          ByRef is한개숫자 As Boolean) As Decimal
        Dim C숫자() As String = {"+", "-", "*", "/"}

        Dim C첫문자 As String
        Dim nVal As Decimal
        Dim NNN As Decimal
        Dim I As Integer

        Dim i역 As Boolean
        Dim i숫자 As Integer
        Dim i부호 As String
        Dim is첫부호 As Boolean
        Dim C연산 As String
        Dim X As Exception

        C연산 = nSTR
        is한개숫자 = True

        C첫문자 = drLEFT(nSTR, 1)
        '처음 부호 +/계산 고려
        If C첫문자 = "-" Then is첫부호 = True
        If Array.IndexOf(C숫자, C첫문자) > -1 Then nSTR = SUBS(nSTR, 2, 10000000)

        For I = 0 To C숫자.Length - 1
            If drAT(C숫자(I), nSTR, False) > 0 Then
                is한개숫자 = False
                Exit For
            End If
        Next
        If is한개숫자 Then Return drVAL(C연산, True)  ' 옵션일 경우 부호가 옵션일 수 있다

        ' The running total starts from drVAL of the text after the sign, negated for a leading
        ' minus. Each operator found is
        ' then applied to drVAL of everything after it. So "2+3*4" gives (2+3)*4 = 20, provided
        ' drVAL reads the number at the front of its text.
        NNN = drVAL(nSTR, False)
        If is첫부호 Then NNN = NNN * -1
        For I = 1 To nSTR.Length - 1
            i부호 = SUBS(nSTR, I, 1)
            i숫자 = Array.IndexOf(C숫자, i부호)

            If i숫자 > -1 Then
                nVal = drVAL(SUBS(nSTR, I + 1, 10000000), False)
                Try
                    Select Case i부호
                        Case "+"
                            NNN += nVal
                        Case "-"
                            NNN -= nVal
                        Case "*"
                            NNN *= nVal
                        Case "/"
                            ' Decimal division by zero throws, and the catch below resets the
                            ' running total to 0. Scanning then continues with any later
                            ' operators.
                            NNN /= nVal
                    End Select

                Catch X
                    NNN = 0
                End Try
            End If

        Next

        Return NNN

    End Function

    ''' <summary>
    ''' True when the string contains no character outside ASCII 0–9. An empty string therefore
    ''' returns True, and signs, spaces or decimal points return False.
    ''' </summary>
    Public Function is진짜숫자로만(ByVal strIn As String) As Boolean
        Return Not System.Text.RegularExpressions.Regex.IsMatch(strIn, "[^0-9]")
    End Function

    ''' <summary>
    ''' Accepts one address or several separated by ";". Any space in the input rejects the whole
    ''' string. Empty entries between separators are skipped, every other entry must match the
    ''' pattern, and one failing entry rejects everything. The result is True only when at least one
    ''' entry was checked.
    ''' </summary>
    Public Function EmailAddressCheck(ByVal strIn As String,  _
        Optional ByVal is정확한입력 As Boolean = False) As Boolean

        Dim arrInMails() As String
        Dim strMail As String
        Dim i As Integer
        Dim b빈놈사이에이호가있으면무조건틀림 As Boolean
        ' (config is a module: its members are named in full)

            If is정확한입력 = False AndAlso strIn.Trim.Length = 0 Then Return False
            If STRT(strIn, " ", "") <> strIn Then Return False
            arrInMails = Split(strIn, ";")
            b빈놈사이에이호가있으면무조건틀림 = False

            For i = 0 To arrInMails.Length - 1
                If arrInMails(i) Is Nothing Then arrInMails(i) = ""
                strMail = arrInMails(i)
                If strMail.Trim.Length = 0 Then
                    Continue For
                End If
                '  @없는 9123456.para@kd  이런것은 문제가 없었다
                If System.Text.RegularExpressions.Regex.IsMatch(strMail.Trim, "^[0-9a-zA-Z]+([0-9a-zA-Z_\.\-]*@[0-9a-zA-Z]+([0-9a-zA-Z\-]*[0-9a-zA-Z\.]{1})+$)") = False Then Return False  ' 엄격한 구분
                b빈놈사이에이호가있으면무조건틀림 = True
            Next

            Return b빈놈사이에이호가있으면무조건틀림

        

    End Function

    ''' <summary>
    ''' Tests whether c검색문장 contains the "|"-separated keywords in c검색열. The test ignores case
    ''' because both sides are upper-cased, and blank keywords are ignored. In OR mode it stops at
    ''' the first keyword found; in AND mode it stops at the first keyword missing. For example,
    ''' "ABC DEF" with "abc|xyz" is True for OR and False for AND. With no usable keywords, OR
    ''' returns False and AND returns True.
    ''' </summary>
    Public Function F멀티조건검색(ByVal c검색문장 As String, _
                               ByVal c검색열 As String, _
                               ByVal isOR As Boolean) As Boolean

        Dim C검색열들() As String
        Dim I As Integer

        c검색문장 = c검색문장.ToUpper
        c검색열 = c검색열.ToUpper
        C검색열들 = Split(c검색열, "|")

        Dim isAND As Boolean
        isAND = True

        For I = 0 To C검색열들.Length - 1
            If C검색열들(I).Trim = "" Then Continue For

            If isOR Then
                If drAT(C검색열들(I).Trim, c검색문장, False) > 0 Then Return True
            Else ' 'AND'
                If drAT(C검색열들(I).Trim, c검색문장, False) = 0 Then Return False
            End If

        Next
        If isOR Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Writes a whole number in Sino-Korean words, digit by digit. char_i is the digit's place
    ''' counted from the right. Its position within a four-digit group picks 십/백/천, and a group's
    ''' last digit adds 만/억/조/경. Tracing 12345 gives 일만, 이천, 삼백, 사십, 오 → "일만이천삼백사십오". Zero formats
    ''' to an empty string with "{0:#}", so it returns "". Negative numbers get a "마이너스 " prefix on
    ''' the magnitude.
    ''' </summary>
    Public Function Number2Hangle(ByVal lngNumber As Long) As String
        '10,000,000,000,000

        Dim myHanNum As String
        Dim m_Select() As String
        Dim m_Unit() As String
        Dim m_UnitBae() As String
        Dim StrNum As String
        Dim i As Integer
        Dim is음수 As Boolean

        '----------------------------------------------
        '   변환형식 준비
        '----------------------------------------------

        If lngNumber < 0 Then is음수 = True : lngNumber = Convert.ToInt64(ABS(lngNumber))

        Dim hangle_pi_char As Boolean = False '연속문자
        Dim one_char As String = ""
        Dim char_i As Integer = 0
        Dim hangle_cnt As Integer = 0
        m_Select = {"", "일", "이", "삼", "사", "오", "육", "칠", "팔", "구"}
        m_UnitBae = {"", "십", "백", "천"}
        m_Unit = {"", "만", "억", "조", "경"}


        StrNum = String.Format("{0:#}", lngNumber) '데이터

        myHanNum = one_char

        hangle_pi_char = False '현재수가문자임표시(1 or 123)-->0으로채우기-->100,1234...-->후 모두 0 패스 
        For i = 0 To StrNum.Length - 1

            char_i = StrNum.Length - i

            If StrNum.Substring(i, 1) <> "0" Then
                hangle_pi_char = True ' 현재 숫자
                If ((char_i - 1) Mod 4) = 0 Then
                    myHanNum = myHanNum & m_Select(Int32.Parse(StrNum.Substring(i, 1))) & m_Unit((char_i - 1) \ 4)   '1천 

                    hangle_pi_char = False
                ElseIf StrNum.Substring(i, 1) = "0" Then   ' 1만 0000만 --> 1만
                    myHanNum = myHanNum & m_UnitBae((char_i - 1) Mod 4)
                Else

                    myHanNum = myHanNum & m_Select(Int32.Parse(StrNum.Substring(i, 1))) & m_UnitBae((char_i - 1) Mod 4)
                End If
            Else
                '101010000
                If ((char_i - 1) Mod 4 = 0) Then '1억,1조,'''' and next=+1-0000:  To dew 0+0+0+0+0 remove
                    If StrNum.Length <= 8 Then myHanNum = myHanNum & m_Unit((char_i - 1) \ 4) : hangle_pi_char = False ' 1억 하나가 0000 0000 면 --> [1]억으로 표시
                End If
                If char_i Mod 4 = 0 Then   ' 1만 0000만 --> 1만
                    If hangle_pi_char Then myHanNum = myHanNum & m_Unit(char_i \ 4) : hangle_pi_char = False
                End If
            End If

        Next
        If is음수 Then Return "마이너스 " & myHanNum
        Return myHanNum

    End Function


    ''' <summary>
    ''' Writes the byte array in column MyPicture of the table's first row to myPicture.Bmp in the
    ''' working directory, then loads that file as an image.
    ''' </summary>
    Public Function DBtoBmpFile()
        Dim myPicPath As String
        Dim Adr As System.Data.OleDb.OleDbDataAdapter
        Dim Dt As New DataTable
        Dim Bp() As Byte
        Dim Bw As System.IO.BinaryWriter
        Dim myPicture As System.Drawing.Image

        myPicPath = "myPicture.Bmp"

        Bp = CType(Dt.Rows(0).Item("MyPicture"), Byte())

        If Bp IsNot Nothing Then

            Bw = New System.IO.BinaryWriter( _
                New System.IO.FileStream(myPicPath, IO.FileMode.Create, _
                System.IO.FileAccess.ReadWrite))
            Bw.Write(Bp, 0, Bp.Length)
            Bw.Close()

        End If

        myPicture = System.Drawing.Bitmap.FromFile(myPicPath)

    End Function

    ''' <summary>
    ''' Reads the whole of myPicture.Bmp into a byte array, stores it in column MyPicture of the
    ''' table's first row, and sends the table back through the adapter.
    ''' </summary>
    Public Function BmpFiletoDB()

        Dim myPicPath As String
        Dim Adr As System.Data.OleDb.OleDbDataAdapter
        Dim Dt As New DataTable
        Dim Notm As Integer
        Dim Fs As System.IO.FileStream
        Dim Bp() As Byte

        myPicPath = "myPicture.Bmp"

        Fs = New System.IO.FileStream(myPicPath, IO.FileMode.Open)
        Try

            ReDim Bp(Fs.Length - 1) ' 전체 길이만큼 배열을 생성합니다.
            Fs.Read(Bp, 0, Fs.Length) ' Bp 변수를 배열형태로 읽습니다.

            Dt.Rows(0).Item("MyPicture") = Bp ' Bp의 데이터를 레코드셋에 추가합니다.

        Finally
            Fs.Close()
        End Try

        Adr.Update(Dt)

    End Function
    ''' <summary>
    ''' Converts a 1-based column number to spreadsheet letters in bijective base 26. For example,
    ''' 28 gives remainder 1 → "B", then 1 gives remainder 0 → "A", so the result is "AB".
    ''' </summary>
    Private Function F열문자변환(ByVal columnNumber As Integer) As String
        Dim i As Integer = columnNumber
        Dim result As String = String.Empty

        While i > 0

            Dim dm As Integer = (i - 1) Mod 26
            result = Convert.ToChar(dm + 65).ToString() & result
            i = CInt((i - dm) / 26)

        End While
        Return result

    End Function

    ''' <summary>
    ''' Turns a 0-based grid cell into a spreadsheet name. Row 0, column 0 becomes "A1", and row 4,
    ''' column 27 becomes "AB5".
    ''' </summary>
    Public Function ToXLS(ByVal row As Integer, ByVal col As Integer) As String

        Return F열문자변환(col + 1) & row + 1

    End Function
    Public Function rXLS(ByVal A As Integer) As Integer
        Return A - 1
    End Function

    ''' <summary>
    ''' Only the first character's code counts, so only single upper-case letters map correctly: "C"
    ''' gives 2.
    ''' </summary>
    Public Function cXLS(ByVal A As String) As Integer
        Return Asc(A) - 65
    End Function


    ''' <summary>
    ''' Adapts a numeric picture string to a spreadsheet format after removing the thousands commas.
    ''' When cfgTRA_ZERO is above 0, a picture without a decimal point gets its last character
    ''' replaced with "0". A picture with a point is returned as is.
    ''' </summary>
    Public Function F엑셀수치포맷(ByVal PIC As String) As String

        Dim nPOS As Integer
        Dim C소수제거 As Integer

        '표시지정자 문자식, 천단위 구분기호(,)를 정수부분 사이에 표시할 때 사용한다.
        PIC = STRT(PIC, ",", "")
        ' (config is a module: its members are named in full)
            nPOS = drAT(".", PIC, False)
            If config.cfgTRA_ZERO <= 0 Then GoTo 크기맞게

        


        If nPOS = 0 Then ' 0 이면 소수제거

            Return drLEFT(PIC, PIC.Length - 1) & "0"

        End If
        Return PIC

크기맞게:

        ' When cfgTRA_ZERO is 0 or less, zeros become optional "#" digits. For "#,##0.00", commas
        ' are removed to give "###0.00", the point is found at position 5, and the result is "###"
        ' + "." + "##" = "###.##".
        If nPOS = 0 Then ' 0 이면 소수제거

            Return drLEFT(PIC, PIC.Length - 1) & "#"
        End If

        Return drLEFT(PIC, nPOS - 2) & "." & STRT(SUBS(PIC, nPOS + 1, 10000000), "0", "#")


    End Function



    ''' <summary>
    ''' Expands customer codes into a list. If an end value is given, every code from start to end
    ''' is added. Otherwise the first argument is read as a comma list of single codes and "from-to"
    ''' ranges, so "1-3,7" gives 1, 2, 3, 7. Codes of zero or less are dropped. Overlapping entries
    ''' are added again rather than merged. A reversed range such as "5-3" adds nothing.
    ''' </summary>
    Public Function F거래처자유범위(ByVal tb거래처자유범위 As String, Optional ByVal tb거래처끝범위 As String = "") As System.Collections.ArrayList

        Dim ____From_To() As String

        Dim ____범위A As String, _
            ____범위B As String

        Dim nCUST As Integer
        Dim nEnd As Integer

        Dim nDash As Integer
        Dim A_거래처 As New System.Collections.ArrayList

        If tb거래처끝범위.Trim.Length > 0 Then
            For nCUST = drVAL(tb거래처자유범위, True) To drVAL(tb거래처끝범위, True)
                If nCUST > 0 Then A_거래처.Add(nCUST)
            Next
            Return A_거래처
        End If

        '거래처 범위로 9999-
        ____From_To = Split(tb거래처자유범위, ",")
        For nEnd = 0 To ____From_To.Length - 1

            nDash = drAT("-", ____From_To(nEnd), False)

            If nDash > 0 Then
                ' Both range bounds go through CInt, so each side of the dash must be numeric
                ' text.
                ____범위A = SUBS(____From_To(nEnd), 1, nDash - 1)
Dash기준:
                ____범위B = SUBS(____From_To(nEnd), nDash + 1, 10000000)
                For nCUST = CInt(____범위A) To CInt(____범위B)
                    If nCUST > 0 Then A_거래처.Add(nCUST)
                Next
            Else    ' "-" 없는것은 넘버
                If drVAL(____From_To(nEnd), True) > 0 Then A_거래처.Add(CInt(drVAL(____From_To(nEnd), True)))
            End If
        Next

        Return A_거래처

    End Function
    ''' <summary>
    ''' Stores and restores grid layout as one fixed-column string under the setting c환경폰트. The
    ''' columns are: 1–3 row-header width, 4–6 column-header height, 7–9 row height, 10–14 font
    ''' size, 15 font style, and 21 onward the font name. "읽기" saves the grid's current state, "변경"
    ''' only applies a font picked in a dialog, and any other value applies the saved string.
    ''' </summary>
    Public Sub fpSpread폰트(ByVal fp As FarPoint.Win.Spread.FpSpread,  _
                       ByVal fps As FarPoint.Win.Spread.SheetView, _
                       ByVal c환경폰트 As String, Optional ByVal WORK As String = "읽기")
        ' (config is a module: its members are named in full)
            Dim C열폭 As String
            Dim C행높이 As String
            Dim C행높이2 As String
            Dim s환경폰트 As String
            Dim nColWidth As Integer
            Dim n행높이 As Integer
            Dim n행높이2 As Integer
            Dim c디폴트 As String
            Dim W As Integer

            c디폴트 = cfgRead(c환경폰트, "", "")

            Dim 디폴트 As String = "020 22  12  020         9 0  3 1 0        굴림체"  ' s:start n:number

            ' When the setting has never been saved, the built-in default is written first, so
            ' later reads find a value.
            If EMPTY(c디폴트.Trim) Then
                cfg(c환경폰트, 디폴트)
                c디폴트 = 디폴트
            End If
            Dim fontDialog1 As System.Windows.Forms.FontDialog

            Select Case WORK

                Case "읽기"

                    ' Reading uses Rows(0).Height, so an empty sheet exits without overwriting the
                    ' saved setting.
                    If fps.RowCount = 0 Then Exit Sub
                    c디폴트 = ASPACE(drSTR(fps.RowHeader.Columns(0).Width, 3) _
                                     & drSTR(fps.ColumnHeader.Rows(0).Height, 3) _
                                     & drSTR(fps.Rows(0).Height, 3) _
                                     & TRANS(fp.Font.SizeInPoints, "##.##") _
                                     & drSTR(fp.Font.Style, 1), 20) & fp.Font.Name

                    cfg(c환경폰트, c디폴트)
                Case "변경"

                    fontDialog1 = New System.Windows.Forms.FontDialog
                    If fontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                        fp.Font = fontDialog1.Font
                        fps.RowHeader.Columns(0).Font = fp.Font
                    End If

                Case Else
                    '"030 18 09 010 0  1  2 1 9 0        굴림체"

                    nColWidth = drVAL(SUBS(c디폴트, 1, 3), True)
                    ' A stored width or height of 0 falls back to 22.
                    fps.RowHeader.Columns.Default.Width = CSng(IIf(nColWidth = 0, 22, nColWidth))
                    n행높이 = drVAL(SUBS(c디폴트, 4, 3), True)
                    fps.ColumnHeader.Rows.Default.Height = CSng(IIf(n행높이 = 0, 22, n행높이))
                    n행높이2 = drVAL(SUBS(c디폴트, 7, 3), True)
                    fps.Rows.Default.Height = CSng(IIf(n행높이2 = 0, 22, n행높이2))

                    C행높이2 = SUBS(c디폴트, 10, 5)

                    ' A font size outside 8–36 resets size, style and name together to 10, regular
                    ' and 굴림체. Only sizes in range read the style and name columns.
                    If Val(C행높이2) < 8 Or Val(C행높이2) > 36 Then

                        C행높이2 = "010"
                        C행높이 = "0"
                        s환경폰트 = "굴림체"

                    Else
                        If C행높이2.Trim = "" Then C행높이2 = "010"

                        C행높이 = SUBS(c디폴트, 15, 1)
                        If C행높이.Trim = "" Then C행높이 = "0"

                        s환경폰트 = SUBS(c디폴트, 21, 10000000)
                        If s환경폰트.Trim = "" Then s환경폰트 = "굴림체"
                    End If
                    fp.Font = New System.Drawing.Font(s환경폰트, CSng(drVAL(C행높이2, True)), CType(drVAL(C행높이, True), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
                    fps.RowHeader.Columns(0).Font = fp.Font

            End Select

        


    End Sub


End Module
