Option Strict Off
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Partial Module FreeFormUtil

    ''' <summary>
    ''' Returns a new 107-by-6 Object grid on every call, typed as Object, so callers must index it
    ''' as a two-dimensional array through late binding or a cast. Row 0 holds only the title in
    ''' column 0, and nForm chooses it. Each later row uses columns 1 to 5, and column 0 of those
    ''' rows is never written. The title and rows 1 to 53 are filled only when
    ''' ProtectedStrings.Store.IsBlocked(6660) returns False; rows 54 to 106 are written after that
    ''' block. Text comes from ProtectedStrings.Store.GetText by numeric id, defaults come from the
    ''' config pictures and util.GUMPIC, and the config header labels are applied last so they win
    ''' over the row defaults.
    ''' </summary>
    Public Function F004_재고보고서(ByVal nForm As Integer) As Object
        ' Declared without bounds; the only allocation is inside the IsBlocked check below, and
        ' every index in the function relies on the 0..106 by 0..5 bounds set there.
        Dim vboard(,) As Object
        ' Only the Boolean result of this call decides whether the allocation, the title and rows
        ' 1 to 53 are produced; the id is passed as it stands.
        If Not ProtectedStrings.Store.IsBlocked(6660) Then
            ' VB upper bounds are inclusive, so this gives rows 0..106 and columns 0..5. A new row
            ' 107 needs this first bound raised, or its first assignment throws
            ' IndexOutOfRangeException.
            vboard = New Object(106, 5) {}

            ' Only vboard(0, 0) depends on nForm; every field row below is the same for all form
            ' numbers. For example, nForm = 29 and nForm = 30 read the same text id and get the
            ' same title, while nForm = 7 falls to Case Else.
            Select Case nForm
                Case 4
                    ' Each Case writes only the title cell, so adding a form type means adding a
                    ' Case here and nothing else in the table.
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193520)
                Case 30
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193624)
                Case 31
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193652)
                Case 33
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193680)
                Case 29
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193624)
                Case 5
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193578)

                ' Any form number not listed, including 0 and negative values, gets this title.
                Case Else
                    '1 일자 
                    vboard(0, 0) = ProtectedStrings.Store.GetText(1193732)
            End Select

            ' From here each row fills column 1 with the label, column 2 with the key, column 3
            ' with an Integer width, column 4 with the default and column 5 with the hint.
            vboard(1, 1) = ProtectedStrings.Store.GetText(1193796)
            vboard(1, 2) = ProtectedStrings.Store.GetText(1193804)
            ' Widths are stored as boxed Integers in the Object grid, so readers get Integer
            ' values back, not strings.
            vboard(1, 3) = 10
            vboard(1, 4) = ProtectedStrings.Store.GetText(1193828)
            ' Cells set to an empty string differ from cells never assigned, which stay Nothing,
            ' so code reading the grid can meet both.
            vboard(1, 5) = ""
            '2 발주일
            vboard(2, 1) = ProtectedStrings.Store.GetText(1193846)
            vboard(2, 2) = ProtectedStrings.Store.GetText(1193858)
            ' Row 2 has width 15, and row 5 below has width 20; most rows in the table use 50.
            vboard(2, 3) = 15
            vboard(2, 4) = ""
            vboard(2, 5) = ""
            '3 Assy No
            vboard(3, 1) = ProtectedStrings.Store.GetText(1193882)
            vboard(3, 2) = ProtectedStrings.Store.GetText(1193898)
            ' Width 255 is the largest in the table; rows 3, 4, 14, 45, 55, 74, 91 and 106 use it.
            vboard(3, 3) = 255
            vboard(3, 4) = ""
            vboard(3, 5) = ""
            '4 OA NO
            vboard(4, 1) = ProtectedStrings.Store.GetText(1193922)
            vboard(4, 2) = ProtectedStrings.Store.GetText(1193938)
            vboard(4, 3) = 255
            vboard(4, 4) = ""
            vboard(4, 5) = ""
            '5 ROHS
            vboard(5, 1) = ProtectedStrings.Store.GetText(1193960)
            vboard(5, 2) = ProtectedStrings.Store.GetText(1193968)
            vboard(5, 3) = 20
            vboard(5, 4) = ""
            vboard(5, 5) = ""
            '6 Description
            vboard(6, 1) = ProtectedStrings.Store.GetText(1193994)
            vboard(6, 2) = ProtectedStrings.Store.GetText(1194006)
            vboard(6, 3) = 50
            ' The & operator turns a Nothing config.xxPICEA into an empty string instead of
            ' failing, so this default is always a String: the fetched text followed by the
            ' picture.
            vboard(6, 4) = "" & ProtectedStrings.Store.GetText(1194018) & config.xxPICEA
            vboard(6, 5) = ""
            '7 품목코드
            vboard(7, 1) = ProtectedStrings.Store.GetText(1194024)
            vboard(7, 2) = ProtectedStrings.Store.GetText(1194034)
            ' Width is the character count of config.xxPICPR, so a 12-character picture gives
            ' width 12 and keeps width and default in step. Rows 7 to 10 repeat this pattern. A
            ' Nothing xxPICPR makes .Length throw NullReferenceException.
            vboard(7, 3) = config.xxPICPR.Length
            vboard(7, 4) = config.xxPICPR
            vboard(7, 5) = ""
            '8 품명
            vboard(8, 1) = ProtectedStrings.Store.GetText(1194058)
            vboard(8, 2) = ProtectedStrings.Store.GetText(1194070)
            vboard(8, 3) = config.xxPICPR.Length
            vboard(8, 4) = config.xxPICPR
            vboard(8, 5) = ""
            '9 폼번호
            vboard(9, 1) = ProtectedStrings.Store.GetText(1194094)
            vboard(9, 2) = ProtectedStrings.Store.GetText(1194106)
            vboard(9, 3) = config.xxPICPR.Length
            vboard(9, 4) = config.xxPICPR
            vboard(9, 5) = ""
            'M No
            vboard(10, 1) = ProtectedStrings.Store.GetText(1194130)
            vboard(10, 2) = ProtectedStrings.Store.GetText(1194140)
            vboard(10, 3) = config.xxPICPR.Length
            vboard(10, 4) = config.xxPICPR
            vboard(10, 5) = ""
            'Line CD
            vboard(11, 1) = ProtectedStrings.Store.GetText(1194166)
            vboard(11, 2) = ProtectedStrings.Store.GetText(1194178)
            ' Row 11 has a fixed width of 40 and no default or hint.
            vboard(11, 3) = 40
            vboard(11, 4) = ""
            vboard(11, 5) = ""

            vboard(12, 1) = ProtectedStrings.Store.GetText(1194204)
            vboard(12, 2) = ProtectedStrings.Store.GetText(1194212)
            ' The width follows config.xxPICEA.Length alone, and the fetched text put before the
            ' picture in column 4 is not counted, so a 5-character picture gives width 5 whatever
            ' that text's length.
            vboard(12, 3) = config.xxPICEA.Length
            vboard(12, 4) = "" & ProtectedStrings.Store.GetText(1194226) & config.xxPICEA
            ' Rows 12 and 13 fill column 5 with fetched hint text, and each pairs it with a
            ' text-plus-picture default.
            vboard(12, 5) = ProtectedStrings.Store.GetText(1194232)

            vboard(13, 1) = ProtectedStrings.Store.GetText(1194242)
            vboard(13, 2) = ProtectedStrings.Store.GetText(1194250)
            vboard(13, 3) = 50
            vboard(13, 4) = "" & ProtectedStrings.Store.GetText(1194266) & config.xxPICEA
            vboard(13, 5) = ProtectedStrings.Store.GetText(1194272)

            vboard(14, 1) = ProtectedStrings.Store.GetText(1194282)
            vboard(14, 2) = ProtectedStrings.Store.GetText(1194290)
            vboard(14, 3) = 255
            vboard(14, 4) = ""
            vboard(14, 5) = ""

            vboard(15, 1) = ProtectedStrings.Store.GetText(1194314)
            vboard(15, 2) = ProtectedStrings.Store.GetText(1194328)
            vboard(15, 3) = 50
            ' Row 15's default is fetched text alone, with no config picture, paired with a
            ' fetched hint.
            vboard(15, 4) = ProtectedStrings.Store.GetText(1194340)
            vboard(15, 5) = ProtectedStrings.Store.GetText(1194364)

            vboard(16, 1) = ProtectedStrings.Store.GetText(1194374)
            vboard(16, 2) = ProtectedStrings.Store.GetText(1194382)
            vboard(16, 3) = 50
            vboard(16, 4) = ""
            vboard(16, 5) = "" '실제입력값

            'PO NO
            vboard(17, 1) = ProtectedStrings.Store.GetText(1194396)
            vboard(17, 2) = ProtectedStrings.Store.GetText(1194408)
            vboard(17, 3) = 50
            ' Rows 17 and 18 take the bare xxPICPR as default with a fixed width of 50, unlike
            ' rows 7 to 10, where the width tracks the picture length.
            vboard(17, 4) = config.xxPICPR
            vboard(17, 5) = ""
            'BO NO
            vboard(18, 1) = ProtectedStrings.Store.GetText(1194436)
            vboard(18, 2) = ProtectedStrings.Store.GetText(1194448)
            vboard(18, 3) = 50
            vboard(18, 4) = config.xxPICPR
            vboard(18, 5) = ""

            '1108
            'Gum Seq
            vboard(19, 1) = ProtectedStrings.Store.GetText(1194478)
            vboard(19, 2) = ProtectedStrings.Store.GetText(1194492)
            vboard(19, 3) = 50
            ' The default is whatever util.GUMPIC returns for the fetched text, recomputed on
            ' every call. Rows 19 to 22, 24, 25 and 39 use this call and pair it with a fetched
            ' hint in column 5.
            vboard(19, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1194508))
            vboard(19, 5) = ProtectedStrings.Store.GetText(1194540)
            'Gum No
            vboard(20, 1) = ProtectedStrings.Store.GetText(1194550)
            vboard(20, 2) = ProtectedStrings.Store.GetText(1194564)
            vboard(20, 3) = 50
            vboard(20, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1194580))
            vboard(20, 5) = ProtectedStrings.Store.GetText(1194612)
            'Gum 길이
            vboard(21, 1) = ProtectedStrings.Store.GetText(1194622)
            vboard(21, 2) = ProtectedStrings.Store.GetText(1194636)
            vboard(21, 3) = 50
            vboard(21, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1194652))
            vboard(21, 5) = ProtectedStrings.Store.GetText(1194684)

            vboard(22, 1) = ProtectedStrings.Store.GetText(1194694)
            vboard(22, 2) = ProtectedStrings.Store.GetText(1194708)
            vboard(22, 3) = 50
            vboard(22, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1194724))
            vboard(22, 5) = ProtectedStrings.Store.GetText(1194756)
            '11
            vboard(23, 1) = ProtectedStrings.Store.GetText(1194766)

            vboard(23, 2) = ProtectedStrings.Store.GetText(1194774)

            vboard(23, 3) = 50
            ' Row 23 uses the text-plus-xxPICEA default with a fetched hint, like rows 12 and 13.
            vboard(23, 4) = "" & ProtectedStrings.Store.GetText(1194790) & config.xxPICEA
            vboard(23, 5) = ProtectedStrings.Store.GetText(1194796)
            '12
            vboard(24, 1) = ProtectedStrings.Store.GetText(1194806)
            vboard(24, 2) = ProtectedStrings.Store.GetText(1194818)
            vboard(24, 3) = 50
            vboard(24, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1194834))
            vboard(24, 5) = ProtectedStrings.Store.GetText(1194866)

            '13
            vboard(25, 1) = ProtectedStrings.Store.GetText(1194876)
            vboard(25, 2) = ProtectedStrings.Store.GetText(1194888)
            vboard(25, 3) = 50
            vboard(25, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1194904))
            vboard(25, 5) = ProtectedStrings.Store.GetText(1194936)


            vboard(26, 1) = ProtectedStrings.Store.GetText(1194946)
            vboard(26, 2) = ProtectedStrings.Store.GetText(1194960)
            vboard(26, 3) = 50
            ' Rows 26 to 30 default to fetched text with no picture appended; concatenating with
            ' an empty string still yields a String.
            vboard(26, 4) = "" & ProtectedStrings.Store.GetText(1194972)
            vboard(26, 5) = ProtectedStrings.Store.GetText(1194996)

            '14
            vboard(27, 1) = ProtectedStrings.Store.GetText(1195006)
            vboard(27, 2) = ProtectedStrings.Store.GetText(1195020)
            vboard(27, 3) = 50
            vboard(27, 4) = "" & ProtectedStrings.Store.GetText(1195032)
            vboard(27, 5) = ProtectedStrings.Store.GetText(1195056)

            '15
            vboard(28, 1) = ProtectedStrings.Store.GetText(1195066)
            vboard(28, 2) = ProtectedStrings.Store.GetText(1195082)
            vboard(28, 3) = 50
            vboard(28, 4) = "" & ProtectedStrings.Store.GetText(1195096)
            vboard(28, 5) = ProtectedStrings.Store.GetText(1195114)
            '16
            vboard(29, 1) = ProtectedStrings.Store.GetText(1195124)
            vboard(29, 2) = ProtectedStrings.Store.GetText(1195140)
            vboard(29, 3) = 50
            vboard(29, 4) = "" & ProtectedStrings.Store.GetText(1195154)
            vboard(29, 5) = ProtectedStrings.Store.GetText(1195172)
            '17
            vboard(30, 1) = ProtectedStrings.Store.GetText(1195182)
            vboard(30, 2) = ProtectedStrings.Store.GetText(1195198)
            vboard(30, 3) = 50
            vboard(30, 4) = "" & ProtectedStrings.Store.GetText(1195212)
            vboard(30, 5) = ProtectedStrings.Store.GetText(1195230)
            '18
            vboard(31, 1) = ProtectedStrings.Store.GetText(1195240)
            vboard(31, 2) = ProtectedStrings.Store.GetText(1195252)
            vboard(31, 3) = 50
            ' Rows 31 to 33 leave the default empty with a fixed width of 50.
            vboard(31, 4) = ""
            vboard(31, 5) = ""
            '19
            vboard(32, 1) = ProtectedStrings.Store.GetText(1195266)
            vboard(32, 2) = ProtectedStrings.Store.GetText(1195278)
            vboard(32, 3) = 50
            vboard(32, 4) = ""
            vboard(32, 5) = ""
            '20
            vboard(33, 1) = ProtectedStrings.Store.GetText(1195290)
            vboard(33, 2) = ProtectedStrings.Store.GetText(1195304)
            vboard(33, 3) = 50
            vboard(33, 4) = ""
            vboard(33, 5) = ""
            'F/WORK
            If config.cfgFWORK = 31 Then
                vboard(34, 1) = ProtectedStrings.Store.GetText(1195322)
            Else
                vboard(34, 1) = ProtectedStrings.Store.GetText(1195334)
            End If

            vboard(34, 2) = ProtectedStrings.Store.GetText(1195348)
            vboard(34, 3) = 50
            ' There is no leading empty string here, but & still produces a String with
            ' config.xxPICEA at its end.
            vboard(34, 4) = ProtectedStrings.Store.GetText(1195376) & config.xxPICEA
            vboard(34, 5) = ProtectedStrings.Store.GetText(1195382)
            'FAC PART NO
            vboard(35, 1) = ProtectedStrings.Store.GetText(1195392)
            vboard(35, 2) = ProtectedStrings.Store.GetText(1195404)
            vboard(35, 3) = 50
            vboard(35, 4) = config.xxPICPR
            vboard(35, 5) = ""
            'FLOAT NO
            vboard(36, 1) = ProtectedStrings.Store.GetText(1195428)
            vboard(36, 2) = ProtectedStrings.Store.GetText(1195440)
            vboard(36, 3) = 50
            vboard(36, 4) = config.xxPICPR
            vboard(36, 5) = ""
            'ORDER NO
            vboard(37, 1) = ProtectedStrings.Store.GetText(1195464)
            vboard(37, 2) = ProtectedStrings.Store.GetText(1195476)
            vboard(37, 3) = 50
            ' When both operands are Strings, + concatenates like &, giving fetched text followed
            ' by config.xxPICEA, with a fetched hint.
            vboard(37, 4) = "" + ProtectedStrings.Store.GetText(1195498) + config.xxPICEA
            vboard(37, 5) = ProtectedStrings.Store.GetText(1195504)

            'PO NO
            vboard(38, 1) = ProtectedStrings.Store.GetText(1195514)
            vboard(38, 2) = ProtectedStrings.Store.GetText(1195526)
            vboard(38, 3) = 50
            vboard(38, 4) = config.xxPICPR
            vboard(38, 5) = ""
            'Gum Seq
            vboard(39, 1) = ProtectedStrings.Store.GetText(1195544)
            vboard(39, 2) = ProtectedStrings.Store.GetText(1195560)
            vboard(39, 3) = 50
            vboard(39, 4) = util.GUMPIC(ProtectedStrings.Store.GetText(1195580))
            vboard(39, 5) = ProtectedStrings.Store.GetText(1195612)
            'Gum No
            vboard(40, 1) = ProtectedStrings.Store.GetText(1195622)
            vboard(40, 2) = ProtectedStrings.Store.GetText(1195634)
            vboard(40, 3) = 50
            ' Rows 40 to 47 mostly repeat the bare xxPICPR default with width 50 and no hint. The
            ' same inline comment label appears above rows 17, 38, 42 and 46, so the row index,
            ' not the comment, identifies a field.
            vboard(40, 4) = config.xxPICPR
            vboard(40, 5) = ""
            'BO NO
            vboard(41, 1) = ProtectedStrings.Store.GetText(1195658)
            vboard(41, 2) = ProtectedStrings.Store.GetText(1195670)
            vboard(41, 3) = 50
            vboard(41, 4) = config.xxPICPR
            vboard(41, 5) = ""
            'PO NO
            vboard(42, 1) = ProtectedStrings.Store.GetText(1195694)
            vboard(42, 2) = ProtectedStrings.Store.GetText(1195706)
            vboard(42, 3) = 50
            vboard(42, 4) = config.xxPICPR
            vboard(42, 5) = ""
            'Gum Seq
            vboard(43, 1) = ProtectedStrings.Store.GetText(1195730)
            vboard(43, 2) = ProtectedStrings.Store.GetText(1195742)
            vboard(43, 3) = 50
            vboard(43, 4) = config.xxPICPR
            vboard(43, 5) = ""
            'Gum No
            vboard(44, 1) = ProtectedStrings.Store.GetText(1195766)
            vboard(44, 2) = ProtectedStrings.Store.GetText(1195778)
            vboard(44, 3) = 50
            vboard(44, 4) = config.xxPICPR
            vboard(44, 5) = ""
            vboard(45, 1) = ProtectedStrings.Store.GetText(1195802)
            vboard(45, 2) = ProtectedStrings.Store.GetText(1195812)
            vboard(45, 3) = 255
            vboard(45, 4) = ""
            vboard(45, 5) = ""
            'PO NO
            vboard(46, 1) = ProtectedStrings.Store.GetText(1195838)
            vboard(46, 2) = ProtectedStrings.Store.GetText(1195850)
            vboard(46, 3) = 50
            vboard(46, 4) = config.xxPICPR
            vboard(46, 5) = ""
            'Gum Seq
            vboard(47, 1) = ProtectedStrings.Store.GetText(1195876)
            vboard(47, 2) = ProtectedStrings.Store.GetText(1195890)
            vboard(47, 3) = 50
            vboard(47, 4) = config.xxPICPR
            vboard(47, 5) = ""
            'FLOAT NO
            vboard(48, 1) = ProtectedStrings.Store.GetText(1195918)
            vboard(48, 2) = ProtectedStrings.Store.GetText(1195930)
            ' Row 48 has width 10 and is left empty.
            vboard(48, 3) = 10
            vboard(48, 4) = ""
            vboard(48, 5) = ""
            'ETC
            vboard(49, 1) = ProtectedStrings.Store.GetText(1195956)
            vboard(49, 2) = ProtectedStrings.Store.GetText(1195968)
            vboard(49, 3) = 50
            vboard(49, 4) = ""
            vboard(49, 5) = ""
            '21
            vboard(50, 1) = ProtectedStrings.Store.GetText(1195984)
            vboard(50, 2) = ProtectedStrings.Store.GetText(1195992)
            vboard(50, 3) = 50
            ' Rows 50 and 51 use the bare xxPICEA as default with a fixed width, not one taken
            ' from the picture length.
            vboard(50, 4) = config.xxPICEA
            vboard(50, 5) = ""

            vboard(51, 1) = ProtectedStrings.Store.GetText(1196008)
            vboard(51, 2) = ProtectedStrings.Store.GetText(1196020)
            vboard(51, 3) = 50
            vboard(51, 4) = config.xxPICEA
            vboard(51, 5) = ""
            '22
            vboard(52, 1) = ProtectedStrings.Store.GetText(1196048)
            vboard(52, 2) = ProtectedStrings.Store.GetText(1196062)
            vboard(52, 3) = 50
            vboard(52, 4) = config.xxPICPR
            vboard(52, 5) = ""
            '23
            vboard(53, 1) = ProtectedStrings.Store.GetText(1196084)
            vboard(53, 2) = ProtectedStrings.Store.GetText(1196092)
            vboard(53, 3) = 50
            vboard(53, 4) = ""
            vboard(53, 5) = ""
        End If

        ' Rows 54 to 106 sit outside the IsBlocked block and write into the array allocated inside
        ' it.
        vboard(54, 1) = ProtectedStrings.Store.GetText(1196116)
        vboard(54, 2) = ProtectedStrings.Store.GetText(1196130)
        vboard(54, 3) = 50
        ' Row 54's default is fixed fetched text with no config picture.
        vboard(54, 4) = ProtectedStrings.Store.GetText(1196162)
        vboard(54, 5) = "" '실제사용

        vboard(55, 1) = ProtectedStrings.Store.GetText(1196176)
        vboard(55, 2) = ProtectedStrings.Store.GetText(1196186)
        vboard(55, 3) = 255
        vboard(55, 4) = ""
        vboard(55, 5) = ""
        'PART NO
        vboard(56, 1) = ProtectedStrings.Store.GetText(1196212)
        vboard(56, 2) = ProtectedStrings.Store.GetText(1196224)
        vboard(56, 3) = 50
        vboard(56, 4) = ""
        vboard(56, 5) = ""  '관리번호
        'PART NO
        vboard(57, 1) = ProtectedStrings.Store.GetText(1196236)
        vboard(57, 2) = ProtectedStrings.Store.GetText(1196254)
        ' Rows 57 and 58 have width 13, and row 60 below has width 6; these are the narrowest
        ' widths in the table.
        vboard(57, 3) = 13
        vboard(57, 4) = ""
        vboard(57, 5) = ""
        'PART NO
        vboard(58, 1) = ProtectedStrings.Store.GetText(1196272)
        vboard(58, 2) = ProtectedStrings.Store.GetText(1196286)
        vboard(58, 3) = 13
        vboard(58, 4) = ""
        vboard(58, 5) = ""

        vboard(59, 1) = ProtectedStrings.Store.GetText(1196300)
        vboard(59, 2) = ProtectedStrings.Store.GetText(1196324)
        vboard(59, 3) = 50
        vboard(59, 4) = ProtectedStrings.Store.GetText(1196346)
        vboard(59, 5) = ""

        vboard(60, 1) = ProtectedStrings.Store.GetText(1196368)
        vboard(60, 2) = ProtectedStrings.Store.GetText(1196382)
        vboard(60, 3) = 6
        ' Row 60 combines its narrow width with a fetched default, unlike rows 57 and 58, which
        ' leave the default empty.
        vboard(60, 4) = ProtectedStrings.Store.GetText(1196398)
        vboard(60, 5) = ""
        'PART NO
        vboard(61, 1) = ProtectedStrings.Store.GetText(1196414)
        vboard(61, 2) = ProtectedStrings.Store.GetText(1196426)
        vboard(61, 3) = 50
        vboard(61, 4) = ""
        vboard(61, 5) = ""
        'Supplier NO
        vboard(62, 1) = ProtectedStrings.Store.GetText(1196438)
        vboard(62, 2) = ProtectedStrings.Store.GetText(1196450)
        vboard(62, 3) = 50
        vboard(62, 4) = ""
        vboard(62, 5) = ""
        'Ship no
        vboard(63, 1) = ProtectedStrings.Store.GetText(1196462)
        vboard(63, 2) = ProtectedStrings.Store.GetText(1196480)
        vboard(63, 3) = 50
        vboard(63, 4) = ""
        vboard(63, 5) = ""
        vboard(64, 1) = ProtectedStrings.Store.GetText(1196494)
        vboard(64, 2) = ProtectedStrings.Store.GetText(1196512)
        vboard(64, 3) = 50
        vboard(64, 4) = ""
        vboard(64, 5) = ""
        'PO DATE
        vboard(65, 1) = ProtectedStrings.Store.GetText(1196526)
        vboard(65, 2) = ProtectedStrings.Store.GetText(1196544)
        vboard(65, 3) = 50
        vboard(65, 4) = ""
        vboard(65, 5) = ""
        'DEL DATE
        vboard(66, 1) = ProtectedStrings.Store.GetText(1196558)
        vboard(66, 2) = ProtectedStrings.Store.GetText(1196574)
        vboard(66, 3) = 50
        vboard(66, 4) = ""
        vboard(66, 5) = ""
        'CONT(필드가 없음) 릴CONT
        vboard(67, 1) = ProtectedStrings.Store.GetText(1196586)
        vboard(67, 2) = ProtectedStrings.Store.GetText(1196604)
        vboard(67, 3) = 50
        vboard(67, 4) = ""
        vboard(67, 5) = ""
        'CHUL SIZE
        vboard(68, 1) = ProtectedStrings.Store.GetText(1196618)
        vboard(68, 2) = ProtectedStrings.Store.GetText(1196634)
        vboard(68, 3) = 50
        vboard(68, 4) = ""
        vboard(68, 5) = ""
        'CHULHA REQ
        vboard(69, 1) = ProtectedStrings.Store.GetText(1196650)
        vboard(69, 2) = ProtectedStrings.Store.GetText(1196664)
        vboard(69, 3) = 50
        vboard(69, 4) = ""
        vboard(69, 5) = ""
        'CHULHA DATE
        vboard(70, 1) = ProtectedStrings.Store.GetText(1196678)
        vboard(70, 2) = ProtectedStrings.Store.GetText(1196690)
        vboard(70, 3) = 50
        vboard(70, 4) = ""
        vboard(70, 5) = ""
        '26 박스(재고파악)
        vboard(71, 1) = ProtectedStrings.Store.GetText(1196702)
        vboard(71, 2) = ProtectedStrings.Store.GetText(1196714)
        vboard(71, 3) = 50
        ' Rows 71 and 72 append config.xxPIC박스 instead of xxPICEA to the fetched text and carry a
        ' fetched hint; & turns a Nothing picture into an empty string here too.
        vboard(71, 4) = "" & ProtectedStrings.Store.GetText(1196726) & config.xxPIC박스
        vboard(71, 5) = ProtectedStrings.Store.GetText(1196732)
        vboard(72, 1) = ProtectedStrings.Store.GetText(1196742)
        vboard(72, 2) = ProtectedStrings.Store.GetText(1196754)
        vboard(72, 3) = 50
        vboard(72, 4) = "" & ProtectedStrings.Store.GetText(1196766) & config.xxPIC박스
        vboard(72, 5) = ProtectedStrings.Store.GetText(1196772)
        '관리번호
        vboard(73, 1) = ProtectedStrings.Store.GetText(1196782)
        vboard(73, 2) = ProtectedStrings.Store.GetText(1196796)
        vboard(73, 3) = 50
        ' Row 73 is the only row past 53 whose default is the bare xxPICPR.
        vboard(73, 4) = config.xxPICPR
        vboard(73, 5) = ""
        '전주(재고파악)
        vboard(74, 1) = ProtectedStrings.Store.GetText(1196816)
        vboard(74, 2) = ProtectedStrings.Store.GetText(1196832)
        vboard(74, 3) = 255
        vboard(74, 4) = ""
        vboard(74, 5) = ""
        '소속위치 56
        vboard(75, 1) = ProtectedStrings.Store.GetText(1196858)
        vboard(75, 2) = ProtectedStrings.Store.GetText(1196870)
        vboard(75, 3) = 50
        ' Row 75's default is fetched text alone, with an empty hint.
        vboard(75, 4) = "" & ProtectedStrings.Store.GetText(1196882)
        vboard(75, 5) = ""
        '발주번호 51
        vboard(76, 1) = ProtectedStrings.Store.GetText(1196892)
        ' Rows 76 to 90 store an empty string in column 2, so they carry a label and width but no
        ' key; the trailing comments name fields the key column does not.
        vboard(76, 2) = "" 'No
        vboard(76, 3) = 50
        vboard(76, 4) = ""
        vboard(76, 5) = ""
        '포장일자 59
        vboard(77, 1) = ProtectedStrings.Store.GetText(1196904)
        vboard(77, 2) = "" '포장일자(재고파악)
        vboard(77, 3) = 50
        vboard(77, 4) = ""
        vboard(77, 5) = ""
        '비고 63
        vboard(78, 1) = ProtectedStrings.Store.GetText(1196916)
        vboard(78, 2) = "" '비고(재고파악)
        vboard(78, 3) = 50
        vboard(78, 4) = ""
        vboard(78, 5) = ""

        vboard(79, 1) = ProtectedStrings.Store.GetText(1196928)
        vboard(79, 2) = "" '입고 Creator(재고파악)
        vboard(79, 3) = 50
        vboard(79, 4) = ""
        vboard(79, 5) = ""

        vboard(80, 1) = ProtectedStrings.Store.GetText(1196940)
        vboard(80, 2) = "" '입고 인수자(재고파악)
        vboard(80, 3) = 50
        vboard(80, 4) = ""
        vboard(80, 5) = ""

        vboard(81, 1) = ProtectedStrings.Store.GetText(1196952)
        vboard(81, 2) = "" '입고 인수자(재고파악)
        vboard(81, 3) = 50
        vboard(81, 4) = ""
        vboard(81, 5) = ""

        vboard(82, 1) = ProtectedStrings.Store.GetText(1196964)
        vboard(82, 2) = "" '출고 조직(재고파악)
        vboard(82, 3) = 50
        vboard(82, 4) = ""
        vboard(82, 5) = ""

        vboard(83, 1) = ProtectedStrings.Store.GetText(1196976)
        vboard(83, 2) = "" '출고 담당자(재고파악)
        vboard(83, 3) = 50
        vboard(83, 4) = ""
        vboard(83, 5) = ""
        '출고 Creator(재고파악)
        vboard(84, 1) = ProtectedStrings.Store.GetText(1196988)
        vboard(84, 2) = "" '출고 Creator(재고파악)
        vboard(84, 3) = 50
        vboard(84, 4) = ""
        vboard(84, 5) = ""
        '출고 인수자(재고파악)
        vboard(85, 1) = ProtectedStrings.Store.GetText(1197000)
        vboard(85, 2) = "" '출고 인수자(재고파악)
        vboard(85, 3) = 50
        vboard(85, 4) = ""
        vboard(85, 5) = ""
        '출고 관리번호(재고파악)
        vboard(86, 1) = ProtectedStrings.Store.GetText(1197012)
        vboard(86, 2) = "" '출고 관리번호(재고파악)
        vboard(86, 3) = 50
        vboard(86, 4) = ""
        vboard(86, 5) = ""
        '비고 74
        vboard(87, 1) = ProtectedStrings.Store.GetText(1197024)
        vboard(87, 2) = "" '비고(재고파악)
        vboard(87, 3) = 50
        vboard(87, 4) = ""
        vboard(87, 5) = ""
        '출고지 75 정상 True 선택
        vboard(88, 1) = ProtectedStrings.Store.GetText(1197036)
        vboard(88, 2) = "" '출고지(재고파악)
        vboard(88, 3) = 50
        vboard(88, 4) = ""
        vboard(88, 5) = ""
        '출고 76 정상 True 선택
        vboard(89, 1) = ProtectedStrings.Store.GetText(1197048)
        vboard(89, 2) = "" '출고(재고파악)
        vboard(89, 3) = 50
        vboard(89, 4) = ""
        vboard(89, 5) = ""
        '출고 정산매출(재고파악)
        vboard(90, 1) = ProtectedStrings.Store.GetText(1197060)
        vboard(90, 2) = "" '출고 정산매출(재고파악)
        vboard(90, 3) = 50
        vboard(90, 4) = ""
        vboard(90, 5) = ""
        '출고 본사('대리점의 박스)(재고파악)
        vboard(91, 1) = ProtectedStrings.Store.GetText(1197076)
        ' From row 91 the keys are fetched text again, and row 91 returns to width 255.
        vboard(91, 2) = ProtectedStrings.Store.GetText(1197090)
        vboard(91, 3) = 255
        vboard(91, 4) = ""
        vboard(91, 5) = ""
        '출고 본사('대리점의 박스)(재고파악)
        vboard(92, 1) = ProtectedStrings.Store.GetText(1197116)
        vboard(92, 2) = ProtectedStrings.Store.GetText(1197128)
        vboard(92, 3) = 50
        vboard(92, 4) = ""
        vboard(92, 5) = ""
        '출고 전주('최초 Creator)(재고파악)
        vboard(93, 1) = ProtectedStrings.Store.GetText(1197158)
        vboard(93, 2) = ProtectedStrings.Store.GetText(1197172)
        vboard(93, 3) = 50
        vboard(93, 4) = ""
        vboard(93, 5) = ""
        '비고('🡨Creator)(재고파악)
        vboard(94, 1) = ProtectedStrings.Store.GetText(1197204)
        vboard(94, 2) = ProtectedStrings.Store.GetText(1197218)
        vboard(94, 3) = 50
        vboard(94, 4) = ""
        vboard(94, 5) = ""
        'No
        vboard(95, 1) = ProtectedStrings.Store.GetText(1197248)
        vboard(95, 2) = ProtectedStrings.Store.GetText(1197258)
        vboard(95, 3) = 50
        vboard(95, 4) = ""
        vboard(95, 5) = ""
        '출고번호  55
        vboard(96, 1) = ProtectedStrings.Store.GetText(1197294)
        vboard(96, 2) = ProtectedStrings.Store.GetText(1197304)
        vboard(96, 3) = 50
        ' Row 96 is the only row past 53 that appends config.xxPICEA. It follows the
        ' text-plus-picture pattern of rows 23 and 37 and has a fetched hint.
        vboard(96, 4) = "" & ProtectedStrings.Store.GetText(1197314) & config.xxPICEA
        vboard(96, 5) = ProtectedStrings.Store.GetText(1197320)
        '출고 최하위 본사('대리점의 박스 COUNT (재고파악) 쉬트사 별지)
        vboard(97, 1) = ProtectedStrings.Store.GetText(1197330)
        vboard(97, 2) = ProtectedStrings.Store.GetText(1197344)
        vboard(97, 3) = 50
        vboard(97, 4) = ""
        vboard(97, 5) = ""
        '출고 창측보호대 COUNT (재고파악)
        vboard(98, 1) = ProtectedStrings.Store.GetText(1197358)
        vboard(98, 2) = ProtectedStrings.Store.GetText(1197372)
        vboard(98, 3) = 50
        vboard(98, 4) = ""
        vboard(98, 5) = ""
        '출고 팔레트 COUNT (재고파악)
        vboard(99, 1) = ProtectedStrings.Store.GetText(1197402)
        vboard(99, 2) = ProtectedStrings.Store.GetText(1197414)
        vboard(99, 3) = 50
        vboard(99, 4) = ""
        vboard(99, 5) = ""
        '출고 LOT NO(재고파악(🡨)
        vboard(100, 1) = ProtectedStrings.Store.GetText(1197426)
        vboard(100, 2) = ProtectedStrings.Store.GetText(1197438)
        vboard(100, 3) = 50
        vboard(100, 4) = ""
        vboard(100, 5) = ""
        '출고 대리점구매번호(고객Order No) (재고파악)
        vboard(101, 1) = ProtectedStrings.Store.GetText(1197450)
        vboard(101, 2) = ProtectedStrings.Store.GetText(1197466)
        vboard(101, 3) = 50
        vboard(101, 4) = ""
        vboard(101, 5) = ""
        '출고 TYPE(재고파악)
        vboard(102, 1) = ProtectedStrings.Store.GetText(1197482)
        vboard(102, 2) = ProtectedStrings.Store.GetText(1197492)
        vboard(102, 3) = 50
        vboard(102, 4) = ""
        vboard(102, 5) = ""
        '출고 유의사항(재고파악)
        vboard(103, 1) = ProtectedStrings.Store.GetText(1197502)
        vboard(103, 2) = ProtectedStrings.Store.GetText(1197516)
        vboard(103, 3) = 50
        vboard(103, 4) = ""
        vboard(103, 5) = ""
        '출고 유의사항(재고파악)
        vboard(104, 1) = ProtectedStrings.Store.GetText(1197530)
        vboard(104, 2) = ProtectedStrings.Store.GetText(1197544)
        vboard(104, 3) = 50
        vboard(104, 4) = ""
        vboard(104, 5) = ""
        '출고 SN 표시(재고파악)
        vboard(105, 1) = ProtectedStrings.Store.GetText(1197558)
        vboard(105, 2) = ProtectedStrings.Store.GetText(1197572)
        vboard(105, 3) = 50
        vboard(105, 4) = ""
        vboard(105, 5) = ""
        '출고 EXP DATE(재고파악)
        vboard(106, 1) = ProtectedStrings.Store.GetText(1197586)
        vboard(106, 2) = ProtectedStrings.Store.GetText(1197600)
        ' Row 106 is the last index the allocation allows.
        vboard(106, 3) = 255
        vboard(106, 4) = ""
        vboard(106, 5) = ""

        ' The header overrides run after every row is built, so they replace the defaults; if they
        ' ran earlier, the row assignments would overwrite them. Trim is used only for the test,
        ' so a value of spaces alone leaves the defaults, while a value with surrounding spaces is
        ' stored untrimmed. A Nothing setting makes .Trim throw NullReferenceException.
        If config.cfgFPHANG1.Trim <> "" Then
            vboard(8, 1) = config.cfgFPHANG1                   '1 품명
            ' Row 20 gets the same header with fetched text appended, so both labels start with
            ' the header: a header H gives H for row 8 and H plus that text for row 20.
            vboard(20, 1) = config.cfgFPHANG1 & ProtectedStrings.Store.GetText(1197614)         '1 품명
        End If

        If config.cfgFPHANG2.Trim <> "" Then
            ' cfgFPHANG2 works like cfgFPHANG1, but for rows 9 and 21. Each setting is tested on
            ' its own, so any of the three can be set without the others.
            vboard(9, 1) = config.cfgFPHANG2                   '2 폼번호
            vboard(21, 1) = config.cfgFPHANG2 & ProtectedStrings.Store.GetText(1197622)      '2 폼번호
        End If

        If config.cfgFPHANG3.Trim <> "" Then
            ' cfgFPHANG3 changes only row 14's label and appends nothing to it.
            vboard(14, 1) = config.cfgFPHANG3          '3 명칭
        End If

        ' Assigning to the function name sets the return value, and the grid leaves the function
        ' as a plain Object.
        F004_재고보고서 = vboard
    End Function


End Module
