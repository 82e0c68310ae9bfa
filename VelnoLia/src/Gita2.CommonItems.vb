Option Strict Off
Option Explicit On

Partial Public Class Gita2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a two-dimensional Object table of processing items and returns it as a System.Array,
    ''' or returns Nothing when clsC.sos(8508) is true. MAINWORK picks one of two fixed row sets: 7
    ''' rows when it equals sa(1627284), 48 rows otherwise. Every row has ten cells. Cell 0 is a
    ''' type code, and cells 1 to 9 take texts from sa in order, with the Integer 0 in every cell
    ''' after the row's last text. Each call allocates a new array and fills it completely before
    ''' returning it.
    ''' </summary>
    Public Function LoadGita7_공통처리사항() As System.Array
        ' Declared as Object rather than String because each row mixes Integer codes and 0 fillers
        ' with values returned by sa. With Option Strict Off, the assignments below need no casts.
        ' It stays Nothing until one of the ReDim statements runs.
        Dim strArray2(,) As Object

        ' This guard runs before anything is built. When it is true, the function leaves without
        ' assigning a return value, so the caller receives Nothing rather than an empty array.
        ' Reading bounds or cells of that result would throw.
        If clsC.sos(8508) Then Exit Function

        ' This single comparison chooses the row set. Any MAINWORK value that differs from
        ' sa(1627284) falls through to the 48-row table.
        If MAINWORK = sa(1627284) Then

            ' VB array bounds are inclusive, so (6, 9) allocates 7 rows by 10 columns. Every row
            ' index from 0 to 6 is filled below; a skipped row would keep Nothing in its cells
            ' instead of the 0 filler.
            ReDim strArray2(6, 9)

            ' This row shows the layout used throughout: cell 0 is the code, texts fill
            ' consecutive cells from 1 upward, and every remaining cell gets 0. Here code 0 has
            ' five texts in cells 1 to 5, so cells 6 to 9 are 0.
            strArray2(0, 0) = 0 : strArray2(0, 1) = sa(1627290) : strArray2(0, 2) = sa(1627308) : strArray2(0, 3) = sa(1627322) : strArray2(0, 4) = sa(1627352) : strArray2(0, 5) = sa(1627370) : strArray2(0, 6) = 0 : strArray2(0, 7) = 0 : strArray2(0, 8) = 0 : strArray2(0, 9) = 0
            strArray2(1, 0) = 1 : strArray2(1, 1) = sa(1627414) : strArray2(1, 2) = sa(1627422) : strArray2(1, 3) = sa(1627440) : strArray2(1, 4) = sa(1627476) : strArray2(1, 5) = sa(1627500) : strArray2(1, 6) = 0 : strArray2(1, 7) = 0 : strArray2(1, 8) = 0 : strArray2(1, 9) = 0
            ' This is the shortest shape: code 6 with three texts, so cells 4 to 9 are all 0. Row
            ' 20 of the other table has the same shape.
            strArray2(2, 0) = 6 : strArray2(2, 1) = sa(1627546) : strArray2(2, 2) = sa(1627556) : strArray2(2, 3) = sa(1627576) : strArray2(2, 4) = 0 : strArray2(2, 5) = 0 : strArray2(2, 6) = 0 : strArray2(2, 7) = 0 : strArray2(2, 8) = 0 : strArray2(2, 9) = 0
            strArray2(3, 0) = 0 : strArray2(3, 1) = sa(1627614) : strArray2(3, 2) = sa(1627622) : strArray2(3, 3) = sa(1627636) : strArray2(3, 4) = sa(1627670) : strArray2(3, 5) = sa(1627696) : strArray2(3, 6) = sa(1627720) : strArray2(3, 7) = 0 : strArray2(3, 8) = 0 : strArray2(3, 9) = 0
            ' Here cell 0 holds whatever sa(1627760) returns instead of an Integer literal. Code
            ' reading cell 0 therefore gets an Object whose type depends on sa, and any numeric
            ' use of it relies on late-bound conversion under Option Strict Off.
            strArray2(4, 0) = sa(1627760) : strArray2(4, 1) = sa(1627772) : strArray2(4, 2) = sa(1627786) : strArray2(4, 3) = sa(1627808) : strArray2(4, 4) = 0 : strArray2(4, 5) = 0 : strArray2(4, 6) = 0 : strArray2(4, 7) = 0 : strArray2(4, 8) = 0 : strArray2(4, 9) = 0
            strArray2(5, 0) = 0 : strArray2(5, 1) = sa(1627862) : strArray2(5, 2) = sa(1627870) : strArray2(5, 3) = sa(1627892) : strArray2(5, 4) = sa(1627938) : strArray2(5, 5) = sa(1627968) : strArray2(5, 6) = sa(1628014) : strArray2(5, 7) = 0 : strArray2(5, 8) = 0 : strArray2(5, 9) = 0
            strArray2(6, 0) = 0 : strArray2(6, 1) = sa(1628042) : strArray2(6, 2) = sa(1628050) : strArray2(6, 3) = sa(1628072) : strArray2(6, 4) = sa(1628116) : strArray2(6, 5) = sa(1628146) : strArray2(6, 6) = 0 : strArray2(6, 7) = 0 : strArray2(6, 8) = 0 : strArray2(6, 9) = 0

            ' Returns the 7-row table. Because the array is two-dimensional, callers reach cells
            ' through System.Array with two indexes, for example GetValue(row, 0) for a row's
            ' code.
            Return strArray2

        Else

            ' Inclusive bounds give 48 rows (0 to 47) by the same 10 columns. Both tables
            ' therefore share one column layout, and only GetUpperBound(0) differs: 6 here versus
            ' 47.
            ReDim strArray2(47, 9)
            ' Rows 0 and 1 both carry code 2. Codes repeat across rows and the table is not
            ' ordered by code, so a code cannot identify a row.
            strArray2(0, 0) = 2 : strArray2(0, 1) = sa(1628170) : strArray2(0, 2) = sa(1628178) : strArray2(0, 3) = sa(1628192) : strArray2(0, 4) = sa(1628210) : strArray2(0, 5) = sa(1628240) : strArray2(0, 6) = 0 : strArray2(0, 7) = 0 : strArray2(0, 8) = 0 : strArray2(0, 9) = 0
            strArray2(1, 0) = 2 : strArray2(1, 1) = sa(1628280) : strArray2(1, 2) = sa(1628288) : strArray2(1, 3) = sa(1628304) : strArray2(1, 4) = sa(1628322) : strArray2(1, 5) = sa(1628354) : strArray2(1, 6) = 0 : strArray2(1, 7) = 0 : strArray2(1, 8) = 0 : strArray2(1, 9) = 0
            strArray2(2, 0) = 1 : strArray2(2, 1) = sa(1628392) : strArray2(2, 2) = sa(1628400) : strArray2(2, 3) = sa(1628412) : strArray2(2, 4) = sa(1628430) : strArray2(2, 5) = sa(1628468) : strArray2(2, 6) = 0 : strArray2(2, 7) = 0 : strArray2(2, 8) = 0 : strArray2(2, 9) = 0
            strArray2(3, 0) = 3 : strArray2(3, 1) = sa(1628494) : strArray2(3, 2) = sa(1628502) : strArray2(3, 3) = sa(1628524) : strArray2(3, 4) = sa(1628568) : strArray2(3, 5) = sa(1628586) : strArray2(3, 6) = sa(1628604) : strArray2(3, 7) = 0 : strArray2(3, 8) = 0 : strArray2(3, 9) = 0
            ' Cells 3 and 5 are built with &, each joining an sa value, SaName applied to another
            ' sa value, and a third sa value into one string. These are the only cells in either
            ' table composed from several parts.
            strArray2(4, 0) = 1 : strArray2(4, 1) = sa(1628626) : strArray2(4, 2) = sa(1628634) : strArray2(4, 3) = sa(1628648) & SaName(sa(1628658)) & sa(1628666) : strArray2(4, 4) = sa(1628690) : strArray2(4, 5) = sa(1628718) & SaName(sa(1628734)) & sa(1628742) : strArray2(4, 6) = 0 : strArray2(4, 7) = 0 : strArray2(4, 8) = 0 : strArray2(4, 9) = 0
            strArray2(5, 0) = 1 : strArray2(5, 1) = sa(1628756) : strArray2(5, 2) = sa(1628764) : strArray2(5, 3) = sa(1628780) : strArray2(5, 4) = sa(1628802) : strArray2(5, 5) = sa(1628826) : strArray2(5, 6) = 0 : strArray2(5, 7) = 0 : strArray2(5, 8) = 0 : strArray2(5, 9) = 0
            strArray2(6, 0) = 0 : strArray2(6, 1) = sa(1628846) : strArray2(6, 2) = sa(1628864) : strArray2(6, 3) = sa(1628878) : strArray2(6, 4) = sa(1628910) : strArray2(6, 5) = sa(1628930) : strArray2(6, 6) = 0 : strArray2(6, 7) = 0 : strArray2(6, 8) = 0 : strArray2(6, 9) = 0
            strArray2(7, 0) = 2 : strArray2(7, 1) = sa(1628974) : strArray2(7, 2) = sa(1628982) : strArray2(7, 3) = sa(1629000) : strArray2(7, 4) = sa(1629036) : strArray2(7, 5) = sa(1629056) : strArray2(7, 6) = 0 : strArray2(7, 7) = 0 : strArray2(7, 8) = 0 : strArray2(7, 9) = 0
            strArray2(8, 0) = 1 : strArray2(8, 1) = sa(1629106) : strArray2(8, 2) = sa(1629114) : strArray2(8, 3) = sa(1629130) : strArray2(8, 4) = sa(1629194) : strArray2(8, 5) = sa(1629214) : strArray2(8, 6) = sa(1629236) : strArray2(8, 7) = 0 : strArray2(8, 8) = 0 : strArray2(8, 9) = 0
            ' Row 9 is the only row with code 4. It fills eight texts, cells 1 to 8, leaving only
            ' cell 9 as 0.
            strArray2(9, 0) = 4 : strArray2(9, 1) = sa(1629258) : strArray2(9, 2) = sa(1629266) : strArray2(9, 3) = sa(1629286) : strArray2(9, 4) = sa(1629324) : strArray2(9, 5) = sa(1629344) : strArray2(9, 6) = sa(1629364) : strArray2(9, 7) = sa(1629382) : strArray2(9, 8) = sa(1629402) : strArray2(9, 9) = 0
            strArray2(10, 0) = 3 : strArray2(10, 1) = sa(1629422) : strArray2(10, 2) = sa(1629430) : strArray2(10, 3) = sa(1629446) : strArray2(10, 4) = sa(1629490) : strArray2(10, 5) = sa(1629508) : strArray2(10, 6) = sa(1629538) : strArray2(10, 7) = 0 : strArray2(10, 8) = 0 : strArray2(10, 9) = 0
            strArray2(11, 0) = 1 : strArray2(11, 1) = sa(1629556) : strArray2(11, 2) = sa(1629564) : strArray2(11, 3) = sa(1629582) : strArray2(11, 4) = sa(1629608) : strArray2(11, 5) = sa(1629628) : strArray2(11, 6) = sa(1629648) : strArray2(11, 7) = sa(1629668) : strArray2(11, 8) = sa(1629686) : strArray2(11, 9) = 0
            strArray2(12, 0) = 1 : strArray2(12, 1) = sa(1629706) : strArray2(12, 2) = sa(1629714) : strArray2(12, 3) = sa(1629734) : strArray2(12, 4) = sa(1629762) : strArray2(12, 5) = sa(1629796) : strArray2(12, 6) = 0 : strArray2(12, 7) = 0 : strArray2(12, 8) = 0 : strArray2(12, 9) = 0
            strArray2(13, 0) = 1 : strArray2(13, 1) = sa(1629820) : strArray2(13, 2) = sa(1629828) : strArray2(13, 3) = sa(1629848) : strArray2(13, 4) = sa(1629882) : strArray2(13, 5) = sa(1629914) : strArray2(13, 6) = 0 : strArray2(13, 7) = 0 : strArray2(13, 8) = 0 : strArray2(13, 9) = 0
            ' Row 14 is the one row that uses every text cell from 1 to 9, so it has no 0 filler.
            ' A scan that counts texts by looking for the first 0 must also stop at column 9.
            strArray2(14, 0) = 1 : strArray2(14, 1) = sa(1629938) : strArray2(14, 2) = sa(1629946) : strArray2(14, 3) = sa(1629964) : strArray2(14, 4) = sa(1629994) : strArray2(14, 5) = sa(1630014) : strArray2(14, 6) = sa(1630028) : strArray2(14, 7) = sa(1630044) : strArray2(14, 8) = sa(1630062) : strArray2(14, 9) = sa(1630082)
            strArray2(15, 0) = 1 : strArray2(15, 1) = sa(1630100) : strArray2(15, 2) = sa(1630108) : strArray2(15, 3) = sa(1630126) : strArray2(15, 4) = sa(1630162) : strArray2(15, 5) = sa(1630204) : strArray2(15, 6) = 0 : strArray2(15, 7) = 0 : strArray2(15, 8) = 0 : strArray2(15, 9) = 0
            strArray2(16, 0) = 3 : strArray2(16, 1) = sa(1630236) : strArray2(16, 2) = sa(1630244) : strArray2(16, 3) = sa(1630260) : strArray2(16, 4) = sa(1630294) : strArray2(16, 5) = sa(1630314) : strArray2(16, 6) = sa(1630338) : strArray2(16, 7) = sa(1630358) : strArray2(16, 8) = 0 : strArray2(16, 9) = 0
            ' Most rows from here to the end carry code 0. The exceptions are row 20 (code 6),
            ' rows 36 and 41 (codes from sa), and rows 42 and 43 (code 1).
            strArray2(17, 0) = 0 : strArray2(17, 1) = sa(1630376) : strArray2(17, 2) = sa(1630384) : strArray2(17, 3) = sa(1630402) : strArray2(17, 4) = sa(1630448) : strArray2(17, 5) = sa(1630472) : strArray2(17, 6) = 0 : strArray2(17, 7) = 0 : strArray2(17, 8) = 0 : strArray2(17, 9) = 0
            strArray2(18, 0) = 0 : strArray2(18, 1) = sa(1630492) : strArray2(18, 2) = sa(1630500) : strArray2(18, 3) = sa(1630520) : strArray2(18, 4) = sa(1630542) : strArray2(18, 5) = sa(1630578) : strArray2(18, 6) = sa(1630608) : strArray2(18, 7) = 0 : strArray2(18, 8) = 0 : strArray2(18, 9) = 0
            strArray2(19, 0) = 0 : strArray2(19, 1) = sa(1630662) : strArray2(19, 2) = sa(1630670) : strArray2(19, 3) = sa(1630694) : strArray2(19, 4) = sa(1630740) : strArray2(19, 5) = sa(1630762) : strArray2(19, 6) = sa(1630778) : strArray2(19, 7) = sa(1630796) : strArray2(19, 8) = 0 : strArray2(19, 9) = 0
            ' This row has the same shape as row 2 of the shorter table: code 6, three texts, and
            ' cells 4 to 9 set to 0.
            strArray2(20, 0) = 6 : strArray2(20, 1) = sa(1630816) : strArray2(20, 2) = sa(1630826) : strArray2(20, 3) = sa(1630846) : strArray2(20, 4) = 0 : strArray2(20, 5) = 0 : strArray2(20, 6) = 0 : strArray2(20, 7) = 0 : strArray2(20, 8) = 0 : strArray2(20, 9) = 0
            strArray2(21, 0) = 0 : strArray2(21, 1) = sa(1630884) : strArray2(21, 2) = sa(1630892) : strArray2(21, 3) = sa(1630906) : strArray2(21, 4) = sa(1630940) : strArray2(21, 5) = sa(1630966) : strArray2(21, 6) = 0 : strArray2(21, 7) = 0 : strArray2(21, 8) = 0 : strArray2(21, 9) = 0
            strArray2(22, 0) = 0 : strArray2(22, 1) = sa(1630996) : strArray2(22, 2) = sa(1631004) : strArray2(22, 3) = sa(1631018) : strArray2(22, 4) = sa(1631046) : strArray2(22, 5) = sa(1631072) : strArray2(22, 6) = sa(1631096) : strArray2(22, 7) = 0 : strArray2(22, 8) = 0 : strArray2(22, 9) = 0
            strArray2(23, 0) = 0 : strArray2(23, 1) = sa(1631120) : strArray2(23, 2) = sa(1631128) : strArray2(23, 3) = sa(1631148) : strArray2(23, 4) = sa(1631182) : strArray2(23, 5) = sa(1631212) : strArray2(23, 6) = 0 : strArray2(23, 7) = 0 : strArray2(23, 8) = 0 : strArray2(23, 9) = 0
            strArray2(24, 0) = 0 : strArray2(24, 1) = sa(1631236) : strArray2(24, 2) = sa(1631244) : strArray2(24, 3) = sa(1631264) : strArray2(24, 4) = sa(1631318) : strArray2(24, 5) = sa(1631334) : strArray2(24, 6) = sa(1631360) : strArray2(24, 7) = sa(1631402) : strArray2(24, 8) = 0 : strArray2(24, 9) = 0
            strArray2(25, 0) = 0 : strArray2(25, 1) = sa(1631454) : strArray2(25, 2) = sa(1631462) : strArray2(25, 3) = sa(1631480) : strArray2(25, 4) = sa(1631530) : strArray2(25, 5) = sa(1631546) : strArray2(25, 6) = 0 : strArray2(25, 7) = 0 : strArray2(25, 8) = 0 : strArray2(25, 9) = 0
            strArray2(26, 0) = 0 : strArray2(26, 1) = sa(1631562) : strArray2(26, 2) = sa(1631570) : strArray2(26, 3) = sa(1631588) : strArray2(26, 4) = sa(1631632) : strArray2(26, 5) = sa(1631648) : strArray2(26, 6) = 0 : strArray2(26, 7) = 0 : strArray2(26, 8) = 0 : strArray2(26, 9) = 0
            strArray2(27, 0) = 0 : strArray2(27, 1) = sa(1631664) : strArray2(27, 2) = sa(1631672) : strArray2(27, 3) = sa(1631686) : strArray2(27, 4) = sa(1631720) : strArray2(27, 5) = sa(1631746) : strArray2(27, 6) = sa(1631770) : strArray2(27, 7) = 0 : strArray2(27, 8) = 0 : strArray2(27, 9) = 0
            strArray2(28, 0) = 0 : strArray2(28, 1) = sa(1631810) : strArray2(28, 2) = sa(1631818) : strArray2(28, 3) = sa(1631838) : strArray2(28, 4) = sa(1631872) : strArray2(28, 5) = sa(1631892) : strArray2(28, 6) = 0 : strArray2(28, 7) = 0 : strArray2(28, 8) = 0 : strArray2(28, 9) = 0
            strArray2(29, 0) = 0 : strArray2(29, 1) = sa(1631922) : strArray2(29, 2) = sa(1631930) : strArray2(29, 3) = sa(1631954) : strArray2(29, 4) = sa(1632002) : strArray2(29, 5) = sa(1632036) : strArray2(29, 6) = 0 : strArray2(29, 7) = 0 : strArray2(29, 8) = 0 : strArray2(29, 9) = 0
            strArray2(30, 0) = 0 : strArray2(30, 1) = sa(1632078) : strArray2(30, 2) = sa(1632086) : strArray2(30, 3) = sa(1632108) : strArray2(30, 4) = sa(1632136) : strArray2(30, 5) = sa(1632168) : strArray2(30, 6) = 0 : strArray2(30, 7) = 0 : strArray2(30, 8) = 0 : strArray2(30, 9) = 0
            strArray2(31, 0) = 0 : strArray2(31, 1) = sa(1632200) : strArray2(31, 2) = sa(1632208) : strArray2(31, 3) = sa(1632226) : strArray2(31, 4) = sa(1632266) : strArray2(31, 5) = sa(1632286) : strArray2(31, 6) = sa(1632316) : strArray2(31, 7) = 0 : strArray2(31, 8) = 0 : strArray2(31, 9) = 0
            strArray2(32, 0) = 0 : strArray2(32, 1) = sa(1632332) : strArray2(32, 2) = sa(1632340) : strArray2(32, 3) = sa(1632354) : strArray2(32, 4) = sa(1632388) : strArray2(32, 5) = sa(1632406) : strArray2(32, 6) = 0 : strArray2(32, 7) = 0 : strArray2(32, 8) = 0 : strArray2(32, 9) = 0
            strArray2(33, 0) = 0 : strArray2(33, 1) = sa(1632420) : strArray2(33, 2) = sa(1632428) : strArray2(33, 3) = sa(1632442) : strArray2(33, 4) = sa(1632476) : strArray2(33, 5) = sa(1632492) : strArray2(33, 6) = sa(1632530) : strArray2(33, 7) = 0 : strArray2(33, 8) = 0 : strArray2(33, 9) = 0
            strArray2(34, 0) = 0 : strArray2(34, 1) = sa(1632564) : strArray2(34, 2) = sa(1632572) : strArray2(34, 3) = sa(1632590) : strArray2(34, 4) = sa(1632628) : strArray2(34, 5) = sa(1632646) : strArray2(34, 6) = sa(1632694) : strArray2(34, 7) = 0 : strArray2(34, 8) = 0 : strArray2(34, 9) = 0
            strArray2(35, 0) = 0 : strArray2(35, 1) = sa(1632738) : strArray2(35, 2) = sa(1632746) : strArray2(35, 3) = sa(1632766) : strArray2(35, 4) = sa(1632802) : strArray2(35, 5) = sa(1632822) : strArray2(35, 6) = 0 : strArray2(35, 7) = 0 : strArray2(35, 8) = 0 : strArray2(35, 9) = 0
            ' As in row 4 of the shorter table, cell 0 comes from sa(1632848) rather than a
            ' literal, and the row holds only three texts.
            strArray2(36, 0) = sa(1632848) : strArray2(36, 1) = sa(1632860) : strArray2(36, 2) = sa(1632874) : strArray2(36, 3) = sa(1632896) : strArray2(36, 4) = 0 : strArray2(36, 5) = 0 : strArray2(36, 6) = 0 : strArray2(36, 7) = 0 : strArray2(36, 8) = 0 : strArray2(36, 9) = 0
            strArray2(37, 0) = 0 : strArray2(37, 1) = sa(1632950) : strArray2(37, 2) = sa(1632958) : strArray2(37, 3) = sa(1632976) : strArray2(37, 4) = sa(1633028) : strArray2(37, 5) = sa(1633050) : strArray2(37, 6) = sa(1633080) : strArray2(37, 7) = 0 : strArray2(37, 8) = 0 : strArray2(37, 9) = 0
            strArray2(38, 0) = 0 : strArray2(38, 1) = sa(1633106) : strArray2(38, 2) = sa(1633114) : strArray2(38, 3) = sa(1633136) : strArray2(38, 4) = sa(1633172) : strArray2(38, 5) = sa(1633190) : strArray2(38, 6) = sa(1633204) : strArray2(38, 7) = 0 : strArray2(38, 8) = 0 : strArray2(38, 9) = 0
            strArray2(39, 0) = 0 : strArray2(39, 1) = sa(1633236) : strArray2(39, 2) = sa(1633244) : strArray2(39, 3) = sa(1633268) : strArray2(39, 4) = sa(1633308) : strArray2(39, 5) = sa(1633326) : strArray2(39, 6) = 0 : strArray2(39, 7) = 0 : strArray2(39, 8) = 0 : strArray2(39, 9) = 0
            strArray2(40, 0) = 0 : strArray2(40, 1) = sa(1633340) : strArray2(40, 2) = sa(1633348) : strArray2(40, 3) = sa(1633362) : strArray2(40, 4) = sa(1633390) : strArray2(40, 5) = sa(1633408) : strArray2(40, 6) = 0 : strArray2(40, 7) = 0 : strArray2(40, 8) = 0 : strArray2(40, 9) = 0
            ' This is the second row in this table whose code comes from sa. Like row 36, it pairs
            ' that code with exactly three texts and zeros in cells 4 to 9.
            strArray2(41, 0) = sa(1633422) : strArray2(41, 1) = sa(1633428) : strArray2(41, 2) = sa(1633454) : strArray2(41, 3) = sa(1633474) : strArray2(41, 4) = 0 : strArray2(41, 5) = 0 : strArray2(41, 6) = 0 : strArray2(41, 7) = 0 : strArray2(41, 8) = 0 : strArray2(41, 9) = 0
            ' Rows 42 and 43 use code 1 with five texts each. The four rows after them return to
            ' code 0.
            strArray2(42, 0) = 1 : strArray2(42, 1) = sa(1633530) : strArray2(42, 2) = sa(1633538) : strArray2(42, 3) = sa(1633560) : strArray2(42, 4) = sa(1633590) : strArray2(42, 5) = sa(1633620) : strArray2(42, 6) = 0 : strArray2(42, 7) = 0 : strArray2(42, 8) = 0 : strArray2(42, 9) = 0
            strArray2(43, 0) = 1 : strArray2(43, 1) = sa(1633656) : strArray2(43, 2) = sa(1633664) : strArray2(43, 3) = sa(1633682) : strArray2(43, 4) = sa(1633716) : strArray2(43, 5) = sa(1633736) : strArray2(43, 6) = 0 : strArray2(43, 7) = 0 : strArray2(43, 8) = 0 : strArray2(43, 9) = 0
            strArray2(44, 0) = 0 : strArray2(44, 1) = sa(1633750) : strArray2(44, 2) = sa(1633758) : strArray2(44, 3) = sa(1633780) : strArray2(44, 4) = sa(1633826) : strArray2(44, 5) = sa(1633856) : strArray2(44, 6) = sa(1633902) : strArray2(44, 7) = 0 : strArray2(44, 8) = 0 : strArray2(44, 9) = 0
            strArray2(45, 0) = 0 : strArray2(45, 1) = sa(1633930) : strArray2(45, 2) = sa(1633938) : strArray2(45, 3) = sa(1633960) : strArray2(45, 4) = sa(1634004) : strArray2(45, 5) = sa(1634034) : strArray2(45, 6) = 0 : strArray2(45, 7) = 0 : strArray2(45, 8) = 0 : strArray2(45, 9) = 0
            strArray2(46, 0) = 0 : strArray2(46, 1) = sa(1634058) : strArray2(46, 2) = sa(1634066) : strArray2(46, 3) = sa(1634090) : strArray2(46, 4) = sa(1634116) : strArray2(46, 5) = sa(1634136) : strArray2(46, 6) = 0 : strArray2(46, 7) = 0 : strArray2(46, 8) = 0 : strArray2(46, 9) = 0
            ' Index 47 is the upper bound set by the ReDim above. Adding a row means raising that
            ' bound first; otherwise the assignment throws IndexOutOfRangeException.
            strArray2(47, 0) = 0 : strArray2(47, 1) = sa(1634168) : strArray2(47, 2) = sa(1634176) : strArray2(47, 3) = sa(1634200) : strArray2(47, 4) = sa(1634256) : strArray2(47, 5) = sa(1634278) : strArray2(47, 6) = sa(1634298) : strArray2(47, 7) = 0 : strArray2(47, 8) = 0 : strArray2(47, 9) = 0

            ' Returns the 48-row table. Apart from the guard's early exit, both paths end in a
            ' Return with every cell assigned, so a non-Nothing result never contains a Nothing
            ' cell.
            Return strArray2

        End If

    End Function
End Class
