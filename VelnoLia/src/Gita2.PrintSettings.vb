Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class Gita2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Picks one fixed two-dimensional Object grid by matching SubSel against four texts from
	''' EncodedStrings.GetText, then, for the first three print types, by whether config.MAINWORK
	''' equals a text specific to that case. Each call allocates a new array and assigns every cell
	''' explicitly, so no cell is left as Nothing and changing a returned grid cannot affect later
	''' calls. Grid shapes range from 1 by 13 through 35 by 13, 33 by 10 and 2 by 57, so anything
	''' reading the result must take both bounds from the array itself. A blocked check or an
	''' unmatched SubSel yields Nothing.
	''' </summary>
	Function LoadGita2_인쇄환경(ByVal SubSel As String) As Array
		' Exit Function here runs before any assignment to the function name, so the method
		' returns Nothing for an Array result. That is the same value an unmatched SubSel
		' produces, so the two outcomes cannot be told apart from the return value alone. The
		' check uses the fixed number 8480, and its logic lives in EncodedStrings.
		If EncodedStrings.IsBlocked(8480) = True Then Exit Function

		' VB evaluates the Case expressions from top to bottom and stops at the first one equal to
		' SubSel, so GetText runs once for each Case tried until one matches. If two Case texts
		' were ever equal, the later branch could not be reached. No value is cached between
		' calls.
		Select Case SubSel
			' First print type. Both of its branches return grids with column bounds 0 to 12,
			' giving 13 columns. Only the row count depends on the work mode: 16 rows when
			' MAINWORK matches and 30 rows otherwise.
			Case EncodedStrings.GetText(1571848)

				' The mode test compares config.MAINWORK with a text fetched for this case alone;
				' the second and third print types fetch their own comparison texts. Any MAINWORK
				' value that is not equal to this text, whatever it is, takes the Else grid.
				If config.MAINWORK = EncodedStrings.GetText(1571854) Then
					' VB array bounds are upper indexes, so (15, 12) gives 16 rows by 13 columns,
					' 208 cells in all, and every one is assigned below. This arr1 is scoped to
					' the If block. The Else block can therefore declare its own arr1 with a
					' different shape under the same name.
					Dim arr1(15, 12) As Object
					' Rows shaped like this one put text in columns 0 to 3 and the Integer 0 in
					' every later column. This is one of the two row shapes in these grids; the
					' other starts with a number in column 0 and carries extra texts after column
					' 3.
					arr1(0, 0) = EncodedStrings.GetText(1571860)
					arr1(0, 1) = EncodedStrings.GetText(1571870)
					arr1(0, 2) = EncodedStrings.GetText(1571884)
					arr1(0, 3) = EncodedStrings.GetText(1571900)
					' The unused columns are set to 0 rather than left unassigned, so each of them
					' holds an Integer instead of Nothing. Code that walks every column gets a
					' boxed 0 where this row has no further value.
					arr1(0, 4) = 0
					arr1(0, 5) = 0
					arr1(0, 6) = 0
					arr1(0, 7) = 0
					arr1(0, 8) = 0
					arr1(0, 9) = 0
					arr1(0, 10) = 0
					arr1(0, 11) = 0
					arr1(0, 12) = 0

					arr1(1, 0) = EncodedStrings.GetText(1571944)
					arr1(1, 1) = EncodedStrings.GetText(1571954)
					arr1(1, 2) = EncodedStrings.GetText(1571968)
					arr1(1, 3) = EncodedStrings.GetText(1571984)
					arr1(1, 4) = 0
					arr1(1, 5) = 0
					arr1(1, 6) = 0
					arr1(1, 7) = 0
					arr1(1, 8) = 0
					arr1(1, 9) = 0
					arr1(1, 10) = 0
					arr1(1, 11) = 0
					arr1(1, 12) = 0

					' This row has the second shape. Column 0 is the Integer 0, columns 1 to 3
					' hold text as before, and columns 4 to 7 hold four more texts. Zero filler
					' begins at column 8.
					arr1(2, 0) = 0
					arr1(2, 1) = EncodedStrings.GetText(1572028)
					arr1(2, 2) = EncodedStrings.GetText(1572036)
					arr1(2, 3) = EncodedStrings.GetText(1572056)
					arr1(2, 4) = EncodedStrings.GetText(1572100)
					arr1(2, 5) = EncodedStrings.GetText(1572118)
					arr1(2, 6) = EncodedStrings.GetText(1572136)
					arr1(2, 7) = EncodedStrings.GetText(1572154)
					arr1(2, 8) = 0
					arr1(2, 9) = 0
					arr1(2, 10) = 0
					arr1(2, 11) = 0
					arr1(2, 12) = 0

					' Column 0 here is an empty String, not the Integer 0 used two rows earlier.
					' Column 0 across a grid therefore mixes text, empty String and Integer values
					' inside Object cells, so any comparison on it must allow for each of those
					' types.
					arr1(3, 0) = ""
					arr1(3, 1) = EncodedStrings.GetText(1572168)
					arr1(3, 2) = EncodedStrings.GetText(1572174)
					arr1(3, 3) = EncodedStrings.GetText(1572194)
					arr1(3, 4) = 0
					arr1(3, 5) = 0
					arr1(3, 6) = 0
					arr1(3, 7) = 0
					arr1(3, 8) = 0
					arr1(3, 9) = 0
					arr1(3, 10) = 0
					arr1(3, 11) = 0
					arr1(3, 12) = 0

					' Rows 3 to 5 share one shape: an empty String in column 0, texts in columns 1
					' to 3, and zeros from column 4 onward.
					arr1(4, 0) = ""
					arr1(4, 1) = EncodedStrings.GetText(1572244)
					arr1(4, 2) = EncodedStrings.GetText(1572250)
					arr1(4, 3) = EncodedStrings.GetText(1572270)
					arr1(4, 4) = 0
					arr1(4, 5) = 0
					arr1(4, 6) = 0
					arr1(4, 7) = 0
					arr1(4, 8) = 0
					arr1(4, 9) = 0
					arr1(4, 10) = 0
					arr1(4, 11) = 0
					arr1(4, 12) = 0

					arr1(5, 0) = ""
					arr1(5, 1) = EncodedStrings.GetText(1572310)
					arr1(5, 2) = EncodedStrings.GetText(1572316)
					arr1(5, 3) = EncodedStrings.GetText(1572336)
					arr1(5, 4) = 0
					arr1(5, 5) = 0
					arr1(5, 6) = 0
					arr1(5, 7) = 0
					arr1(5, 8) = 0
					arr1(5, 9) = 0
					arr1(5, 10) = 0
					arr1(5, 11) = 0
					arr1(5, 12) = 0

					' A second-shape row with three extra texts in columns 4 to 6. Zero filler
					' begins at column 7.
					arr1(6, 0) = 0
					arr1(6, 1) = EncodedStrings.GetText(1572376)
					arr1(6, 2) = EncodedStrings.GetText(1572384)
					arr1(6, 3) = EncodedStrings.GetText(1572408)
					arr1(6, 4) = EncodedStrings.GetText(1572448)
					arr1(6, 5) = EncodedStrings.GetText(1572516)
					arr1(6, 6) = EncodedStrings.GetText(1572544)
					arr1(6, 7) = 0
					arr1(6, 8) = 0
					arr1(6, 9) = 0
					arr1(6, 10) = 0
					arr1(6, 11) = 0
					arr1(6, 12) = 0

					' Rows 7 to 10 return to text in column 0, with zeros after column 3.
					arr1(7, 0) = EncodedStrings.GetText(1572604)
					arr1(7, 1) = EncodedStrings.GetText(1572610)
					arr1(7, 2) = EncodedStrings.GetText(1572624)
					arr1(7, 3) = EncodedStrings.GetText(1572648)
					arr1(7, 4) = 0
					arr1(7, 5) = 0
					arr1(7, 6) = 0
					arr1(7, 7) = 0
					arr1(7, 8) = 0
					arr1(7, 9) = 0
					arr1(7, 10) = 0
					arr1(7, 11) = 0
					arr1(7, 12) = 0

					arr1(8, 0) = EncodedStrings.GetText(1572684)
					arr1(8, 1) = EncodedStrings.GetText(1572690)
					arr1(8, 2) = EncodedStrings.GetText(1572704)
					arr1(8, 3) = EncodedStrings.GetText(1572724)
					arr1(8, 4) = 0
					arr1(8, 5) = 0
					arr1(8, 6) = 0
					arr1(8, 7) = 0
					arr1(8, 8) = 0
					arr1(8, 9) = 0
					arr1(8, 10) = 0
					arr1(8, 11) = 0
					arr1(8, 12) = 0

					arr1(9, 0) = EncodedStrings.GetText(1572756)
					arr1(9, 1) = EncodedStrings.GetText(1572762)
					arr1(9, 2) = EncodedStrings.GetText(1572776)
					arr1(9, 3) = EncodedStrings.GetText(1572796)
					arr1(9, 4) = 0
					arr1(9, 5) = 0
					arr1(9, 6) = 0
					arr1(9, 7) = 0
					arr1(9, 8) = 0
					arr1(9, 9) = 0
					arr1(9, 10) = 0
					arr1(9, 11) = 0
					arr1(9, 12) = 0

					arr1(10, 0) = EncodedStrings.GetText(1572828)
					arr1(10, 1) = EncodedStrings.GetText(1572834)
					arr1(10, 2) = EncodedStrings.GetText(1572848)
					arr1(10, 3) = EncodedStrings.GetText(1572870)
					arr1(10, 4) = 0
					arr1(10, 5) = 0
					arr1(10, 6) = 0
					arr1(10, 7) = 0
					arr1(10, 8) = 0
					arr1(10, 9) = 0
					arr1(10, 10) = 0
					arr1(10, 11) = 0
					arr1(10, 12) = 0

					' Row 11 is the widest row of this 16-row grid, with extra texts through
					' column 8. Columns 9 to 12 hold 0 in every row here, so the grid is four
					' columns wider than its contents. That keeps the shape the same as the 30-row
					' Else grid.
					arr1(11, 0) = 0
					arr1(11, 1) = EncodedStrings.GetText(1572908)
					arr1(11, 2) = EncodedStrings.GetText(1572916)
					arr1(11, 3) = EncodedStrings.GetText(1572934)
					arr1(11, 4) = EncodedStrings.GetText(1572970)
					arr1(11, 5) = EncodedStrings.GetText(1572988)
					arr1(11, 6) = EncodedStrings.GetText(1573014)
					arr1(11, 7) = EncodedStrings.GetText(1573040)
					arr1(11, 8) = EncodedStrings.GetText(1573060)
					arr1(11, 9) = 0
					arr1(11, 10) = 0
					arr1(11, 11) = 0
					arr1(11, 12) = 0

					arr1(12, 0) = EncodedStrings.GetText(1573088)
					arr1(12, 1) = EncodedStrings.GetText(1573096)
					arr1(12, 2) = EncodedStrings.GetText(1573110)
					arr1(12, 3) = EncodedStrings.GetText(1573128)
					arr1(12, 4) = 0
					arr1(12, 5) = 0
					arr1(12, 6) = 0
					arr1(12, 7) = 0
					arr1(12, 8) = 0
					arr1(12, 9) = 0
					arr1(12, 10) = 0
					arr1(12, 11) = 0
					arr1(12, 12) = 0

					arr1(13, 0) = EncodedStrings.GetText(1573160)
					arr1(13, 1) = EncodedStrings.GetText(1573166)
					arr1(13, 2) = EncodedStrings.GetText(1573180)
					arr1(13, 3) = EncodedStrings.GetText(1573202)
					arr1(13, 4) = 0
					arr1(13, 5) = 0
					arr1(13, 6) = 0
					arr1(13, 7) = 0
					arr1(13, 8) = 0
					arr1(13, 9) = 0
					arr1(13, 10) = 0
					arr1(13, 11) = 0
					arr1(13, 12) = 0

					' Two extra texts in columns 4 and 5; everything from column 6 onward is 0.
					arr1(14, 0) = 0
					arr1(14, 1) = EncodedStrings.GetText(1573234)
					arr1(14, 2) = EncodedStrings.GetText(1573242)
					arr1(14, 3) = EncodedStrings.GetText(1573264)
					arr1(14, 4) = EncodedStrings.GetText(1573320)
					arr1(14, 5) = EncodedStrings.GetText(1573342)
					arr1(14, 6) = 0
					arr1(14, 7) = 0
					arr1(14, 8) = 0
					arr1(14, 9) = 0
					arr1(14, 10) = 0
					arr1(14, 11) = 0
					arr1(14, 12) = 0

					' The last row of this grid goes back to text in column 0. Adding a row after
					' it would first need the first bound raised from 15, or the new assignment
					' would throw IndexOutOfRangeException.
					arr1(15, 0) = EncodedStrings.GetText(1573358)
					arr1(15, 1) = EncodedStrings.GetText(1573364)
					arr1(15, 2) = EncodedStrings.GetText(1573370)
					arr1(15, 3) = EncodedStrings.GetText(1573394)
					arr1(15, 4) = 0
					arr1(15, 5) = 0
					arr1(15, 6) = 0
					arr1(15, 7) = 0
					arr1(15, 8) = 0
					arr1(15, 9) = 0
					arr1(15, 10) = 0
					arr1(15, 11) = 0
					arr1(15, 12) = 0

					' Assigning to the function name sets the return value without leaving the
					' method. Control then runs past End If and End Select, and no later statement
					' overwrites the value.
					LoadGita2_인쇄환경 = arr1
				Else

					' Grid used for every other work mode: bounds (29, 12) give 30 rows by 13
					' columns, 390 cells.
					Dim arr1(29, 12) As Object
					arr1(0, 0) = EncodedStrings.GetText(1573452)
					arr1(0, 1) = EncodedStrings.GetText(1573462)
					arr1(0, 2) = EncodedStrings.GetText(1573474)
					arr1(0, 3) = EncodedStrings.GetText(1573490)
					arr1(0, 4) = 0
					arr1(0, 5) = 0
					arr1(0, 6) = 0
					arr1(0, 7) = 0
					arr1(0, 8) = 0
					arr1(0, 9) = 0
					arr1(0, 10) = 0
					arr1(0, 11) = 0
					arr1(0, 12) = 0

					arr1(1, 0) = EncodedStrings.GetText(1573534)
					arr1(1, 1) = EncodedStrings.GetText(1573544)
					arr1(1, 2) = EncodedStrings.GetText(1573556)
					arr1(1, 3) = EncodedStrings.GetText(1573572)
					arr1(1, 4) = 0
					arr1(1, 5) = 0
					arr1(1, 6) = 0
					arr1(1, 7) = 0
					arr1(1, 8) = 0
					arr1(1, 9) = 0
					arr1(1, 10) = 0
					arr1(1, 11) = 0
					arr1(1, 12) = 0

					' Rows 2, 3 and 4 all start with the Integer 0 and carry four, three and two
					' extra texts in turn. The first zero filler column is therefore 8, 7 and 6.
					arr1(2, 0) = 0
					arr1(2, 1) = EncodedStrings.GetText(1573616)
					arr1(2, 2) = EncodedStrings.GetText(1573624)
					arr1(2, 3) = EncodedStrings.GetText(1573644)
					arr1(2, 4) = EncodedStrings.GetText(1573688)
					arr1(2, 5) = EncodedStrings.GetText(1573706)
					arr1(2, 6) = EncodedStrings.GetText(1573724)
					arr1(2, 7) = EncodedStrings.GetText(1573742)
					arr1(2, 8) = 0
					arr1(2, 9) = 0
					arr1(2, 10) = 0
					arr1(2, 11) = 0
					arr1(2, 12) = 0

					arr1(3, 0) = 0
					arr1(3, 1) = EncodedStrings.GetText(1573756)
					arr1(3, 2) = EncodedStrings.GetText(1573764)
					arr1(3, 3) = EncodedStrings.GetText(1573780)
					arr1(3, 4) = EncodedStrings.GetText(1573828)
					arr1(3, 5) = EncodedStrings.GetText(1573848)
					arr1(3, 6) = EncodedStrings.GetText(1573882)
					arr1(3, 7) = 0
					arr1(3, 8) = 0
					arr1(3, 9) = 0
					arr1(3, 10) = 0
					arr1(3, 11) = 0
					arr1(3, 12) = 0

					arr1(4, 0) = 0
					arr1(4, 1) = EncodedStrings.GetText(1573908)
					arr1(4, 2) = EncodedStrings.GetText(1573916)
					arr1(4, 3) = EncodedStrings.GetText(1573934)
					arr1(4, 4) = EncodedStrings.GetText(1573998)
					arr1(4, 5) = EncodedStrings.GetText(1574018)
					arr1(4, 6) = 0
					arr1(4, 7) = 0
					arr1(4, 8) = 0
					arr1(4, 9) = 0
					arr1(4, 10) = 0
					arr1(4, 11) = 0
					arr1(4, 12) = 0

					' Rows 5 to 8 form a run of empty-String column 0 rows, each with only columns
					' 1 to 3 filled.
					arr1(5, 0) = ""
					arr1(5, 1) = EncodedStrings.GetText(1574036)
					arr1(5, 2) = EncodedStrings.GetText(1574042)
					arr1(5, 3) = EncodedStrings.GetText(1574062)
					arr1(5, 4) = 0
					arr1(5, 5) = 0
					arr1(5, 6) = 0
					arr1(5, 7) = 0
					arr1(5, 8) = 0
					arr1(5, 9) = 0
					arr1(5, 10) = 0
					arr1(5, 11) = 0
					arr1(5, 12) = 0

					arr1(6, 0) = ""
					arr1(6, 1) = EncodedStrings.GetText(1574112)
					arr1(6, 2) = EncodedStrings.GetText(1574118)
					arr1(6, 3) = EncodedStrings.GetText(1574138)
					arr1(6, 4) = 0
					arr1(6, 5) = 0
					arr1(6, 6) = 0
					arr1(6, 7) = 0
					arr1(6, 8) = 0
					arr1(6, 9) = 0
					arr1(6, 10) = 0
					arr1(6, 11) = 0
					arr1(6, 12) = 0

					arr1(7, 0) = ""
					arr1(7, 1) = EncodedStrings.GetText(1574178)
					arr1(7, 2) = EncodedStrings.GetText(1574184)
					arr1(7, 3) = EncodedStrings.GetText(1574204)
					arr1(7, 4) = 0
					arr1(7, 5) = 0
					arr1(7, 6) = 0
					arr1(7, 7) = 0
					arr1(7, 8) = 0
					arr1(7, 9) = 0
					arr1(7, 10) = 0
					arr1(7, 11) = 0
					arr1(7, 12) = 0

					arr1(8, 0) = ""
					arr1(8, 1) = EncodedStrings.GetText(1574244)
					arr1(8, 2) = EncodedStrings.GetText(1574250)
					arr1(8, 3) = EncodedStrings.GetText(1574270)
					arr1(8, 4) = 0
					arr1(8, 5) = 0
					arr1(8, 6) = 0
					arr1(8, 7) = 0
					arr1(8, 8) = 0
					arr1(8, 9) = 0
					arr1(8, 10) = 0
					arr1(8, 11) = 0
					arr1(8, 12) = 0

					' Rows 9 and 10 both begin with 0, but row 10 carries far more extra texts, as
					' the next rows show.
					arr1(9, 0) = 0
					arr1(9, 1) = EncodedStrings.GetText(1574324)
					arr1(9, 2) = EncodedStrings.GetText(1574332)
					arr1(9, 3) = EncodedStrings.GetText(1574356)
					arr1(9, 4) = EncodedStrings.GetText(1574396)
					arr1(9, 5) = EncodedStrings.GetText(1574464)
					arr1(9, 6) = EncodedStrings.GetText(1574492)
					arr1(9, 7) = 0
					arr1(9, 8) = 0
					arr1(9, 9) = 0
					arr1(9, 10) = 0
					arr1(9, 11) = 0
					arr1(9, 12) = 0

					' Row 10 fills every column from 4 through 12, so it is the row that needs the
					' 13-column width. Lowering the second bound below 12 would make its last
					' assignments throw IndexOutOfRangeException.
					arr1(10, 0) = 0
					arr1(10, 1) = EncodedStrings.GetText(1574552)
					arr1(10, 2) = EncodedStrings.GetText(1574560)
					arr1(10, 3) = EncodedStrings.GetText(1574580)
					arr1(10, 4) = EncodedStrings.GetText(1574612)
					arr1(10, 5) = EncodedStrings.GetText(1574664)
					arr1(10, 6) = EncodedStrings.GetText(1574690)
					arr1(10, 7) = EncodedStrings.GetText(1574708)
					arr1(10, 8) = EncodedStrings.GetText(1574730)
					' This cell is the only value in the method built from runtime configuration.
					' config.SaName is called with a text key, and its result is joined between
					' two fixed texts. Because it is read at call time, grids from two calls can
					' differ in this cell if the configuration changed between them.
					arr1(10, 9) = EncodedStrings.GetText(1574760) + config.SaName(EncodedStrings.GetText(1574770)) + EncodedStrings.GetText(1574778)
					' The three cells after the computed one are plain fixed texts again, so row
					' 10 mixes nine fixed extras with one runtime value.
					arr1(10, 10) = EncodedStrings.GetText(1574790)
					arr1(10, 11) = EncodedStrings.GetText(1574822)
					arr1(10, 12) = EncodedStrings.GetText(1574846)

					' Rows 11 to 14 use text in column 0 with zeros after column 3, matching the
					' pattern of rows 7 to 10 in the 16-row grid.
					arr1(11, 0) = EncodedStrings.GetText(1574880)
					arr1(11, 1) = EncodedStrings.GetText(1574886)
					arr1(11, 2) = EncodedStrings.GetText(1574900)
					arr1(11, 3) = EncodedStrings.GetText(1574924)
					arr1(11, 4) = 0
					arr1(11, 5) = 0
					arr1(11, 6) = 0
					arr1(11, 7) = 0
					arr1(11, 8) = 0
					arr1(11, 9) = 0
					arr1(11, 10) = 0
					arr1(11, 11) = 0
					arr1(11, 12) = 0

					arr1(12, 0) = EncodedStrings.GetText(1574968)
					arr1(12, 1) = EncodedStrings.GetText(1574974)
					arr1(12, 2) = EncodedStrings.GetText(1574988)
					arr1(12, 3) = EncodedStrings.GetText(1575008)
					arr1(12, 4) = 0
					arr1(12, 5) = 0
					arr1(12, 6) = 0
					arr1(12, 7) = 0
					arr1(12, 8) = 0
					arr1(12, 9) = 0
					arr1(12, 10) = 0
					arr1(12, 11) = 0
					arr1(12, 12) = 0

					arr1(13, 0) = EncodedStrings.GetText(1575040)
					arr1(13, 1) = EncodedStrings.GetText(1575046)
					arr1(13, 2) = EncodedStrings.GetText(1575060)
					arr1(13, 3) = EncodedStrings.GetText(1575080)
					arr1(13, 4) = 0
					arr1(13, 5) = 0
					arr1(13, 6) = 0
					arr1(13, 7) = 0
					arr1(13, 8) = 0
					arr1(13, 9) = 0
					arr1(13, 10) = 0
					arr1(13, 11) = 0
					arr1(13, 12) = 0

					arr1(14, 0) = EncodedStrings.GetText(1575112)
					arr1(14, 1) = EncodedStrings.GetText(1575118)
					arr1(14, 2) = EncodedStrings.GetText(1575132)
					arr1(14, 3) = EncodedStrings.GetText(1575154)
					arr1(14, 4) = 0
					arr1(14, 5) = 0
					arr1(14, 6) = 0
					arr1(14, 7) = 0
					arr1(14, 8) = 0
					arr1(14, 9) = 0
					arr1(14, 10) = 0
					arr1(14, 11) = 0
					arr1(14, 12) = 0

					' Row 15 carries two extra texts and row 16 carries five, up to column 8. In
					' this grid, only row 10 reaches past column 8.
					arr1(15, 0) = 0
					arr1(15, 1) = EncodedStrings.GetText(1575192)
					arr1(15, 2) = EncodedStrings.GetText(1575200)
					arr1(15, 3) = EncodedStrings.GetText(1575216)
					arr1(15, 4) = EncodedStrings.GetText(1575242)
					arr1(15, 5) = EncodedStrings.GetText(1575262)
					arr1(15, 6) = 0
					arr1(15, 7) = 0
					arr1(15, 8) = 0
					arr1(15, 9) = 0
					arr1(15, 10) = 0
					arr1(15, 11) = 0
					arr1(15, 12) = 0

					arr1(16, 0) = 0
					arr1(16, 1) = EncodedStrings.GetText(1575278)
					arr1(16, 2) = EncodedStrings.GetText(1575286)
					arr1(16, 3) = EncodedStrings.GetText(1575304)
					arr1(16, 4) = EncodedStrings.GetText(1575340)
					arr1(16, 5) = EncodedStrings.GetText(1575358)
					arr1(16, 6) = EncodedStrings.GetText(1575384)
					arr1(16, 7) = EncodedStrings.GetText(1575410)
					arr1(16, 8) = EncodedStrings.GetText(1575430)
					arr1(16, 9) = 0
					arr1(16, 10) = 0
					arr1(16, 11) = 0
					arr1(16, 12) = 0

					arr1(17, 0) = EncodedStrings.GetText(1575458)
					arr1(17, 1) = EncodedStrings.GetText(1575466)
					arr1(17, 2) = EncodedStrings.GetText(1575480)
					arr1(17, 3) = EncodedStrings.GetText(1575498)
					arr1(17, 4) = 0
					arr1(17, 5) = 0
					arr1(17, 6) = 0
					arr1(17, 7) = 0
					arr1(17, 8) = 0
					arr1(17, 9) = 0
					arr1(17, 10) = 0
					arr1(17, 11) = 0
					arr1(17, 12) = 0

					' Rows 18 to 20 have an empty String in column 0, like rows 5 to 8.
					arr1(18, 0) = ""
					arr1(18, 1) = EncodedStrings.GetText(1575530)
					arr1(18, 2) = EncodedStrings.GetText(1575536)
					arr1(18, 3) = EncodedStrings.GetText(1575554)
					arr1(18, 4) = 0
					arr1(18, 5) = 0
					arr1(18, 6) = 0
					arr1(18, 7) = 0
					arr1(18, 8) = 0
					arr1(18, 9) = 0
					arr1(18, 10) = 0
					arr1(18, 11) = 0
					arr1(18, 12) = 0

					arr1(19, 0) = ""
					arr1(19, 1) = EncodedStrings.GetText(1575598)
					arr1(19, 2) = EncodedStrings.GetText(1575604)
					arr1(19, 3) = EncodedStrings.GetText(1575622)
					arr1(19, 4) = 0
					arr1(19, 5) = 0
					arr1(19, 6) = 0
					arr1(19, 7) = 0
					arr1(19, 8) = 0
					arr1(19, 9) = 0
					arr1(19, 10) = 0
					arr1(19, 11) = 0
					arr1(19, 12) = 0

					arr1(20, 0) = ""
					arr1(20, 1) = EncodedStrings.GetText(1575666)
					arr1(20, 2) = EncodedStrings.GetText(1575672)
					arr1(20, 3) = EncodedStrings.GetText(1575690)
					arr1(20, 4) = 0
					arr1(20, 5) = 0
					arr1(20, 6) = 0
					arr1(20, 7) = 0
					arr1(20, 8) = 0
					arr1(20, 9) = 0
					arr1(20, 10) = 0
					arr1(20, 11) = 0
					arr1(20, 12) = 0

					' Rows 21, 22 and 23 start with 0 and carry three, two and five extra texts in
					' turn.
					arr1(21, 0) = 0
					arr1(21, 1) = EncodedStrings.GetText(1575734)
					arr1(21, 2) = EncodedStrings.GetText(1575742)
					arr1(21, 3) = EncodedStrings.GetText(1575766)
					arr1(21, 4) = EncodedStrings.GetText(1575836)
					arr1(21, 5) = EncodedStrings.GetText(1575854)
					arr1(21, 6) = EncodedStrings.GetText(1575868)
					arr1(21, 7) = 0
					arr1(21, 8) = 0
					arr1(21, 9) = 0
					arr1(21, 10) = 0
					arr1(21, 11) = 0
					arr1(21, 12) = 0

					arr1(22, 0) = 0
					arr1(22, 1) = EncodedStrings.GetText(1575904)
					arr1(22, 2) = EncodedStrings.GetText(1575912)
					arr1(22, 3) = EncodedStrings.GetText(1575932)
					arr1(22, 4) = EncodedStrings.GetText(1575962)
					arr1(22, 5) = EncodedStrings.GetText(1575984)
					arr1(22, 6) = 0
					arr1(22, 7) = 0
					arr1(22, 8) = 0
					arr1(22, 9) = 0
					arr1(22, 10) = 0
					arr1(22, 11) = 0
					arr1(22, 12) = 0

					arr1(23, 0) = 0
					arr1(23, 1) = EncodedStrings.GetText(1576000)
					arr1(23, 2) = EncodedStrings.GetText(1576008)
					arr1(23, 3) = EncodedStrings.GetText(1576030)
					arr1(23, 4) = EncodedStrings.GetText(1576066)
					arr1(23, 5) = EncodedStrings.GetText(1576084)
					arr1(23, 6) = EncodedStrings.GetText(1576110)
					arr1(23, 7) = EncodedStrings.GetText(1576136)
					arr1(23, 8) = EncodedStrings.GetText(1576156)
					arr1(23, 9) = 0
					arr1(23, 10) = 0
					arr1(23, 11) = 0
					arr1(23, 12) = 0

					' Row 24 is a text-column-0 row between two runs of numeric rows. Row order is
					' fixed by index, so moving a row means changing its first index, not just
					' moving the lines.
					arr1(24, 0) = EncodedStrings.GetText(1576184)
					arr1(24, 1) = EncodedStrings.GetText(1576190)
					arr1(24, 2) = EncodedStrings.GetText(1576204)
					arr1(24, 3) = EncodedStrings.GetText(1576226)
					arr1(24, 4) = 0
					arr1(24, 5) = 0
					arr1(24, 6) = 0
					arr1(24, 7) = 0
					arr1(24, 8) = 0
					arr1(24, 9) = 0
					arr1(24, 10) = 0
					arr1(24, 11) = 0
					arr1(24, 12) = 0

					arr1(25, 0) = 0
					arr1(25, 1) = EncodedStrings.GetText(1576258)
					arr1(25, 2) = EncodedStrings.GetText(1576266)
					arr1(25, 3) = EncodedStrings.GetText(1576288)
					arr1(25, 4) = EncodedStrings.GetText(1576344)
					arr1(25, 5) = EncodedStrings.GetText(1576366)
					arr1(25, 6) = 0
					arr1(25, 7) = 0
					arr1(25, 8) = 0
					arr1(25, 9) = 0
					arr1(25, 10) = 0
					arr1(25, 11) = 0
					arr1(25, 12) = 0

					' Rows 26, 27 and 29 hold text in column 0 with zeros after column 3. Row 28
					' between them carries two extra texts.
					arr1(26, 0) = EncodedStrings.GetText(1576382)
					arr1(26, 1) = EncodedStrings.GetText(1576388)
					arr1(26, 2) = EncodedStrings.GetText(1576394)
					arr1(26, 3) = EncodedStrings.GetText(1576418)
					arr1(26, 4) = 0
					arr1(26, 5) = 0
					arr1(26, 6) = 0
					arr1(26, 7) = 0
					arr1(26, 8) = 0
					arr1(26, 9) = 0
					arr1(26, 10) = 0
					arr1(26, 11) = 0
					arr1(26, 12) = 0

					arr1(27, 0) = EncodedStrings.GetText(1576504)
					arr1(27, 1) = EncodedStrings.GetText(1576510)
					arr1(27, 2) = EncodedStrings.GetText(1576516)
					arr1(27, 3) = EncodedStrings.GetText(1576540)
					arr1(27, 4) = 0
					arr1(27, 5) = 0
					arr1(27, 6) = 0
					arr1(27, 7) = 0
					arr1(27, 8) = 0
					arr1(27, 9) = 0
					arr1(27, 10) = 0
					arr1(27, 11) = 0
					arr1(27, 12) = 0

					arr1(28, 0) = 0
					arr1(28, 1) = EncodedStrings.GetText(1576598)
					arr1(28, 2) = EncodedStrings.GetText(1576606)
					arr1(28, 3) = EncodedStrings.GetText(1576628)
					arr1(28, 4) = EncodedStrings.GetText(1576660)
					arr1(28, 5) = EncodedStrings.GetText(1576678)
					arr1(28, 6) = 0
					arr1(28, 7) = 0
					arr1(28, 8) = 0
					arr1(28, 9) = 0
					arr1(28, 10) = 0
					arr1(28, 11) = 0
					arr1(28, 12) = 0

					arr1(29, 0) = EncodedStrings.GetText(1576694)
					arr1(29, 1) = EncodedStrings.GetText(1576700)
					arr1(29, 2) = EncodedStrings.GetText(1576706)
					arr1(29, 3) = EncodedStrings.GetText(1576728)
					arr1(29, 4) = 0
					arr1(29, 5) = 0
					arr1(29, 6) = 0
					arr1(29, 7) = 0
					arr1(29, 8) = 0
					arr1(29, 9) = 0
					arr1(29, 10) = 0
					arr1(29, 11) = 0
					arr1(29, 12) = 0

					' Returns the 30-row grid. Like the 16-row branch, nothing after this
					' assignment changes the result.
					LoadGita2_인쇄환경 = arr1
				End If

			' Second print type. Both of its grids are only 10 columns wide, with bounds 0 to 9,
			' unlike the 13 columns of the first and third types. Reading column 10 or higher from
			' this result would throw.
			Case EncodedStrings.GetText(1576814)

				If config.MAINWORK = EncodedStrings.GetText(1576820) Then
					' Bounds (6, 9) give 7 rows by 10 columns, 70 cells.
					Dim arr1(6, 9) As Object
					' Column 0 is the Integer 1 here, not 0. The value is passed through
					' unchanged, and the row still has the extra-text shape, with texts in columns
					' 4 and 5.
					arr1(0, 0) = 1
					arr1(0, 1) = EncodedStrings.GetText(1576826)
					arr1(0, 2) = EncodedStrings.GetText(1576834)
					arr1(0, 3) = EncodedStrings.GetText(1576848)
					arr1(0, 4) = EncodedStrings.GetText(1576894)
					arr1(0, 5) = EncodedStrings.GetText(1576914)
					arr1(0, 6) = 0
					arr1(0, 7) = 0
					arr1(0, 8) = 0
					arr1(0, 9) = 0

					' Rows 1 to 5 hold text in column 0 and zeros from column 4. The widest rows
					' in this grid, 0 and 6, stop at column 5, so columns 6 to 9 are 0 in every
					' row.
					arr1(1, 0) = EncodedStrings.GetText(1576932)
					arr1(1, 1) = EncodedStrings.GetText(1576940)
					arr1(1, 2) = EncodedStrings.GetText(1576946)
					arr1(1, 3) = EncodedStrings.GetText(1576960)
					arr1(1, 4) = 0
					arr1(1, 5) = 0
					arr1(1, 6) = 0
					arr1(1, 7) = 0
					arr1(1, 8) = 0
					arr1(1, 9) = 0

					arr1(2, 0) = EncodedStrings.GetText(1576992)
					arr1(2, 1) = EncodedStrings.GetText(1577000)
					arr1(2, 2) = EncodedStrings.GetText(1577006)
					arr1(2, 3) = EncodedStrings.GetText(1577020)
					arr1(2, 4) = 0
					arr1(2, 5) = 0
					arr1(2, 6) = 0
					arr1(2, 7) = 0
					arr1(2, 8) = 0
					arr1(2, 9) = 0

					arr1(3, 0) = EncodedStrings.GetText(1577054)
					arr1(3, 1) = EncodedStrings.GetText(1577062)
					arr1(3, 2) = EncodedStrings.GetText(1577068)
					arr1(3, 3) = EncodedStrings.GetText(1577082)
					arr1(3, 4) = 0
					arr1(3, 5) = 0
					arr1(3, 6) = 0
					arr1(3, 7) = 0
					arr1(3, 8) = 0
					arr1(3, 9) = 0

					arr1(4, 0) = EncodedStrings.GetText(1577116)
					arr1(4, 1) = EncodedStrings.GetText(1577124)
					arr1(4, 2) = EncodedStrings.GetText(1577130)
					arr1(4, 3) = EncodedStrings.GetText(1577144)
					arr1(4, 4) = 0
					arr1(4, 5) = 0
					arr1(4, 6) = 0
					arr1(4, 7) = 0
					arr1(4, 8) = 0
					arr1(4, 9) = 0

					arr1(5, 0) = EncodedStrings.GetText(1577190)
					arr1(5, 1) = EncodedStrings.GetText(1577196)
					arr1(5, 2) = EncodedStrings.GetText(1577202)
					arr1(5, 3) = EncodedStrings.GetText(1577216)
					arr1(5, 4) = 0
					arr1(5, 5) = 0
					arr1(5, 6) = 0
					arr1(5, 7) = 0
					arr1(5, 8) = 0
					arr1(5, 9) = 0

					arr1(6, 0) = 0
					arr1(6, 1) = EncodedStrings.GetText(1577262)
					arr1(6, 2) = EncodedStrings.GetText(1577270)
					arr1(6, 3) = EncodedStrings.GetText(1577288)
					arr1(6, 4) = EncodedStrings.GetText(1577318)
					arr1(6, 5) = EncodedStrings.GetText(1577338)
					arr1(6, 6) = 0
					arr1(6, 7) = 0
					arr1(6, 8) = 0
					arr1(6, 9) = 0

					' Returns the 7-row grid.
					LoadGita2_인쇄환경 = arr1

				Else
					' Bounds (32, 9) give 33 rows by 10 columns, 330 cells.
					Dim arr1(32, 9) As Object
					' Row 0 is the widest row of this grid, with extra texts in columns 4 to 8. No
					' row in the 33-row grid assigns anything but 0 to column 9.
					arr1(0, 0) = 0
					arr1(0, 1) = EncodedStrings.GetText(1577356)
					arr1(0, 2) = EncodedStrings.GetText(1577364)
					arr1(0, 3) = EncodedStrings.GetText(1577376)
					arr1(0, 4) = EncodedStrings.GetText(1577402)
					arr1(0, 5) = EncodedStrings.GetText(1577424)
					arr1(0, 6) = EncodedStrings.GetText(1577456)
					arr1(0, 7) = EncodedStrings.GetText(1577494)
					arr1(0, 8) = EncodedStrings.GetText(1577530)
					arr1(0, 9) = 0

					arr1(1, 0) = 0
					arr1(1, 1) = EncodedStrings.GetText(1577560)
					arr1(1, 2) = EncodedStrings.GetText(1577568)
					arr1(1, 3) = EncodedStrings.GetText(1577590)
					arr1(1, 4) = EncodedStrings.GetText(1577620)
					arr1(1, 5) = EncodedStrings.GetText(1577640)
					arr1(1, 6) = EncodedStrings.GetText(1577656)
					arr1(1, 7) = 0
					arr1(1, 8) = 0
					arr1(1, 9) = 0

					' Rows 2 and 9 start with 1 instead of 0. Both carry exactly two extra texts,
					' in columns 4 and 5.
					arr1(2, 0) = 1
					arr1(2, 1) = EncodedStrings.GetText(1577672)
					arr1(2, 2) = EncodedStrings.GetText(1577680)
					arr1(2, 3) = EncodedStrings.GetText(1577694)
					arr1(2, 4) = EncodedStrings.GetText(1577740)
					arr1(2, 5) = EncodedStrings.GetText(1577756)
					arr1(2, 6) = 0
					arr1(2, 7) = 0
					arr1(2, 8) = 0
					arr1(2, 9) = 0

					arr1(3, 0) = EncodedStrings.GetText(1577778)
					arr1(3, 1) = EncodedStrings.GetText(1577786)
					arr1(3, 2) = EncodedStrings.GetText(1577792)
					arr1(3, 3) = EncodedStrings.GetText(1577806)
					arr1(3, 4) = 0
					arr1(3, 5) = 0
					arr1(3, 6) = 0
					arr1(3, 7) = 0
					arr1(3, 8) = 0
					arr1(3, 9) = 0

					arr1(4, 0) = EncodedStrings.GetText(1577838)
					arr1(4, 1) = EncodedStrings.GetText(1577846)
					arr1(4, 2) = EncodedStrings.GetText(1577852)
					arr1(4, 3) = EncodedStrings.GetText(1577866)
					arr1(4, 4) = 0
					arr1(4, 5) = 0
					arr1(4, 6) = 0
					arr1(4, 7) = 0
					arr1(4, 8) = 0
					arr1(4, 9) = 0

					arr1(5, 0) = EncodedStrings.GetText(1577900)
					arr1(5, 1) = EncodedStrings.GetText(1577908)
					arr1(5, 2) = EncodedStrings.GetText(1577914)
					arr1(5, 3) = EncodedStrings.GetText(1577928)
					arr1(5, 4) = 0
					arr1(5, 5) = 0
					arr1(5, 6) = 0
					arr1(5, 7) = 0
					arr1(5, 8) = 0
					arr1(5, 9) = 0

					arr1(6, 0) = EncodedStrings.GetText(1577962)
					arr1(6, 1) = EncodedStrings.GetText(1577970)
					arr1(6, 2) = EncodedStrings.GetText(1577976)
					arr1(6, 3) = EncodedStrings.GetText(1577990)
					arr1(6, 4) = 0
					arr1(6, 5) = 0
					arr1(6, 6) = 0
					arr1(6, 7) = 0
					arr1(6, 8) = 0
					arr1(6, 9) = 0

					arr1(7, 0) = EncodedStrings.GetText(1578036)
					arr1(7, 1) = EncodedStrings.GetText(1578042)
					arr1(7, 2) = EncodedStrings.GetText(1578048)
					arr1(7, 3) = EncodedStrings.GetText(1578062)
					arr1(7, 4) = 0
					arr1(7, 5) = 0
					arr1(7, 6) = 0
					arr1(7, 7) = 0
					arr1(7, 8) = 0
					arr1(7, 9) = 0

					arr1(8, 0) = EncodedStrings.GetText(1578108)
					arr1(8, 1) = EncodedStrings.GetText(1578130)
					arr1(8, 2) = EncodedStrings.GetText(1578136)
					arr1(8, 3) = EncodedStrings.GetText(1578154)
					arr1(8, 4) = 0
					arr1(8, 5) = 0
					arr1(8, 6) = 0
					arr1(8, 7) = 0
					arr1(8, 8) = 0
					arr1(8, 9) = 0

					arr1(9, 0) = 1
					arr1(9, 1) = EncodedStrings.GetText(1578178)
					arr1(9, 2) = EncodedStrings.GetText(1578186)
					arr1(9, 3) = EncodedStrings.GetText(1578200)
					arr1(9, 4) = EncodedStrings.GetText(1578246)
					arr1(9, 5) = EncodedStrings.GetText(1578266)
					arr1(9, 6) = 0
					arr1(9, 7) = 0
					arr1(9, 8) = 0
					arr1(9, 9) = 0

					' Row 10 has text in column 0, and row 12 has an empty String there. Together
					' with rows 3 to 8 and 14, these are the rows without extra texts.
					arr1(10, 0) = EncodedStrings.GetText(1578284)
					arr1(10, 1) = EncodedStrings.GetText(1578302)
					arr1(10, 2) = EncodedStrings.GetText(1578308)
					arr1(10, 3) = EncodedStrings.GetText(1578320)
					arr1(10, 4) = 0
					arr1(10, 5) = 0
					arr1(10, 6) = 0
					arr1(10, 7) = 0
					arr1(10, 8) = 0
					arr1(10, 9) = 0

					arr1(11, 0) = 0
					arr1(11, 1) = EncodedStrings.GetText(1578370)
					arr1(11, 2) = EncodedStrings.GetText(1578378)
					arr1(11, 3) = EncodedStrings.GetText(1578400)
					arr1(11, 4) = EncodedStrings.GetText(1578438)
					arr1(11, 5) = EncodedStrings.GetText(1578458)
					arr1(11, 6) = EncodedStrings.GetText(1578486)
					arr1(11, 7) = 0
					arr1(11, 8) = 0
					arr1(11, 9) = 0

					arr1(12, 0) = ""
					arr1(12, 1) = EncodedStrings.GetText(1578518)
					arr1(12, 2) = EncodedStrings.GetText(1578524)
					arr1(12, 3) = EncodedStrings.GetText(1578548)
					arr1(12, 4) = 0
					arr1(12, 5) = 0
					arr1(12, 6) = 0
					arr1(12, 7) = 0
					arr1(12, 8) = 0
					arr1(12, 9) = 0

					arr1(13, 0) = 0
					arr1(13, 1) = EncodedStrings.GetText(1578584)
					arr1(13, 2) = EncodedStrings.GetText(1578592)
					arr1(13, 3) = EncodedStrings.GetText(1578614)
					arr1(13, 4) = EncodedStrings.GetText(1578650)
					arr1(13, 5) = EncodedStrings.GetText(1578670)
					arr1(13, 6) = 0
					arr1(13, 7) = 0
					arr1(13, 8) = 0
					arr1(13, 9) = 0

					arr1(14, 0) = ""
					arr1(14, 1) = EncodedStrings.GetText(1578688)
					arr1(14, 2) = EncodedStrings.GetText(1578694)
					arr1(14, 3) = EncodedStrings.GetText(1578718)
					arr1(14, 4) = 0
					arr1(14, 5) = 0
					arr1(14, 6) = 0
					arr1(14, 7) = 0
					arr1(14, 8) = 0
					arr1(14, 9) = 0

					' Rows 15 and 17 are the widest of the numeric rows after row 0, with extra
					' texts through column 7.
					arr1(15, 0) = 0
					arr1(15, 1) = EncodedStrings.GetText(1578766)
					arr1(15, 2) = EncodedStrings.GetText(1578774)
					arr1(15, 3) = EncodedStrings.GetText(1578796)
					arr1(15, 4) = EncodedStrings.GetText(1578822)
					arr1(15, 5) = EncodedStrings.GetText(1578848)
					arr1(15, 6) = EncodedStrings.GetText(1578872)
					arr1(15, 7) = EncodedStrings.GetText(1578904)
					arr1(15, 8) = 0
					arr1(15, 9) = 0

					arr1(16, 0) = 0
					arr1(16, 1) = EncodedStrings.GetText(1578928)
					arr1(16, 2) = EncodedStrings.GetText(1578936)
					arr1(16, 3) = EncodedStrings.GetText(1578958)
					arr1(16, 4) = EncodedStrings.GetText(1579002)
					arr1(16, 5) = EncodedStrings.GetText(1579022)
					arr1(16, 6) = 0
					arr1(16, 7) = 0
					arr1(16, 8) = 0
					arr1(16, 9) = 0

					arr1(17, 0) = 0
					arr1(17, 1) = EncodedStrings.GetText(1579040)
					arr1(17, 2) = EncodedStrings.GetText(1579048)
					arr1(17, 3) = EncodedStrings.GetText(1579072)
					arr1(17, 4) = EncodedStrings.GetText(1579112)
					arr1(17, 5) = EncodedStrings.GetText(1579132)
					arr1(17, 6) = EncodedStrings.GetText(1579148)
					arr1(17, 7) = EncodedStrings.GetText(1579164)
					arr1(17, 8) = 0
					arr1(17, 9) = 0

					arr1(18, 0) = 0
					arr1(18, 1) = EncodedStrings.GetText(1579180)
					arr1(18, 2) = EncodedStrings.GetText(1579188)
					arr1(18, 3) = EncodedStrings.GetText(1579210)
					arr1(18, 4) = EncodedStrings.GetText(1579252)
					arr1(18, 5) = EncodedStrings.GetText(1579272)
					arr1(18, 6) = 0
					arr1(18, 7) = 0
					arr1(18, 8) = 0
					arr1(18, 9) = 0

					arr1(19, 0) = 0
					arr1(19, 1) = EncodedStrings.GetText(1579292)
					arr1(19, 2) = EncodedStrings.GetText(1579300)
					arr1(19, 3) = EncodedStrings.GetText(1579322)
					arr1(19, 4) = EncodedStrings.GetText(1579366)
					arr1(19, 5) = EncodedStrings.GetText(1579386)
					arr1(19, 6) = 0
					arr1(19, 7) = 0
					arr1(19, 8) = 0
					arr1(19, 9) = 0

					arr1(20, 0) = 0
					arr1(20, 1) = EncodedStrings.GetText(1579404)
					arr1(20, 2) = EncodedStrings.GetText(1579412)
					arr1(20, 3) = EncodedStrings.GetText(1579434)
					arr1(20, 4) = EncodedStrings.GetText(1579476)
					arr1(20, 5) = EncodedStrings.GetText(1579496)
					arr1(20, 6) = 0
					arr1(20, 7) = 0
					arr1(20, 8) = 0
					arr1(20, 9) = 0

					arr1(21, 0) = 0
					arr1(21, 1) = EncodedStrings.GetText(1579514)
					arr1(21, 2) = EncodedStrings.GetText(1579522)
					arr1(21, 3) = EncodedStrings.GetText(1579540)
					arr1(21, 4) = EncodedStrings.GetText(1579580)
					arr1(21, 5) = EncodedStrings.GetText(1579600)
					arr1(21, 6) = 0
					arr1(21, 7) = 0
					arr1(21, 8) = 0
					arr1(21, 9) = 0

					arr1(22, 0) = 0
					arr1(22, 1) = EncodedStrings.GetText(1579618)
					arr1(22, 2) = EncodedStrings.GetText(1579626)
					arr1(22, 3) = EncodedStrings.GetText(1579648)
					arr1(22, 4) = EncodedStrings.GetText(1579682)
					arr1(22, 5) = EncodedStrings.GetText(1579702)
					arr1(22, 6) = 0
					arr1(22, 7) = 0
					arr1(22, 8) = 0
					arr1(22, 9) = 0

					arr1(23, 0) = 0
					arr1(23, 1) = EncodedStrings.GetText(1579720)
					arr1(23, 2) = EncodedStrings.GetText(1579728)
					arr1(23, 3) = EncodedStrings.GetText(1579746)
					arr1(23, 4) = EncodedStrings.GetText(1579776)
					arr1(23, 5) = EncodedStrings.GetText(1579796)
					arr1(23, 6) = 0
					arr1(23, 7) = 0
					arr1(23, 8) = 0
					arr1(23, 9) = 0

					arr1(24, 0) = ""
					arr1(24, 1) = EncodedStrings.GetText(1579814)
					arr1(24, 2) = EncodedStrings.GetText(1579820)
					arr1(24, 3) = EncodedStrings.GetText(1579842)
					arr1(24, 4) = 0
					arr1(24, 5) = 0
					arr1(24, 6) = 0
					arr1(24, 7) = 0
					arr1(24, 8) = 0
					arr1(24, 9) = 0

					arr1(25, 0) = 0
					arr1(25, 1) = EncodedStrings.GetText(1579908)
					arr1(25, 2) = EncodedStrings.GetText(1579916)
					arr1(25, 3) = EncodedStrings.GetText(1579940)
					arr1(25, 4) = EncodedStrings.GetText(1580000)
					arr1(25, 5) = EncodedStrings.GetText(1580020)
					arr1(25, 6) = 0
					arr1(25, 7) = 0
					arr1(25, 8) = 0
					arr1(25, 9) = 0

					arr1(26, 0) = 0
					arr1(26, 1) = EncodedStrings.GetText(1580038)
					arr1(26, 2) = EncodedStrings.GetText(1580046)
					arr1(26, 3) = EncodedStrings.GetText(1580068)
					arr1(26, 4) = EncodedStrings.GetText(1580126)
					arr1(26, 5) = EncodedStrings.GetText(1580148)
					arr1(26, 6) = 0
					arr1(26, 7) = 0
					arr1(26, 8) = 0
					arr1(26, 9) = 0

					arr1(27, 0) = 0
					arr1(27, 1) = EncodedStrings.GetText(1580164)
					arr1(27, 2) = EncodedStrings.GetText(1580172)
					arr1(27, 3) = EncodedStrings.GetText(1580196)
					arr1(27, 4) = EncodedStrings.GetText(1580268)
					arr1(27, 5) = EncodedStrings.GetText(1580288)
					arr1(27, 6) = 0
					arr1(27, 7) = 0
					arr1(27, 8) = 0
					arr1(27, 9) = 0

					arr1(28, 0) = 0
					arr1(28, 1) = EncodedStrings.GetText(1580306)
					arr1(28, 2) = EncodedStrings.GetText(1580314)
					arr1(28, 3) = EncodedStrings.GetText(1580332)
					arr1(28, 4) = EncodedStrings.GetText(1580364)
					arr1(28, 5) = EncodedStrings.GetText(1580384)
					arr1(28, 6) = 0
					arr1(28, 7) = 0
					arr1(28, 8) = 0
					arr1(28, 9) = 0

					arr1(29, 0) = 0
					arr1(29, 1) = EncodedStrings.GetText(1580402)
					arr1(29, 2) = EncodedStrings.GetText(1580410)
					arr1(29, 3) = EncodedStrings.GetText(1580432)
					arr1(29, 4) = EncodedStrings.GetText(1580474)
					arr1(29, 5) = EncodedStrings.GetText(1580494)
					arr1(29, 6) = 0
					arr1(29, 7) = 0
					arr1(29, 8) = 0
					arr1(29, 9) = 0

					' Column 0 holds the Integer 70 here, the largest value in any column 0 of
					' this grid. Its row still has the short shape, with nothing after column 3.
					' The number is stored as is.
					arr1(30, 0) = 70
					arr1(30, 1) = EncodedStrings.GetText(1580512)
					arr1(30, 2) = EncodedStrings.GetText(1580518)
					arr1(30, 3) = EncodedStrings.GetText(1580536)
					arr1(30, 4) = 0
					arr1(30, 5) = 0
					arr1(30, 6) = 0
					arr1(30, 7) = 0
					arr1(30, 8) = 0
					arr1(30, 9) = 0

					arr1(31, 0) = 0
					arr1(31, 1) = EncodedStrings.GetText(1580598)
					arr1(31, 2) = EncodedStrings.GetText(1580606)
					arr1(31, 3) = EncodedStrings.GetText(1580628)
					arr1(31, 4) = EncodedStrings.GetText(1580672)
					arr1(31, 5) = EncodedStrings.GetText(1580692)
					arr1(31, 6) = 0
					arr1(31, 7) = 0
					arr1(31, 8) = 0
					arr1(31, 9) = 0

					' The last row has 2 in column 0 and no extra texts. Numeric column 0 values
					' in this grid are therefore 0, 1, 2 and 70.
					arr1(32, 0) = 2
					arr1(32, 1) = EncodedStrings.GetText(1580710)
					arr1(32, 2) = EncodedStrings.GetText(1580716)
					arr1(32, 3) = EncodedStrings.GetText(1580740)
					arr1(32, 4) = 0
					arr1(32, 5) = 0
					arr1(32, 6) = 0
					arr1(32, 7) = 0
					arr1(32, 8) = 0
					arr1(32, 9) = 0

					' Returns the 33-row grid.
					LoadGita2_인쇄환경 = arr1
				End If
			' Third print type. Both branches use 13 columns, but the mode-match branch returns a
			' single row while the Else branch returns 35 rows.
			Case EncodedStrings.GetText(1580798)

				If config.MAINWORK = EncodedStrings.GetText(1580804) Then
					' Bounds (0, 12) still make a two-dimensional array. GetLength(0) is 1 and
					' GetLength(1) is 13, so code that indexes it as rows and columns works the
					' same as with the larger grids.
					Dim arr1(0, 12) As Object
					arr1(0, 0) = 1
					arr1(0, 1) = EncodedStrings.GetText(1580810)
					arr1(0, 2) = EncodedStrings.GetText(1580818)
					arr1(0, 3) = EncodedStrings.GetText(1580832)
					arr1(0, 4) = EncodedStrings.GetText(1580872)
					arr1(0, 5) = EncodedStrings.GetText(1580910)
					arr1(0, 6) = 0
					arr1(0, 7) = 0
					arr1(0, 8) = 0
					arr1(0, 9) = 0
					arr1(0, 10) = 0
					arr1(0, 11) = 0
					arr1(0, 12) = 0

					' Returns the one-row grid, whose only extra texts are in columns 4 and 5.
					LoadGita2_인쇄환경 = arr1
				Else
					' Bounds (34, 12) give 35 rows by 13 columns, 455 cells, the largest row count
					' in the method.
					Dim arr1(34, 12) As Object
					' Rows 0, 1, 2 and 4 start with 1, and row 3 starts with 2. From row 5 on,
					' column 0 is 0 except for the text and empty-String rows 20, 21, 30 and 31.
					arr1(0, 0) = 1
					arr1(0, 1) = EncodedStrings.GetText(1580934)
					arr1(0, 2) = EncodedStrings.GetText(1580942)
					arr1(0, 3) = EncodedStrings.GetText(1580958)
					arr1(0, 4) = EncodedStrings.GetText(1580986)
					arr1(0, 5) = EncodedStrings.GetText(1581006)

					arr1(0, 6) = 0
					arr1(0, 7) = 0
					arr1(0, 8) = 0
					arr1(0, 9) = 0
					arr1(0, 10) = 0
					arr1(0, 11) = 0
					arr1(0, 12) = 0

					arr1(1, 0) = 1
					arr1(1, 1) = EncodedStrings.GetText(1581042)
					arr1(1, 2) = EncodedStrings.GetText(1581050)
					arr1(1, 3) = EncodedStrings.GetText(1581064)
					arr1(1, 4) = EncodedStrings.GetText(1581104)
					arr1(1, 5) = EncodedStrings.GetText(1581142)

					arr1(1, 6) = 0
					arr1(1, 7) = 0
					arr1(1, 8) = 0
					arr1(1, 9) = 0
					arr1(1, 10) = 0
					arr1(1, 11) = 0
					arr1(1, 12) = 0

					arr1(2, 0) = 1
					arr1(2, 1) = EncodedStrings.GetText(1581166)
					arr1(2, 2) = EncodedStrings.GetText(1581174)
					arr1(2, 3) = EncodedStrings.GetText(1581192)
					arr1(2, 4) = EncodedStrings.GetText(1581224)
					arr1(2, 5) = EncodedStrings.GetText(1581242)

					arr1(2, 6) = EncodedStrings.GetText(1581260)
					arr1(2, 7) = 0
					arr1(2, 8) = 0
					arr1(2, 9) = 0
					arr1(2, 10) = 0
					arr1(2, 11) = 0
					arr1(2, 12) = 0

					' Row 3 carries five extra texts, columns 4 to 8, the most among the rows that
					' start with 1 or 2.
					arr1(3, 0) = 2
					arr1(3, 1) = EncodedStrings.GetText(1581280)
					arr1(3, 2) = EncodedStrings.GetText(1581288)
					arr1(3, 3) = EncodedStrings.GetText(1581306)
					arr1(3, 4) = EncodedStrings.GetText(1581330)
					arr1(3, 5) = EncodedStrings.GetText(1581346)
					arr1(3, 6) = EncodedStrings.GetText(1581368)
					arr1(3, 7) = EncodedStrings.GetText(1581390)
					arr1(3, 8) = EncodedStrings.GetText(1581412)
					arr1(3, 9) = 0
					arr1(3, 10) = 0
					arr1(3, 11) = 0
					arr1(3, 12) = 0

					arr1(4, 0) = 1
					arr1(4, 1) = EncodedStrings.GetText(1581430)
					arr1(4, 2) = EncodedStrings.GetText(1581438)
					arr1(4, 3) = EncodedStrings.GetText(1581456)
					arr1(4, 4) = EncodedStrings.GetText(1581498)
					arr1(4, 5) = EncodedStrings.GetText(1581518)

					arr1(4, 6) = 0
					arr1(4, 7) = 0
					arr1(4, 8) = 0
					arr1(4, 9) = 0
					arr1(4, 10) = 0
					arr1(4, 11) = 0
					arr1(4, 12) = 0

					arr1(5, 0) = 0
					arr1(5, 1) = EncodedStrings.GetText(1581552)
					arr1(5, 2) = EncodedStrings.GetText(1581560)
					arr1(5, 3) = EncodedStrings.GetText(1581580)
					arr1(5, 4) = EncodedStrings.GetText(1581622)
					arr1(5, 5) = EncodedStrings.GetText(1581654)
					arr1(5, 6) = EncodedStrings.GetText(1581684)
					arr1(5, 7) = 0
					arr1(5, 8) = 0
					arr1(5, 9) = 0
					arr1(5, 10) = 0
					arr1(5, 11) = 0
					arr1(5, 12) = 0

					arr1(6, 0) = 0
					arr1(6, 1) = EncodedStrings.GetText(1581700)
					arr1(6, 2) = EncodedStrings.GetText(1581708)
					arr1(6, 3) = EncodedStrings.GetText(1581722)
					arr1(6, 4) = EncodedStrings.GetText(1581784)
					arr1(6, 5) = EncodedStrings.GetText(1581804)
					arr1(6, 6) = 0
					arr1(6, 7) = 0
					arr1(6, 8) = 0
					arr1(6, 9) = 0
					arr1(6, 10) = 0
					arr1(6, 11) = 0
					arr1(6, 12) = 0

					arr1(7, 0) = 0
					arr1(7, 1) = EncodedStrings.GetText(1581834)
					arr1(7, 2) = EncodedStrings.GetText(1581842)
					arr1(7, 3) = EncodedStrings.GetText(1581862)
					arr1(7, 4) = EncodedStrings.GetText(1581894)
					arr1(7, 5) = EncodedStrings.GetText(1581920)

					arr1(7, 6) = 0
					arr1(7, 7) = 0
					arr1(7, 8) = 0
					arr1(7, 9) = 0
					arr1(7, 10) = 0
					arr1(7, 11) = 0
					arr1(7, 12) = 0

					arr1(8, 0) = 0
					arr1(8, 1) = EncodedStrings.GetText(1581940)
					arr1(8, 2) = EncodedStrings.GetText(1581948)
					arr1(8, 3) = EncodedStrings.GetText(1581968)
					arr1(8, 4) = EncodedStrings.GetText(1582008)
					arr1(8, 5) = EncodedStrings.GetText(1582044)

					' Row 8 continues its extras through column 8, with zeros only from column 9.
					arr1(8, 6) = EncodedStrings.GetText(1582060)
					arr1(8, 7) = EncodedStrings.GetText(1582078)
					arr1(8, 8) = EncodedStrings.GetText(1582106)
					arr1(8, 9) = 0
					arr1(8, 10) = 0
					arr1(8, 11) = 0
					arr1(8, 12) = 0

					arr1(9, 0) = 0
					arr1(9, 1) = EncodedStrings.GetText(1582128)
					arr1(9, 2) = EncodedStrings.GetText(1582136)
					arr1(9, 3) = EncodedStrings.GetText(1582156)
					arr1(9, 4) = EncodedStrings.GetText(1582186)
					arr1(9, 5) = EncodedStrings.GetText(1582218)

					arr1(9, 6) = 0
					arr1(9, 7) = 0
					arr1(9, 8) = 0
					arr1(9, 9) = 0
					arr1(9, 10) = 0
					arr1(9, 11) = 0
					arr1(9, 12) = 0
					arr1(10, 0) = 0
					arr1(10, 1) = EncodedStrings.GetText(1582234)
					arr1(10, 2) = EncodedStrings.GetText(1582242)
					arr1(10, 3) = EncodedStrings.GetText(1582256)
					arr1(10, 4) = EncodedStrings.GetText(1582300)
					arr1(10, 5) = EncodedStrings.GetText(1582330)
					arr1(10, 6) = 0
					arr1(10, 7) = 0
					arr1(10, 8) = 0
					arr1(10, 9) = 0
					arr1(10, 10) = 0
					arr1(10, 11) = 0
					arr1(10, 12) = 0
					arr1(11, 0) = 0
					arr1(11, 1) = EncodedStrings.GetText(1582346)
					arr1(11, 2) = EncodedStrings.GetText(1582354)
					arr1(11, 3) = EncodedStrings.GetText(1582372)
					arr1(11, 4) = EncodedStrings.GetText(1582412)
					arr1(11, 5) = EncodedStrings.GetText(1582434)
					arr1(11, 6) = 0
					arr1(11, 7) = 0
					arr1(11, 8) = 0
					arr1(11, 9) = 0
					arr1(11, 10) = 0
					arr1(11, 11) = 0
					arr1(11, 12) = 0
					arr1(12, 0) = 0
					arr1(12, 1) = EncodedStrings.GetText(1582478)
					arr1(12, 2) = EncodedStrings.GetText(1582486)
					arr1(12, 3) = EncodedStrings.GetText(1582504)
					arr1(12, 4) = EncodedStrings.GetText(1582534)
					arr1(12, 5) = EncodedStrings.GetText(1582560)
					arr1(12, 6) = EncodedStrings.GetText(1582592)
					arr1(12, 7) = 0
					arr1(12, 8) = 0
					arr1(12, 9) = 0
					arr1(12, 10) = 0
					arr1(12, 11) = 0
					arr1(12, 12) = 0
					arr1(13, 0) = 0
					arr1(13, 1) = EncodedStrings.GetText(1582618)
					arr1(13, 2) = EncodedStrings.GetText(1582626)
					arr1(13, 3) = EncodedStrings.GetText(1582648)
					arr1(13, 4) = EncodedStrings.GetText(1582682)
					arr1(13, 5) = EncodedStrings.GetText(1582700)

					arr1(13, 6) = 0
					arr1(13, 7) = 0
					arr1(13, 8) = 0
					arr1(13, 9) = 0
					arr1(13, 10) = 0
					arr1(13, 11) = 0
					arr1(13, 12) = 0
					arr1(14, 0) = 0
					arr1(14, 1) = EncodedStrings.GetText(1582716)
					arr1(14, 2) = EncodedStrings.GetText(1582724)
					arr1(14, 3) = EncodedStrings.GetText(1582746)
					arr1(14, 4) = EncodedStrings.GetText(1582774)
					arr1(14, 5) = EncodedStrings.GetText(1582800)

					' Row 14 fills columns 4 to 12 with nine extra texts. It is the only row in
					' this grid that uses column 12, so it sets the 13-column width.
					arr1(14, 6) = EncodedStrings.GetText(1582822)
					arr1(14, 7) = EncodedStrings.GetText(1582848)
					arr1(14, 8) = EncodedStrings.GetText(1582874)
					arr1(14, 9) = EncodedStrings.GetText(1582900)
					arr1(14, 10) = EncodedStrings.GetText(1582934)
					arr1(14, 11) = EncodedStrings.GetText(1582964)
					arr1(14, 12) = EncodedStrings.GetText(1582992)
					arr1(15, 0) = 0
					arr1(15, 1) = EncodedStrings.GetText(1583020)
					arr1(15, 2) = EncodedStrings.GetText(1583028)
					arr1(15, 3) = EncodedStrings.GetText(1583046)
					arr1(15, 4) = EncodedStrings.GetText(1583082)

					arr1(15, 5) = EncodedStrings.GetText(1583102)
					arr1(15, 6) = 0
					arr1(15, 7) = 0
					arr1(15, 8) = 0
					arr1(15, 9) = 0
					arr1(15, 10) = 0
					arr1(15, 11) = 0
					arr1(15, 12) = 0
					arr1(16, 0) = 0
					arr1(16, 1) = EncodedStrings.GetText(1583116)
					arr1(16, 2) = EncodedStrings.GetText(1583124)
					arr1(16, 3) = EncodedStrings.GetText(1583144)
					arr1(16, 4) = EncodedStrings.GetText(1583194)
					arr1(16, 5) = EncodedStrings.GetText(1583216)

					arr1(16, 6) = EncodedStrings.GetText(1583234)
					arr1(16, 7) = EncodedStrings.GetText(1583268)
					arr1(16, 8) = 0
					arr1(16, 9) = 0
					arr1(16, 10) = 0
					arr1(16, 11) = 0
					arr1(16, 12) = 0
					arr1(17, 0) = 0
					arr1(17, 1) = EncodedStrings.GetText(1583304)
					arr1(17, 2) = EncodedStrings.GetText(1583312)
					arr1(17, 3) = EncodedStrings.GetText(1583334)
					arr1(17, 4) = EncodedStrings.GetText(1583374)
					arr1(17, 5) = EncodedStrings.GetText(1583392)

					' Row 17 runs its extras through column 11 and leaves column 12 at 0. It is
					' the second-widest row of the grid.
					arr1(17, 6) = EncodedStrings.GetText(1583422)
					arr1(17, 7) = EncodedStrings.GetText(1583452)
					arr1(17, 8) = EncodedStrings.GetText(1583486)
					arr1(17, 9) = EncodedStrings.GetText(1583516)
					arr1(17, 10) = EncodedStrings.GetText(1583560)
					arr1(17, 11) = EncodedStrings.GetText(1583598)
					arr1(17, 12) = 0
					arr1(18, 0) = 0
					arr1(18, 1) = EncodedStrings.GetText(1583632)
					arr1(18, 2) = EncodedStrings.GetText(1583640)
					arr1(18, 3) = EncodedStrings.GetText(1583664)
					arr1(18, 4) = EncodedStrings.GetText(1583706)
					arr1(18, 5) = EncodedStrings.GetText(1583720)

					arr1(18, 6) = 0
					arr1(18, 7) = 0
					arr1(18, 8) = 0
					arr1(18, 9) = 0
					arr1(18, 10) = 0
					arr1(18, 11) = 0
					arr1(18, 12) = 0
					arr1(19, 0) = 0
					arr1(19, 1) = EncodedStrings.GetText(1583740)
					arr1(19, 2) = EncodedStrings.GetText(1583748)
					arr1(19, 3) = EncodedStrings.GetText(1583772)
					arr1(19, 4) = EncodedStrings.GetText(1583804)
					arr1(19, 5) = EncodedStrings.GetText(1583824)

					arr1(19, 6) = 0
					arr1(19, 7) = 0
					arr1(19, 8) = 0
					arr1(19, 9) = 0
					arr1(19, 10) = 0
					arr1(19, 11) = 0
					arr1(19, 12) = 0
					' Row 20 has text in column 0 and only columns 1 to 3 filled. Row 21 follows
					' with an empty String in column 0.
					arr1(20, 0) = EncodedStrings.GetText(1583838)
					arr1(20, 1) = EncodedStrings.GetText(1583846)
					arr1(20, 2) = EncodedStrings.GetText(1583858)
					arr1(20, 3) = EncodedStrings.GetText(1583884)
					arr1(20, 4) = 0
					arr1(20, 5) = 0

					arr1(20, 6) = 0
					arr1(20, 7) = 0
					arr1(20, 8) = 0
					arr1(20, 9) = 0
					arr1(20, 10) = 0
					arr1(20, 11) = 0
					arr1(20, 12) = 0
					arr1(21, 0) = ""
					arr1(21, 1) = EncodedStrings.GetText(1583926)
					arr1(21, 2) = EncodedStrings.GetText(1583932)
					arr1(21, 3) = EncodedStrings.GetText(1583952)

					arr1(21, 4) = 0
					arr1(21, 5) = 0
					arr1(21, 6) = 0
					arr1(21, 7) = 0
					arr1(21, 8) = 0
					arr1(21, 9) = 0
					arr1(21, 10) = 0
					arr1(21, 11) = 0
					arr1(21, 12) = 0
					arr1(22, 0) = 0
					arr1(22, 1) = EncodedStrings.GetText(1583994)
					arr1(22, 2) = EncodedStrings.GetText(1584002)
					arr1(22, 3) = EncodedStrings.GetText(1584024)
					arr1(22, 4) = EncodedStrings.GetText(1584058)

					arr1(22, 5) = EncodedStrings.GetText(1584076)
					arr1(22, 6) = 0
					arr1(22, 7) = 0
					arr1(22, 8) = 0
					arr1(22, 9) = 0
					arr1(22, 10) = 0
					arr1(22, 11) = 0
					arr1(22, 12) = 0
					arr1(23, 0) = 0
					arr1(23, 1) = EncodedStrings.GetText(1584092)
					arr1(23, 2) = EncodedStrings.GetText(1584100)
					arr1(23, 3) = EncodedStrings.GetText(1584116)
					arr1(23, 4) = EncodedStrings.GetText(1584154)
					arr1(23, 5) = EncodedStrings.GetText(1584172)

					arr1(23, 6) = 0
					arr1(23, 7) = 0
					arr1(23, 8) = 0
					arr1(23, 9) = 0
					arr1(23, 10) = 0
					arr1(23, 11) = 0
					arr1(23, 12) = 0
					arr1(24, 0) = 0
					arr1(24, 1) = EncodedStrings.GetText(1584186)
					arr1(24, 2) = EncodedStrings.GetText(1584194)
					arr1(24, 3) = EncodedStrings.GetText(1584212)
					arr1(24, 4) = EncodedStrings.GetText(1584252)
					arr1(24, 5) = EncodedStrings.GetText(1584274)

					' Row 24 carries six extra texts, columns 4 to 9.
					arr1(24, 6) = EncodedStrings.GetText(1584298)
					arr1(24, 7) = EncodedStrings.GetText(1584326)
					arr1(24, 8) = EncodedStrings.GetText(1584352)
					arr1(24, 9) = EncodedStrings.GetText(1584372)
					arr1(24, 10) = 0
					arr1(24, 11) = 0
					arr1(24, 12) = 0
					arr1(25, 0) = 0
					arr1(25, 1) = EncodedStrings.GetText(1584408)
					arr1(25, 2) = EncodedStrings.GetText(1584416)
					arr1(25, 3) = EncodedStrings.GetText(1584438)
					arr1(25, 4) = EncodedStrings.GetText(1584480)

					arr1(25, 5) = EncodedStrings.GetText(1584498)
					arr1(25, 6) = EncodedStrings.GetText(1584522)
					arr1(25, 7) = 0
					arr1(25, 8) = 0
					arr1(25, 9) = 0
					arr1(25, 10) = 0
					arr1(25, 11) = 0
					arr1(25, 12) = 0
					arr1(26, 0) = 0
					arr1(26, 1) = EncodedStrings.GetText(1584550)
					arr1(26, 2) = EncodedStrings.GetText(1584558)
					arr1(26, 3) = EncodedStrings.GetText(1584582)
					arr1(26, 4) = EncodedStrings.GetText(1584626)

					arr1(26, 5) = EncodedStrings.GetText(1584670)
					arr1(26, 6) = 0
					arr1(26, 7) = 0
					arr1(26, 8) = 0
					arr1(26, 9) = 0
					arr1(26, 10) = 0
					arr1(26, 11) = 0
					arr1(26, 12) = 0
					arr1(27, 0) = 0
					arr1(27, 1) = EncodedStrings.GetText(1584708)
					arr1(27, 2) = EncodedStrings.GetText(1584716)
					arr1(27, 3) = EncodedStrings.GetText(1584736)
					arr1(27, 4) = EncodedStrings.GetText(1584778)

					arr1(27, 5) = EncodedStrings.GetText(1584818)
					arr1(27, 6) = EncodedStrings.GetText(1584858)
					arr1(27, 7) = 0
					arr1(27, 8) = 0
					arr1(27, 9) = 0
					arr1(27, 10) = 0
					arr1(27, 11) = 0
					arr1(27, 12) = 0
					arr1(28, 0) = 0
					arr1(28, 1) = EncodedStrings.GetText(1584898)
					arr1(28, 2) = EncodedStrings.GetText(1584906)
					arr1(28, 3) = EncodedStrings.GetText(1584922)
					arr1(28, 4) = EncodedStrings.GetText(1584968)

					arr1(28, 5) = EncodedStrings.GetText(1584986)
					arr1(28, 6) = 0
					arr1(28, 7) = 0
					arr1(28, 8) = 0
					arr1(28, 9) = 0
					arr1(28, 10) = 0
					arr1(28, 11) = 0
					arr1(28, 12) = 0
					arr1(29, 0) = 0
					arr1(29, 1) = EncodedStrings.GetText(1585002)
					arr1(29, 2) = EncodedStrings.GetText(1585010)
					arr1(29, 3) = EncodedStrings.GetText(1585034)
					arr1(29, 4) = EncodedStrings.GetText(1585096)

					arr1(29, 5) = EncodedStrings.GetText(1585114)
					arr1(29, 6) = EncodedStrings.GetText(1585156)
					arr1(29, 7) = 0
					arr1(29, 8) = 0
					arr1(29, 9) = 0
					arr1(29, 10) = 0
					arr1(29, 11) = 0
					arr1(29, 12) = 0
					' Rows 30 and 31 are again short rows, with text and then an empty String in
					' column 0. Rows 32 to 34 close the grid with two extra texts each.
					arr1(30, 0) = EncodedStrings.GetText(1585188)
					arr1(30, 1) = EncodedStrings.GetText(1585194)
					arr1(30, 2) = EncodedStrings.GetText(1585200)
					arr1(30, 3) = EncodedStrings.GetText(1585224)
					arr1(30, 4) = 0
					arr1(30, 5) = 0
					arr1(30, 6) = 0
					arr1(30, 7) = 0
					arr1(30, 8) = 0
					arr1(30, 9) = 0
					arr1(30, 10) = 0
					arr1(30, 11) = 0
					arr1(30, 12) = 0
					arr1(31, 0) = ""
					arr1(31, 1) = EncodedStrings.GetText(1585294)
					arr1(31, 2) = EncodedStrings.GetText(1585300)
					arr1(31, 3) = EncodedStrings.GetText(1585324)
					arr1(31, 4) = 0
					arr1(31, 5) = 0
					arr1(31, 6) = 0
					arr1(31, 7) = 0
					arr1(31, 8) = 0
					arr1(31, 9) = 0
					arr1(31, 10) = 0
					arr1(31, 11) = 0
					arr1(31, 12) = 0
					arr1(32, 0) = 0
					arr1(32, 1) = EncodedStrings.GetText(1585446)
					arr1(32, 2) = EncodedStrings.GetText(1585454)
					arr1(32, 3) = EncodedStrings.GetText(1585478)
					arr1(32, 4) = EncodedStrings.GetText(1585526)

					arr1(32, 5) = EncodedStrings.GetText(1585546)
					arr1(32, 6) = 0
					arr1(32, 7) = 0
					arr1(32, 8) = 0
					arr1(32, 9) = 0
					arr1(32, 10) = 0
					arr1(32, 11) = 0
					arr1(32, 12) = 0
					arr1(33, 0) = 0
					arr1(33, 1) = EncodedStrings.GetText(1585560)
					arr1(33, 2) = EncodedStrings.GetText(1585568)
					arr1(33, 3) = EncodedStrings.GetText(1585592)
					arr1(33, 4) = EncodedStrings.GetText(1585638)
					arr1(33, 5) = EncodedStrings.GetText(1585658)
					arr1(33, 6) = 0
					arr1(33, 7) = 0
					arr1(33, 8) = 0
					arr1(33, 9) = 0
					arr1(33, 10) = 0
					arr1(33, 11) = 0
					arr1(33, 12) = 0
					arr1(34, 0) = 0
					arr1(34, 1) = EncodedStrings.GetText(1585672)
					arr1(34, 2) = EncodedStrings.GetText(1585680)
					arr1(34, 3) = EncodedStrings.GetText(1585704)
					arr1(34, 4) = EncodedStrings.GetText(1585742)
					arr1(34, 5) = EncodedStrings.GetText(1585762)
					arr1(34, 6) = 0
					arr1(34, 7) = 0
					arr1(34, 8) = 0
					arr1(34, 9) = 0
					arr1(34, 10) = 0
					arr1(34, 11) = 0
					arr1(34, 12) = 0

					' Returns the 35-row grid.
					LoadGita2_인쇄환경 = arr1
				End If
			' Fourth print type. There is no MAINWORK test, so every site gets the same grid.
			' Bounds (1, 56) give 2 rows by 57 columns, 114 cells, much wider than the other
			' grids.
			Case EncodedStrings.GetText(1585776)
				' This arr1 is scoped to the Case block, so reusing the name from the other
				' branches is legal.
				Dim arr1(1, 56) As Object
				' Column 0 holds 23 in row 0 and 11 in row 1, and the values are stored as is. Row
				' 0 then fills all 56 columns from 1 to 56 with text, leaving it no filler.
				arr1(0, 0) = 23

				arr1(0, 1) = EncodedStrings.GetText(1585782)
				arr1(0, 2) = EncodedStrings.GetText(1585792)
				arr1(0, 3) = EncodedStrings.GetText(1585816)
				arr1(0, 4) = EncodedStrings.GetText(1585840)
				arr1(0, 5) = EncodedStrings.GetText(1585874)
				arr1(0, 6) = EncodedStrings.GetText(1585910)
				arr1(0, 7) = EncodedStrings.GetText(1585942)
				arr1(0, 8) = EncodedStrings.GetText(1585988)
				arr1(0, 9) = EncodedStrings.GetText(1586046)
				arr1(0, 10) = EncodedStrings.GetText(1586104)
				arr1(0, 11) = EncodedStrings.GetText(1586142)
				arr1(0, 12) = EncodedStrings.GetText(1586190)
				arr1(0, 13) = EncodedStrings.GetText(1586236)
				arr1(0, 14) = EncodedStrings.GetText(1586280)
				arr1(0, 15) = EncodedStrings.GetText(1586334)
				arr1(0, 16) = EncodedStrings.GetText(1586380)
				arr1(0, 17) = EncodedStrings.GetText(1586426)
				arr1(0, 18) = EncodedStrings.GetText(1586462)
				arr1(0, 19) = EncodedStrings.GetText(1586496)
				arr1(0, 20) = EncodedStrings.GetText(1586542)
				arr1(0, 21) = EncodedStrings.GetText(1586582)
				arr1(0, 22) = EncodedStrings.GetText(1586628)
				arr1(0, 23) = EncodedStrings.GetText(1586674)
				arr1(0, 24) = EncodedStrings.GetText(1586720)
				arr1(0, 25) = EncodedStrings.GetText(1586766)
				arr1(0, 26) = EncodedStrings.GetText(1586812)
				arr1(0, 27) = EncodedStrings.GetText(1586864)
				arr1(0, 28) = EncodedStrings.GetText(1586908)
				arr1(0, 29) = EncodedStrings.GetText(1586960)
				arr1(0, 30) = EncodedStrings.GetText(1587004)
				arr1(0, 31) = EncodedStrings.GetText(1587048)
				arr1(0, 32) = EncodedStrings.GetText(1587092)
				arr1(0, 33) = EncodedStrings.GetText(1587138)

				arr1(0, 34) = EncodedStrings.GetText(1587182)
				arr1(0, 35) = EncodedStrings.GetText(1587228)

				arr1(0, 36) = EncodedStrings.GetText(1587274)
				arr1(0, 37) = EncodedStrings.GetText(1587326)
				arr1(0, 38) = EncodedStrings.GetText(1587364)
				arr1(0, 39) = EncodedStrings.GetText(1587408)
				arr1(0, 40) = EncodedStrings.GetText(1587440)
				arr1(0, 41) = EncodedStrings.GetText(1587484)
				arr1(0, 42) = EncodedStrings.GetText(1587526)
				arr1(0, 43) = EncodedStrings.GetText(1587572)

				arr1(0, 44) = EncodedStrings.GetText(1587622)
				arr1(0, 45) = EncodedStrings.GetText(1587668)
				arr1(0, 46) = EncodedStrings.GetText(1587710)
				arr1(0, 47) = EncodedStrings.GetText(1587752)
				arr1(0, 48) = EncodedStrings.GetText(1587798)
				arr1(0, 49) = EncodedStrings.GetText(1587840)
				arr1(0, 50) = EncodedStrings.GetText(1587882)
				arr1(0, 51) = EncodedStrings.GetText(1587928)
				arr1(0, 52) = EncodedStrings.GetText(1587972)

				arr1(0, 53) = EncodedStrings.GetText(1588014)
				arr1(0, 54) = EncodedStrings.GetText(1588058)
				arr1(0, 55) = EncodedStrings.GetText(1588100)
				arr1(0, 56) = EncodedStrings.GetText(1588144)

				' Row 1 fills columns 1 to 14 with text, and the 42 columns from 15 to 56 hold 0.
				' The row is padded to the width of row 0 because the array is rectangular.
				arr1(1, 0) = 11
				arr1(1, 1) = EncodedStrings.GetText(1588188)
				arr1(1, 2) = EncodedStrings.GetText(1588198)
				arr1(1, 3) = EncodedStrings.GetText(1588222)

				arr1(1, 4) = EncodedStrings.GetText(1588246)
				arr1(1, 5) = EncodedStrings.GetText(1588276)
				arr1(1, 6) = EncodedStrings.GetText(1588308)
				arr1(1, 7) = EncodedStrings.GetText(1588340)
				arr1(1, 8) = EncodedStrings.GetText(1588372)
				arr1(1, 9) = EncodedStrings.GetText(1588414)
				arr1(1, 10) = EncodedStrings.GetText(1588446)
				arr1(1, 11) = EncodedStrings.GetText(1588480)
				arr1(1, 12) = EncodedStrings.GetText(1588514)
				arr1(1, 13) = EncodedStrings.GetText(1588546)
				arr1(1, 14) = EncodedStrings.GetText(1588584)
				' These zeros make row 1 as wide as row 0. Without them, cells 15 to 56 would be
				' Nothing rather than Integer 0.
				arr1(1, 15) = 0
				arr1(1, 16) = 0
				arr1(1, 17) = 0
				arr1(1, 18) = 0
				arr1(1, 19) = 0
				arr1(1, 20) = 0
				arr1(1, 21) = 0
				arr1(1, 22) = 0
				arr1(1, 23) = 0
				arr1(1, 24) = 0
				arr1(1, 25) = 0
				arr1(1, 26) = 0
				arr1(1, 27) = 0
				arr1(1, 28) = 0
				arr1(1, 29) = 0
				arr1(1, 30) = 0
				arr1(1, 31) = 0
				arr1(1, 32) = 0
				arr1(1, 33) = 0
				arr1(1, 34) = 0
				arr1(1, 35) = 0
				arr1(1, 36) = 0
				arr1(1, 37) = 0
				arr1(1, 38) = 0
				arr1(1, 39) = 0
				arr1(1, 40) = 0
				arr1(1, 41) = 0
				arr1(1, 42) = 0
				arr1(1, 43) = 0
				arr1(1, 44) = 0
				arr1(1, 45) = 0
				arr1(1, 46) = 0
				arr1(1, 47) = 0
				arr1(1, 48) = 0
				arr1(1, 49) = 0
				arr1(1, 50) = 0
				arr1(1, 51) = 0
				arr1(1, 52) = 0
				arr1(1, 53) = 0
				arr1(1, 54) = 0
				arr1(1, 55) = 0
				arr1(1, 56) = 0

				' Returns the two-row grid; no mode branch runs for this type.
				LoadGita2_인쇄환경 = arr1
			' The empty Case Else assigns nothing, so an unrecognized SubSel reaches End Function
			' and returns Nothing.
			Case Else

		End Select
	End Function
End Class
