Option Strict Off
Option Explicit On
Imports System.Management
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Module MainUt

    ''' <summary>
    ''' Builds search settings for a record list chosen by column number. With mSel = -1 it returns
    ''' the 13 column entries; for mSel 1 to 13 it returns four strings: sort, filter key, find
    ''' label and field. Any other mSel raises IndexOutOfRangeException at mORDERS(mSel - 1): 0
    ''' reads index -1 and 14 reads index 13.
    ''' </summary>
    Public Function NTXITEM(ByVal mSel As Integer, Optional ByVal MRANGE1 As String = "", Optional ByVal MRANGE2 As String = "") As String()
        Dim pSort As String
        Dim pFIELD As String
        Dim pFIND As String
        Dim mKey As String

        Dim mORDERS() As String
        Dim ia As Integer
        Dim iP As Integer

        Dim itr() As String


        ' An upper bound of 12 gives 13 slots, indices 0 to 12, so column mSel maps to itr(mSel -
        ' 1).
        itr = New String(12) {}
        itr(0) = StringTable.Text(2803718)
        itr(1) = StringTable.Text(2803740)
        itr(2) = StringTable.Text(2803774)
        itr(3) = StringTable.Text(2803794)
        itr(4) = StringTable.Text(2803826)
        itr(5) = StringTable.Text(2803842)
        itr(6) = StringTable.Text(2803874)
        itr(7) = StringTable.Text(2803896)
        itr(8) = StringTable.Text(2803928)
        itr(9) = StringTable.Text(2803962)
        itr(10) = StringTable.Text(2803996)
        itr(11) = StringTable.Text(2804026)
        itr(12) = StringTable.Text(2804054)
        mORDERS = itr
        If mSel = -1 Then
            NTXITEM = mORDERS
            Exit Function
        End If

        ' Only trailing spaces are removed here. If Nothing is passed explicitly, TrimEnd raises
        ' NullReferenceException.
        MRANGE1 = MRANGE1.TrimEnd
        MRANGE2 = MRANGE2.TrimEnd

        Dim mlen1 As Long : Dim mlen2 As Long
        ' When drAT gives a position above zero, the range keeps only the characters before it,
        ' through SUBS(…, 1, pos - 1). A zero leaves the range whole. The two bounds are searched
        ' with different table texts.
        iP = util.drAT(StringTable.Text(2804084), MRANGE1, False)
        ia = util.drAT(StringTable.Text(2804090), MRANGE2, False)
        If iP > 0 Then MRANGE1 = util.SUBS(MRANGE1, 1, iP - 1)
        If ia > 0 Then MRANGE2 = util.SUBS(MRANGE2, 1, ia - 1)

        pSort = StringTable.Text(2804096)
        ' The field is the chosen entry from position 5 on. 10000000 is just a length long enough
        ' to reach the end.
        pFIELD = util.SUBS(mORDERS(mSel - 1), 5, 10000000)
        ' Columns 2 and 3 parse the bounds with Val: "12abc" gives 12, "" gives 0, and "12.5"
        ' converts to Long as 12 under banker's rounding. The other columns store text lengths
        ' instead.
        If mSel = 2 Or mSel = 3 Then
            mlen1 = Val(MRANGE1) : mlen2 = Val(MRANGE2)
        Else
            mlen1 = util.LEN(MRANGE1) : mlen2 = util.LEN(MRANGE2)
        End If

        ' The text cases pair mlen1 with both MRANGE1 and MRANGE2. mlen2 is read only in cases 2
        ' and 3.
        Select Case mSel
            Case 1
                pFIND = StringTable.Text(2804334)
                mKey = StringTable.Text(2804354) & mlen1 & StringTable.Text(2804378) & MRANGE1 & StringTable.Text(2804394) & mlen1 & StringTable.Text(2804430) & MRANGE2 & StringTable.Text(2804446)
            Case 2
                pFIND = StringTable.Text(2804452)
                mKey = StringTable.Text(2804496) & mlen1 & StringTable.Text(2804530) & mlen2 'mRANGE1 TO mRANGE2
            Case 3
                pFIND = StringTable.Text(2804574)
                mKey = StringTable.Text(2804592) & mlen1 & StringTable.Text(2804618) & mlen2 'mRANGE1 TO mRANGE2
            Case 4
                pFIND = StringTable.Text(2804654)
                mKey = StringTable.Text(2804692) & mlen1 & StringTable.Text(2804724) & MRANGE1 & StringTable.Text(2804740) & mlen1 & StringTable.Text(2804784) & MRANGE2 & StringTable.Text(2804800)
            Case 5
                pFIND = StringTable.Text(2804806)
                mKey = StringTable.Text(2804818) & mlen1 & StringTable.Text(2804842) & MRANGE1 & StringTable.Text(2804858) & mlen1 & StringTable.Text(2804894) & MRANGE2 & StringTable.Text(2804910)
            Case 6
                pFIND = StringTable.Text(2804916)
                mKey = StringTable.Text(2804946) & mlen1 & StringTable.Text(2804970) & MRANGE1 & StringTable.Text(2804986) & mlen1 & StringTable.Text(2805022) & MRANGE2 & StringTable.Text(2805038)
            Case 7
                pFIND = StringTable.Text(2805044)
                mKey = StringTable.Text(2805064) & mlen1 & StringTable.Text(2805086) & MRANGE1 & StringTable.Text(2805102) & mlen1 & StringTable.Text(2805136) & MRANGE2 & StringTable.Text(2805152)
            Case 8
                pFIND = StringTable.Text(2805158)
                mKey = StringTable.Text(2805194) & mlen1 & StringTable.Text(2805224) & MRANGE1 & StringTable.Text(2805240) & mlen1 & StringTable.Text(2805282) & MRANGE2 & StringTable.Text(2805298)
            Case 9
                pFIND = StringTable.Text(2805304)
                mKey = StringTable.Text(2805342) & mlen1 & StringTable.Text(2805374) & MRANGE1 & StringTable.Text(2805390) & mlen1 & StringTable.Text(2805434) & MRANGE2 & StringTable.Text(2805450)
            Case 10
                pFIND = StringTable.Text(2805456)
                mKey = StringTable.Text(2805494) & mlen1 & StringTable.Text(2805526) & MRANGE1 & StringTable.Text(2805542) & mlen1 & StringTable.Text(2805586) & MRANGE2 & StringTable.Text(2805602)
            Case 11
                pFIND = StringTable.Text(2805608)
                mKey = StringTable.Text(2805646) & mlen1 & StringTable.Text(2805678) & MRANGE1 & StringTable.Text(2805694) & mlen1 & StringTable.Text(2805738) & MRANGE2 & StringTable.Text(2805754)
            Case 12
                ' Under this cfgFWORK value the key embeds the raw bounds and no length, so mlen1
                ' is unused here.
                If config.cfgFWORK = 38 Then
                    pFIND = StringTable.Text(2805760)
                    mKey = StringTable.Text(2805780) & MRANGE1 & StringTable.Text(2805846) & MRANGE2 & StringTable.Text(2805924)
                Else
                    pFIND = StringTable.Text(2805930)
                    mKey = StringTable.Text(2805950) & mlen1 & StringTable.Text(2805974) & MRANGE1 & StringTable.Text(2805990) & mlen1 & StringTable.Text(2806026) & MRANGE2 & StringTable.Text(2806042)
                End If
            Case 13
                pFIND = StringTable.Text(2806048)
                mKey = StringTable.Text(2806078) & mlen1 & StringTable.Text(2806102) & MRANGE1 & StringTable.Text(2806118) & mlen1 & StringTable.Text(2806154) & MRANGE2 & StringTable.Text(2806170)
        End Select

        ' If both bounds are blank after trimming, one fixed table text replaces whichever key was
        ' built above. A single blank bound keeps the case's key.
        If MRANGE1.Trim = "" And MRANGE2.Trim = "" Then mKey = StringTable.Text(2806176)
        NTXITEM = New String() {pSort, mKey, pFIND, pFIELD}
    End Function
    ''' <summary>
    ''' Cleans a trade name by deleting seventeen table fragments one after another, then a
    ''' two-character prefix, then trailing spaces. Because the removals run in order, deleting one
    ''' fragment can join text that a later call then removes, so reordering them can change the
    ''' result.
    ''' </summary>
    Public Function F순상호(ByVal c원상호 As String) As String
        c원상호 = util.STRT(c원상호, StringTable.Text(2806198), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806204), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806214), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806224), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806234), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806244), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806254), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806264), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806274), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806284), "")

        c원상호 = util.STRT(c원상호, StringTable.Text(2806296), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806308), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806318), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806328), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806344), "")
        c원상호 = util.STRT(c원상호, StringTable.Text(2806356), "")

        c원상호 = util.STRT(c원상호, StringTable.Text(2806372), "")
        ' Only the first two characters left after all removals are checked, and SUBS from
        ' position 3 drops exactly those two.
        If util.drLEFT(c원상호, 2) = StringTable.Text(2806384) Then c원상호 = util.SUBS(c원상호, 3, 10000000) '무턱대고 &로 붙임 021212

        F순상호 = c원상호.TrimEnd
    End Function

    ''' <summary>
    ''' Splits a cleaned trade name at a marker into a main name and a second part. Two-element
    ''' results always put the main name first.
    ''' </summary>
    Public Function F순상호괄호분리(ByVal c원상호 As String) As String()
        Dim Cust As String()
        Dim 상호() As String

        c원상호 = F순상호(c원상호)

        ' When no marker is found (drAT gives 0), the name comes back with an empty second part.
        If util.drAT(StringTable.Text(2806392), c원상호, False) = 0 Then
            Dim cList As String()
            cList = New String() {c원상호, ""}
            Return cList
        End If
        상호 = util.drSPLIT(c원상호, StringTable.Text(2806398), 2, 1000)

        ' A part of one character or less counts as empty: {"X", "Trade"} gives {"Trade", ""}.
        ' Part 1 is checked first, so if both parts are that short, part 0 is kept.
        If 상호(1).Length <= 1 Then
            Cust = New String() {상호(0), ""}
        ElseIf 상호(0).Length <= 1 Then
            Cust = New String() {상호(1), ""}
        Else
            ' When both parts are longer than one character, the split array itself is returned,
            ' and its length follows drSPLIT.
            Return 상호
        End If

        Return Cust
    End Function

End Module
