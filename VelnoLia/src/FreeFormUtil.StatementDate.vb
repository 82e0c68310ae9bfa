Imports System.Data.SqlClient

Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds and returns a 55-row by 4-column Object table that describes the date and label area
    ''' of the statement. Row 0 sets only column 0. Every other row sets column 1 to a label, column
    ''' 2 to a second text and column 3 to an Integer width. Some labels begin with the result of
    ''' config.SaName. When config.MAINWORK matches one fixed value, the labels of most rows from 1
    ''' to 26 are overwritten with a single text after the whole table has been filled.
    ''' </summary>
    Public Function F024_거래명세표날짜란()
        Dim aData(,) As Object

        ' The bounds give indices 0 to 54 and 0 to 3. Callers reach rows by index, so adding a row
        ' means raising the first bound as well. Any cell that is never assigned stays Nothing,
        ' which includes columns 1 to 3 of row 0.
        ReDim aData(54, 3)

        ' Row 0 is the only row that uses column 0, and no other row writes to that column.
        aData(0, 0) = "1223202"
        aData(1, 1) = "1223234"
        aData(1, 2) = "1223246"
        ' Column 3 always holds an Integer width, while columns 1 and 2 hold strings.
        aData(1, 3) = 13
        aData(2, 1) = "1223262"
        aData(2, 2) = "1223274"
        aData(2, 3) = 13
        aData(3, 1) = "1223302"
        aData(3, 2) = "1223310"
        aData(3, 3) = 13
        aData(4, 1) = "1223334"
        aData(4, 2) = "1223344"
        aData(4, 3) = 15
        aData(5, 1) = "1223370"
        aData(5, 2) = "1223378"
        aData(5, 3) = 30
        ' This label is the config.SaName result alone, with no suffix appended, unlike rows 15,
        ' 16, 46 and 47.
        aData(6, 1) = config.SaName("1223404")
        aData(6, 2) = "1223412"
        aData(6, 3) = 20
        aData(7, 1) = "1223422"
        aData(7, 2) = "1223436"
        aData(7, 3) = 1
        aData(8, 1) = "1223446"
        aData(8, 2) = "1223460"
        aData(8, 3) = 1
        aData(9, 1) = "1223470"
        aData(9, 2) = "1223484"
        aData(9, 3) = 1
        aData(10, 1) = "1223494"
        aData(10, 2) = "1223512"
        aData(10, 3) = 1
        aData(11, 1) = "1223522"
        aData(11, 2) = "1223540"
        aData(11, 3) = 1
        aData(12, 1) = "1223550"
        aData(12, 2) = "1223568"
        aData(12, 3) = 1
        aData(13, 1) = "1223578"
        aData(13, 2) = "1223596"
        aData(13, 3) = 1
        aData(14, 1) = "1223606"
        aData(14, 2) = "1223628"
        aData(14, 3) = 9

        ' The label is the config.SaName result followed by a fixed suffix, so its final text
        ' depends on the configuration.
        aData(15, 1) = config.SaName("1223646") & "1223654"
        aData(15, 2) = "1223662"
        aData(15, 3) = 4
        aData(16, 1) = config.SaName("1223674") & "1223682"
        aData(16, 2) = "1223690"
        aData(16, 3) = 13
        aData(17, 1) = "1223708"
        aData(17, 2) = "1223720"
        aData(17, 3) = 8
        aData(18, 1) = "1223736"
        aData(18, 2) = "1223752"
        aData(18, 3) = 30
        aData(19, 1) = "1223762"
        aData(19, 2) = "1223778"
        aData(19, 3) = 2
        aData(20, 1) = "1223788"
        aData(20, 2) = "1223804"
        aData(20, 3) = 2
        aData(21, 1) = "1223814"
        aData(21, 2) = "1223830"
        aData(21, 3) = 2
        aData(22, 1) = "1223840"
        aData(22, 2) = "1223852"
        aData(22, 3) = 4
        aData(23, 1) = "1223864"
        aData(23, 2) = "1223876"
        aData(23, 3) = 4
        aData(24, 1) = "1223888"
        aData(24, 2) = "1223900"
        aData(24, 3) = 4
        aData(25, 1) = "1223912"
        aData(25, 2) = "1223924"
        aData(25, 3) = 4
        aData(26, 1) = "1223936"
        aData(26, 2) = "1223966"
        aData(26, 3) = 32
        aData(27, 1) = "1223996"
        aData(27, 2) = "1224004"
        aData(27, 3) = 15
        aData(28, 1) = "1224028"
        ' An empty second text is used here and in rows 29, 30, 42, 44, 45 and 51 to 54.
        aData(28, 2) = ""
        aData(28, 3) = 14


        aData(29, 1) = "1224050"
        aData(29, 2) = ""
        aData(29, 3) = 10
        aData(30, 1) = "1224064"
        aData(30, 2) = ""
        aData(30, 3) = 10

        aData(31, 1) = "1224078"
        aData(31, 2) = "1224090"
        aData(31, 3) = 13
        aData(32, 1) = "1224106"
        aData(32, 2) = "1224122"
        aData(32, 3) = 4
        aData(33, 1) = "1224134"
        aData(33, 2) = "1224150"
        aData(33, 3) = 4
        aData(34, 1) = "1224162"
        aData(34, 2) = "1224178"
        aData(34, 3) = 4
        aData(35, 1) = "1224190"
        aData(35, 2) = "1224198"
        aData(35, 3) = 15


        aData(36, 1) = "1224224"
        aData(36, 2) = "1224240"
        aData(36, 3) = 10
        aData(37, 1) = "1224266"
        aData(37, 2) = "1224276"
        aData(37, 3) = 13
        aData(38, 1) = "1224302"
        aData(38, 2) = "1224314"
        aData(38, 3) = 13
        aData(39, 1) = "1224330"
        aData(39, 2) = "1224346"
        aData(39, 3) = 2
        aData(40, 1) = "1224356"
        aData(40, 2) = "1224368"
        aData(40, 3) = 4
        aData(41, 1) = "1224380"
        aData(41, 2) = "1224398"
        aData(41, 3) = 13
        aData(42, 1) = "1224424"
        aData(42, 2) = ""
        aData(42, 3) = 10
        aData(43, 1) = "1224436"
        aData(43, 2) = "1224446"
        aData(43, 3) = 15
        aData(44, 1) = "1224474"
        aData(44, 2) = ""
        aData(44, 3) = 15
        aData(45, 1) = "1224488"
        aData(45, 2) = ""
        aData(45, 3) = 15
        aData(46, 1) = config.SaName("1224502") & "1224510"
        aData(46, 2) = "1224520"
        aData(46, 3) = 13
        aData(47, 1) = config.SaName("1224540") & "1224548"
        aData(47, 2) = "1224568"
        aData(47, 3) = 15
        aData(48, 1) = "1224588"
        aData(48, 2) = "1224604"
        aData(48, 3) = 4
        aData(49, 1) = "1224616"
        aData(49, 2) = "1224632"
        aData(49, 3) = 4
        aData(50, 1) = "1224644"
        aData(50, 2) = "1224660"
        aData(50, 3) = 4
        aData(51, 1) = "1224672"
        aData(51, 2) = ""
        aData(51, 3) = 50
        aData(52, 1) = "1224688"
        aData(52, 2) = ""
        aData(52, 3) = 50
        aData(53, 1) = "1224706"
        aData(53, 2) = ""
        aData(53, 3) = 7
        aData(54, 1) = "1224724"
        aData(54, 2) = ""
        aData(54, 3) = 9

        ' This runs after every row is filled, so the replacement overwrites the labels that were
        ' just assigned.
        If config.MAINWORK = "1224736" Then
            ' The loop stops at 26, so rows 27 to 54 always keep their own labels.
            For i As Integer = 1 To 26
                Select Case i
                    ' This empty case leaves rows 1, 2, 14 and 18 to 25 unchanged. Only column 1
                    ' of rows 3 to 13, 15 to 17 and 26 is replaced, and columns 2 and 3 keep their
                    ' values. For example, at i = 16 the SaName-based label is lost but width 13
                    ' stays, while at i = 20 nothing changes.
                    Case 1, 2, 14, 18 To 25
                    Case Else
                        aData(i, 1) = "1224742"
                End Select
            Next
        End If
        ' Because the function has no As clause, the array is returned as Object, so callers must
        ' treat it as a two-dimensional Object array.
        F024_거래명세표날짜란 = aData
    End Function

End Module
