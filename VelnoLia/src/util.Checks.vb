Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.Net
Imports Microsoft.Win32
Imports System.IO
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Text
Imports System.Collections
Imports ADODB
Imports System.Reflection


Partial Module util


    ''' <summary>
    ''' Only the first two characters are compared, as strings, so "80" to "99" sort between "8" and
    ''' "a" and get "19", while everything else that is not blank, including "00" to "79", gets
    ''' "20". For example, "850315" gives "19850315" and "050315" gives "20050315".
    ''' </summary>
    Public Function YEAR4(ByVal pDATE As String) As String
        ' A date that already starts with its four-digit year (DTOC's yyyy-MM-dd, yyyyMMdd) stays as it is.
        If Len(pDATE) >= 8 AndAlso IsNumeric(drLEFT(pDATE, 4)) Then Return pDATE
        'YYMMDD
        If drLEFT(pDATE, 2) >= "1" And drLEFT(pDATE, 2) <= "7" Then
            YEAR4 = "20" & pDATE
            Exit Function
        ElseIf drLEFT(pDATE, 2) >= "8" And drLEFT(pDATE, 2) <= "a" Then
            YEAR4 = "19" & pDATE
            Exit Function
        End If

        ' This branch is reached when the two-character prefix matched neither range. A blank
        ' prefix gets "1900" prepended, and any other text gets "20".
        If drLEFT(pDATE, 2).Trim() <> "" Then
            YEAR4 = "20" & pDATE
        Else
            YEAR4 = "1900" & pDATE
        End If
    End Function

    Public Function MONTHCH2(ByVal MMON As String, Optional ByVal GIHO As String = "") As String
        Dim XDATE As Date

        ' Only the first seven characters of MMON are used, and "-01" is appended so that CTOD
        ' receives a first-of-month date.
        XDATE = CTOD(drLEFT(MMON, 7) & "-01")
        XDATE = XDATE.AddMonths(IIf(GIHO = "DECREASE", -1, 1))

        ' The result always has the yyyy-MM form, whatever day or time XDATE carries.
        Return Format(XDATE, "yyyy-MM")
    End Function

    Public Function ADDDATE(ByVal pDATE As Date, ByVal VALUE As Integer) As Date
        ADDDATE = pDATE.AddDays(VALUE)
    End Function

    Public Function StrIF(ByVal condI As Boolean, Optional ByVal StrTRUE As String = "1", Optional ByVal StrFALSE As String = "0") As String
        If condI Then
            StrIF = StrTRUE
        Else
            StrIF = StrFALSE
        End If
    End Function

    Public Function IntIF(ByVal condI As Boolean, ByVal IntTRUE As Integer, ByVal IntFALSE As Integer) As Integer
        If condI Then
            IntIF = IntTRUE
        Else
            IntIF = IntFALSE
        End If
    End Function

    Public Function DecIF(ByVal condI As Boolean, ByVal DecTRUE As Decimal, ByVal DecFALSE As Decimal) As Decimal
        If condI Then
            DecIF = DecTRUE
        Else
            DecIF = DecFALSE
        End If
    End Function

    Public Function BooIF(ByVal condI As Boolean, ByVal BooTRUE As Boolean, ByVal BooFALSE As Boolean) As Boolean
        If condI Then
            BooIF = BooTRUE
        Else
            BooIF = BooFALSE
        End If
    End Function


    ''' <summary>
    ''' This overload returns the condition itself.
    ''' </summary>
    Public Function BooIF(ByVal condI As Boolean) As Boolean
        If condI Then
            BooIF = True
        Else
            BooIF = False
        End If
    End Function

    ''' <summary>
    ''' FileInfo.Exists is False for a directory path, so only an existing file gives True.
    ''' </summary>
    Public Function drFILE(ByVal cPathFile As String) As Boolean
        Dim finfo As New FileInfo(cPathFile)
        If finfo.Exists Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' The return value tells whether the file existed, not whether anything was removed. An
    ''' exception from Delete, such as a locked or read-only file, propagates to the caller.
    ''' </summary>
    Public Function FERASE(ByVal cPathFile As String) As Boolean
        Dim finfo As New FileInfo(cPathFile)
        If finfo.Exists Then
            finfo.Delete()
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' The result type depends on cWORK and on whether the file exists. An existing file gives a
    ''' Long length or a DateTime creation time, and a missing file gives 0 or an empty string, so
    ''' callers must not assume one type.
    ''' </summary>
    Public Function FAT(ByVal cPathFile As String, ByVal cWORK As String) As Object
        Dim finfo As FileInfo

        finfo = New FileInfo(cPathFile)
        If finfo.Exists Then
            If cWORK = "SIZE" Then
                FAT = finfo.Length
            ElseIf cWORK = "DATE" Then
                FAT = finfo.CreationTime
            ElseIf cWORK = "CTIM" Then
                FAT = finfo.CreationTime
            Else
                FAT = finfo.Length
            End If
        Else
            If cWORK = "SIZE" Then
                FAT = 0
            ElseIf cWORK = "DATE" Then
                FAT = ""
            ElseIf cWORK = "CTIM" Then
                FAT = ""
            Else
                FAT = 0
            End If
        End If
    End Function


    '===================================================================
    '개인 자동 IDCHECK
    '===================================================================
    Public Function AUTOIDCHECK(ByVal IDSTR As String) As Boolean
        ' An empty ID is accepted, and the method returns True on every path. It only shows a
        ' warning, through IDCHECK, for an invalid number.
        If EMPTY(IDSTR) Then Return True
        ' A dash in the fourth position marks the XXX-XX-XXXXX business number layout. Anything
        ' else is checked as a resident number.
        If SUBS(IDSTR, 4, 1) = "-" Then
            IDCHECK("SAUP", IDSTR, True)
        Else
            IDCHECK("JUMIN", IDSTR, True)
        End If
        Return True
    End Function

    '===================================================================
    '개인, 사업자 번호체크
    '===================================================================
    Public Function IDCHECK(ByVal WORK As String, ByVal IDSTR As String, Optional ByVal is경고표시 As Boolean = True) As Boolean
        ' Exit Function leaves the Boolean default, so an empty ID returns False here, while
        ' AUTOIDCHECK treats the same input as acceptable.
        If EMPTY(IDSTR) Then Exit Function
        If WORK = "SAUP" Then
            If SAUPCHK(IDSTR) = False Then
                ' Passing is경고표시 as False suppresses the message box, so the result can be checked
                ' silently.
                If is경고표시 Then SIGN("잘못입력된 사업자등록번호 입니다", 2, "확인", True, False, True)
                Return False
            End If
        Else
            If juminchk(IDSTR) = False Then
                If is경고표시 Then SIGN("잘못입력된 주민등록번호 입니다", 2, "확인", True, False, True)
                Return False
            End If
        End If
        Return True
    End Function

    Public Function juminchk(ByVal IDno As String) As Boolean
        Return True
    End Function

    Public Function SAUPCHK(ByVal cSaup As String) As Boolean
        Dim cCheck As Integer, cSum As Integer, i As Integer
        Dim arr_chk(10) As Integer
        Dim arr_a(9) As Integer
        Dim sum2 As Integer

        ' Index 0 is never read. The loop below uses the weights at indices 1 to 9 against digits
        ' 1 to 9 of the number.
        arr_a(0) = -1
        arr_a(1) = 1
        arr_a(2) = 3
        arr_a(3) = 7
        arr_a(4) = 1
        arr_a(5) = 3
        arr_a(6) = 7
        arr_a(7) = 1
        arr_a(8) = 3
        arr_a(9) = 5

        ' Input must keep its dashes at positions 4 and 7. An undashed ten-digit string is
        ' rejected here before the length check.
        If (SUBS(cSaup, 4, 1) <> "-") Or (SUBS(cSaup, 7, 1) <> "-") Then Return False
        ' Each dash-separated segment must be numeric and non-zero, so a segment such as "00"
        ' fails even if the checksum would match.
        If drVAL(SUBS(cSaup, 1, 3), True) = 0 Or drVAL(SUBS(cSaup, 5, 2), True) = 0 Or drVAL(SUBS(cSaup, 8, 5), True) = 0 Then
            Return False
        End If

        ' After the dashes are removed, exactly ten digits must remain. Extra trailing characters
        ' fail the length test.
        cSaup = STRT(cSaup, "-", "")

        If cSaup.Length <> 10 Then
            Return False
        End If

        For i = 1 To 10
            arr_chk(i) = Val(SUBS(cSaup, i, 1))
        Next i

        sum2 = 0
        For i = 1 To 9
            sum2 = sum2 + arr_chk(i) * arr_a(i)
        Next i
        ' The ninth digit is weighted twice: once by 5 in the loop, and again by Int(d9 * 5 / 10),
        ' which rounds down. For "123-45-67891" the loop sum is 165, and 9 adds Int(4.5) = 4,
        ' giving 169.
        sum2 = sum2 + Int(arr_chk(9) * 5 / 10)

        ' The expected tenth digit is 10 minus the last digit of the sum, or 0 when that last
        ' digit is 0. For 169 the last digit is 9, so the check digit must be 1, and
        ' "123-45-67891" passes.
        cCheck = drMOD(sum2, 10)
        If (cCheck = 0) Then
            cSum = 0
        Else
            cSum = 10 - cCheck
        End If

        If (cSum = arr_chk(10)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function HAN_WON(ByVal pNUM As Integer) As String
        Dim iLENG As Integer
        Dim iCOUNT As Integer
        Dim iGROUP As Integer
        Dim iCHKCOM As Boolean
        Dim cNUMTMP As String
        Dim cNUMBTMP As String
        Dim cHANNUM As String
        Dim cHANBEF As String

        cNUMBTMP = "一二三四五六七八九"
        ' The number is left-padded with zeros to twelve characters and then read as three groups
        ' of four digit positions.
        cNUMTMP = PSTR(pNUM)
        iLENG = LEN(cNUMTMP)
        cNUMTMP = REPL("0", 12) & cNUMTMP
        cNUMTMP = drRIGHT(cNUMTMP, 12)
        cHANNUM = ""
        For iGROUP = 1 To 3 Step 1
            iCHKCOM = False
            For iCOUNT = 1 To 4 Step 1
                Dim iLOCATE As Integer
                iLOCATE = (iGROUP - 1) * 4 + iCOUNT
                ' Positions that fall inside the zero padding are skipped. With 305, iLENG is 3,
                ' so only positions 10 to 12 are processed.
                If 12 - iLOCATE >= iLENG Then
                    Continue For
                End If
                ' A zero digit contributes no character. This drops both the digit and its place
                ' unit.
                If SUBS(cNUMTMP, iLOCATE, 1) = "0" Then
                Else
                    cHANBEF = SUBS(cNUMTMP, iLOCATE, 1)
                    cHANBEF = SUBS(cNUMBTMP, Val(cHANBEF), 1)
                    ' iCOUNT is the position within the four-digit group. Position 4 is the units
                    ' place and takes no unit character, and positions 3 to 1 append 十, 百 and 千.
                    Select Case iCOUNT
                        Case 4
                            cHANNUM = cHANNUM & cHANBEF
                            iCHKCOM = True
                        Case 3
                            cHANNUM = cHANNUM & cHANBEF & "十"
                            iCHKCOM = True
                        Case 2
                            cHANNUM = cHANNUM & cHANBEF & "百"
                            iCHKCOM = True
                        Case 1
                            cHANNUM = cHANNUM & cHANBEF & "千"
                            iCHKCOM = True
                    End Select
                End If
            Next iCOUNT

            ' iCHKCOM records whether the group had any non-zero digit. An all-zero group
            ' therefore gets no group suffix, and the third group never gets one.
            If iCHKCOM = True Then
                Select Case iGROUP
                    Case 1
                        cHANNUM = cHANNUM & "億"
                    Case 2
                        cHANNUM = cHANNUM & "万"
                End Select
                iCHKCOM = False
            End If
        Next iGROUP

        ' The currency character is always appended, so 0 yields only 圓.
        cHANNUM = cHANNUM & "圓"
        Return cHANNUM
    End Function

    '================================================================================================================================
    '
    '
    '
    '                                    기  존  사  용  함  수
    '
    '
    '
    '================================================================================================================================


    Public Function Before(ByVal value As String, ByVal a As String) As String

        ' Get substring between beginning of String and a.
        ' ... Write "" if a was not found.
        Dim posA As Integer
        ' In Visual Basic, comparing a string with Nothing treats Nothing as an empty string. Both
        ' a Nothing and an empty value therefore return "".
        If value <> Nothing Then
            ' IndexOf finds the first occurrence of a, so the text before the first delimiter is
            ' returned.
            posA = value.IndexOf(a)
            If posA = -1 Then
                Return ""
            End If
            Return value.Substring(0, posA)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Unlike Before, value must not be Nothing, because LastIndexOf is called on it directly.
    ''' </summary>
    Public Function After(ByVal value As String, ByVal a As String) As String

        ' Return substring after a String delimiter.
        ' ... Return "" if delimiter not found.
        Dim posA As Integer = value.LastIndexOf(a)
        ' Because LastIndexOf is used, the text after the last occurrence of the delimiter is
        ' returned. For "a.b.c" split on ".", the result is "c".
        If posA = -1 Then
            Return ""
        End If
        Dim adjustedPosA As Integer = posA + a.Length
        ' A delimiter at the very end of the string yields "" instead of calling Substring with an
        ' index equal to the length.
        If adjustedPosA >= value.Length Then
            Return ""
        End If
        Return value.Substring(adjustedPosA)
    End Function


    ''' <summary>
    ''' The form and sheet references, the initial settings string and the document key must all be
    ''' set before 저장 is called. Otherwise 저장 dereferences Nothing.
    ''' </summary>
    Public Class C폼환경
        Public 일반환경Value As String
        Private mFORMobj As System.Windows.Forms.Form
        Private mSHEET() As SheetView
        Private m폼환경 As String
        Private m초기환경 As String
        Private m문서번호 As String
        Private m제목 As String

        ''' <summary>
        ''' Reads the string 저장 wrote under 문서번호 (form bounds, then 일반환경Value, then one
        ''' field of 3-character column widths per sheet), puts the form and the sheets back the way
        ''' they were and keeps the free part in 일반환경Value for the form to read. With nothing
        ''' saved yet the form and sheets keep their own layout and 일반환경Value is "".
        ''' </summary>
        Public Sub New(ByVal 문서번호 As String, ByVal FORMobj As System.Windows.Forms.Form, ByVal SHEET() As SheetView, Optional ByVal 제목 As String = "")
            m문서번호 = 문서번호
            mFORMobj = FORMobj
            mSHEET = SHEET
            m제목 = 제목
            m초기환경 = util.cfgRead(m문서번호, "", "")
            일반환경Value = ""

            Dim a() As String = m초기환경.Split(","c)
            ' Bounds: height 1-4, width 5-8, top 9-13, left 14-18, as 저장 writes them.
            If a(0).Trim <> "" Then
                MainUt.F폼조정_독립(mFORMobj, CInt(util.drVAL(util.SUBS(a(0), 9, 5), True)), CInt(util.drVAL(util.SUBS(a(0), 14, 5), True)), _
                                   CInt(util.drVAL(util.SUBS(a(0), 5, 4), True)), CInt(util.drVAL(util.SUBS(a(0), 1, 4), True)), False)
            End If
            If a.Length > 1 Then 일반환경Value = a(1)

            Dim i1, kk, w As Integer
            For i1 = 0 To mSHEET.Length - 1
                If a.Length <= i1 + 2 Then Exit For
                For kk = 0 To mSHEET(i1).ColumnCount - 1
                    w = CInt(util.drVAL(util.SUBS(a(i1 + 2), (kk * 3) + 1, 3), True))
                    ' A missing or zero width keeps the column's own width.
                    If w > 0 Then mSHEET(i1).Columns(kk).Width = w
                Next kk
            Next i1
        End Sub

        Public Sub 저장()
            Dim kk As Integer
            Dim i1 As Integer
            Dim TMP_DATA As String
            Dim 환경 As String

            TMP_DATA = ""
            환경 = ""

            ' The saved string begins with fixed-width form bounds: 4 characters for height, 4 for
            ' width, 5 for top and 5 for left. The free-form 일반환경Value follows after a comma.
            m폼환경 = util.drSTR(mFORMobj.Height, 4) & util.drSTR(mFORMobj.Width, 4) & util.drSTR(mFORMobj.Top, 5) & util.drSTR(mFORMobj.Left, 5)
            환경 = m폼환경 & "," & 일반환경Value

            ' Each sheet adds one comma-separated field. In it, every column width is written as
            ' three characters, so the number of columns is the field length divided by 3.
            For i1 = 0 To mSHEET.Length - 1
                TMP_DATA = ""
                For kk = 0 To mSHEET(i1).ColumnCount - 1
                    TMP_DATA = TMP_DATA & util.drSTR(mSHEET(i1).Columns(kk).Width, 3)
                Next kk
                환경 = 환경 & "," & TMP_DATA
            Next i1
            ' Settings are written through cfg only when they differ from the string captured at
            ' start, so an unchanged layout causes no write.
            If m초기환경 <> 환경 Then
                util.cfg(m문서번호, 환경)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The profile is a 30-character fixed-width record. Three numbers take 5 characters each, and
    ''' the colour text takes 15 characters at offset 16. Encoding and Decoding must keep these
    ''' widths in step.
    ''' </summary>
    Public Class USERS_PROFILE
        Public n지점 As Integer
        Public n사원 As Integer
        Public n복수공급자 As Integer
        Public p컬러 As String = ""

        Public Function Encoding() As String
            Return util.drSTR(n지점, 5) & util.drSTR(n사원, 5) & util.drSTR(n복수공급자, 5) & util.ASPACE(p컬러, 15)
        End Function

        Public Function Decoding(ByVal PROFILE As String) As String
            ' SUBS positions are 1-based here, matching the 5, 5, 5 and 15 widths written by
            ' Encoding.
            n지점 = util.drVAL(util.SUBS(PROFILE, 1, 5), True)
            n사원 = util.drVAL(util.SUBS(PROFILE, 6, 5), True)
            n복수공급자 = util.drVAL(util.SUBS(PROFILE, 11, 5), True)
            p컬러 = util.SUBS(PROFILE, 16, 15)
        End Function
    End Class

    ''' <summary>
    ''' The plugin listens to a text box's size and text events and shows a vertical scrollbar only
    ''' when the word-wrapped text is taller than the box.
    ''' </summary>
    Public Class TextBoxScrollbarPlugin

        Private WithEvents mTarget As TextBox

        Private mIsHandleCreated As Boolean = False

        Public Sub New(ByVal item As TextBox)

            mTarget = item
            ' The flag starts with the box's current handle state, because a handle created before
            ' construction raises no HandleCreated event for this object.
            mIsHandleCreated = mTarget.IsHandleCreated
        End Sub

        Private Sub check()
            If Not mTarget.IsHandleCreated Then
                Return
                ' Jump out of here because the next lines may create the handle.
            End If

            If Not mIsHandleCreated Then
                Return
                ' Same reason (it seems that the text messes with the scrollbars during creation).
            End If

            Dim szText As String = mTarget.Text
            Dim textFont As Font = mTarget.Font

            Dim maxSize As System.Drawing.Size = New System.Drawing.Size(mTarget.Width, Int32.MaxValue)
            ' MeasureText uses the box width and an unbounded height with word breaking, so the
            ' returned height is the full wrapped text height.
            Dim textSize As Object = TextRenderer.MeasureText(szText, textFont, maxSize, TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl)

            ' A Win32Exception raised while the ScrollBars property is changed is swallowed, so
            ' the scrollbar state is left as it was.
            Try
                ' because a TextBoxWidth of 0 results in text not shown.

                If textSize.Height > mTarget.Height Then
                    mTarget.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
                Else
                    mTarget.ScrollBars = System.Windows.Forms.ScrollBars.None
                End If
            Catch ex As Win32Exception

            End Try
        End Sub

        ''' <summary>
        ''' The handle events keep mIsHandleCreated in step, so check does nothing while no window
        ''' handle exists.
        ''' </summary>
        Private Sub onHandleCreated(ByVal o As Object, ByVal e As EventArgs) Handles mTarget.HandleCreated

            mIsHandleCreated = True
        End Sub

        Private Sub onHandleDestroyed(ByVal o As Object, ByVal e As EventArgs) Handles mTarget.HandleDestroyed

            mIsHandleCreated = False
        End Sub

        Private Sub onSizeChanged(ByVal o As Object, ByVal e As EventArgs) Handles mTarget.SizeChanged
            check()
        End Sub

        Private Sub onTextChanged(ByVal o As Object, ByVal e As EventArgs) Handles mTarget.TextChanged
            check()
        End Sub

    End Class

    ''' <summary>
    ''' Each element must be an Array whose value at the chosen column implements IComparable. A
    ''' Nothing in x's column makes CompareTo fail.
    ''' </summary>
    Public Class ArrayComparer
        Implements IComparer
        'Allows the sorting of an array of arrays on a certain column of the
        'inner array.
        'This here will sort on arrays of 2 strings by the first string
        Public Sub New()
            m_ColumnNumber = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            m_ColumnNumber = column
        End Sub


        Private m_ColumnNumber As Integer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim arrX As Array 'Arrays to compare
            Dim arrY As Array

            Dim sX As IComparable 'First values to compare
            Dim sY As IComparable

            arrX = CType(x, Array)
            arrY = CType(y, Array)

            sX = CType(arrX.GetValue(m_ColumnNumber), IComparable)
            sY = CType(arrY.GetValue(m_ColumnNumber), IComparable)
            Return sX.CompareTo(sY)
        End Function

        Sub f사용예()
            'This code sorts the array by the first value in the inner arrays
            Dim avals(2)() As String
            avals(0) = New String() {"Zack", "Foster"}
            avals(1) = New String() {"Aardvark", "Smith"}
            avals(2) = New String() {"Monkey", "Smith"}
            ' After sorting, the outer array is ordered Aardvark, Monkey, Zack by the first inner
            ' value.
            Array.Sort(avals, New ArrayComparer(0))
        End Sub

    End Class


    Public Class ListViewItemComparer
        Implements System.Collections.IComparer
        'Allows a listview control to be sorted according to the values of specific
        'subitems (all coumns allowed). To be used in the ColumnClick event handler :
        'ListView1.ListViewItemSorter = new ListViewItemComparer(3)
        'just create on comparer with the Zero argument if you want to compare the listitems
        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub


        Private col As Integer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' The comparison is culture-sensitive and case-insensitive on the subitem text only,
            ' so numeric columns sort as text: "10" comes before "9". col must be below each
            ' item's subitem count.
            Return String.Compare(CType(x, System.Windows.Forms.ListViewItem).SubItems(col).Text, CType(y, System.Windows.Forms.ListViewItem).SubItems(col).Text)
        End Function


    End Class


    Partial Public Class NetworkTime
        ''' <summary>
        ''' This index into srvs is advanced before each lookup, so servers are tried in round-robin
        ''' order.
        ''' </summary>
        Private lastServer As UInt32

        ' Add/Remove server here
        Public Shared srvs As String() = New String() {"ntp2a.mcc.ac.uk", "ntp2b.mcc.ac.uk", "ntp2c.mcc.ac.uk",
                "ntp2d.mcc.ac.uk", "ntp2e.mcc.ac.uk", "0.fr.pool.ntp.org"}

        Public Sub New()
            ' Seeding with the current millisecond, which ranges from 0 to 999, spreads different
            ' instances across different starting servers. Next(0, Length) yields an index from 0
            ' to Length - 1.
            Dim r As New Random(DateTime.Now.Millisecond)
            lastServer = CType(r.Next(0, srvs.Length), UInt32)
        End Sub

        Private Function GetNtpServerAddress() As System.Net.IPAddress
            ' The index wraps around with Mod, so it always stays within srvs. The server at the
            ' random starting index itself is reached only after all the others.
            Me.lastServer = CUInt((lastServer + 1) Mod srvs.Length)

            ' Host resolution happens on every call. A DNS failure surfaces as an exception from
            ' GetHostEntry, and only the first resolved address is used.
            Dim ips As IPAddress() = System.Net.Dns.GetHostEntry(srvs(CInt(lastServer))).AddressList

            If ips Is Nothing OrElse ips.Length = 0 Then
                Throw (New NoServerFoundException("No NTP server found."))
            Else
                Return ips(0)
            End If
        End Function

        Public Function GetDateTime() As DateTime
            ' This parameterless form always passes False to the overload.
            Return GetDateTime(False)
        End Function

    End Class

End Module
