Public Class C즐겨찾기
    Public Sub New()
        read메뉴아이콘배열()
    End Sub
     

#Region "아이콘배열"

    ''' <summary>
    ''' Fills the menu icon array slot by slot: first it collects every numbered icon resource that
    ''' exists, then it maps each 1-based slot number through F공통아이콘번호 or F업종아이콘번호 to a resource number and
    ''' takes that icon, using a blank icon when no resource matches; finally it loads the weather
    ''' icons and labels.
    ''' </summary>
    Public Sub read메뉴아이콘배열()



        ' Below this threshold the method returns at once, and every icon and weather array keeps
        ' whatever it held before.
        If EtcParams.check_Rn < 1520 Then Exit Sub


        ' The upper bound is 208 plus the special-service count, so slots are indexes 0 to 208+n
        ' and slot numbers run 1 to 209+n, the range the mapping functions are called with.
        ReDim img아이콘배열(208 + a특수서비스Menu.Length)


        Dim MenuPath As String = ""

        ' A value of 0 selects the resources ending in "S" and the weather icons without the "Wh"
        ' suffix; any other value selects the mypng_ set and the "Wh" weather icons.
        Dim MakeColor As Integer = Convert.ToInt32(util.cfg숫자("{E383B35D-E0BE-433a-A6C5-3CE92602E842}", "{BB741EE1-F3A0-4e8d-9F88-BFC55C64FE99}", ""))

        Dim a1 As ArrayList
        Dim b As Int32
        Dim a2 As New ArrayList
        Dim blankicon As Bitmap

        If MakeColor = 0 Then
            blankicon = New Bitmap(My.Resources.mypng_defaultS)
        Else
            blankicon = New Bitmap(My.Resources.mypng_default)
        End If


        Dim myimg As Bitmap
        Dim mydrnet As Integer

        a1 = New ArrayList
        a2 = New ArrayList

        ' a1 holds each icon that exists and a2 holds its resource number at the same index, so
        ' a2.IndexOf finds an icon's position in a1; missing numbers are skipped, which is why
        ' a1's positions are not slot numbers.
        For i As Int32 = 0 To img아이콘배열.Length - 1
            Dim x As String
            If MakeColor = 0 Then
                x = "myico_" & (i + 1).ToString & "S"
            Else
                x = "mypng_" & (i + 1).ToString
            End If

            myimg = My.Resources.ResourceManager.GetObject(x)

            If myimg IsNot Nothing Then
                a1.Add(My.Resources.ResourceManager.GetObject(x))
                a2.Add(i + 1)
            End If
        Next

        For i As Int32 = 0 To img아이콘배열.Length - 1


            ' Both functions take the 1-based slot number and return the 1-based resource number
            ' whose icon the slot should show.
            If MAINWORK = "공통" Then
                mydrnet = F공통아이콘번호(i + 1)

            Else
                mydrnet = F업종아이콘번호(i + 1)

            End If

            ' This holds when slot i+1 maps to resource number i, e.g. F업종아이콘번호(21)=20 at i=20, and the
            ' slot then copies the icon already placed in slot 19; that works only because the
            ' loop runs upward.
            If i = mydrnet Then
                img아이콘배열(i) = img아이콘배열(mydrnet - 1)
            Else
                ' Example: F업종아이콘번호(42)=40 at i=41, so the icon stored under resource number 40 is
                ' looked up; if that number was never found, the slot stays empty after the ReDim.
                b = a2.IndexOf(mydrnet)
                If b > -1 Then
                    img아이콘배열(i) = a1(b)
                End If
            End If

            ' Every empty slot receives the same blankicon object, not a copy of it.
            If img아이콘배열(i) Is Nothing Then
                img아이콘배열(i) = blankicon
            End If


        Next

        ' Both weather arrays and the label array use indexes 0 to 6.
        If MakeColor = 0 Then
            img날씨아이콘배열(0) = My.Resources.ResourceManager.GetObject("Blue_BLS")
            img날씨아이콘배열(1) = My.Resources.ResourceManager.GetObject("Blue_FEWCLOUDS")
            img날씨아이콘배열(2) = My.Resources.ResourceManager.GetObject("Blue_MORECLOUDS")
            img날씨아이콘배열(3) = My.Resources.ResourceManager.GetObject("Blue_NOCLOUDS")
            img날씨아이콘배열(4) = My.Resources.ResourceManager.GetObject("Blue_NOCLOUDSLIGHT")
            img날씨아이콘배열(5) = My.Resources.ResourceManager.GetObject("Blue_OVERCAST")
            img날씨아이콘배열(6) = My.Resources.ResourceManager.GetObject("Blue_THUNDERSTORMS")
        Else
            img날씨아이콘배열(0) = My.Resources.ResourceManager.GetObject("Blue_BLSWh")
            img날씨아이콘배열(1) = My.Resources.ResourceManager.GetObject("Blue_FEWCLOUDSWh")
            img날씨아이콘배열(2) = My.Resources.ResourceManager.GetObject("Blue_MORECLOUDSWh")
            img날씨아이콘배열(3) = My.Resources.ResourceManager.GetObject("Blue_NOCLOUDSWh")
            img날씨아이콘배열(4) = My.Resources.ResourceManager.GetObject("Blue_NOCLOUDSLIGHTWh")
            img날씨아이콘배열(5) = My.Resources.ResourceManager.GetObject("Blue_OVERCASTWh")
            img날씨아이콘배열(6) = My.Resources.ResourceManager.GetObject("Blue_THUNDERSTORMSWh")
        End If

        ' This second set does not depend on MakeColor and is loaded the same way in both modes.
        img날씨아이콘배열24(0) = My.Resources.ResourceManager.GetObject("Blue_B01")
        img날씨아이콘배열24(1) = My.Resources.ResourceManager.GetObject("Blue_B03")
        img날씨아이콘배열24(2) = My.Resources.ResourceManager.GetObject("Blue_N04")
        img날씨아이콘배열24(3) = My.Resources.ResourceManager.GetObject("Blue_N05")
        img날씨아이콘배열24(4) = My.Resources.ResourceManager.GetObject("Blue_BC03CL")
        img날씨아이콘배열24(5) = My.Resources.ResourceManager.GetObject("Blue_BC06CL")
        img날씨아이콘배열24(6) = My.Resources.ResourceManager.GetObject("Blue_BC10N")

        img날씨아이콘배열문자 = New String() {"맑음", "구름조금", "구름많음", "흐림", "비", "눈/비", "뇌우"}

    End Sub


    ''' <summary>
    ''' Maps slot numbers when MAINWORK is "공통". Some slots are shifted by a fixed amount, e.g.
    ''' F공통아이콘번호(4)=107 and F공통아이콘번호(13)=25; others are pinned to a shared icon, e.g. 68 to 83 all give 50;
    ''' values with no case, such as 16, 42 to 56 or anything above 116, return themselves.
    ''' </summary>
    Private Function F공통아이콘번호(ByVal a As Integer) As Integer


        Select Case a
            Case 1, 2
                Return a
            Case 3
                Return 8
            Case 4
                Return a + 103
            Case 5
                Return a + 6
            Case 6
                Return a + 6
            Case 7
                Return a + 10
            Case 8
                Return a + 10
            Case 9
                Return a + 120
            Case 10
                Return a + 10
            Case 11
                Return a + 10
            Case 12
                Return a + 10
            Case 13
                Return a + 12
            Case 14
                Return a + 16
            Case 15
                Return a + 17
            Case 17
                Return a + 18
            Case 18
                Return a + 18
            Case 19 '창고관리
                Return a + 18
            Case 20 '매장관리
                Return a + 20
            Case 21
                Return a + 20
            Case 22
                Return a + 20
            Case 23
                Return a + 20
            Case 24 '입금분개장
                Return 44
            Case 25 '출금분개장
                Return 45
            Case 26, 27, 28, 29, 30, 31, 32, 33, 34
                Return a + 20
            Case 35
                Return a + 20
            Case 36, 38
                Return 56
            Case 37, 39
                Return 57
            Case 40 '관공서수납
                Return 71
            Case 41
                Return 64
            Case 57, 58
                Return 66
            Case 59
                Return 77
            Case 60
                Return 107
            Case 61
                Return a
            Case 62
                Return a
            Case 63
                Return 129
            Case 64
                Return 129
            Case 65
                Return a
            Case 66
                Return a
            Case 67
                Return a
            Case 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83
                Return 50
            Case 84, 85
                Return a + 91
            Case 88, 89
                Return 53
            Case 86, 87, 90, 91, 92, 93, 94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116
                Return 51
            Case Else
                Return a
        End Select

    End Function

    ''' <summary>
    ''' Maps slot numbers for every MAINWORK other than "공통". Groups of slots share one icon, e.g.
    ''' 161 to 176 give 50 and 131 to 133 give 129; 177 and 178 shift down by two; any unlisted
    ''' value returns itself, so by default a slot shows the icon with its own number.
    ''' </summary>
    Private Function F업종아이콘번호(ByVal a As Integer) As Integer


        Select Case a
            Case 17
                Return 13
            Case 21
                Return 20
            Case 40, 41, 42, 43
                Return 40
            Case 44, 45
                Return 44
            Case 55
                Return 55
            Case 56, 58  'note
                Return 56
            Case 57, 59 'todolist
                Return 57
            Case 60 '관공서수납
                Return 71
            Case 61
                Return 61
            Case 62
                Return 68
            Case 63
                Return 67
            Case 64
                Return 60
            Case 65
                Return 60
            Case 66
                Return 70
            Case 67
                Return 70
            Case 68
                Return 70
            Case 69
                Return 70
            Case 70
                Return 64
            Case 71
                Return 68
            Case 72
                Return 67
            Case 73
                Return 67
            Case 74
                Return 67
            Case 75
                Return 68
            Case 76
                Return 61
            Case 77, 78
                Return 66
            Case 79, 80, 81, 82
                Return 71
            Case 83
                Return 81
            Case 84, 85, 86, 87
                Return 82
            Case 109, 110
                Return 107

            Case 131, 132, 133
                Return 129

            Case 158
                Return 60

            Case 160
                Return 61
            Case 161 To 176
                Return 50
            Case 177, 178
                Return a - 2
            Case 181, 182
                Return 53
            Case 179, 180, 183 To 209
                Return 51
            Case Else
                Return a
        End Select

    End Function
#End Region


End Class
