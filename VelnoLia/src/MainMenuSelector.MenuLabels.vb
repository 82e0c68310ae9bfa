Imports VelnoLia.NetFrameWorkClassLibrary
Partial Public Class MainMenuSelector
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Labels the main window's menus and records every labelled item in two parallel config
    ''' arrays, one of display texts and one of run flags. It first applies the top-menu language
    ''' pack and empties both arrays. It then walks each top menu and each submenu in a fixed order.
    ''' For each group it fills a fresh ArrayList with the items that stay visible in the current
    ''' config.MAINWORK edition and hides the rest. It then sets each listed item's text from the
    ''' matching Initial list by position, and each listed item appends exactly one flag and one
    ''' text, so the arrays stay index-aligned and the append order fixes what each index means.
    ''' </summary>
    Private Sub 메뉴선택_등록()
        Dim i As Integer

        'config.MainMenuTop언어팩 배열변수는 있을때만 언어를 변경한다.
        If config.MainMenuTop언어팩.Length > 0 Then
            Menu판매.Text = config.MainMenuTop언어팩(0) '판매(&S)
            Menu고객.Text = config.MainMenuTop언어팩(1) '고객(&C))
            Menu재고.Text = config.MainMenuTop언어팩(2) '재고(&J)
            Menu원장.Text = config.MainMenuTop언어팩(3) '원장(&W)
            Menu어음.Text = config.MainMenuTop언어팩(4) '어음(&E)
            Menu기타.Text = config.MainMenuTop언어팩(5) '기타(&U)
        End If

        ' Both arrays start as zero-length string arrays (upper bound -1), so each call rebuilds
        ' the lists rather than extending entries left from an earlier call.
        config.al전체메뉴 = New String(-1) {}
        config.al전체메뉴_실행가능 = New String(-1) {}

#Region "메뉴 보이기/안보이기"

        ' Every group list is recreated here, so items added on an earlier call are dropped and
        ' each list holds only the items that stay visible and get text in this call.
        al판매메뉴 = New ArrayList()
        al고객메뉴 = New ArrayList()
        al재고메뉴 = New ArrayList()
        al원장메뉴 = New ArrayList()
        al어음메뉴 = New ArrayList()
        al기타메뉴 = New ArrayList()
        al거래명세표메뉴 = New ArrayList()
        al전표입력메뉴 = New ArrayList()
        al세금계산서메뉴 = New ArrayList()
        al판매현황메뉴 = New ArrayList()
        al순위표메뉴 = New ArrayList()
        al일보월보메뉴 = New ArrayList()
        al회계장부메뉴 = New ArrayList()
        al영업실적메뉴 = New ArrayList()
        al영업원장메뉴 = New ArrayList()
        al라벨메뉴 = New ArrayList()
        al재고보고서메뉴 = New ArrayList()
        al재고조사서메뉴 = New ArrayList()
        al소요량메뉴 = New ArrayList()
        al지점메뉴 = New ArrayList()
        al복수거래원장메뉴 = New ArrayList()
        al부가세원장메뉴 = New ArrayList()
        al발주관리메뉴 = New ArrayList()
        al수주관리메뉴 = New ArrayList()
        al환경설정메뉴 = New ArrayList()
        al파일메뉴 = New ArrayList()


        ' MAINWORK "1" keeps four sales items. Hidden items are left out of al판매메뉴, so they get no
        ' text and no entry in the config arrays. The separators are hidden only in this branch,
        ' and the Else branch leaves their visibility unchanged.
        If config.MAINWORK = "1" Then
            al판매메뉴.Add(Menu판매1)
            al판매메뉴.Add(Menu판매2)
            Menu판매3.Visible = False
            Menu판매4.Visible = False
            Menu판매5.Visible = False
            Menu판매6.Visible = False
            Menu판매7.Visible = False
            al판매메뉴.Add(Menu판매8)
            al판매메뉴.Add(Menu판매9)
            Menu판매10.Visible = False

            MenuBar1_2.Visible = False
            MenuBar1_3.Visible = False
            MenuBar1_7.Visible = False
            MenuBar1_9.Visible = False
        Else
            al판매메뉴.Add(Menu판매1)
            al판매메뉴.Add(Menu판매2)
            al판매메뉴.Add(Menu판매3)
            al판매메뉴.Add(Menu판매4)
            al판매메뉴.Add(Menu판매5)
            al판매메뉴.Add(Menu판매6)
            al판매메뉴.Add(Menu판매7)
            al판매메뉴.Add(Menu판매8)
            al판매메뉴.Add(Menu판매9)
            al판매메뉴.Add(Menu판매10)
        End If
        ' Texts and flags follow the position in al판매메뉴, not the number in the control's name. With
        ' MAINWORK "1", al판매메뉴 holds Menu판매1, 2, 8 and 9, so Menu판매8 sits at i = 2 and takes
        ' PANMENU(2), and Menu판매9 takes PANMENU(3). In the other editions each item lines up with
        ' its own number.
        For i = 0 To al판매메뉴.Count - 1
            ' Items come out of the ArrayList as Object, so Text is resolved by late binding at
            ' run time.
            al판매메뉴(i).Text = Initial.PANMENU(i)

            ' Positions 1, 2, 3, 5, 6, 7 and 9 get an empty flag and 4, 8 and 10 get "OK". In the
            ' four-item light list, Menu판매1, 2 and 8 are therefore flagged empty and only Menu판매9
            ' gets "OK".
            Select Case i + 1
                Case 1, 2, 3, 5, 6, 7, 9
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            End Select
            ' Both the flag and the text are appended once per item, which keeps index k of al전체메뉴
            ' paired with index k of al전체메뉴_실행가능.
            util.arrStrADD(config.al전체메뉴, Initial.PANMENU(i))

        Next


        If config.MAINWORK = "1" Then
            al고객메뉴.Add(Menu고객1)
            al고객메뉴.Add(Menu고객2)
            Menu고객3.Visible = False
            Menu고객4.Visible = False
            Menu고객5.Visible = False
            Menu고객6.Visible = False
            al고객메뉴.Add(Menu고객7)
            al고객메뉴.Add(Menu고객8)
            al고객메뉴.Add(Menu고객9)

            MenuBar2_2.Visible = False
            MenuBar2_4.Visible = False
            MenuBar2_6.Visible = False
            MenuBar2_8.Visible = False
        Else
            al고객메뉴.Add(Menu고객1)
            al고객메뉴.Add(Menu고객2)
            al고객메뉴.Add(Menu고객3)
            al고객메뉴.Add(Menu고객4)
            al고객메뉴.Add(Menu고객5)
            al고객메뉴.Add(Menu고객6)
            al고객메뉴.Add(Menu고객7)
            al고객메뉴.Add(Menu고객8)
            al고객메뉴.Add(Menu고객9)
        End If
        For i = 0 To al고객메뉴.Count - 1
            al고객메뉴(i).Text = Initial.MEMMENU(i)
            ' Only positions 5, 6 and 9 get an empty flag, and every other position, 7 and 8
            ' included, gets "OK". The light list is Menu고객1, 2, 7, 8 and 9, so Menu고객9 lands at
            ' position 5 and is flagged empty.
            Select Case i + 1
                Case 5, 6, 9
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Case 7, 8
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            End Select
            util.arrStrADD(config.al전체메뉴, Initial.MEMMENU(i))

        Next
        ' The light edition keeps Menu재고1, 2, 3 and 6 and hides the rest along with four
        ' separators.
        If config.MAINWORK = "1" Then
            al재고메뉴.Add(Menu재고1)
            al재고메뉴.Add(Menu재고2)
            al재고메뉴.Add(Menu재고3)
            Menu재고4.Visible = False
            Menu재고5.Visible = False
            al재고메뉴.Add(Menu재고6)
            Menu재고7.Visible = False
            Menu재고8.Visible = False
            Menu재고9.Visible = False
            Menu재고10.Visible = False

            MenuBar3_2.Visible = False
            MenuBar3_4.Visible = False
            MenuBar3_7.Visible = False
            MenuBar3_9.Visible = False
        Else
            al재고메뉴.Add(Menu재고1)
            al재고메뉴.Add(Menu재고2)
            al재고메뉴.Add(Menu재고3)
            al재고메뉴.Add(Menu재고4)
            al재고메뉴.Add(Menu재고5)
            al재고메뉴.Add(Menu재고6)
            al재고메뉴.Add(Menu재고7)
            al재고메뉴.Add(Menu재고8)
            al재고메뉴.Add(Menu재고9)
            al재고메뉴.Add(Menu재고10)
        End If
        For i = 0 To al재고메뉴.Count - 1
            al재고메뉴(i).Text = Initial.JAJEMENU(i)
            ' Positions 3, 4, 9 and 10 get an empty flag. With the light list Menu재고1, 2, 3 and 6,
            ' both Menu재고3 at position 3 and Menu재고6 at position 4 are flagged empty.
            Select Case i + 1
                Case 3, 4, 9, 10
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Case 5, 7, 8
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            End Select
            util.arrStrADD(config.al전체메뉴, Initial.JAJEMENU(i))
        Next


        ' The light edition keeps Menu원장1, 3, 5, 6, 7 and 8, six items in all.
        If config.MAINWORK = "1" Then
            al원장메뉴.Add(Menu원장1)
            Menu원장2.Visible = False
            al원장메뉴.Add(Menu원장3)
            Menu원장4.Visible = False
            al원장메뉴.Add(Menu원장5)
            al원장메뉴.Add(Menu원장6)
            al원장메뉴.Add(Menu원장7)
            al원장메뉴.Add(Menu원장8)
            Menu원장9.Visible = False
            Menu원장10.Visible = False

            MenuBar4_2.Visible = False
            MenuBar4_4.Visible = False
            MenuBar4_5.Visible = False
            MenuBar4_8.Visible = False
        Else
            al원장메뉴.Add(Menu원장1)
            al원장메뉴.Add(Menu원장2)
            al원장메뉴.Add(Menu원장3)
            al원장메뉴.Add(Menu원장4)
            al원장메뉴.Add(Menu원장5)
            al원장메뉴.Add(Menu원장6)
            al원장메뉴.Add(Menu원장7)
            al원장메뉴.Add(Menu원장8)
            al원장메뉴.Add(Menu원장9)
            al원장메뉴.Add(Menu원장10)
        End If
        For i = 0 To al원장메뉴.Count - 1
            al원장메뉴(i).Text = Initial.WONMENU(i)
            ' Positions 2, 5, 9 and 10 get an empty flag. In the six-item light list, Menu원장3 at
            ' position 2 and Menu원장7 at position 5 are the ones flagged empty.
            Select Case i + 1
                Case 2, 5, 9, 10
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Case 3, 4, 6, 8
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            End Select
            util.arrStrADD(config.al전체메뉴, Initial.WONMENU(i))
        Next
        ' The bill menu has no edition switch, so all six items are always labelled from EMMENU
        ' and flagged "OK".
        al어음메뉴.Add(Menu어음1)
        al어음메뉴.Add(Menu어음2)
        al어음메뉴.Add(Menu어음3)
        al어음메뉴.Add(Menu어음4)
        al어음메뉴.Add(Menu어음5)
        al어음메뉴.Add(Menu어음6)
        For i = 0 To al어음메뉴.Count - 1
            al어음메뉴(i).Text = Initial.EMMENU(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.EMMENU(i))
        Next
        ' The misc menu is the same in every edition. Menu기타5 and Menu기타6, at positions 5 and 6,
        ' get empty flags, and their submenus are labelled at the end of the method.
        al기타메뉴.Add(Menu기타1)
        al기타메뉴.Add(Menu기타2)
        al기타메뉴.Add(Menu기타3)
        al기타메뉴.Add(Menu기타4)
        al기타메뉴.Add(Menu기타5)
        al기타메뉴.Add(Menu기타6)
        al기타메뉴.Add(Menu기타7)
        al기타메뉴.Add(Menu기타8)
        al기타메뉴.Add(Menu기타9)
        al기타메뉴.Add(Menu기타10)
        For i = 0 To al기타메뉴.Count - 1
            al기타메뉴(i).Text = Initial.UTILMENU(i)
            Select Case i + 1
                Case 5, 6
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            End Select
            util.arrStrADD(config.al전체메뉴, Initial.UTILMENU(i))
        Next


        ' Submenu entries are appended after all top-level entries. The first six invoice items
        ' are kept in every edition, and the final count depends on MAINWORK: 6 for "1", 17 for
        ' "3" and 23 otherwise.
        al거래명세표메뉴.Add(Menu판매1_1)
        al거래명세표메뉴.Add(Menu판매1_2)
        al거래명세표메뉴.Add(Menu판매1_3)
        al거래명세표메뉴.Add(Menu판매1_4)
        al거래명세표메뉴.Add(Menu판매1_5)
        al거래명세표메뉴.Add(Menu판매1_6)
        If config.MAINWORK = "1" Then
            Menu판매1_7.Visible = False
            Menu판매1_8.Visible = False
            Menu판매1_9.Visible = False
            Menu판매1_10.Visible = False
            Menu판매1_11.Visible = False
            Menu판매1_12.Visible = False
            Menu판매1_13.Visible = False
            Menu판매1_14.Visible = False
            Menu판매1_15.Visible = False
            Menu판매1_16.Visible = False
            Menu판매1_17.Visible = False
            Menu판매1_18.Visible = False
            Menu판매1_19.Visible = False
            Menu판매1_20.Visible = False
            Menu판매1_21.Visible = False
            Menu판매1_22.Visible = False
            Menu판매1_23.Visible = False
        Else
            ' Edition "3" keeps items 7 through 17 and hides 18 through 23.
            If config.MAINWORK = "3" Then
                al거래명세표메뉴.Add(Menu판매1_7)
                al거래명세표메뉴.Add(Menu판매1_8)
                al거래명세표메뉴.Add(Menu판매1_9)
                al거래명세표메뉴.Add(Menu판매1_10)
                al거래명세표메뉴.Add(Menu판매1_11)
                al거래명세표메뉴.Add(Menu판매1_12)
                al거래명세표메뉴.Add(Menu판매1_13)
                al거래명세표메뉴.Add(Menu판매1_14)
                al거래명세표메뉴.Add(Menu판매1_15)
                al거래명세표메뉴.Add(Menu판매1_16)
                al거래명세표메뉴.Add(Menu판매1_17)
                Menu판매1_18.Visible = False
                Menu판매1_19.Visible = False
                Menu판매1_20.Visible = False
                Menu판매1_21.Visible = False
                Menu판매1_22.Visible = False
                Menu판매1_23.Visible = False
            Else
                al거래명세표메뉴.Add(Menu판매1_7)
                al거래명세표메뉴.Add(Menu판매1_8)
                al거래명세표메뉴.Add(Menu판매1_9)
                al거래명세표메뉴.Add(Menu판매1_10)
                al거래명세표메뉴.Add(Menu판매1_11)
                al거래명세표메뉴.Add(Menu판매1_12)
                al거래명세표메뉴.Add(Menu판매1_13)
                al거래명세표메뉴.Add(Menu판매1_14)
                al거래명세표메뉴.Add(Menu판매1_15)
                al거래명세표메뉴.Add(Menu판매1_16)
                al거래명세표메뉴.Add(Menu판매1_17)
                al거래명세표메뉴.Add(Menu판매1_18)
                al거래명세표메뉴.Add(Menu판매1_19)
                al거래명세표메뉴.Add(Menu판매1_20)
                al거래명세표메뉴.Add(Menu판매1_21)
                al거래명세표메뉴.Add(Menu판매1_22)
                al거래명세표메뉴.Add(Menu판매1_23)
            End If
        End If
        ' SUB거래명세표 is read from index 0 up to al거래명세표메뉴.Count - 1, so it needs 6, 17 or 23 entries
        ' depending on the edition. Every invoice item is flagged "OK".
        For i = 0 To al거래명세표메뉴.Count - 1
            al거래명세표메뉴(i).Text = Initial.SUB거래명세표(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB거래명세표(i))
        Next

        al전표입력메뉴.Add(Menu판매2_1)
        ' The light edition keeps only the first slip-entry item.
        If config.MAINWORK = "1" Then
            Menu판매2_2.Visible = False
            Menu판매2_3.Visible = False
            Menu판매2_4.Visible = False
            Menu판매2_5.Visible = False
        Else
            al전표입력메뉴.Add(Menu판매2_2)
            al전표입력메뉴.Add(Menu판매2_3)
            al전표입력메뉴.Add(Menu판매2_4)
            al전표입력메뉴.Add(Menu판매2_5)
        End If

        For i = 0 To al전표입력메뉴.Count - 1
            al전표입력메뉴(i).Text = Initial.SUB전표입력(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB전표입력(i))
        Next

        ' In the light edition al세금계산서메뉴 stays empty and nothing is hidden here, because the parent
        ' Menu판매3 was already hidden. The loop below then runs zero times, since Count - 1 is -1,
        ' and adds no entries.
        If config.MAINWORK = "1" Then
        Else
            al세금계산서메뉴.Add(Menu판매3_1)
            al세금계산서메뉴.Add(Menu판매3_2)
            al세금계산서메뉴.Add(Menu판매3_3)
            al세금계산서메뉴.Add(Menu판매3_4)
            al세금계산서메뉴.Add(Menu판매3_5)
        End If


        For i = 0 To al세금계산서메뉴.Count - 1
            al세금계산서메뉴(i).Text = Initial.SUB세금계산서(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB세금계산서(i))
        Next

        ' These three sales submenus add nothing in the light edition because their loops sit
        ' inside the Else branch. In the other editions they add 9, 3 and 8 entries in this order.
        If config.MAINWORK = "1" Then
        Else
            al판매현황메뉴.Add(Menu판매5_1)
            al판매현황메뉴.Add(Menu판매5_2)
            al판매현황메뉴.Add(Menu판매5_3)
            al판매현황메뉴.Add(Menu판매5_4)
            al판매현황메뉴.Add(Menu판매5_5)
            al판매현황메뉴.Add(Menu판매5_6)
            al판매현황메뉴.Add(Menu판매5_7)
            al판매현황메뉴.Add(Menu판매5_8)
            al판매현황메뉴.Add(Menu판매5_9)
            For i = 0 To al판매현황메뉴.Count - 1
                al판매현황메뉴(i).Text = Initial.SUB판매현황(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB판매현황(i))
            Next

            al순위표메뉴.Add(Menu판매6_1)
            al순위표메뉴.Add(Menu판매6_2)
            al순위표메뉴.Add(Menu판매6_3)
            For i = 0 To al순위표메뉴.Count - 1
                al순위표메뉴(i).Text = Initial.SUB순위표(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB순위표(i))
            Next

            al일보월보메뉴.Add(Menu판매7_1)
            al일보월보메뉴.Add(Menu판매7_2)
            al일보월보메뉴.Add(Menu판매7_3)
            al일보월보메뉴.Add(Menu판매7_4)
            al일보월보메뉴.Add(Menu판매7_5)
            al일보월보메뉴.Add(Menu판매7_6)
            al일보월보메뉴.Add(Menu판매7_7)
            al일보월보메뉴.Add(Menu판매7_8)
            For i = 0 To al일보월보메뉴.Count - 1
                al일보월보메뉴(i).Text = Initial.SUB일보월보(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB일보월보(i))
            Next
        End If

        ' The light edition keeps items 1, 3 and 6. Texts follow list position, so there Menu판매9_3
        ' takes SUB회계장부(1) and Menu판매9_6 takes SUB회계장부(2).
        If config.MAINWORK = "1" Then
            al회계장부메뉴.Add(Menu판매9_1)
            Menu판매9_2.Visible = False
            al회계장부메뉴.Add(Menu판매9_3)
            Menu판매9_4.Visible = False
            Menu판매9_5.Visible = False
            al회계장부메뉴.Add(Menu판매9_6)
            Menu판매9_7.Visible = False
            Menu판매9_8.Visible = False
            Menu판매9_9.Visible = False
            Menu판매9_10.Visible = False
            Menu판매9_11.Visible = False
            Menu판매9_12.Visible = False
            Menu판매9_13.Visible = False
            Menu판매9_14.Visible = False
        Else
            al회계장부메뉴.Add(Menu판매9_1)
            al회계장부메뉴.Add(Menu판매9_2)
            al회계장부메뉴.Add(Menu판매9_3)
            al회계장부메뉴.Add(Menu판매9_4)
            al회계장부메뉴.Add(Menu판매9_5)
            al회계장부메뉴.Add(Menu판매9_6)
            al회계장부메뉴.Add(Menu판매9_7)
            al회계장부메뉴.Add(Menu판매9_8)
            al회계장부메뉴.Add(Menu판매9_9)
            al회계장부메뉴.Add(Menu판매9_10)
            al회계장부메뉴.Add(Menu판매9_11)
            al회계장부메뉴.Add(Menu판매9_12)
            al회계장부메뉴.Add(Menu판매9_13)
            al회계장부메뉴.Add(Menu판매9_14)
        End If
        For i = 0 To al회계장부메뉴.Count - 1
            al회계장부메뉴(i).Text = Initial.SUB회계장부(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB회계장부(i))
        Next

        ' These two submenus hang under Menu고객5 and Menu고객6, which the light edition hides. They
        ' add four entries each, and only in the other editions.
        If config.MAINWORK = "1" Then
        Else
            al영업실적메뉴.Add(Menu고객5_1)
            al영업실적메뉴.Add(Menu고객5_2)
            al영업실적메뉴.Add(Menu고객5_3)
            al영업실적메뉴.Add(Menu고객5_4)
            For i = 0 To al영업실적메뉴.Count - 1
                al영업실적메뉴(i).Text = Initial.SUB영업실적(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업실적(i))
            Next

            al영업원장메뉴.Add(Menu고객6_1)
            al영업원장메뉴.Add(Menu고객6_2)
            al영업원장메뉴.Add(Menu고객6_3)
            al영업원장메뉴.Add(Menu고객6_4)
            For i = 0 To al영업원장메뉴.Count - 1
                al영업원장메뉴(i).Text = Initial.SUB영업원장(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업원장(i))
            Next
        End If

        al라벨메뉴.Add(Menu고객9_1)
        al라벨메뉴.Add(Menu고객9_2)
        ' The label submenu keeps two items in the light edition and three otherwise.
        If config.MAINWORK = "1" Then
            Menu고객9_3.Visible = False
        Else
            al라벨메뉴.Add(Menu고객9_3)
        End If
        For i = 0 To al라벨메뉴.Count - 1
            al라벨메뉴(i).Text = Initial.SUB라벨(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB라벨(i))
        Next

        al재고보고서메뉴.Add(Menu재고3_1)
        al재고보고서메뉴.Add(Menu재고3_2)
        ' The stock-report submenu keeps two items in the light edition and five otherwise.
        If config.MAINWORK = "1" Then
            Menu재고3_3.Visible = False
            Menu재고3_4.Visible = False
            Menu재고3_5.Visible = False
        Else
            al재고보고서메뉴.Add(Menu재고3_3)
            al재고보고서메뉴.Add(Menu재고3_4)
            al재고보고서메뉴.Add(Menu재고3_5)
        End If
        For i = 0 To al재고보고서메뉴.Count - 1
            al재고보고서메뉴(i).Text = Initial.SUB재고보고서(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB재고보고서(i))
        Next

        ' This block covers four submenus whose parents the light edition hides, so none of them
        ' is labelled or recorded there. Otherwise they add 4, 2, 2 and 5 entries in this order.
        If config.MAINWORK = "1" Then
        Else
            al재고조사서메뉴.Add(Menu재고4_1)
            al재고조사서메뉴.Add(Menu재고4_2)
            al재고조사서메뉴.Add(Menu재고4_3)
            al재고조사서메뉴.Add(Menu재고4_4)
            For i = 0 To al재고조사서메뉴.Count - 1
                al재고조사서메뉴(i).Text = Initial.SUB재고조사서(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB재고조사서(i))
            Next

            al소요량메뉴.Add(Menu재고9_1)
            al소요량메뉴.Add(Menu재고9_2)
            For i = 0 To al소요량메뉴.Count - 1
                al소요량메뉴(i).Text = Initial.SUB소요량(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB소요량(i))
            Next

            al지점메뉴.Add(Menu재고10_1)
            al지점메뉴.Add(Menu재고10_2)
            For i = 0 To al지점메뉴.Count - 1
                al지점메뉴(i).Text = Initial.SUB지점(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB지점(i))
            Next

            al복수거래원장메뉴.Add(Menu원장2_1)
            al복수거래원장메뉴.Add(Menu원장2_2)
            al복수거래원장메뉴.Add(Menu원장2_3)
            al복수거래원장메뉴.Add(Menu원장2_4)
            al복수거래원장메뉴.Add(Menu원장2_5)
            For i = 0 To al복수거래원장메뉴.Count - 1
                al복수거래원장메뉴(i).Text = Initial.SUB복수거래원장(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB복수거래원장(i))
            Next
        End If
        ' Menu원장5 stays visible in the light edition, which keeps only its first item and hides
        ' items 2 through 5.
        al부가세원장메뉴.Add(Menu원장5_1)
        If config.MAINWORK = "1" Then
            Menu원장5_2.Visible = False
            Menu원장5_3.Visible = False
            Menu원장5_4.Visible = False
            Menu원장5_5.Visible = False
        Else
            al부가세원장메뉴.Add(Menu원장5_2)
            al부가세원장메뉴.Add(Menu원장5_3)
            al부가세원장메뉴.Add(Menu원장5_4)
            al부가세원장메뉴.Add(Menu원장5_5)
        End If
        For i = 0 To al부가세원장메뉴.Count - 1
            al부가세원장메뉴(i).Text = Initial.SUB부가세원장(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB부가세원장(i))
        Next

        ' The order and sales-order submenus hang under Menu원장9 and Menu원장10, both hidden in the
        ' light edition, so they are recorded only in the other editions.
        If config.MAINWORK = "1" Then
        Else
            al발주관리메뉴.Add(Menu원장9_1)
            al발주관리메뉴.Add(Menu원장9_2)
            For i = 0 To al발주관리메뉴.Count - 1
                al발주관리메뉴(i).Text = Initial.SUB발주관리(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB발주관리(i))
            Next

            al수주관리메뉴.Add(Menu원장10_1)
            al수주관리메뉴.Add(Menu원장10_2)
            For i = 0 To al수주관리메뉴.Count - 1
                al수주관리메뉴(i).Text = Initial.SUB수주관리(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB수주관리(i))
            Next
        End If

#End Region


        ' The configuration and file submenus are outside the edition switch and always list all
        ' 16 and 33 items. aCfgMenu and aFileMenu therefore need at least that many entries.
        al환경설정메뉴.Add(Menu기타5_1)
        al환경설정메뉴.Add(Menu기타5_2)
        al환경설정메뉴.Add(Menu기타5_3)
        al환경설정메뉴.Add(Menu기타5_4)
        al환경설정메뉴.Add(Menu기타5_5)
        al환경설정메뉴.Add(Menu기타5_6)
        al환경설정메뉴.Add(Menu기타5_7)
        al환경설정메뉴.Add(Menu기타5_8)
        al환경설정메뉴.Add(Menu기타5_9)
        al환경설정메뉴.Add(Menu기타5_10)
        al환경설정메뉴.Add(Menu기타5_11)
        al환경설정메뉴.Add(Menu기타5_12)
        al환경설정메뉴.Add(Menu기타5_13)
        al환경설정메뉴.Add(Menu기타5_14)
        al환경설정메뉴.Add(Menu기타5_15)
        al환경설정메뉴.Add(Menu기타5_16)
        For i = 0 To al환경설정메뉴.Count - 1
            al환경설정메뉴(i).Text = Initial.aCfgMenu(i)
            ' Every configuration item is flagged "OK".
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.aCfgMenu(i))
        Next

        al파일메뉴.Add(Menu기타6_1)
        al파일메뉴.Add(Menu기타6_2)
        al파일메뉴.Add(Menu기타6_3)
        al파일메뉴.Add(Menu기타6_4)
        al파일메뉴.Add(Menu기타6_5)
        al파일메뉴.Add(Menu기타6_6)
        al파일메뉴.Add(Menu기타6_7)
        al파일메뉴.Add(Menu기타6_8)
        al파일메뉴.Add(Menu기타6_9)
        al파일메뉴.Add(Menu기타6_10)
        al파일메뉴.Add(Menu기타6_11)
        al파일메뉴.Add(Menu기타6_12)
        al파일메뉴.Add(Menu기타6_13)
        al파일메뉴.Add(Menu기타6_14)
        al파일메뉴.Add(Menu기타6_15)
        al파일메뉴.Add(Menu기타6_16)
        al파일메뉴.Add(Menu기타6_17)
        al파일메뉴.Add(Menu기타6_18)
        al파일메뉴.Add(Menu기타6_19)
        al파일메뉴.Add(Menu기타6_20)
        al파일메뉴.Add(Menu기타6_21)
        al파일메뉴.Add(Menu기타6_22)
        al파일메뉴.Add(Menu기타6_23)
        al파일메뉴.Add(Menu기타6_24)
        al파일메뉴.Add(Menu기타6_25)
        al파일메뉴.Add(Menu기타6_26)
        al파일메뉴.Add(Menu기타6_27)
        al파일메뉴.Add(Menu기타6_28)
        al파일메뉴.Add(Menu기타6_29)
        al파일메뉴.Add(Menu기타6_30)
        al파일메뉴.Add(Menu기타6_31)
        al파일메뉴.Add(Menu기타6_32)
        al파일메뉴.Add(Menu기타6_33)

        For i = 0 To al파일메뉴.Count - 1
            al파일메뉴(i).Text = Initial.aFileMenu(i)
            ' The rule is inverted here: the listed positions get "OK", and the rest, such as
            ' positions 3, 9 and 10, get an empty flag.
            Select Case i + 1
                Case 1, 2, 4, 5, 6, 7, 8, 11, 12, 13, 16, 21, 25, 27, 28, 31, 32, 33
                    util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
            End Select

            ' This is the last append. Both arrays end with the same length, the sum of all list
            ' counts above.
            util.arrStrADD(config.al전체메뉴, Initial.aFileMenu(i))
        Next

    End Sub

End Class
