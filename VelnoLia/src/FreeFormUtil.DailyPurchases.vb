Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Web.Mail
Imports Guard

Partial Module FreeFormUtil

    ''' <summary>
    ''' Returns the grid layout boxed as Object, so callers must cast it back to Object(,) before
    ''' indexing. Each row from 1 to 29 describes one column in display order: index 1 holds the
    ''' key, 2 the caption, 3 the width, 4 the input mask and 5 the entry hint.
    ''' </summary>
    Function F011_구매일보() As Object
        ' Starts as Nothing and gets its array only inside the IsLocked branch below.
        Dim N As Object(,) = Nothing
        ' Only the allocation, the title cell, rows 1 to 14 and the key and caption of row 15
        ' depend on this check. Everything after End If runs in either case.
        If Not StringVault.IsLocked(6676) Then

            ' Visual Basic bounds are inclusive, so this is 30 rows by 6 columns. Row 0 is the
            ' title row, and rows 1 to 29 are the 29 columns.
            N = New Object(29, 5) {}

            ' Row 0 uses only index 0, so its other cells stay Nothing. Index 0 of rows 1 to 29 is
            ' never set either.
            N(0, 0) = StringVault.Text(1203932)

            ' Rows with no entry format, like this one, store empty strings in both mask and hint
            ' rather than leaving them Nothing.
            N(1, 1) = StringVault.Text(1203996)
            N(1, 2) = StringVault.Text(1204004)
            N(1, 3) = 4
            N(1, 4) = ""
            N(1, 5) = ""

            N(2, 1) = StringVault.Text(1204030)
            N(2, 2) = StringVault.Text(1204040)
            N(2, 3) = 20
            N(2, 4) = ""
            N(2, 5) = ""

            ' Rows 3 to 11 share the same mask from config and a width of 14, and differ only in
            ' key, caption and hint. Changing that config value changes all of them, as well as
            ' row 28.
            N(3, 1) = StringVault.Text(1204066)
            N(3, 2) = StringVault.Text(1204080)
            N(3, 3) = 14
            N(3, 4) = config.xxPICGUM
            N(3, 5) = StringVault.Text(1204096)

            N(4, 1) = StringVault.Text(1204106)
            N(4, 2) = StringVault.Text(1204118)
            N(4, 3) = 14
            N(4, 4) = config.xxPICGUM
            N(4, 5) = StringVault.Text(1204134)

            N(5, 1) = StringVault.Text(1204144)
            N(5, 2) = StringVault.Text(1204162)
            N(5, 3) = 14
            N(5, 4) = config.xxPICGUM
            N(5, 5) = StringVault.Text(1204178)

            N(6, 1) = StringVault.Text(1204188)
            N(6, 2) = StringVault.Text(1204206)
            N(6, 3) = 14
            N(6, 4) = config.xxPICGUM
            N(6, 5) = StringVault.Text(1204224)

            N(7, 1) = StringVault.Text(1204234)
            N(7, 2) = StringVault.Text(1204248)
            N(7, 3) = 14
            N(7, 4) = config.xxPICGUM
            N(7, 5) = StringVault.Text(1204264)

            N(8, 1) = StringVault.Text(1204274)
            N(8, 2) = StringVault.Text(1204286)
            N(8, 3) = 14
            N(8, 4) = config.xxPICGUM
            N(8, 5) = StringVault.Text(1204302)

            N(9, 1) = StringVault.Text(1204312)
            N(9, 2) = StringVault.Text(1204326)
            N(9, 3) = 14
            N(9, 4) = config.xxPICGUM
            N(9, 5) = StringVault.Text(1204346)

            N(10, 1) = StringVault.Text(1204356)
            N(10, 2) = StringVault.Text(1204364)
            N(10, 3) = 14
            N(10, 4) = config.xxPICGUM
            N(10, 5) = StringVault.Text(1204384)

            N(11, 1) = StringVault.Text(1204394)
            N(11, 2) = StringVault.Text(1204406)
            N(11, 3) = 14
            N(11, 4) = config.xxPICGUM
            N(11, 5) = StringVault.Text(1204438)

            ' Also 14 wide, but it takes its mask from a different config value than the rows
            ' before it.
            N(12, 1) = StringVault.Text(1204448)
            N(12, 2) = StringVault.Text(1204460)
            N(12, 3) = 14
            N(12, 4) = config.xxPICEA
            N(12, 5) = StringVault.Text(1204474)

            N(13, 1) = StringVault.Text(1204484)
            N(13, 2) = StringVault.Text(1204496)
            N(13, 3) = 22
            N(13, 4) = ""
            N(13, 5) = ""

            N(14, 1) = StringVault.Text(1204510)
            N(14, 2) = StringVault.Text(1204522)
            N(14, 3) = 8
            N(14, 4) = ""
            N(14, 5) = ""

            N(15, 1) = StringVault.Text(1204550)
            N(15, 2) = StringVault.Text(1204562)
        End If

        ' Width, mask and hint of row 15 are set here, after the guarded block. They belong to the
        ' same column as the key and caption set just above End If.
        N(15, 3) = 8
        N(15, 4) = ""
        N(15, 5) = ""

        ' From here to row 27 every column is plain text with no mask. Only the width varies, from
        ' 8 up to 45 for row 22.
        N(16, 1) = StringVault.Text(1204586)
        N(16, 2) = StringVault.Text(1204602)
        N(16, 3) = 12
        N(16, 4) = ""
        N(16, 5) = ""

        N(17, 1) = StringVault.Text(1204628)
        N(17, 2) = StringVault.Text(1204636)
        N(17, 3) = 13
        N(17, 4) = ""
        N(17, 5) = ""

        N(18, 1) = StringVault.Text(1204660)
        N(18, 2) = StringVault.Text(1204670)
        N(18, 3) = 30
        N(18, 4) = ""
        N(18, 5) = ""

        N(19, 1) = StringVault.Text(1204696)
        N(19, 2) = StringVault.Text(1204706)
        N(19, 3) = 13
        N(19, 4) = ""
        N(19, 5) = ""

        N(20, 1) = StringVault.Text(1204730)
        N(20, 2) = StringVault.Text(1204738)
        N(20, 3) = 24
        N(20, 4) = ""
        N(20, 5) = ""

        N(21, 1) = StringVault.Text(1204760)
        N(21, 2) = StringVault.Text(1204768)
        N(21, 3) = 24
        N(21, 4) = ""
        N(21, 5) = ""

        N(22, 1) = StringVault.Text(1204794)
        N(22, 2) = StringVault.Text(1204804)
        N(22, 3) = 45
        N(22, 4) = ""
        N(22, 5) = ""

        N(23, 1) = StringVault.Text(1204830)
        N(23, 2) = StringVault.Text(1204838)
        N(23, 3) = 12
        N(23, 4) = ""
        N(23, 5) = ""

        N(24, 1) = StringVault.Text(1204864)
        N(24, 2) = StringVault.Text(1204876)
        N(24, 3) = 10
        N(24, 4) = ""
        N(24, 5) = ""

        N(25, 1) = StringVault.Text(1204904)
        N(25, 2) = StringVault.Text(1204914)
        N(25, 3) = 8
        N(25, 4) = ""
        N(25, 5) = ""

        N(26, 1) = StringVault.Text(1204940)
        N(26, 2) = StringVault.Text(1204952)
        N(26, 3) = 18
        N(26, 4) = ""
        N(26, 5) = ""

        N(27, 1) = StringVault.Text(1204982)
        N(27, 2) = StringVault.Text(1204992)
        N(27, 3) = 8
        N(27, 4) = ""
        N(27, 5) = ""


        ' Row 28 goes back to the shared mask used by rows 3 to 11.
        N(28, 1) = StringVault.Text(1205024)
        N(28, 2) = StringVault.Text(1205038)
        N(28, 3) = 14
        N(28, 4) = config.xxPICGUM
        N(28, 5) = StringVault.Text(1205052)

        ' Row 29 is the only row whose mask is computed at call time, by passing a vault string
        ' through util.GUMPIC, instead of being read directly from config.
        N(29, 1) = StringVault.Text(1205062)
        N(29, 2) = StringVault.Text(1205074)
        N(29, 3) = 13
        N(29, 4) = util.GUMPIC(StringVault.Text(1205086))
        N(29, 5) = StringVault.Text(1205128)

        ' Adding up index 3 over rows 1 to 29 gives a total width of 446.
        Return N

    End Function

End Module
