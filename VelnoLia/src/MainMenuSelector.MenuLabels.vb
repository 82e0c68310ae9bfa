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
        agij = New ArrayList()
        agik = New ArrayList()
        agil = New ArrayList()
        agim = New ArrayList()
        agin = New ArrayList()
        agio = New ArrayList()
        agip = New ArrayList()
        agiq = New ArrayList()
        agir = New ArrayList()
        agis = New ArrayList()
        agit = New ArrayList()
        agiu = New ArrayList()
        agiv = New ArrayList()
        agiw = New ArrayList()
        agix = New ArrayList()
        agiy = New ArrayList()
        agiz = New ArrayList()
        agja = New ArrayList()
        agjb = New ArrayList()
        agjc = New ArrayList()
        agjd = New ArrayList()
        agje = New ArrayList()
        agjf = New ArrayList()
        agjg = New ArrayList()
        agjh = New ArrayList()
        agji = New ArrayList()


        ' MAINWORK "1" keeps four sales items. Hidden items are left out of agij, so they get no
        ' text and no entry in the config arrays. The separators are hidden only in this branch,
        ' and the Else branch leaves their visibility unchanged.
        If config.MAINWORK = "1" Then
            agij.Add(Menu판매1)
            agij.Add(Menu판매2)
            Menu판매3.Visible = False
            Menu판매4.Visible = False
            Menu판매5.Visible = False
            Menu판매6.Visible = False
            Menu판매7.Visible = False
            agij.Add(Menu판매8)
            agij.Add(Menu판매9)
            Menu판매10.Visible = False

            MenuBar1_2.Visible = False
            MenuBar1_3.Visible = False
            MenuBar1_7.Visible = False
            MenuBar1_9.Visible = False
        Else
            agij.Add(Menu판매1)
            agij.Add(Menu판매2)
            agij.Add(Menu판매3)
            agij.Add(Menu판매4)
            agij.Add(Menu판매5)
            agij.Add(Menu판매6)
            agij.Add(Menu판매7)
            agij.Add(Menu판매8)
            agij.Add(Menu판매9)
            agij.Add(Menu판매10)
        End If
        ' Texts and flags follow the position in agij, not the number in the control's name. With
        ' MAINWORK "1", agij holds Menu판매1, 2, 8 and 9, so Menu판매8 sits at i = 2 and takes
        ' PANMENU(2), and Menu판매9 takes PANMENU(3). In the other editions each item lines up with
        ' its own number.
        For i = 0 To agij.Count - 1
            ' Items come out of the ArrayList as Object, so Text is resolved by late binding at
            ' run time.
            agij(i).Text = Initial.PANMENU(i)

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
            agik.Add(Menu고객1)
            agik.Add(Menu고객2)
            Menu고객3.Visible = False
            Menu고객4.Visible = False
            Menu고객5.Visible = False
            Menu고객6.Visible = False
            agik.Add(Menu고객7)
            agik.Add(Menu고객8)
            agik.Add(Menu고객9)

            MenuBar2_2.Visible = False
            MenuBar2_4.Visible = False
            MenuBar2_6.Visible = False
            MenuBar2_8.Visible = False
        Else
            agik.Add(Menu고객1)
            agik.Add(Menu고객2)
            agik.Add(Menu고객3)
            agik.Add(Menu고객4)
            agik.Add(Menu고객5)
            agik.Add(Menu고객6)
            agik.Add(Menu고객7)
            agik.Add(Menu고객8)
            agik.Add(Menu고객9)
        End If
        For i = 0 To agik.Count - 1
            agik(i).Text = Initial.MEMMENU(i)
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
            agil.Add(Menu재고1)
            agil.Add(Menu재고2)
            agil.Add(Menu재고3)
            Menu재고4.Visible = False
            Menu재고5.Visible = False
            agil.Add(Menu재고6)
            Menu재고7.Visible = False
            Menu재고8.Visible = False
            Menu재고9.Visible = False
            Menu재고10.Visible = False

            MenuBar3_2.Visible = False
            MenuBar3_4.Visible = False
            MenuBar3_7.Visible = False
            MenuBar3_9.Visible = False
        Else
            agil.Add(Menu재고1)
            agil.Add(Menu재고2)
            agil.Add(Menu재고3)
            agil.Add(Menu재고4)
            agil.Add(Menu재고5)
            agil.Add(Menu재고6)
            agil.Add(Menu재고7)
            agil.Add(Menu재고8)
            agil.Add(Menu재고9)
            agil.Add(Menu재고10)
        End If
        For i = 0 To agil.Count - 1
            agil(i).Text = Initial.JAJEMENU(i)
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
            agim.Add(Menu원장1)
            Menu원장2.Visible = False
            agim.Add(Menu원장3)
            Menu원장4.Visible = False
            agim.Add(Menu원장5)
            agim.Add(Menu원장6)
            agim.Add(Menu원장7)
            agim.Add(Menu원장8)
            Menu원장9.Visible = False
            Menu원장10.Visible = False

            MenuBar4_2.Visible = False
            MenuBar4_4.Visible = False
            MenuBar4_5.Visible = False
            MenuBar4_8.Visible = False
        Else
            agim.Add(Menu원장1)
            agim.Add(Menu원장2)
            agim.Add(Menu원장3)
            agim.Add(Menu원장4)
            agim.Add(Menu원장5)
            agim.Add(Menu원장6)
            agim.Add(Menu원장7)
            agim.Add(Menu원장8)
            agim.Add(Menu원장9)
            agim.Add(Menu원장10)
        End If
        For i = 0 To agim.Count - 1
            agim(i).Text = Initial.WONMENU(i)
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
        agin.Add(Menu어음1)
        agin.Add(Menu어음2)
        agin.Add(Menu어음3)
        agin.Add(Menu어음4)
        agin.Add(Menu어음5)
        agin.Add(Menu어음6)
        For i = 0 To agin.Count - 1
            agin(i).Text = Initial.EMMENU(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.EMMENU(i))
        Next
        ' The misc menu is the same in every edition. Menu기타5 and Menu기타6, at positions 5 and 6,
        ' get empty flags, and their submenus are labelled at the end of the method.
        agio.Add(Menu기타1)
        agio.Add(Menu기타2)
        agio.Add(Menu기타3)
        agio.Add(Menu기타4)
        agio.Add(Menu기타5)
        agio.Add(Menu기타6)
        agio.Add(Menu기타7)
        agio.Add(Menu기타8)
        agio.Add(Menu기타9)
        agio.Add(Menu기타10)
        For i = 0 To agio.Count - 1
            agio(i).Text = Initial.UTILMENU(i)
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
        agip.Add(Menu판매1_1)
        agip.Add(Menu판매1_2)
        agip.Add(Menu판매1_3)
        agip.Add(Menu판매1_4)
        agip.Add(Menu판매1_5)
        agip.Add(Menu판매1_6)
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
                agip.Add(Menu판매1_7)
                agip.Add(Menu판매1_8)
                agip.Add(Menu판매1_9)
                agip.Add(Menu판매1_10)
                agip.Add(Menu판매1_11)
                agip.Add(Menu판매1_12)
                agip.Add(Menu판매1_13)
                agip.Add(Menu판매1_14)
                agip.Add(Menu판매1_15)
                agip.Add(Menu판매1_16)
                agip.Add(Menu판매1_17)
                Menu판매1_18.Visible = False
                Menu판매1_19.Visible = False
                Menu판매1_20.Visible = False
                Menu판매1_21.Visible = False
                Menu판매1_22.Visible = False
                Menu판매1_23.Visible = False
            Else
                agip.Add(Menu판매1_7)
                agip.Add(Menu판매1_8)
                agip.Add(Menu판매1_9)
                agip.Add(Menu판매1_10)
                agip.Add(Menu판매1_11)
                agip.Add(Menu판매1_12)
                agip.Add(Menu판매1_13)
                agip.Add(Menu판매1_14)
                agip.Add(Menu판매1_15)
                agip.Add(Menu판매1_16)
                agip.Add(Menu판매1_17)
                agip.Add(Menu판매1_18)
                agip.Add(Menu판매1_19)
                agip.Add(Menu판매1_20)
                agip.Add(Menu판매1_21)
                agip.Add(Menu판매1_22)
                agip.Add(Menu판매1_23)
            End If
        End If
        ' SUB거래명세표 is read from index 0 up to agip.Count - 1, so it needs 6, 17 or 23 entries
        ' depending on the edition. Every invoice item is flagged "OK".
        For i = 0 To agip.Count - 1
            agip(i).Text = Initial.SUB거래명세표(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB거래명세표(i))
        Next

        agiq.Add(Menu판매2_1)
        ' The light edition keeps only the first slip-entry item.
        If config.MAINWORK = "1" Then
            Menu판매2_2.Visible = False
            Menu판매2_3.Visible = False
            Menu판매2_4.Visible = False
            Menu판매2_5.Visible = False
        Else
            agiq.Add(Menu판매2_2)
            agiq.Add(Menu판매2_3)
            agiq.Add(Menu판매2_4)
            agiq.Add(Menu판매2_5)
        End If

        For i = 0 To agiq.Count - 1
            agiq(i).Text = Initial.SUB전표입력(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB전표입력(i))
        Next

        ' In the light edition agir stays empty and nothing is hidden here, because the parent
        ' Menu판매3 was already hidden. The loop below then runs zero times, since Count - 1 is -1,
        ' and adds no entries.
        If config.MAINWORK = "1" Then
        Else
            agir.Add(Menu판매3_1)
            agir.Add(Menu판매3_2)
            agir.Add(Menu판매3_3)
            agir.Add(Menu판매3_4)
            agir.Add(Menu판매3_5)
        End If


        For i = 0 To agir.Count - 1
            agir(i).Text = Initial.SUB세금계산서(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB세금계산서(i))
        Next

        ' These three sales submenus add nothing in the light edition because their loops sit
        ' inside the Else branch. In the other editions they add 9, 3 and 8 entries in this order.
        If config.MAINWORK = "1" Then
        Else
            agis.Add(Menu판매5_1)
            agis.Add(Menu판매5_2)
            agis.Add(Menu판매5_3)
            agis.Add(Menu판매5_4)
            agis.Add(Menu판매5_5)
            agis.Add(Menu판매5_6)
            agis.Add(Menu판매5_7)
            agis.Add(Menu판매5_8)
            agis.Add(Menu판매5_9)
            For i = 0 To agis.Count - 1
                agis(i).Text = Initial.SUB판매현황(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB판매현황(i))
            Next

            agit.Add(Menu판매6_1)
            agit.Add(Menu판매6_2)
            agit.Add(Menu판매6_3)
            For i = 0 To agit.Count - 1
                agit(i).Text = Initial.SUB순위표(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB순위표(i))
            Next

            agiu.Add(Menu판매7_1)
            agiu.Add(Menu판매7_2)
            agiu.Add(Menu판매7_3)
            agiu.Add(Menu판매7_4)
            agiu.Add(Menu판매7_5)
            agiu.Add(Menu판매7_6)
            agiu.Add(Menu판매7_7)
            agiu.Add(Menu판매7_8)
            For i = 0 To agiu.Count - 1
                agiu(i).Text = Initial.SUB일보월보(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB일보월보(i))
            Next
        End If

        ' The light edition keeps items 1, 3 and 6. Texts follow list position, so there Menu판매9_3
        ' takes SUB회계장부(1) and Menu판매9_6 takes SUB회계장부(2).
        If config.MAINWORK = "1" Then
            agiv.Add(Menu판매9_1)
            Menu판매9_2.Visible = False
            agiv.Add(Menu판매9_3)
            Menu판매9_4.Visible = False
            Menu판매9_5.Visible = False
            agiv.Add(Menu판매9_6)
            Menu판매9_7.Visible = False
            Menu판매9_8.Visible = False
            Menu판매9_9.Visible = False
            Menu판매9_10.Visible = False
            Menu판매9_11.Visible = False
            Menu판매9_12.Visible = False
            Menu판매9_13.Visible = False
            Menu판매9_14.Visible = False
        Else
            agiv.Add(Menu판매9_1)
            agiv.Add(Menu판매9_2)
            agiv.Add(Menu판매9_3)
            agiv.Add(Menu판매9_4)
            agiv.Add(Menu판매9_5)
            agiv.Add(Menu판매9_6)
            agiv.Add(Menu판매9_7)
            agiv.Add(Menu판매9_8)
            agiv.Add(Menu판매9_9)
            agiv.Add(Menu판매9_10)
            agiv.Add(Menu판매9_11)
            agiv.Add(Menu판매9_12)
            agiv.Add(Menu판매9_13)
            agiv.Add(Menu판매9_14)
        End If
        For i = 0 To agiv.Count - 1
            agiv(i).Text = Initial.SUB회계장부(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB회계장부(i))
        Next

        ' These two submenus hang under Menu고객5 and Menu고객6, which the light edition hides. They
        ' add four entries each, and only in the other editions.
        If config.MAINWORK = "1" Then
        Else
            agiw.Add(Menu고객5_1)
            agiw.Add(Menu고객5_2)
            agiw.Add(Menu고객5_3)
            agiw.Add(Menu고객5_4)
            For i = 0 To agiw.Count - 1
                agiw(i).Text = Initial.SUB영업실적(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업실적(i))
            Next

            agix.Add(Menu고객6_1)
            agix.Add(Menu고객6_2)
            agix.Add(Menu고객6_3)
            agix.Add(Menu고객6_4)
            For i = 0 To agix.Count - 1
                agix(i).Text = Initial.SUB영업원장(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업원장(i))
            Next
        End If

        agiy.Add(Menu고객9_1)
        agiy.Add(Menu고객9_2)
        ' The label submenu keeps two items in the light edition and three otherwise.
        If config.MAINWORK = "1" Then
            Menu고객9_3.Visible = False
        Else
            agiy.Add(Menu고객9_3)
        End If
        For i = 0 To agiy.Count - 1
            agiy(i).Text = Initial.SUB라벨(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB라벨(i))
        Next

        agiz.Add(Menu재고3_1)
        agiz.Add(Menu재고3_2)
        ' The stock-report submenu keeps two items in the light edition and five otherwise.
        If config.MAINWORK = "1" Then
            Menu재고3_3.Visible = False
            Menu재고3_4.Visible = False
            Menu재고3_5.Visible = False
        Else
            agiz.Add(Menu재고3_3)
            agiz.Add(Menu재고3_4)
            agiz.Add(Menu재고3_5)
        End If
        For i = 0 To agiz.Count - 1
            agiz(i).Text = Initial.SUB재고보고서(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB재고보고서(i))
        Next

        ' This block covers four submenus whose parents the light edition hides, so none of them
        ' is labelled or recorded there. Otherwise they add 4, 2, 2 and 5 entries in this order.
        If config.MAINWORK = "1" Then
        Else
            agja.Add(Menu재고4_1)
            agja.Add(Menu재고4_2)
            agja.Add(Menu재고4_3)
            agja.Add(Menu재고4_4)
            For i = 0 To agja.Count - 1
                agja(i).Text = Initial.SUB재고조사서(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB재고조사서(i))
            Next

            agjb.Add(Menu재고9_1)
            agjb.Add(Menu재고9_2)
            For i = 0 To agjb.Count - 1
                agjb(i).Text = Initial.SUB소요량(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB소요량(i))
            Next

            agjc.Add(Menu재고10_1)
            agjc.Add(Menu재고10_2)
            For i = 0 To agjc.Count - 1
                agjc(i).Text = Initial.SUB지점(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB지점(i))
            Next

            agjd.Add(Menu원장2_1)
            agjd.Add(Menu원장2_2)
            agjd.Add(Menu원장2_3)
            agjd.Add(Menu원장2_4)
            agjd.Add(Menu원장2_5)
            For i = 0 To agjd.Count - 1
                agjd(i).Text = Initial.SUB복수거래원장(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB복수거래원장(i))
            Next
        End If
        ' Menu원장5 stays visible in the light edition, which keeps only its first item and hides
        ' items 2 through 5.
        agje.Add(Menu원장5_1)
        If config.MAINWORK = "1" Then
            Menu원장5_2.Visible = False
            Menu원장5_3.Visible = False
            Menu원장5_4.Visible = False
            Menu원장5_5.Visible = False
        Else
            agje.Add(Menu원장5_2)
            agje.Add(Menu원장5_3)
            agje.Add(Menu원장5_4)
            agje.Add(Menu원장5_5)
        End If
        For i = 0 To agje.Count - 1
            agje(i).Text = Initial.SUB부가세원장(i)
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.SUB부가세원장(i))
        Next

        ' The order and sales-order submenus hang under Menu원장9 and Menu원장10, both hidden in the
        ' light edition, so they are recorded only in the other editions.
        If config.MAINWORK = "1" Then
        Else
            agjf.Add(Menu원장9_1)
            agjf.Add(Menu원장9_2)
            For i = 0 To agjf.Count - 1
                agjf(i).Text = Initial.SUB발주관리(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB발주관리(i))
            Next

            agjg.Add(Menu원장10_1)
            agjg.Add(Menu원장10_2)
            For i = 0 To agjg.Count - 1
                agjg(i).Text = Initial.SUB수주관리(i)
                util.arrStrADD(config.al전체메뉴_실행가능, "OK")
                util.arrStrADD(config.al전체메뉴, Initial.SUB수주관리(i))
            Next
        End If

#End Region


        ' The configuration and file submenus are outside the edition switch and always list all
        ' 16 and 33 items. aCfgMenu and aFileMenu therefore need at least that many entries.
        agjh.Add(Menu기타5_1)
        agjh.Add(Menu기타5_2)
        agjh.Add(Menu기타5_3)
        agjh.Add(Menu기타5_4)
        agjh.Add(Menu기타5_5)
        agjh.Add(Menu기타5_6)
        agjh.Add(Menu기타5_7)
        agjh.Add(Menu기타5_8)
        agjh.Add(Menu기타5_9)
        agjh.Add(Menu기타5_10)
        agjh.Add(Menu기타5_11)
        agjh.Add(Menu기타5_12)
        agjh.Add(Menu기타5_13)
        agjh.Add(Menu기타5_14)
        agjh.Add(Menu기타5_15)
        agjh.Add(Menu기타5_16)
        For i = 0 To agjh.Count - 1
            agjh(i).Text = Initial.aCfgMenu(i)
            ' Every configuration item is flagged "OK".
            util.arrStrADD(config.al전체메뉴_실행가능, "OK")
            util.arrStrADD(config.al전체메뉴, Initial.aCfgMenu(i))
        Next

        agji.Add(Menu기타6_1)
        agji.Add(Menu기타6_2)
        agji.Add(Menu기타6_3)
        agji.Add(Menu기타6_4)
        agji.Add(Menu기타6_5)
        agji.Add(Menu기타6_6)
        agji.Add(Menu기타6_7)
        agji.Add(Menu기타6_8)
        agji.Add(Menu기타6_9)
        agji.Add(Menu기타6_10)
        agji.Add(Menu기타6_11)
        agji.Add(Menu기타6_12)
        agji.Add(Menu기타6_13)
        agji.Add(Menu기타6_14)
        agji.Add(Menu기타6_15)
        agji.Add(Menu기타6_16)
        agji.Add(Menu기타6_17)
        agji.Add(Menu기타6_18)
        agji.Add(Menu기타6_19)
        agji.Add(Menu기타6_20)
        agji.Add(Menu기타6_21)
        agji.Add(Menu기타6_22)
        agji.Add(Menu기타6_23)
        agji.Add(Menu기타6_24)
        agji.Add(Menu기타6_25)
        agji.Add(Menu기타6_26)
        agji.Add(Menu기타6_27)
        agji.Add(Menu기타6_28)
        agji.Add(Menu기타6_29)
        agji.Add(Menu기타6_30)
        agji.Add(Menu기타6_31)
        agji.Add(Menu기타6_32)
        agji.Add(Menu기타6_33)

        For i = 0 To agji.Count - 1
            agji(i).Text = Initial.aFileMenu(i)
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
