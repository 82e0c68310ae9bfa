Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports

Partial Module util

    ''' <summary>
    ''' Takes characters 1–4, 6–7 and 9–10 of moonDate as the lunar year, month and day, so the
    ''' input needs a year-month-day layout with one-character separators. If building or converting
    ''' the date throws, the formatted x가상시계 is returned instead, so callers always get a date
    ''' string.
    ''' </summary>
    Public Function MoonToSun(ByVal moonDate As String) As String
        Try
            Dim sunDate As New LunisolarDate(SUBS(moonDate, 1, 4), SUBS(moonDate, 6, 2), SUBS(moonDate, 9, 2))
            MoonToSun = DTOC4(sunDate.SolarDate, False)
        Catch ex As Exception
            MoonToSun = DTOC4(x가상시계, False)
        End Try
    End Function

    ''' <summary>
    ''' Appends one line to c생성파일명, and FileMode.Append creates the file if it does not exist.
    ''' Unless isOnly순수내용만 is set, the line is prefixed with a timestamp and " -&gt; ". Any I/O
    ''' failure is swallowed, so logging never interrupts the caller.
    ''' </summary>
    Public Sub F에러리포트(ByVal txt As String, Optional ByVal c생성파일명 As String = "ErrorReport.txt", Optional ByVal isOnly순수내용만 As Boolean = False)
        Try
            Dim oFile_stream = New System.IO.FileStream(c생성파일명, System.IO.FileMode.Append)
            Dim oStreamWriter As New System.IO.StreamWriter(oFile_stream)
            If isOnly순수내용만 = True Then
                oStreamWriter.WriteLine(txt)
            Else
                oStreamWriter.WriteLine(Format([Now], "yyyy-MM-dd hh:mm:ss") & " -> " & txt)
            End If
            oStreamWriter.Close()
        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Does nothing unless xJIGWON디버그용 is nonblank. Passing is파일삭제 removes the previous debug file
    ''' first, so that call starts a fresh log; a failed delete is ignored and the line is still
    ''' appended.
    ''' </summary>
    Public Sub DebugToFile(ByVal txt As String, Optional ByVal is파일삭제 As Boolean = False)
        If xJIGWON디버그용 = "" Then Exit Sub
        If is파일삭제 Then
            Try : File.Delete("C:\Users\Public\DebugToFile.txt") : Catch ex As Exception : End Try
        End If
        F에러리포트(txt, "C:\Users\Public\DebugToFile.txt", False)
    End Sub

    Public Sub F버튼경고(ByVal bt버튼 As System.Windows.Forms.Button, ByVal is경고 As Boolean)
        If is경고 Then
            bt버튼.BackColor = Color.Red
            bt버튼.ForeColor = Color.White
        Else
            bt버튼.BackColor = SystemColors.Control
            bt버튼.ForeColor = SystemColors.ControlText
        End If
    End Sub

    ''' <summary>
    ''' Counts occurrences by comparing lengths before and after removing the search text. For
    ''' example, "a" &amp; Chr(13) &amp; "b" &amp; Chr(13) &amp; "c" is 5 characters long and 3
    ''' after removal, which gives 2. The default search character is a carriage return.
    ''' </summary>
    Public Function F엔터갯수(ByVal n문자 As String, Optional ByVal p검색문자 As String = "") As Integer
        If p검색문자 = "" Then p검색문자 = Chr(13)

        Dim n문자길이 As Integer = n문자.Length
        Dim n제거길이 As Integer = STRT(n문자, p검색문자, "").Length

        Return (n문자길이 - n제거길이) \ p검색문자.Length
    End Function

    ''' <summary>
    ''' Keeps the text before the first "("; for example, "ABC(주)" becomes "ABC".
    ''' </summary>
    Public Function F괄호빼기(ByVal n문자 As String) As String
        Dim n위치 As Integer
        n위치 = drAT("(", n문자, False)
        Return SUBS(n문자, 1, n위치 - 1)
    End Function

    ''' <summary>
    ''' Removes common separators and quotes, collapses a doubled comma to one, strips "TEL:", then
    ''' puts a space after every comma. Collapsing happens before the spacing so the result is
    ''' comma-space separated. A leading comma left over is dropped.
    ''' </summary>
    Public Function F전화필터(ByVal n전화 As String) As String
        n전화 = STRT(n전화, "-", "")
        n전화 = STRT(n전화, "_", "")
        n전화 = STRT(n전화, "?", "")
        n전화 = STRT(n전화, Chr(39), "")

        n전화 = STRT(n전화, Chr(34), "")
        n전화 = STRT(n전화, "=", "")
        n전화 = STRT(n전화, "/", "")
        n전화 = STRT(n전화, "~", "")
        n전화 = STRT(n전화, Chr(44) & Chr(44), Chr(44)).Trim()
        n전화 = STRT(n전화, "TEL:", "")
        n전화 = STRT(n전화, Chr(44), Chr(44) & " ").Trim
        If SUBS(n전화, 1, 1) = Chr(44) Then
            n전화 = SUBS(n전화, 2, 10000000).Trim
        End If
        F전화필터 = n전화
    End Function
    ''' <summary>
    ''' Removes hyphens and spaces and then re-formats exactly 10 characters as 3-2-5. For example,
    ''' "1234567890" becomes "123-45-67890", which is 12 characters. Any result is cut to 12
    ''' characters.
    ''' </summary>
    Public Function F사업번호필터(ByVal n사업번호 As String) As String
        n사업번호 = STRT(n사업번호, "-", "").Trim
        n사업번호 = STRT(n사업번호, " ", "")
        If SUBS(n사업번호, 1, 1) = Chr(44) Then
            n사업번호 = SUBS(n사업번호, 2, 10000000).Trim
        End If
        If n사업번호.Length = 10 Then
            n사업번호 = SUBS(n사업번호, 1, 3) & "-" & SUBS(n사업번호, 4, 2) & "-" & SUBS(n사업번호, 6, 5)
        End If
        F사업번호필터 = SUBS(n사업번호, 1, 12)
    End Function
    ''' <summary>
    ''' With is완전사각, every cell in the range gets all four sides. Otherwise the whole range gets a
    ''' two-sided border first, and then the first column is reassigned with a different border. The
    ''' order matters, because the second assignment overwrites the first one for that column.
    ''' </summary>
    Public Sub BOX(ByVal FpS As FarPoint.Win.Spread.SheetView, ByVal nY1 As Integer, ByVal nX1 As Integer, ByVal nY2 As Integer, ByVal nX2 As Integer, ByVal is완전사각 As Boolean)
        If is완전사각 Then
            FpS.Cells(nY1, nX1, nY2, nX2).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)
        Else
            FpS.Cells(nY1, nX1, nY2, nX2).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
            FpS.Cells(nY1, nX1, nY2, nX1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, True, True)
        End If
    End Sub

    ''' <summary>
    ''' An out-of-range index falls back to the first item, and an empty list leaves the selection
    ''' untouched.
    ''' </summary>
    Public Sub F콤보초기화(ByVal cb콤보 As System.Windows.Forms.ComboBox, ByVal n초기값 As Integer)
        If n초기값 >= 0 AndAlso n초기값 < cb콤보.Items.Count Then
            cb콤보.SelectedIndex = n초기값
        Else
            If cb콤보.Items.Count <> 0 Then
                cb콤보.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a stored font string where characters 1–5 hold the size, character 6 holds a FontStyle
    ''' number and the rest holds the face name. A size outside 3–99 discards the whole string and
    ''' uses the defaults. A blank style means regular, and "1" maps to FontStyle.Bold.
    ''' </summary>
    Public Function F폰트변환(ByVal c환경폰트read As String, Optional ByVal c디폴트글씨체 As String = "돋움체", Optional ByVal c디폴트사이즈 As String = "9.75") As System.Drawing.Font
        Dim cSIZE, cBOLD, cNAME As String
        cSIZE = SUBS(c환경폰트read, 1, 5)
        If drVAL(cSIZE, True) < 3 Or drVAL(cSIZE, True) > 99 Then
            cSIZE = c디폴트사이즈
            cBOLD = ""
            cNAME = c디폴트글씨체
        Else
            If cSIZE.Trim = "" Then cSIZE = c디폴트사이즈
            cBOLD = SUBS(c환경폰트read, 6, 1)
            If cBOLD.Trim = "" Then cBOLD = "0"
            cNAME = SUBS(c환경폰트read, 7, 10000000).Trim
            If cNAME.Trim = "" Then cNAME = c디폴트글씨체
        End If
        F폰트변환 = New System.Drawing.Font(cNAME, drVAL(cSIZE, True), drVAL(cBOLD, True), System.Drawing.GraphicsUnit.Point)
    End Function

    ''' <summary>
    ''' Writes size, one style character and name in the same layout that F폰트변환 reads back, padded
    ''' by ASPACE to 30.
    ''' </summary>
    Public Function F폰트문자(ByVal c폰트 As System.Drawing.Font) As String
        Dim cfont As System.Drawing.Font = c폰트
        F폰트문자 = ASPACE(TRANS(cfont.SizeInPoints, "##.##") & drSTR(cfont.Style, 1) & cfont.Name, 30)
    End Function

    ''' <summary>
    ''' Hands the fax text to cfg팩스 with "%" for the other three arguments; the result is always
    ''' True.
    ''' </summary>
    Public Function F팩스처리(ByVal c팩스 As String) As Boolean
        cfg팩스("%", "%", "%", c팩스)
        F팩스처리 = True
    End Function

    ''' <summary>
    ''' Keeps only digits and hyphens; for example, "Tel: 02-1234" becomes "02-1234".
    ''' </summary>
    Public Function F전화번호체크(ByVal c전화 As String) As String
        Dim cFone As String = "", cOne As String = ""
        Dim i As Integer
        For i = 1 To c전화.Length
            cOne = SUBS(c전화, i, 1)
            If (cOne >= "0" AndAlso cOne <= "9") Or cOne = "-" Then
                cFone &= cOne
            End If
        Next
        Return cFone
    End Function

    ''' <summary>
    ''' Converts a 10-character ISBN to EAN-13 by prefixing 978 to its first nine digits and adding
    ''' a weighted check digit. Odd positions have weight 1 and even positions weight 3, and the
    ''' check digit is 10 minus the last digit of the sum, or 0. Example: 0306406152 gives
    ''' 978030640615, the sum is 27+66=93, the check digit is 7, and the result is 9780306406157.
    ''' </summary>
    Public Function KANfromISBN(ByVal ISBN As String) As String
        Dim ISBN2 As String = Replace(Replace(Replace(ISBN, "-", ""), ".", ""), " ", ""), result As Integer, i As Integer
        If LEN(ISBN2) <> 10 Then Return ""
        If Not IsNumeric(Left(ISBN2, 9)) Then Return ""
        ISBN2 = "978" & Left(ISBN2, 9)
        For i = 1 To 11 Step 2
            result += Val(Mid(ISBN2, i, 1))
        Next
        For i = 2 To 12 Step 2
            result += Val(Mid(ISBN2, i, 1)) * 3
        Next
        Dim cdigit As String
        If drRIGHT(PSTR(result), 1) = "0" Then
            cdigit = 0
        Else
            cdigit = 10 - Val(drRIGHT(PSTR(result), 1))
        End If
        Return ISBN2 & PSTR(cdigit)
    End Function

    ''' <summary>
    ''' Takes digits 4–12 of a 13-digit code and weights them 10 down to 2. The remainder mod 11
    ''' picks the check character: 0 gives "0", 1 gives "X", otherwise 11 minus the remainder.
    ''' Example: 9780306406157 gives 030640615, the sum is 130, 130 mod 11 is 9, and the result is
    ''' "0306406152".
    ''' </summary>
    Public Function ISBNfromKAN(ByVal KAN As String) As String
        Dim KAN2 As String = Replace(Replace(Replace(KAN, "-", ""), ".", ""), " ", ""), result As Integer, cdigit As String, i As Integer
        If LEN(KAN2) <> 13 Then Return ""
        If Not IsNumeric(KAN2) Then Return ""
        KAN2 = Mid(KAN2, 4, 9)
        For i = 1 To 9 Step 1
            result += Val(Mid(KAN2, i, 1)) * (10 - i + 1)
        Next
        Dim jnVal As Integer = result Mod 11
        Select Case jnVal
            Case 0
                cdigit = "0"
            Case 1
                cdigit = "X"
            Case Else
                cdigit = 11 - jnVal
        End Select
        Return KAN2 & cdigit
    End Function

    Public Function vbCr제거(ByVal 원본 As String) As String
        원본 = STRT(원본, vbCr, "")
        Return STRT(원본, vbLf, "").Trim
    End Function

    ''' <summary>
    ''' Pads the code to 12 characters with zeros and appends the same 1-3 weighted check digit as
    ''' KANfromISBN.
    ''' </summary>
    Public Function F바코드체크(ByVal c바코드 As String) As String
        Dim cbar As String = ASPACE(c바코드, 12), nSUM As Integer, i As Integer, cDIGIT As Integer
        cbar = STRT(cbar, " ", "0")
        For i = 1 To 11 Step 2
            nSUM += drVAL(SUBS(c바코드, i, 1), True)
        Next
        For i = 2 To 12 Step 2
            nSUM += drVAL(SUBS(c바코드, i, 1), True) * 3
        Next

        If drRIGHT(PSTR(nSUM), 1) = "0" Then
            cDIGIT = 0
        Else
            cDIGIT = 10 - drVAL(drRIGHT(PSTR(nSUM), 1), True)
        End If

        F바코드체크 = cbar & PSTR(cDIGIT)
    End Function

    ''' <summary>
    ''' Names of one character or fewer after trimming are rejected without querying the installed
    ''' printer list; otherwise the name must equal an installed printer name exactly.
    ''' </summary>
    Public Function F프린터체크(ByVal F검사프린터 As String) As Boolean
        If F검사프린터.Trim.Length <= 1 Then Return False
        Dim i As Integer
        For i = 0 To PrinterSettings.InstalledPrinters.Count - 1
            If PrinterSettings.InstalledPrinters.Item(i) = F검사프린터 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Only the demo edition is checked, and only the counter for c처리 is refreshed; the other six
    ''' counters keep their last counted values. A total of 110 or more shows a warning and ends the
    ''' program, 100–109 warns and returns False, and anything lower returns True.
    ''' </summary>
    Public Function is데모용량범위내(Optional ByVal c처리 As String = "", Optional ByVal cYear As String = "") As Boolean
        If x데모용 Then
            Dim n합계 As Integer
            is데모용량카운트(c처리, cYear)
            n합계 = x데모거래처 + x데모품목 + x데모사원 + x데모부가세 + x데모전표 + x데모명함 + x데모어음
            Select Case n합계
                Case Is >= 110
                    MsgBox("데모 허용가능 DB갯수를 일정수준 초과 하여" & n합계 & "현재 접속의 부족으로 귀하의 HOME택스에 조기 반영이 불가능합니다.", MsgBoxStyle.Exclamation, "데모용 자료링크 한계 초과")
                    End
                Case Is >= 100
                    MsgBox("데모 허용가능 DB갯수를 일정수준 초과 하여" & n합계 & "NEXT 버전 사용자의 경우 패스워드 오류가 간헐 발생합니다. DB인덱스 통계에서 자료를 지우거나 자료백업 후 생성부터 다시 진행해주세요.", MsgBoxStyle.Exclamation, "구버전의 경우 제한시")
                    Return False
            End Select
        End If
        Return True
    End Function

    Public Sub is데모용량카운트(Optional ByVal c처리 As String = "", Optional ByVal cYear As String = "")
        Dim cmd As OleDb.OleDbCommand, conn As OleDb.OleDbConnection, c테이블명 As String
        ' An unknown category exits before any connection is opened.
        Select Case c처리
            Case K거래처 : c테이블명 = kjo_CUS
            Case K품목 : c테이블명 = KIM_MST
            Case K사원 : c테이블명 = LEE_CFG
            Case K부가세 : c테이블명 = KimsJournal
            Case K전표
                ' A year containing any non-digit is rejected before it becomes part of the table
                ' name in the query.
                If cYear Like "*[!0-9]*" Then Exit Sub
                c테이블명 = "KANDATA" & cYear
            Case K명함 : c테이블명 = K명함주소록
            Case K어음 : c테이블명 = K어음책
            Case Else : Exit Sub
        End Select
        conn = New OleDb.OleDbConnection(ConnStr)
        conn.Open()
        cmd = conn.CreateCommand()
        cmd.CommandText = "SELECT COUNT(*) FROM " & c테이블명
        ' Only the query is guarded; if it fails, the counter keeps its previous value, while a
        ' failure in conn.Open is not caught here.
        Try
            Select Case c처리
                Case K거래처 : x데모거래처 = cmd.ExecuteScalar()
                Case K품목 : x데모품목 = cmd.ExecuteScalar()
                Case K사원 : x데모사원 = cmd.ExecuteScalar()
                Case K부가세 : x데모부가세 = cmd.ExecuteScalar()
                Case K전표 : x데모전표 = cmd.ExecuteScalar()
                Case K명함 : x데모명함 = cmd.ExecuteScalar()
                Case K어음 : x데모어음 = cmd.ExecuteScalar()
            End Select
        Catch ex As Exception : End Try
        conn.Close()
    End Sub

    ''' <summary>
    ''' If the availability check throws, the machine is reported as connected.
    ''' </summary>
    Public Function IsNetworkConnected() As Boolean
        Try
            IsNetworkConnected = IsNetworkAvailable()
        Catch ex As Exception
            IsNetworkConnected = True
        End Try
    End Function

End Module
