Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module FreeFormUtil


    ''' <summary>
    ''' Supplies the field table for barcode form printing, and validates and upgrades the
    ''' form-number list stored in a prescription load string. The table builder fills rows 1 to 42
    ''' of a 43-by-5 Object array with two text entries, a width and a default value per field,
    ''' while row 0 carries only column 0. CHK_FORM and NewFreeForm share one layout rule: the
    ''' single character at position 3 of the load string decides which layout the entries use. In
    ''' one layout the entries are three digits long and packed from position 4. In the other they
    ''' are two digits long and spaced every four positions from position 3. NewFreeForm rewrites
    ''' the two-digit layout into the three-digit one, and CHK_FORM accepts either.
    ''' </summary>
    Public Function F052_바코드화면() As Object
        Dim FORMS(,) As Object
        ' When this check returns True the function leaves before the ReDim, so the caller gets
        ' Nothing instead of a table and must allow for that before indexing.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(6768) Then Exit Function
        ' Bounds are inclusive: 43 rows (0 to 42) by 5 columns (0 to 4). Column 0 is set only in
        ' row 0, and columns 1 to 4 of row 0 stay Nothing, so readers of field rows should start
        ' at row 1.
        ReDim FORMS(42, 4)

        ' Row 0 holds one value, in column 0 alone. The field rows below use columns 1 to 4 as two
        ' text entries, a numeric width and a default value, with "" meaning no default.
        FORMS(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238178)
        FORMS(1, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238234)
        FORMS(1, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238242)
        FORMS(1, 3) = 7
        FORMS(1, 4) = ""
        FORMS(2, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238250)
        FORMS(2, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238258)
        FORMS(2, 3) = 15
        FORMS(2, 4) = ""
        FORMS(3, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238266)
        FORMS(3, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238278)
        FORMS(3, 3) = 20
        FORMS(3, 4) = ""
        FORMS(4, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238290)
        FORMS(4, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238298)
        FORMS(4, 3) = 15
        FORMS(4, 4) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238308)
        FORMS(5, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238326)
        FORMS(5, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238334)
        FORMS(5, 3) = 10
        FORMS(5, 4) = ""
        FORMS(6, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238342)
        FORMS(6, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238354)
        FORMS(6, 3) = 4
        FORMS(6, 4) = ""
        FORMS(7, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238366)
        FORMS(7, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238378)
        ' The width is taken from the current length of xxPICPR, so it follows that string at call
        ' time. Rows 8, 17 and 18 also use xxPICPR itself as the default, so the default exactly
        ' fills the width.
        FORMS(7, 3) = LEN(xxPICPR)
        FORMS(7, 4) = ""
        FORMS(8, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238390)
        FORMS(8, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238400)
        FORMS(8, 3) = LEN(xxPICPR)
        FORMS(8, 4) = xxPICPR
        FORMS(9, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238410)
        FORMS(9, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238428)
        FORMS(9, 3) = LEN(xxPICPR)
        FORMS(9, 4) = ""
        FORMS(10, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238446)
        FORMS(10, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238464)
        FORMS(10, 3) = LEN(xxPICPR)
        FORMS(10, 4) = ""
        FORMS(11, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238482)
        FORMS(11, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238500)
        FORMS(11, 3) = 13
        FORMS(11, 4) = ""
        FORMS(12, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238518)
        FORMS(12, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238532)
        ' LEN(xxPICEA) + 1 allows one character more than xxPICEA needs. Row 13 pairs this width
        ' with xxPICEA as its default, so the default fills all but one position, while row 27
        ' uses the plain length with the same default.
        FORMS(12, 3) = LEN(xxPICEA) + 1
        FORMS(12, 4) = ""
        FORMS(13, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238546)
        FORMS(13, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238558)
        FORMS(13, 3) = LEN(xxPICEA) + 1
        FORMS(13, 4) = xxPICEA
        FORMS(14, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238570)
        FORMS(14, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238588)
        FORMS(14, 3) = 16
        FORMS(14, 4) = ""
        FORMS(15, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238606)
        FORMS(15, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238618)
        FORMS(15, 3) = 13
        FORMS(15, 4) = ""
        FORMS(16, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238630)
        FORMS(16, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238642)
        FORMS(16, 3) = 6
        FORMS(16, 4) = ""
        FORMS(17, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238654)
        FORMS(17, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238666)
        FORMS(17, 3) = LEN(xxPICPR)
        FORMS(17, 4) = xxPICPR
        FORMS(18, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238678)
        FORMS(18, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238690)
        FORMS(18, 3) = LEN(xxPICPR)
        FORMS(18, 4) = xxPICPR
        FORMS(19, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238702)
        FORMS(19, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238712)
        FORMS(19, 3) = 14
        ' Here the width is fixed at 14 while the default is xxPICPR, so width and default length
        ' agree only when xxPICPR is 14 characters long. Rows 20 to 22 follow the same pattern.
        FORMS(19, 4) = xxPICPR
        FORMS(20, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238722)
        FORMS(20, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238734)
        FORMS(20, 3) = 14
        FORMS(20, 4) = xxPICPR
        FORMS(21, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238746)
        FORMS(21, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238758)
        FORMS(21, 3) = 14
        FORMS(21, 4) = xxPICPR

        FORMS(22, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238770)
        FORMS(22, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238780)
        FORMS(22, 3) = 14
        FORMS(22, 4) = xxPICPR

        FORMS(23, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238792)
        FORMS(23, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238806)
        FORMS(23, 3) = LEN(xxPICEA) + 1
        FORMS(23, 4) = ""

        FORMS(24, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238820)
        FORMS(24, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238834)
        FORMS(24, 3) = 14
        FORMS(24, 4) = ""

        FORMS(25, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238848)
        FORMS(25, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238862)
        FORMS(25, 3) = 14
        FORMS(25, 4) = ""

        ' Only this row passes its two text entries through SaName before storing them; every
        ' other row stores the looked-up strings unchanged.
        FORMS(26, 1) = SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238876))
        FORMS(26, 2) = SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238884))
        FORMS(26, 3) = 10
        FORMS(26, 4) = ""

        FORMS(27, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238892)
        FORMS(27, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238904)
        FORMS(27, 3) = LEN(xxPICEA)
        FORMS(27, 4) = xxPICEA

        FORMS(28, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238916)
        FORMS(28, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238928)
        FORMS(28, 3) = 7
        FORMS(28, 4) = ""

        FORMS(29, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238940)
        FORMS(29, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238950)
        FORMS(29, 3) = 7
        FORMS(29, 4) = ""

        FORMS(30, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238960)
        FORMS(30, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238974)
        FORMS(30, 3) = 7
        FORMS(30, 4) = ""

        FORMS(31, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1238988)
        FORMS(31, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239006)
        FORMS(31, 3) = 8
        FORMS(31, 4) = ""

        FORMS(32, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239024)
        FORMS(32, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239042)
        FORMS(32, 3) = 6
        FORMS(32, 4) = ""

        FORMS(33, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239060)
        FORMS(33, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239074)
        FORMS(33, 3) = 15
        FORMS(33, 4) = ""

        FORMS(34, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239088)
        FORMS(34, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239100)
        FORMS(34, 3) = 15
        FORMS(34, 4) = ""

        FORMS(35, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239112)
        FORMS(35, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239120)
        FORMS(35, 3) = LEN(xxPICPR)
        FORMS(35, 4) = ""

        FORMS(36, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239128)
        FORMS(36, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239136)
        FORMS(36, 3) = LEN(xxPICPR)
        FORMS(36, 4) = ""

        FORMS(37, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239144)
        FORMS(37, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239152)
        FORMS(37, 3) = LEN(xxPICEA) + 1
        FORMS(37, 4) = ""

        FORMS(38, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239160)
        FORMS(38, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239172)
        FORMS(38, 3) = LEN(xxPICPR)
        FORMS(38, 4) = ""

        FORMS(39, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239184)
        FORMS(39, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239200)
        FORMS(39, 3) = 14
        FORMS(39, 4) = ""

        FORMS(40, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239216)
        FORMS(40, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239228)
        FORMS(40, 3) = 14
        FORMS(40, 4) = ""

        FORMS(41, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239240)
        FORMS(41, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239258)
        FORMS(41, 3) = 14
        FORMS(41, 4) = ""

        FORMS(42, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239276)
        FORMS(42, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239288)
        FORMS(42, 3) = 14
        FORMS(42, 4) = ""

        ' The array is returned as Object, so callers need late binding or a cast to index it in
        ' two dimensions.
        Return FORMS

    End Function

    '*
    '* Function       : CHK_FORM
    '* Comment        : 정의되지 않는 포맷번호 Validation
    '*                  정의된 폼 개수

    Public Function CHK_FORM(ByVal PR_EA As Integer, ByVal FORM_EA As Integer, ByVal PR_LOAD As String, Optional ByRef cErrMsg As String = "") As Boolean
        ' When this check returns True the list is accepted without reading PR_LOAD, and cErrMsg
        ' keeps whatever value the caller passed in.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(6772) Then Return True

        Dim rtVAL As Integer
        Dim IDX_PR As Integer

        ' The message is cleared before any test, so a passing call always hands back an empty
        ' message through the ByRef argument.
        cErrMsg = ""

        ' The character at position 3 picks the layout. In the two-digit layout, position 3 is
        ' where the first entry begins, so this one character is what separates the two layouts.
        If SUBS(PR_LOAD, 3, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239300) Then
            For IDX_PR = 1 To PR_EA
                ' Three-digit entries are packed with no gap between them: entry 1 is read from
                ' start 4, entry 2 from 7 and entry 3 from 10, each three characters long.
                rtVAL = Val(SUBS(PR_LOAD, (IDX_PR - 1) * 3 + 4, 3))
                ' Val yields 0 for text with no leading digits, so blank or non-numeric entries
                ' fail the lower bound. With FORM_EA of 20, entries 001 to 020 pass, while 000 and
                ' 021 fail.
                If rtVAL < 1 Or rtVAL > FORM_EA Then
                    PR_EA = 0
                    ' The failing number is appended to the message so the caller can report which
                    ' form number was rejected. The first bad entry stops the scan, and later
                    ' entries are not checked.
                    cErrMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239306) & rtVAL
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239366))
                    ' Leaving here returns the Boolean default, False, so a single out-of-range
                    ' entry makes the whole list invalid.
                    Exit Function
                End If
            Next IDX_PR
        Else
            ' If PR_EA is zero or negative, neither loop runs and the function returns True
            ' without reading any entry.
            For IDX_PR = 1 To PR_EA
                ' Two-digit entries sit four characters apart: entry 1 starts at 3, entry 2 at 7
                ' and entry 3 at 11. The two characters after each entry are never read.
                rtVAL = Val(SUBS(PR_LOAD, 4 * IDX_PR - 1, 2))
                If rtVAL < 1 Or rtVAL > FORM_EA Then
                    PR_EA = 0
                    cErrMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239426) & rtVAL
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239486))
                    Exit Function
                End If
            Next IDX_PR
        End If

        ' Reached only when every one of the PR_EA entries falls in the range 1 to FORM_EA.
        Return True

    End Function


    '*
    '* Function       : NewFreeForm
    '* Comment        : 처방약품 용지번호 확장

    Public Function NewFreeForm(ByVal PR_EA As Integer, ByVal PR_LOAD As String) As String
        ' When this check returns True the function returns Nothing rather than a string, so
        ' callers must not assume a result.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(6776) Then Exit Function

        Dim rtVAL As Integer
        Dim rtSTR As String
        Dim IDX_PR As Integer

        rtSTR = ""

        ' A string that already carries the marker at position 3 is returned as is, and none of
        ' its entries are reformatted.
        If SUBS(PR_LOAD, 3, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239546) Then
            Return PR_LOAD
        End If

        ' The new string keeps only the first two characters and then a fixed text. Entries are
        ' rebuilt behind it rather than copied from the old entry area.
        rtSTR = SUBS(PR_LOAD, 1, 2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1239552)

        ' PR_EA sets how many entries are copied, so entries beyond that count in PR_LOAD are
        ' dropped. With a PR_EA of 0, only the prefix is returned.
        For IDX_PR = 1 To PR_EA
            ' This uses the same positions as CHK_FORM's two-digit branch (3, 7, 11 and so on), so
            ' the gap characters between entries are not carried over.
            rtVAL = Val(SUBS(PR_LOAD, 4 * IDX_PR - 1, 2))
            ' Each value goes through drSTR with 3 as its second argument and is appended with no
            ' separator. A non-numeric source entry becomes 0 through Val before it is formatted.
            rtSTR = rtSTR & drSTR(rtVAL, 3)
        Next IDX_PR

        PR_LOAD = rtSTR

        Return PR_LOAD

    End Function

End Module
