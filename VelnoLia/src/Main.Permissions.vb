Imports dzgo
Imports blowfish
Imports dznet


Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region " Windows 권한 "

    ''' <summary>
    ''' Sets the Visible state, and for some items the Image, of the main toolbar buttons and menu
    ''' items from the Boolean results of config.ChkPass. Every visibility in the method is
    ''' reassigned each time it runs, so calling it again after the user or configuration changes
    ''' brings the whole menu up to date. The reduced-menu hiding near the end depends on running
    ''' after the assignments above it.
    ''' </summary>
    Public Sub Menu권한()


        ' When dbgo.AdminOpen is not True, nothing below runs. Every button and menu item then
        ' keeps whatever Visible and Image state it already had, whether from the designer or from
        ' an earlier call, so this method never hides anything in that case.
        If dbgo.AdminOpen = True Then
            ' Each visibility here is the Boolean result of ChkPass for a decoded key and an
            ' index. The empty third argument is passed the same way in every call in this method.
            Me.bt전체입력.Visible = config.ChkPass(DecString(765821848), 2, "")
            ' The number read through util.cfg숫자 chooses which key and index decide the bt매출
            ' button. Case Else catches every value other than 1, 2 or 3, including 0 or anything
            ' the lookup returns when nothing is set.
            Select Case util.cfg숫자(DecString(15788782), DecString(784427828), "")
                Case 1
                    ' VB's And is not short-circuiting, so both ChkPass calls run even when the
                    ' first is False. The button shows only when both are True. The second check
                    ' is the same in all four cases, so only the first operand depends on the
                    ' selected number.
                    Me.bt매출.Visible = config.ChkPass(DecString(904854349), 1, "") And config.ChkPass(DecString(15796756), 1, "") '' 매출(거래명세서)
                Case 2
                    Me.bt매출.Visible = config.ChkPass(DecString(784427828), 19, "") And config.ChkPass(DecString(15796756), 1, "") '' 매출(거래명세서)
                Case 3
                    Me.bt매출.Visible = config.ChkPass(DecString(15848331), 18, "") And config.ChkPass(DecString(15796756), 1, "") '' 매출(거래명세서)
                Case Else
                    Me.bt매출.Visible = config.ChkPass(DecString(15788782), 3, "") And config.ChkPass(DecString(15796756), 1, "") '' 매출(거래명세서)
            End Select
            ' The same pattern applies to bt매입: a configured number picks the key and index of the
            ' first check. Values other than 1 or 2 fall to Case Else, and the button needs both
            ' of its checks to pass.
            Select Case util.cfg숫자(DecString(15783907), DecString(15783824), "")
                Case 1
                    Me.bt매입.Visible = config.ChkPass(DecString(20201001045050), 2, "") And config.ChkPass(DecString(20211107040800), 1, "")
                Case 2
                    Me.bt매입.Visible = config.ChkPass(DecString(20220430045010), 20, "") And config.ChkPass(DecString(20211107040800), 1, "")
                Case Else
                    Me.bt매입.Visible = config.ChkPass(DecString(15854404), 4, "") And config.ChkPass(DecString(15796756), 1, "")
            End Select
            ' bt견적 and bt계산서 need two passing checks. bt거래처 and the buttons from bt거래장 through
            ' bt종료 each depend on one check only.
            Me.bt견적.Visible = config.ChkPass(DecString(20201015112404), 6, "") And config.ChkPass(DecString(20211109161519), 1, "")
            Me.bt거래처.Visible = config.ChkPass(DecString(15831301), 1, "")
            ' Only a cfgITEMMENU of exactly 1 uses index 1. Any other value, such as 0 or 2,
            ' checks the same key with index 2 instead.
            If config.cfgITEMMENU = 1 Then
                Me.bt품목.Visible = config.ChkPass(DecString(15790209), 1, "")
            Else
                Me.bt품목.Visible = config.ChkPass(DecString(15790209), 2, "")
            End If
            Me.bt거래장.Visible = config.ChkPass(DecString(15835222), 1, "")
            Me.bt품목장.Visible = config.ChkPass(DecString(20211007143244), 3, "")
            Me.bt수불장.Visible = config.ChkPass(DecString(20201007110204), 6, "")
            Me.bt미수장.Visible = config.ChkPass(DecString(20201211140639), 8, "")
            Me.bt계산서.Visible = config.ChkPass(DecString(15803478), 1, "") And config.ChkPass(DecString(20201015121723), 3, "")
            Me.bt환경.Visible = config.ChkPass(DecString(765822876), 5, "")
            Me.bt백업.Visible = config.ChkPass(DecString(20230503112209), 1, "")
            Me.bt종료.Visible = config.ChkPass(DecString(20230511134325), 10, "")

            ' The sixteen Menu기타5 items share one decoded key, and item N is checked with index N.
            ' For example, Menu기타5_7 uses index 7. These assignments must stay before the MAINWORK
            ' test below, which overrides some of them.
            Me.Menu기타5_1.Visible = config.ChkPass(DecString(784427828), 1, "")
            Menu기타5_2.Visible = config.ChkPass(DecString(784427828), 2, "")
            Menu기타5_3.Visible = config.ChkPass(DecString(784427828), 3, "")
            Menu기타5_4.Visible = config.ChkPass(DecString(784427828), 4, "")
            Menu기타5_5.Visible = config.ChkPass(DecString(784427828), 5, "")
            Menu기타5_6.Visible = config.ChkPass(DecString(784427828), 6, "")
            Menu기타5_7.Visible = config.ChkPass(DecString(784427828), 7, "")
            Menu기타5_8.Visible = config.ChkPass(DecString(784427828), 8, "")
            Menu기타5_9.Visible = config.ChkPass(DecString(784427828), 9, "")
            Menu기타5_10.Visible = config.ChkPass(DecString(784427828), 10, "")
            Menu기타5_11.Visible = config.ChkPass(DecString(784427828), 11, "")
            Menu기타5_12.Visible = config.ChkPass(DecString(784427828), 12, "")
            Menu기타5_13.Visible = config.ChkPass(DecString(784427828), 13, "")
            Menu기타5_14.Visible = config.ChkPass(DecString(784427828), 14, "")
            Menu기타5_15.Visible = config.ChkPass(DecString(784427828), 15, "")
            Menu기타5_16.Visible = config.ChkPass(DecString(784427828), 16, "")

            ' Menu기타6 items also share one key with index equal to their suffix. Items set to
            ' False here are hidden for every user on every call, whatever their checks would
            ' return.
            Me.Menu기타6_1.Visible = config.ChkPass(DecString(784455412), 1, "")
            Me.Menu기타6_2.Visible = config.ChkPass(DecString(784455412), 2, "")
            Me.Menu기타6_3.Visible = False
            Me.Menu기타6_4.Visible = config.ChkPass(DecString(784455412), 4, "")
            Me.Menu기타6_5.Visible = config.ChkPass(DecString(784455412), 5, "")
            Me.Menu기타6_6.Visible = config.ChkPass(DecString(784455412), 6, "")
            Me.Menu기타6_7.Visible = config.ChkPass(DecString(784455412), 7, "")
            Me.Menu기타6_8.Visible = config.ChkPass(DecString(784455412), 8, "")
            Me.Menu기타6_9.Visible = False
            Me.Menu기타6_10.Visible = False
            Me.Menu기타6_11.Visible = config.ChkPass(DecString(784455412), 11, "")
            Me.Menu기타6_12.Visible = config.ChkPass(DecString(784455412), 12, "")
            Me.Menu기타6_13.Visible = config.ChkPass(DecString(784455412), 13, "")
            Me.Menu기타6_14.Visible = False
            Me.Menu기타6_15.Visible = False
            Me.Menu기타6_16.Visible = config.ChkPass(DecString(784455412), 16, "")
            Me.Menu기타6_17.Visible = False
            Me.Menu기타6_18.Visible = False
            Me.Menu기타6_19.Visible = config.ChkPass(DecString(784455412), 19, "")
            Me.Menu기타6_20.Visible = False
            Me.Menu기타6_21.Visible = config.ChkPass(DecString(784455412), 21, "")
            Me.Menu기타6_22.Visible = False
            Me.Menu기타6_23.Visible = False
            Me.Menu기타6_24.Visible = False
            Me.Menu기타6_25.Visible = config.ChkPass(DecString(784455412), 25, "")
            Me.Menu기타6_26.Visible = False
            Me.Menu기타6_27.Visible = config.ChkPass(DecString(784455412), 27, "")
            Me.Menu기타6_28.Visible = config.ChkPass(DecString(784455412), 28, "")
            Me.Menu기타6_29.Visible = False
            Me.Menu기타6_30.Visible = False
            Me.Menu기타6_31.Visible = config.ChkPass(DecString(784455412), 31, "")
            Me.Menu기타6_32.Visible = config.ChkPass(DecString(784455412), 32, "")
            Me.Menu기타6_33.Visible = config.ChkPass(DecString(784455412), 33, "")

            ' When MAINWORK equals the decoded value, only the reduced set of hides runs. None of
            ' the Else branch runs, so the top-level sales, customer, stock, ledger, bill and
            ' other menus keep their previous Visible state and Image.
            If config.MAINWORK = DecString(784457076) Then
                ' These hides work only because they come after the Menu기타5 assignments above. If
                ' they moved earlier, the ChkPass results would show the items again.
                Menu기타5_4.Visible = False
                Menu기타5_10.Visible = False
                Menu기타5_11.Visible = False
                Menu기타5_12.Visible = False
                Menu기타5_15.Visible = False
                Menu기타5_16.Visible = False
                ' Menu판매1_7 through Menu판매1_21 are hidden unconditionally in this mode. Menu판매1_1
                ' through Menu판매1_6, Menu판매1_22 and Menu판매1_23 are not touched, so they stay as
                ' they were.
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
            Else


                ' In the Else branch each top-level sales menu is checked with the index that
                ' matches its number. For example, Menu판매4 uses index 4.
                Me.Menu판매1.Visible = config.ChkPass(DecString(904856685), 1, "")
                ' The menu entry reuses the toolbar button's current image, so the menu and
                ' toolbar show the same icon. The image is read at call time, so a button image
                ' set before this method runs carries over to the menu.
                Me.Menu판매1.Image = Me.bt매출.Image
                Me.Menu판매2.Visible = config.ChkPass(DecString(904857101), 2, "")
                ' The same img전체입력원본 member is assigned to both Menu판매2 and Menu판매2_1, so the group and
                ' its first item share one image.
                Me.Menu판매2.Image = Me.img전체입력원본
                Me.Menu판매3.Visible = config.ChkPass(DecString(904854269), 3, "")
                Me.Menu판매3.Image = Me.bt계산서.Image
                Me.Menu판매4.Visible = config.ChkPass(DecString(904855581), 4, "")
                Me.Menu판매5.Visible = config.ChkPass(DecString(904856157), 5, "")
                Me.Menu판매6.Visible = config.ChkPass(DecString(20201015112529), 6, "")
                Me.Menu판매7.Visible = config.ChkPass(DecString(20201211140911), 7, "")
                Me.Menu판매8.Visible = config.ChkPass(DecString(20201211141023), 8, "")
                Me.Menu판매8.Image = Me.bt미수장.Image
                Me.Menu판매9.Visible = config.ChkPass(DecString(904854173), 9, "")
                Me.Menu판매10.Visible = config.ChkPass(DecString(20201103130144), 10, "")
                Me.Menu판매1_1.Visible = config.ChkPass(DecString(904856685), 1, "")
                Me.Menu판매1_2.Visible = config.ChkPass(DecString(904857101), 2, "")
                Me.Menu판매1_3.Visible = config.ChkPass(DecString(904857101), 3, "")
                Me.Menu판매1_3.Image = Me.bt매출.Image
                Me.Menu판매1_4.Visible = config.ChkPass(DecString(15783826), 4, "")
                Me.Menu판매1_4.Image = Me.bt매입.Image
                Me.Menu판매1_5.Visible = config.ChkPass(DecString(15781889), 5, "")
                Me.Menu판매1_6.Visible = config.ChkPass(DecString(20201015112530), 6, "")
                Me.Menu판매1_6.Image = Me.bt견적.Image
                Me.Menu판매1_7.Visible = config.ChkPass(DecString(15679122), 7, "") And config.ChkPass(DecString(15788782), 1, "")
                Me.Menu판매1_5.Visible = config.ChkPass(DecString(15781889), 5, "") And config.ChkPass(DecString(904854269), 1, "")
                Me.Menu판매1_6.Visible = config.ChkPass(DecString(20201015112530), 6, "") And config.ChkPass(DecString(20220430044906), 1, "")
                Me.Menu판매1_7.Visible = config.ChkPass(DecString(15679122), 7, "") And config.ChkPass(DecString(904856685), 1, "")
                ' Most sub-items from here on combine their own check with a check on their
                ' group's key, and that second check uses index 1. An item shows only when both
                ' pass, so if the group check fails every item below this one is hidden regardless
                ' of its own check.
                Me.Menu판매1_8.Visible = config.ChkPass(DecString(20201102123026), 8, "") And config.ChkPass(DecString(904860618), 1, "")
                Me.Menu판매1_9.Visible = config.ChkPass(DecString(15749884), 9, "") And config.ChkPass(DecString(765818281), 1, "")
                Me.Menu판매1_10.Visible = config.ChkPass(DecString(20201015112531), 10, "") And config.ChkPass(DecString(904868810), 1, "")
                Me.Menu판매1_11.Visible = config.ChkPass(DecString(20201102101346), 11, "") And config.ChkPass(DecString(20220710104135), 1, "")
                Me.Menu판매1_12.Visible = config.ChkPass(DecString(20201010134330), 12, "") And config.ChkPass(DecString(904852654), 1, "")
                Me.Menu판매1_13.Visible = config.ChkPass(DecString(20201103171422), 13, "") And config.ChkPass(DecString(904855407), 1, "")
                Me.Menu판매1_14.Visible = config.ChkPass(DecString(904857262), 14, "") And config.ChkPass(DecString(765818224), 1, "")
                Me.Menu판매1_15.Visible = config.ChkPass(DecString(765818033), 15, "") And config.ChkPass(DecString(904867502), 1, "")
                Me.Menu판매1_16.Visible = config.ChkPass(DecString(20210115102339), 16, "") And config.ChkPass(DecString(15801596), 1, "")
                Me.Menu판매1_17.Visible = config.ChkPass(DecString(20210618124120), 17, "") And config.ChkPass(DecString(20210618124127), 1, "")
                Me.Menu판매1_18.Visible = config.ChkPass(DecString(20201015112533), 18, "") And config.ChkPass(DecString(904860364), 1, "")
                Me.Menu판매1_19.Visible = config.ChkPass(DecString(20210207170829), 19, "") And config.ChkPass(DecString(20220108171002), 1, "")
                Me.Menu판매1_20.Visible = config.ChkPass(DecString(20210727152332), 20, "") And config.ChkPass(DecString(15824964), 1, "")
                Me.Menu판매1_21.Visible = config.ChkPass(DecString(15793892), 16, "")
                Me.Menu판매1_22.Visible = config.ChkPass(DecString(20200212145321), 3, "")
                Me.Menu판매1_23.Visible = config.ChkPass(DecString(20200220220511), 3, "")
                ' This second MAINWORK comparison runs inside the Else branch and uses a different
                ' decoded value. It hides Menu판매1_18 to Menu판매1_20 after lines above have set
                ' them. Moving it earlier would let those assignments show the items again.
                If config.MAINWORK = DecString(20210618124124) Then
                    Me.Menu판매1_18.Visible = False
                    Menu판매1_19.Visible = False
                    Menu판매1_20.Visible = False
                End If
                ' Every Menu판매2 sub-item pairs its own check with the same group check, which uses
                ' index 2 to match the parent's number. A user who fails that check loses all five
                ' items at once.
                Me.Menu판매2_1.Visible = config.ChkPass(DecString(904857101), 1, "") And config.ChkPass(DecString(904856133), 2, "")
                Me.Menu판매2_1.Image = Me.img전체입력원본
                Me.Menu판매2_2.Visible = config.ChkPass(DecString(904857101), 2, "") And config.ChkPass(DecString(904856133), 2, "")
                Me.Menu판매2_3.Visible = config.ChkPass(DecString(20200803125314), 3, "") And config.ChkPass(DecString(904856133), 2, "")
                Me.Menu판매2_4.Visible = config.ChkPass(DecString(20200525155546), 4, "") And config.ChkPass(DecString(904856133), 2, "")
                Me.Menu판매2_5.Visible = config.ChkPass(DecString(20200924155700), 5, "") And config.ChkPass(DecString(904856133), 2, "")
                '' 좌측메뉴에 있음 계산서 
                Me.Menu판매3_1.Visible = config.ChkPass(DecString(15803478), 1, "") And config.ChkPass(DecString(904855693), 3, "")
                Me.Menu판매3_1.Image = Me.bt계산서.Image
                Me.Menu판매3_2.Visible = config.ChkPass(DecString(20201015121815), 2, "") And config.ChkPass(DecString(904855693), 3, "")
                Me.Menu판매3_3.Visible = config.ChkPass(DecString(20201015121830), 3, "") And config.ChkPass(DecString(904855693), 3, "")
                Me.Menu판매3_4.Visible = config.ChkPass(DecString(20201015112535), 4, "") And config.ChkPass(DecString(904855693), 3, "")
                Me.Menu판매3_5.Visible = config.ChkPass(DecString(904854117), 5, "") And config.ChkPass(DecString(904855693), 3, "")
                '' 좌측메뉴에 있음 배송
                Me.Menu판매5_1.Visible = config.ChkPass(DecString(15803478), 1, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_2.Visible = config.ChkPass(DecString(904857356), 2, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_3.Visible = config.ChkPass(DecString(20200915090232), 3, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_4.Visible = config.ChkPass(DecString(765821976), 4, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_5.Visible = config.ChkPass(DecString(904858894), 5, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_6.Visible = config.ChkPass(DecString(904856781), 6, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_7.Visible = config.ChkPass(DecString(20201102101347), 7, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_8.Visible = config.ChkPass(DecString(15759206), 8, "") And config.ChkPass(DecString(904855389), 5, "")
                Me.Menu판매5_9.Visible = config.ChkPass(DecString(20200919122529), 9, "") And config.ChkPass(DecString(904855389), 5, "")
                '' 좌측메뉴에 있음 기성
                Me.Menu판매6_1.Visible = config.ChkPass(DecString(765821976), 1, "") And config.ChkPass(DecString(20210616161122), 6, "")
                Me.Menu판매6_2.Visible = config.ChkPass(DecString(904857457), 2, "") And config.ChkPass(DecString(20210616161122), 6, "")
                Me.Menu판매6_3.Visible = config.ChkPass(DecString(20201024095628), 3, "") And config.ChkPass(DecString(20210616161122), 6, "")
                '' 좌측메뉴에 있음 월정액
                Me.Menu판매7_1.Visible = config.ChkPass(DecString(904856685), 1, "") And config.ChkPass(DecString(904860009), 7, "")
                Me.Menu판매7_2.Visible = config.ChkPass(DecString(765818000), 2, "") And config.ChkPass(DecString(904860009), 7, "")
                Me.Menu판매7_3.Visible = config.ChkPass(DecString(20210201165352), 3, "") And config.ChkPass(DecString(904860009), 7, "")
                Me.Menu판매7_4.Visible = config.ChkPass(DecString(20210324160632), 4, "") And config.ChkPass(DecString(904860009), 7, "")
                Me.Menu판매7_5.Visible = config.ChkPass(DecString(20210324160638), 5, "") And config.ChkPass(DecString(904860009), 7, "")
                '' 좌측메뉴에 있음 기타 
                Me.Menu판매7_6.Visible = config.ChkPass(DecString(904860621), 6, "") And config.ChkPass(DecString(904860009), 7, "")
                Me.Menu판매7_7.Visible = config.ChkPass(DecString(904860867), 7, "") And config.ChkPass(DecString(904860009), 7, "")
                Me.Menu판매7_8.Visible = config.ChkPass(DecString(904860534), 8, "") And config.ChkPass(DecString(904860009), 7, "")
                '' 좌측메뉴에 있음 렌탈
                Me.Menu판매9_1.Visible = config.ChkPass(DecString(15803478), 1, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_2.Visible = config.ChkPass(DecString(765818496), 2, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_3.Visible = config.ChkPass(DecString(904853268), 3, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_4.Visible = config.ChkPass(DecString(904852996), 4, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_5.Visible = config.ChkPass(DecString(15795568), 5, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_6.Visible = config.ChkPass(DecString(904852783), 6, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_7.Visible = config.ChkPass(DecString(20210116082237), 7, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_8.Visible = config.ChkPass(DecString(20220118084554), 8, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_9.Visible = config.ChkPass(DecString(20210320104959), 9, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_10.Visible = config.ChkPass(DecString(20211124122544), 10, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_11.Visible = config.ChkPass(DecString(20211124122550), 11, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_12.Visible = config.ChkPass(DecString(20220303143258), 12, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_13.Visible = config.ChkPass(DecString(20221130142845), 13, "") And config.ChkPass(DecString(15783951), 9, "")
                Me.Menu판매9_14.Visible = config.ChkPass(DecString(20230321115454), 14, "") And config.ChkPass(DecString(15783951), 9, "")
                ' 관리시스템
                Me.Menu고객1.Visible = config.ChkPass(DecString(20201024095629), 1, "")
                Me.Menu고객1.Image = Me.bt거래처.Image
                Me.Menu고객2.Visible = config.ChkPass(DecString(20201024095629), 2, "")   ''거래처검색
                Me.Menu고객3.Visible = config.ChkPass(DecString(20201024095629), 3, "")  ''거래처별주문량
                Me.Menu고객4.Visible = config.ChkPass(DecString(20201024095629), 4, "") ''거래처 매출 비교
                Me.Menu고객5.Visible = config.ChkPass(DecString(20201024095629), 5, "") ''초도납품내역
                Me.Menu고객6.Visible = config.ChkPass(DecString(20201024095629), 6, "") ''경조사/생일
                Me.Menu고객7.Visible = config.ChkPass(DecString(20201024095629), 7, "") ''전화번호관리 
                Me.Menu고객8.Visible = config.ChkPass(DecString(20201024095629), 8, "") ''특별관리 
                Me.Menu고객9.Visible = config.ChkPass(DecString(20201024095629), 9, "") ''시공업체 
                ' Customer sub-items reuse that customer key, with their own suffix as the index,
                ' as their first check. They then require a group check: index 5 for Menu고객5
                ' items, 6 for Menu고객6 items and 9 for Menu고객9 items.
                Me.Menu고객5_1.Visible = config.ChkPass(DecString(20201024095629), 1, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu고객5_2.Visible = config.ChkPass(DecString(20201024095629), 2, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu고객5_3.Visible = config.ChkPass(DecString(20201024095629), 3, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu고객5_4.Visible = config.ChkPass(DecString(20201024095629), 4, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu고객6_1.Visible = config.ChkPass(DecString(20201024095629), 1, "") And config.ChkPass(DecString(20201102101352), 6, "")
                Me.Menu고객6_2.Visible = config.ChkPass(DecString(20201024095629), 2, "") And config.ChkPass(DecString(20201102101352), 6, "")
                Me.Menu고객6_3.Visible = config.ChkPass(DecString(20201024095629), 3, "") And config.ChkPass(DecString(20201102101352), 6, "")
                Me.Menu고객6_4.Visible = config.ChkPass(DecString(20201024095629), 4, "") And config.ChkPass(DecString(20201102101352), 6, "")
                Me.Menu고객9_1.Visible = config.ChkPass(DecString(20201024095629), 1, "") And config.ChkPass(DecString(20201102101407), 9, "")
                Me.Menu고객9_2.Visible = config.ChkPass(DecString(20201024095629), 2, "") And config.ChkPass(DecString(20201102101407), 9, "")
                Me.Menu고객9_3.Visible = config.ChkPass(DecString(20201024095629), 3, "") And config.ChkPass(DecString(20201102101407), 9, "")
                '' 재고관리

                Me.Menu재고1.Visible = config.ChkPass(DecString(765821907), 1, "")   ''재고조사
                Me.Menu재고1.Image = Me.bt품목.Image
                Me.Menu재고2.Visible = config.ChkPass(DecString(765821907), 2, "")             ''재고검색
                Me.Menu재고2.Image = Me.bt품목.Image
                Me.Menu재고3.Visible = config.ChkPass(DecString(765821907), 3, "")             ''위치별재고파악
                Me.Menu재고4.Visible = config.ChkPass(DecString(765821907), 4, "")  ''미납별재고파악
                Me.Menu재고5.Visible = config.ChkPass(DecString(765821907), 5, "")
                Me.Menu재고5.Image = Me.bt수불장.Image
                Me.Menu재고6.Visible = config.ChkPass(DecString(20210430162616), 6, "")
                Me.Menu재고6.Image = Me.bt수불장.Image
                Me.Menu재고7.Visible = config.ChkPass(DecString(20210227213258), 7, "")
                Me.Menu재고8.Visible = config.ChkPass(DecString(20210318102948), 8, "")
                Me.Menu재고9.Visible = config.ChkPass(DecString(20220513093751), 9, "")
                Me.Menu재고10.Visible = config.ChkPass(DecString(20220513093757), 10, "")

                ' Each Menu재고3 sub-item needs its own check and the index-3 group check. Menu재고3_1
                ' reuses the same key as the top-level stock items.
                Me.Menu재고3_1.Visible = config.ChkPass(DecString(765821907), 1, "") And config.ChkPass(DecString(20210925162921), 3, "")
                Me.Menu재고3_2.Visible = config.ChkPass(DecString(20201102101407), 2, "") And config.ChkPass(DecString(20210925162921), 3, "")
                Me.Menu재고3_3.Visible = config.ChkPass(DecString(20210617180100), 3, "") And config.ChkPass(DecString(20210925162921), 3, "")
                Me.Menu재고3_4.Visible = config.ChkPass(DecString(765821896), 4, "") And config.ChkPass(DecString(20210925162921), 3, "")
                Me.Menu재고3_5.Visible = config.ChkPass(DecString(20220518185108), 5, "") And config.ChkPass(DecString(20210925162921), 3, "")


                ' The Menu재고4 sub-items share a group check with index 4, so the four items can be
                ' hidden together.
                Me.Menu재고4_1.Visible = config.ChkPass(DecString(765821907), 1, "") And config.ChkPass(DecString(904860871), 4, "")
                Me.Menu재고4_2.Visible = config.ChkPass(DecString(20201102101407), 2, "") And config.ChkPass(DecString(904860871), 4, "")
                Me.Menu재고4_3.Visible = config.ChkPass(DecString(765821896), 3, "") And config.ChkPass(DecString(904860871), 4, "")
                Me.Menu재고4_4.Visible = config.ChkPass(DecString(15825588), 4, "") And config.ChkPass(DecString(904860871), 4, "")
                '' 재고관리
                Me.Menu재고9_1.Visible = config.ChkPass(DecString(765821907), 1, "") And config.ChkPass(DecString(20220513093751), 9, "")
                Me.Menu재고9_2.Visible = config.ChkPass(DecString(20201102101407), 2, "") And config.ChkPass(DecString(20220513093751), 9, "")
                Me.Menu재고10_1.Visible = config.ChkPass(DecString(765821907), 1, "") And config.ChkPass(DecString(20220513093757), 10, "")
                Me.Menu재고10_2.Visible = config.ChkPass(DecString(20201102101407), 2, "") And config.ChkPass(DecString(20220513093757), 10, "")

                '' 관리자 
                Me.Menu원장1.Visible = config.ChkPass(DecString(765818289), 1, "")
                Me.Menu원장1.Image = Me.bt거래장.Image
                Me.Menu원장2.Visible = config.ChkPass(DecString(765818289), 2, "")
                Me.Menu원장3.Visible = config.ChkPass(DecString(904859126), 3, "")
                Me.Menu원장3.Image = Me.bt품목장.Image
                Me.Menu원장4.Visible = config.ChkPass(DecString(765818289), 4, "")
                Me.Menu원장5.Visible = config.ChkPass(DecString(765818289), 5, "")
                Me.Menu원장6.Visible = config.ChkPass(DecString(765818289), 6, "")
                Me.Menu원장7.Visible = config.ChkPass(DecString(765818289), 7, "")
                Me.Menu원장8.Visible = config.ChkPass(DecString(765818289), 8, "")
                Me.Menu원장9.Visible = config.ChkPass(DecString(765818289), 9, "")
                Me.Menu원장10.Visible = config.ChkPass(DecString(765818289), 10, "")
                ' The Menu원장2 sub-items share a group check with index 2. Every one of them needs
                ' that check as well as its own.
                Me.Menu원장2_1.Visible = config.ChkPass(DecString(904856685), 1, "") And config.ChkPass(DecString(765818227), 2, "")
                Me.Menu원장2_2.Visible = config.ChkPass(DecString(765818227), 2, "") And config.ChkPass(DecString(765818227), 2, "")
                Me.Menu원장2_3.Visible = config.ChkPass(DecString(904854269), 3, "") And config.ChkPass(DecString(765818227), 2, "")
                Me.Menu원장2_4.Visible = config.ChkPass(DecString(904853363), 4, "") And config.ChkPass(DecString(765818227), 2, "")
                Me.Menu원장2_5.Visible = config.ChkPass(DecString(904866972), 5, "") And config.ChkPass(DecString(765818227), 2, "")
                ' The Menu원장5 sub-items use the same group key and index 5 as the Menu고객5 items.
                ' That single result therefore governs both groups.
                Me.Menu원장5_1.Visible = config.ChkPass(DecString(765821976), 1, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu원장5_2.Visible = config.ChkPass(DecString(904857356), 2, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu원장5_3.Visible = config.ChkPass(DecString(20200915090232), 3, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu원장5_4.Visible = config.ChkPass(DecString(765821976), 4, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu원장5_5.Visible = config.ChkPass(DecString(904858894), 5, "") And config.ChkPass(DecString(20201102101351), 5, "")
                Me.Menu원장9_1.Visible = config.ChkPass(DecString(765821907), 1, "") And config.ChkPass(DecString(20201102101407), 9, "")
                Me.Menu원장9_2.Visible = config.ChkPass(DecString(20201102101407), 2, "") And config.ChkPass(DecString(20201102101407), 9, "")
                ' The Menu원장10 sub-items need their own check and a group check with index 10.
                ' That group key is also the one used for Menu기타10.
                Me.Menu원장10_1.Visible = config.ChkPass(DecString(765821907), 1, "") And config.ChkPass(DecString(765822869), 10, "")
                Me.Menu원장10_2.Visible = config.ChkPass(DecString(20201102101407), 2, "") And config.ChkPass(DecString(765822869), 10, "")
                '' 어음관리 ====================================================================================
                Me.Menu어음1.Visible = config.ChkPass(DecString(765821849), 1, "")
                Me.Menu어음2.Visible = config.ChkPass(DecString(20230227171912), 2, "")
                Me.Menu어음3.Visible = config.ChkPass(DecString(20201102101352), 3, "")
                Me.Menu어음4.Visible = config.ChkPass(DecString(904855278), 4, "")
                Me.Menu어음5.Visible = config.ChkPass(DecString(15831323), 5, "")
                Me.Menu어음6.Visible = config.ChkPass(DecString(20210322141956), 6, "")
                '' 기타관리 ====================================================================================
                Me.Menu기타1.Visible = config.ChkPass(DecString(765821976), 1, "")
                Me.Menu기타2.Visible = config.ChkPass(DecString(904856516), 2, "")
                Me.Menu기타3.Visible = config.ChkPass(DecString(904855624), 3, "")
                Me.Menu기타4.Visible = config.ChkPass(DecString(20200923100742), 4, "")
                Me.Menu기타5.Visible = config.ChkPass(DecString(15831311), 5, "")
                Me.Menu기타5.Image = Me.bt환경.Image
                Me.Menu기타6.Visible = config.ChkPass(DecString(904857169), 6, "")
                Me.Menu기타7.Visible = config.ChkPass(DecString(784469776), 7, "")
                Me.Menu기타8.Visible = config.ChkPass(DecString(20210531162350), 8, "")
                Me.Menu기타9.Visible = config.ChkPass(DecString(765820615), 9, "")
                Me.Menu기타10.Visible = config.ChkPass(DecString(765822869), 10, "")
                ' Like the other image copies, this takes the bt종료 button's image as it is when
                ' the method runs. The icon is only copied when the Else branch executes, so in
                ' the reduced mode Menu기타10 keeps its previous image.
                Me.Menu기타10.Image = Me.bt종료.Image

            End If
            '' MainWork
        End If

    End Sub

#End Region

End Class
