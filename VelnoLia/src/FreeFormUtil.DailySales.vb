Option Strict Off
Option Explicit On

Imports VelnoLia.StringProtection
Imports VelnoLia.Mypub.mylib
Imports System.Text
Imports VelnoLia.config
Imports System.Net.Mail
Imports VelnoLia.util


Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds the daily sales report's field table as a two-dimensional Object array and returns it
    ''' boxed as Object, so callers must cast it back to Object(,) before indexing. Row 0 carries
    ''' only element (0,0), read from the string store. Rows 1 to 40 each describe one field: column
    ''' 1 is the caption, column 2 the data column or expression, column 3 the print width as an
    ''' Integer, column 4 the number format and column 5 the extra note. Column 0 of the field rows
    ''' is never assigned.
    ''' </summary>
    Public Function F010_판매일보() As Object
        ' Starts as Nothing and only gains storage through the ReDim inside the If block. A new
        ' array is built on every call, so a caller that edits the returned table does not change
        ' what the next call returns. Slots that are never assigned, such as (0,1) to (0,5) and
        ' column 0 of rows 1 to 40, stay Nothing rather than "".
        Dim 유닛(,) As Object = Nothing
        ' The array is sized and rows 0 to 20 are filled only when StringStore.Check(6672) returns
        ' False. Rows 21 to 40, after End If, are written on every call and index into the array
        ' that the ReDim created. They therefore depend on that branch having run.
        If Not StringStore.Check(6672) Then

            ' ReDim(40, 5) gives upper bounds of 40 and 5, so the array holds 41 by 6 elements
            ' with indices 0 to 40 and 0 to 5. A reader can take UBound(table, 1) = 40 as the last
            ' field row and UBound(table, 2) = 5 as the last attribute column. Adding a field
            ' means raising the first bound and writing all five of its columns. As an example,
            ' row 3 reads as caption StringStore.GetString(1202190), source GetString(1202204),
            ' width 14, format xxPICGUM and note GetString(1202220). Fields with an empty format
            ' and note store "" in columns 4 and 5, unlike unassigned slots.
            ReDim 유닛(40, 5)
            유닛(0, 0) = StringStore.GetString(1202032)
            유닛(1, 1) = StringStore.GetString(1202120)
            유닛(1, 2) = StringStore.GetString(1202128)
            유닛(1, 3) = 4
            유닛(1, 4) = ""
            유닛(1, 5) = ""

            유닛(2, 1) = StringStore.GetString(1202154)
            유닛(2, 2) = StringStore.GetString(1202164)
            유닛(2, 3) = 20
            유닛(2, 4) = ""
            유닛(2, 5) = ""

            유닛(3, 1) = StringStore.GetString(1202190)
            유닛(3, 2) = StringStore.GetString(1202204)
            유닛(3, 3) = 14
            유닛(3, 4) = xxPICGUM
            유닛(3, 5) = StringStore.GetString(1202220)

            유닛(4, 1) = StringStore.GetString(1202230)
            유닛(4, 2) = StringStore.GetString(1202242)
            유닛(4, 3) = 14
            유닛(4, 4) = xxPICGUM
            유닛(4, 5) = StringStore.GetString(1202258)

            유닛(5, 1) = StringStore.GetString(1202268)
            유닛(5, 2) = StringStore.GetString(1202286)
            유닛(5, 3) = 14
            유닛(5, 4) = xxPICGUM
            유닛(5, 5) = StringStore.GetString(1202302)

            유닛(6, 1) = StringStore.GetString(1202312)
            유닛(6, 2) = StringStore.GetString(1202330)
            유닛(6, 3) = 14
            유닛(6, 4) = xxPICGUM
            유닛(6, 5) = StringStore.GetString(1202348)

            유닛(7, 1) = StringStore.GetString(1202358)
            유닛(7, 2) = StringStore.GetString(1202372)
            유닛(7, 3) = 14
            유닛(7, 4) = xxPICGUM
            유닛(7, 5) = StringStore.GetString(1202388)

            유닛(8, 1) = StringStore.GetString(1202398)
            유닛(8, 2) = StringStore.GetString(1202410)
            유닛(8, 3) = 14
            유닛(8, 4) = xxPICGUM
            유닛(8, 5) = StringStore.GetString(1202426)

            유닛(9, 1) = StringStore.GetString(1202436)
            유닛(9, 2) = StringStore.GetString(1202450)
            유닛(9, 3) = 14
            유닛(9, 4) = xxPICGUM
            유닛(9, 5) = StringStore.GetString(1202470)

            유닛(10, 1) = StringStore.GetString(1202480)
            유닛(10, 2) = StringStore.GetString(1202488)
            유닛(10, 3) = 14
            유닛(10, 4) = xxPICGUM
            유닛(10, 5) = StringStore.GetString(1202508)

            유닛(11, 1) = StringStore.GetString(1202518)
            유닛(11, 2) = StringStore.GetString(1202530)
            유닛(11, 3) = 14
            유닛(11, 4) = xxPICGUM
            유닛(11, 5) = StringStore.GetString(1202544)

            유닛(12, 1) = StringStore.GetString(1202554)
            유닛(12, 2) = StringStore.GetString(1202566)
            유닛(12, 3) = 14
            유닛(12, 4) = xxPICGUM
            유닛(12, 5) = StringStore.GetString(1202598)

            유닛(13, 1) = StringStore.GetString(1202608)
            유닛(13, 2) = StringStore.GetString(1202620)
            유닛(13, 3) = 14
            유닛(13, 4) = xxPICEA
            유닛(13, 5) = StringStore.GetString(1202634)

            유닛(14, 1) = StringStore.GetString(1202644)
            유닛(14, 2) = StringStore.GetString(1202658)
            유닛(14, 3) = 14
            유닛(14, 4) = xxPICGUM
            유닛(14, 5) = StringStore.GetString(1202672)

            유닛(15, 1) = StringStore.GetString(1202682)
            유닛(15, 2) = StringStore.GetString(1202694)
            유닛(15, 3) = 22
            유닛(15, 4) = ""
            유닛(15, 5) = ""


            유닛(16, 1) = StringStore.GetString(1202708)
            유닛(16, 2) = StringStore.GetString(1202720)
            유닛(16, 3) = 8
            유닛(16, 4) = ""
            유닛(16, 5) = ""

            유닛(17, 1) = StringStore.GetString(1202748)
            유닛(17, 2) = StringStore.GetString(1202760)
            유닛(17, 3) = 8
            유닛(17, 4) = ""
            유닛(17, 5) = ""

            유닛(18, 1) = StringStore.GetString(1202784)
            유닛(18, 2) = StringStore.GetString(1202800)
            유닛(18, 3) = 12
            유닛(18, 4) = ""
            유닛(18, 5) = ""

            유닛(19, 1) = StringStore.GetString(1202826)
            유닛(19, 2) = StringStore.GetString(1202834)
            유닛(19, 3) = 13
            유닛(19, 4) = ""
            유닛(19, 5) = ""

            유닛(20, 1) = StringStore.GetString(1202858)
            유닛(20, 2) = StringStore.GetString(1202868)
            유닛(20, 3) = 30
            유닛(20, 4) = ""
            유닛(20, 5) = ""
        End If

        유닛(21, 1) = StringStore.GetString(1202894)
        유닛(21, 2) = StringStore.GetString(1202904)
        유닛(21, 3) = 13
        유닛(21, 4) = ""
        유닛(21, 5) = ""

        유닛(22, 1) = StringStore.GetString(1202928)
        유닛(22, 2) = StringStore.GetString(1202936)
        유닛(22, 3) = 24
        유닛(22, 4) = ""
        유닛(22, 5) = ""

        유닛(23, 1) = StringStore.GetString(1202958)
        유닛(23, 2) = StringStore.GetString(1202966)
        유닛(23, 3) = 24
        유닛(23, 4) = ""
        유닛(23, 5) = ""

        유닛(24, 1) = StringStore.GetString(1202992)
        유닛(24, 2) = StringStore.GetString(1203002)
        유닛(24, 3) = 45
        유닛(24, 4) = ""
        유닛(24, 5) = ""

        유닛(25, 1) = StringStore.GetString(1203028)
        유닛(25, 2) = StringStore.GetString(1203036)
        유닛(25, 3) = 12
        유닛(25, 4) = ""
        유닛(25, 5) = ""

        유닛(26, 1) = StringStore.GetString(1203062)
        유닛(26, 2) = StringStore.GetString(1203074)
        유닛(26, 3) = 10
        유닛(26, 4) = ""
        유닛(26, 5) = ""

        유닛(27, 1) = StringStore.GetString(1203102)
        유닛(27, 2) = StringStore.GetString(1203112)
        유닛(27, 3) = 8
        유닛(27, 4) = ""
        유닛(27, 5) = ""

        유닛(28, 1) = StringStore.GetString(1203138)
        유닛(28, 2) = StringStore.GetString(1203150)
        유닛(28, 3) = 18
        유닛(28, 4) = ""
        유닛(28, 5) = ""


        유닛(29, 1) = StringStore.GetString(1203180)
        유닛(29, 2) = StringStore.GetString(1203190)
        유닛(29, 3) = 8
        유닛(29, 4) = ""
        유닛(29, 5) = ""
        유닛(30, 1) = StringStore.GetString(1203222)
        유닛(30, 2) = StringStore.GetString(1203234)
        유닛(30, 3) = 7
        유닛(30, 4) = StringStore.GetString(1203270)
        유닛(30, 5) = ""

        유닛(31, 1) = StringStore.GetString(1203286)
        유닛(31, 2) = StringStore.GetString(1203298)
        유닛(31, 3) = 14
        유닛(31, 4) = xxPICGUM
        유닛(31, 5) = StringStore.GetString(1203318)

        유닛(32, 1) = StringStore.GetString(1203328)
        유닛(32, 2) = StringStore.GetString(1203340)
        유닛(32, 3) = 14
        유닛(32, 4) = xxPICGUM
        유닛(32, 5) = StringStore.GetString(1203358)

        유닛(33, 1) = StringStore.GetString(1203368)
        유닛(33, 2) = StringStore.GetString(1203382)
        유닛(33, 3) = 14
        유닛(33, 4) = xxPICGUM
        유닛(33, 5) = StringStore.GetString(1203396)

        유닛(34, 1) = StringStore.GetString(1203406)
        유닛(34, 2) = StringStore.GetString(1203422)
        유닛(34, 3) = 14
        유닛(34, 4) = util.GUMPIC(StringStore.GetString(1203438))
        유닛(34, 5) = StringStore.GetString(1203480)

        유닛(35, 1) = StringStore.GetString(1203490)
        유닛(35, 2) = StringStore.GetString(1203506)
        유닛(35, 3) = 14
        유닛(35, 4) = util.GUMPIC(StringStore.GetString(1203522))
        유닛(35, 5) = StringStore.GetString(1203564)

        유닛(36, 1) = StringStore.GetString(1203574)
        유닛(36, 2) = StringStore.GetString(1203590)
        유닛(36, 3) = 14
        유닛(36, 4) = util.GUMPIC(StringStore.GetString(1203606))
        유닛(36, 5) = StringStore.GetString(1203648)

        유닛(37, 1) = StringStore.GetString(1203658)
        유닛(37, 2) = StringStore.GetString(1203670)
        유닛(37, 3) = 13
        유닛(37, 4) = util.GUMPIC(StringStore.GetString(1203682))
        유닛(37, 5) = StringStore.GetString(1203724)

        유닛(38, 1) = StringStore.GetString(1203734)
        유닛(38, 2) = StringStore.GetString(1203750)
        유닛(38, 3) = 13
        유닛(38, 4) = util.GUMPIC(StringStore.GetString(1203766))
        유닛(38, 5) = StringStore.GetString(1203808)

        유닛(39, 1) = StringStore.GetString(1203818)
        유닛(39, 2) = StringStore.GetString(1203832)
        유닛(39, 3) = 13
        유닛(39, 4) = util.GUMPIC(StringStore.GetString(1203846))
        유닛(39, 5) = StringStore.GetString(1203888)


        유닛(40, 1) = StringStore.GetString(1203898)
        유닛(40, 2) = StringStore.GetString(1203908)
        유닛(40, 3) = 45
        유닛(40, 4) = ""
        유닛(40, 5) = ""

        ' Column 4 comes from several places. Most numeric rows share xxPICGUM, row 13 uses
        ' xxPICEA, and row 30 stores a raw string from the store. Rows 34 to 39 pass a stored
        ' string through util.GUMPIC again on every call. Widths vary from 4 in row 1 to 45 in
        ' rows 24 and 40.
        Return 유닛
    End Function

End Module
