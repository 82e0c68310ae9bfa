Imports System.Web
Imports System.Web.Services
Imports System.ServiceProcess
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.String
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Microsoft.Office
Imports Microsoft.Office.Core.MsoTriState
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel

Imports FarPoint.CalcEngine
Imports FarPoint.Win
Imports FarPoint


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relabels the main window's menus and toolbar from the arrays held by config and Initial, and
    ''' rebuilds two parallel string arrays on config: al전체메뉴 with each listed entry's text and
    ''' al전체메뉴_실행가능 with a tag for the same entry. Each menu group is gathered into its own
    ''' ArrayList field. config.MAINWORK decides which items go into each list, and items left out
    ''' are hidden, sometimes together with their separators. A loop per group then copies texts
    ''' from the matching Initial array by list position and appends one text and one tag per item.
    ''' The order of the groups here fixes each entry's index in both arrays, and the window menu
    ''' group is relabelled without being listed.
    ''' </summary>
    Private Sub F메뉴이름적용()
        ' When the top-menu pack is nonempty, indexes 0 through 7 are read, so it must then hold
        ' at least eight captions; an empty pack leaves the existing captions in place.
        If config.MainMenuTop언어팩.Length > 0 Then
            Menu판매.Text = config.MainMenuTop언어팩(0)
            Menu고객.Text = config.MainMenuTop언어팩(1)
            Menu재고.Text = config.MainMenuTop언어팩(2)
            Menu원장.Text = config.MainMenuTop언어팩(3)
            Menu어음.Text = config.MainMenuTop언어팩(4)
            Menu기타.Text = config.MainMenuTop언어팩(5)
            Menu창.Text = config.MainMenuTop언어팩(6)
            Menu열린창목록.Text = config.MainMenuTop언어팩(7)
        End If


        ' Toolbar captions and tooltips change only for these two language values; any other
        ' config.x언어 keeps the existing texts. Both arrays are read at indexes 0 through 17, so in
        ' these cases each needs at least eighteen entries.
        Select Case config.x언어
            Case "English", "日本語"
                bt전체입력.Text = config.MainMenuTop아이콘(0)
                bt매출.Text = config.MainMenuTop아이콘(1)
                bt매입.Text = config.MainMenuTop아이콘(2)
                bt견적.Text = config.MainMenuTop아이콘(3)
                bt거래처.Text = config.MainMenuTop아이콘(4)
                bt품목.Text = config.MainMenuTop아이콘(5)
                bt계산서.Text = config.MainMenuTop아이콘(6)
                bt거래장.Text = config.MainMenuTop아이콘(7)
                bt미수장.Text = config.MainMenuTop아이콘(8)
                bt품목장.Text = config.MainMenuTop아이콘(9)
                bt수불장.Text = config.MainMenuTop아이콘(10)
                bt환경.Text = config.MainMenuTop아이콘(11)
                bt일정.Text = config.MainMenuTop아이콘(12)
                bt메신저.Text = config.MainMenuTop아이콘(13)
                bt도움말.Text = config.MainMenuTop아이콘(14)
                bt백업.Text = config.MainMenuTop아이콘(15)
                bt충전.Text = config.MainMenuTop아이콘(16)
                bt종료.Text = config.MainMenuTop아이콘(17)

                bt전체입력.ToolTipText = config.MainMenuTop툴팁(0)
                bt매출.ToolTipText = config.MainMenuTop툴팁(1)
                bt매입.ToolTipText = config.MainMenuTop툴팁(2)
                bt견적.ToolTipText = config.MainMenuTop툴팁(3)
                bt거래처.ToolTipText = config.MainMenuTop툴팁(4)
                bt품목.ToolTipText = config.MainMenuTop툴팁(5)
                bt계산서.ToolTipText = config.MainMenuTop툴팁(6)
                bt거래장.ToolTipText = config.MainMenuTop툴팁(7)
                bt미수장.ToolTipText = config.MainMenuTop툴팁(8)
                bt품목장.ToolTipText = config.MainMenuTop툴팁(9)
                bt수불장.ToolTipText = config.MainMenuTop툴팁(10)
                bt환경.ToolTipText = config.MainMenuTop툴팁(11)
                bt일정.ToolTipText = config.MainMenuTop툴팁(12)
                bt메신저.ToolTipText = config.MainMenuTop툴팁(13)
                bt도움말.ToolTipText = config.MainMenuTop툴팁(14)
                bt백업.ToolTipText = config.MainMenuTop툴팁(15)
                bt충전.ToolTipText = config.MainMenuTop툴팁(16)
                bt종료.ToolTipText = config.MainMenuTop툴팁(17)
        End Select

        ' A ReDim with upper bound -1 leaves both arrays with no elements, so a repeated call
        ' rebuilds the list from nothing rather than following on from the previous run's entries.
        ReDim config.al전체메뉴(-1)
        ReDim config.al전체메뉴_실행가능(-1)
        ' New ArrayList instances are assigned on every call, so the group lists built below never
        ' carry items over from an earlier call.
        afia = New ArrayList
        afib = New ArrayList
        afic = New ArrayList
        afid = New ArrayList
        afie = New ArrayList
        afif = New ArrayList

        afig = New ArrayList
        afih = New ArrayList
        afii = New ArrayList
        afij = New ArrayList
        afik = New ArrayList
        afil = New ArrayList
        afim = New ArrayList
        afin = New ArrayList
        afio = New ArrayList
        afip = New ArrayList
        afiq = New ArrayList
        afir = New ArrayList
        afis = New ArrayList
        afit = New ArrayList
        afiu = New ArrayList
        afiv = New ArrayList
        afiw = New ArrayList
        afix = New ArrayList
        afiy = New ArrayList
        afiz = New ArrayList
        afja = New ArrayList
        afjb = New ArrayList


        ' In the Sales edition only items 1, 2, 8 and 9 of this group are listed, and the rest are
        ' hidden together with four separators. Every other MAINWORK value, ONLYONE included,
        ' lists all ten items.
        If config.MAINWORK = "Sales" Then
            afia.Add(Menu판매1)
            afia.Add(Menu판매2)
            Menu판매3.Visible = False
            Menu판매4.Visible = False
            Menu판매5.Visible = False
            Menu판매6.Visible = False
            Menu판매7.Visible = False
            afia.Add(Menu판매8)
            afia.Add(Menu판매9)
            Menu판매10.Visible = False
            ToolStripSeparator5.Visible = False
            ToolStripSeparator6.Visible = False
            ToolStripSeparator7.Visible = False
            ToolStripSeparator8.Visible = False

        Else
            afia.Add(Menu판매1)
            afia.Add(Menu판매2)
            afia.Add(Menu판매3)
            afia.Add(Menu판매4)
            afia.Add(Menu판매5)
            afia.Add(Menu판매6)
            afia.Add(Menu판매7)
            afia.Add(Menu판매8)
            afia.Add(Menu판매9)
            afia.Add(Menu판매10)

        End If

        Dim i As Integer
        ' Texts come from Initial.PANMENU by position in afia, not by the item's number. In the
        ' Sales edition Menu판매8 sits at index 2 and gets PANMENU(2), and Menu판매9 gets PANMENU(3).
        ' PANMENU must have at least afia.Count entries.
        For i = 0 To afia.Count - 1
            ' CallByName with vbLet assigns the Text property by late binding, because ArrayList
            ' returns each item as Object.
            CallByName(afia(i), "Text", vbLet, Initial.PANMENU(i))
            ' With MAINWORK set to ONLYONE every entry of this group is tagged 유틸리티; otherwise the
            ' tag depends on the one-based list position.
            If config.MAINWORK = "ONLYONE" Then
                util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            Else
                ' The test uses the position i + 1 in afia, so the same item can get a different
                ' tag per edition. In the full list Menu판매9 is at position 9 and gets an empty
                ' tag, but in the Sales edition it is at position 4 and gets 부가서비스.
                If (i + 1 = 1) _
                    Or (i + 1 = 2) _
                    Or (i + 1 = 3) _
                    Or (i + 1 = 5) _
                    Or (i + 1 = 6) _
                    Or (i + 1 = 7) _
                    Or (i + 1 = 9) Then

                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                End If
            End If
            ' Each iteration appends exactly one text and one tag, which keeps al전체메뉴 and
            ' al전체메뉴_실행가능 aligned index for index. Appending to only one of them would shift every
            ' later pairing.
            util.arrStrADD(config.al전체메뉴, Initial.PANMENU(i))
        Next i

        ' The Customer edition keeps items 1, 2, 7, 8 and 9 and hides items 3 through 6 with four
        ' separators.
        If config.MAINWORK = "Customer" Then
            afib.Add(Menu고객1)
            afib.Add(Menu고객2)
            Menu고객3.Visible = False
            Menu고객4.Visible = False
            Menu고객5.Visible = False
            Menu고객6.Visible = False
            afib.Add(Menu고객7)
            afib.Add(Menu고객8)
            afib.Add(Menu고객9)
            ToolStripSeparator9.Visible = False
            ToolStripSeparator10.Visible = False
            ToolStripSeparator11.Visible = False
            ToolStripSeparator12.Visible = False

        Else
            afib.Add(Menu고객1)
            afib.Add(Menu고객2)
            afib.Add(Menu고객3)
            afib.Add(Menu고객4)
            afib.Add(Menu고객5)
            afib.Add(Menu고객6)
            afib.Add(Menu고객7)
            afib.Add(Menu고객8)
            afib.Add(Menu고객9)

        End If
        For i = 0 To afib.Count - 1
            CallByName(afib(i), "Text", vbLet, Initial.MEMMENU(i))
            If config.MAINWORK = "ONLYONE" Then
                util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            Else
                ' Positions 5, 6 and 9 get an empty tag and all others get 부가서비스. With the
                ' five-item Customer list, only position 5, which is Menu고객9, gets the empty tag.
                If (i + 1 = 5) Or (i + 1 = 6) Or (i + 1 = 9) Then
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                End If

            End If

            util.arrStrADD(config.al전체메뉴, Initial.MEMMENU(i))
        Next i

        ' The Storehouse edition keeps items 1, 2, 3 and 6, so Menu재고6 sits at index 3 and reads
        ' JAJEMENU(3).
        If config.MAINWORK = "Storehouse" Then
            afic.Add(Menu재고1)
            afic.Add(Menu재고2)
            afic.Add(Menu재고3)
            Menu재고4.Visible = False
            Menu재고5.Visible = False
            afic.Add(Menu재고6)
            Menu재고7.Visible = False
            Menu재고8.Visible = False
            Menu재고9.Visible = False
            Menu재고10.Visible = False
            ToolStripSeparator13.Visible = False
            ToolStripSeparator14.Visible = False
            ToolStripSeparator15.Visible = False
            ToolStripSeparator16.Visible = False

        Else
            afic.Add(Menu재고1)
            afic.Add(Menu재고2)
            afic.Add(Menu재고3)
            afic.Add(Menu재고4)
            afic.Add(Menu재고5)
            afic.Add(Menu재고6)
            afic.Add(Menu재고7)
            afic.Add(Menu재고8)
            afic.Add(Menu재고9)
            afic.Add(Menu재고10)

        End If

        For i = 0 To afic.Count - 1
            CallByName(afic(i), "Text", vbLet, Initial.JAJEMENU(i))
            If config.MAINWORK = "ONLYONE" Then
                util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            Else
                ' Positions 3, 4, 9 and 10 get an empty tag. In the four-item Storehouse list,
                ' positions 3 and 4 are Menu재고3 and Menu재고6.
                If (i + 1 = 3) Or (i + 1 = 4) Or (i + 1 = 9) Or (i + 1 = 10) Then
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                End If

            End If
            util.arrStrADD(config.al전체메뉴, Initial.JAJEMENU(i))
        Next i

        ' The Ledger edition keeps items 1, 3, 5, 6, 7 and 8, so Menu원장3 reads WONMENU(1) and
        ' Menu원장8 reads WONMENU(5).
        If config.MAINWORK = "Ledger" Then
            afid.Add(Menu원장1)
            Menu원장2.Visible = False
            afid.Add(Menu원장3)
            Menu원장4.Visible = False
            afid.Add(Menu원장5)
            afid.Add(Menu원장6)
            afid.Add(Menu원장7)
            afid.Add(Menu원장8)
            Menu원장9.Visible = False
            Menu원장10.Visible = False
            ToolStripSeparator17.Visible = False
            ToolStripSeparator18.Visible = False
            ToolStripSeparator19.Visible = False
            ToolStripSeparator20.Visible = False

        Else
            afid.Add(Menu원장1)
            afid.Add(Menu원장2)
            afid.Add(Menu원장3)
            afid.Add(Menu원장4)
            afid.Add(Menu원장5)
            afid.Add(Menu원장6)
            afid.Add(Menu원장7)
            afid.Add(Menu원장8)
            afid.Add(Menu원장9)
            afid.Add(Menu원장10)


        End If
        For i = 0 To afid.Count - 1
            CallByName(afid(i), "Text", vbLet, Initial.WONMENU(i))
            If config.MAINWORK = "ONLYONE" Then
                util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            Else
                ' Empty tags go to positions 2, 5, 9 and 10. In the six-item Ledger list these are
                ' Menu원장3 and Menu원장7.
                If (i + 1 = 2) Or (i + 1 = 5) Or (i + 1 = 9) Or (i + 1 = 10) Then
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
                Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                End If

            End If

            util.arrStrADD(config.al전체메뉴, Initial.WONMENU(i))
        Next i


        ' The Menu어음 group has no edition rule. All six items are always listed, and each is
        ' tagged 부가서비스 even under ONLYONE.
        afie.Add(Menu어음1)
        afie.Add(Menu어음2)
        afie.Add(Menu어음3)
        afie.Add(Menu어음4)
        afie.Add(Menu어음5)
        afie.Add(Menu어음6)


        For i = 0 To afie.Count - 1
            CallByName(afie(i), "Text", vbLet, Initial.EMMENU(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.EMMENU(i))
        Next i


        ' All ten Menu기타 items are always listed and tagged 유틸리티, whatever MAINWORK holds.
        afif.Add(Menu기타1)
        afif.Add(Menu기타2)
        afif.Add(Menu기타3)
        afif.Add(Menu기타4)
        afif.Add(Menu기타5)
        afif.Add(Menu기타6)
        afif.Add(Menu기타7)
        afif.Add(Menu기타8)
        afif.Add(Menu기타9)
        afif.Add(Menu기타10)

        For i = 0 To afif.Count - 1
            CallByName(afif(i), "Text", vbLet, Initial.UTILMENU(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            util.arrStrADD(config.al전체메뉴, Initial.UTILMENU(i))
        Next i


        ' The window menu items get their texts from Initial.창MENU. Unlike every other group, they
        ' add nothing to al전체메뉴 or al전체메뉴_실행가능, so they take no index there.
        afja.Add(win맨위로정렬기본크기)
        afja.Add(win계단식정렬기본크기)
        afja.Add(win계단식정렬)
        afja.Add(Menu수직)
        afja.Add(Menu수평)
        afja.Add(win모든창닫기)
        afja.Add(win모든창보기)
        afja.Add(win모든창감추기)
        afja.Add(win모든창초기화)
        afja.Add(ToolStripMenuItem6)
        afja.Add(Menu아이콘)
        afja.Add(ctm쪽지관리)
        afja.Add(ToolStripMenuItem8)
        afja.Add(ctm날씨와환율)
        afja.Add(Menu도움말)
        For i = 0 To afja.Count - 1
            CallByName(afja(i), "Text", vbLet, Initial.창MENU(i))
        Next i

        ' All 23 items under Menu판매1 are always listed with SUB거래명세표 texts and the 부가서비스 tag.
        afig.Add(Menu판매1_1)
        afig.Add(Menu판매1_2)
        afig.Add(Menu판매1_3)
        afig.Add(Menu판매1_4)
        afig.Add(Menu판매1_5)
        afig.Add(Menu판매1_6)
        afig.Add(Menu판매1_7)
        afig.Add(Menu판매1_8)
        afig.Add(Menu판매1_9)
        afig.Add(Menu판매1_10)
        afig.Add(Menu판매1_11)
        afig.Add(Menu판매1_12)
        afig.Add(Menu판매1_13)
        afig.Add(Menu판매1_14)
        afig.Add(Menu판매1_15)
        afig.Add(Menu판매1_16)
        afig.Add(Menu판매1_17)
        afig.Add(Menu판매1_18)
        afig.Add(Menu판매1_19)
        afig.Add(Menu판매1_20)
        afig.Add(Menu판매1_21)
        afig.Add(Menu판매1_22)
        afig.Add(Menu판매1_23)

        For i = 0 To afig.Count - 1
            CallByName(afig(i), "Text", vbLet, Initial.SUB거래명세표(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB거래명세표(i))
        Next i

        ' Menu판매2_1 is listed in every edition, while ONLYSALES hides the other four items of this
        ' submenu.
        afih.Add(Menu판매2_1)

        If config.MAINWORK = "ONLYSALES" Then
            Menu판매2_2.Visible = False
            Menu판매2_3.Visible = False
            Menu판매2_4.Visible = False
            Menu판매2_5.Visible = False
        Else
            afih.Add(Menu판매2_2)
            afih.Add(Menu판매2_3)
            afih.Add(Menu판매2_4)
            afih.Add(Menu판매2_5)
        End If

        ' afih holds one item under ONLYSALES and five otherwise, so SUB전표입력 is read at index 0
        ' only, or at 0 through 4.
        For i = 0 To afih.Count - 1
            CallByName(afih(i), "Text", vbLet, Initial.SUB전표입력(i))

            ' This is the only group whose entries are tagged 실행가능.
            util.arrStrADD(config.al전체메뉴_실행가능, "실행가능")

            util.arrStrADD(config.al전체메뉴, Initial.SUB전표입력(i))
        Next i

        ' Under ONLYSALES afii stays empty, so the loop below runs zero times and Menu판매3_1
        ' through Menu판매3_5 keep their current text and visibility.
        If config.MAINWORK = "ONLYSALES" Then
        Else
            afii.Add(Menu판매3_1)
            afii.Add(Menu판매3_2)
            afii.Add(Menu판매3_3)
            afii.Add(Menu판매3_4)
            afii.Add(Menu판매3_5)
        End If

        For i = 0 To afii.Count - 1
            CallByName(afii(i), "Text", vbLet, Initial.SUB세금계산서(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB세금계산서(i))
        Next i

        ' The submenus under Menu판매5, Menu판매6 and Menu판매7 are labelled and listed only outside
        ' ONLYSALES, because their loops sit inside this branch.
        If config.MAINWORK = "ONLYSALES" Then
        Else
            afij.Add(Menu판매5_1)
            afij.Add(Menu판매5_2)
            afij.Add(Menu판매5_3)
            afij.Add(Menu판매5_4)
            afij.Add(Menu판매5_5)
            afij.Add(Menu판매5_6)
            afij.Add(Menu판매5_7)
            afij.Add(Menu판매5_8)
            afij.Add(Menu판매5_9)
            For i = 0 To afij.Count - 1
                CallByName(afij(i), "Text", vbLet, Initial.SUB판매현황(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB판매현황(i))
            Next i

            afik.Add(Menu판매6_1)
            afik.Add(Menu판매6_2)
            afik.Add(Menu판매6_3)
            For i = 0 To afik.Count - 1
                CallByName(afik(i), "Text", vbLet, Initial.SUB순위표(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB순위표(i))
            Next i

            afil.Add(Menu판매7_1)
            afil.Add(Menu판매7_2)
            afil.Add(Menu판매7_3)
            afil.Add(Menu판매7_4)
            afil.Add(Menu판매7_5)
            afil.Add(Menu판매7_6)
            afil.Add(Menu판매7_7)
            afil.Add(Menu판매7_8)
            For i = 0 To afil.Count - 1
                CallByName(afil(i), "Text", vbLet, Initial.SUB일보월보(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB일보월보(i))
            Next i
        End If


        ' In the Customer edition items 1, 3 and 6 of this submenu stay and read SUB회계장부(0)
        ' through (2); the other eleven are hidden.
        If config.MAINWORK = "Customer" Then
            afim.Add(Menu판매9_1)
            Menu판매9_2.Visible = False
            afim.Add(Menu판매9_3)
            Menu판매9_4.Visible = False
            Menu판매9_5.Visible = False
            afim.Add(Menu판매9_6)
            Menu판매9_7.Visible = False
            Menu판매9_8.Visible = False
            Menu판매9_9.Visible = False
            Menu판매9_10.Visible = False
            Menu판매9_11.Visible = False
            Menu판매9_12.Visible = False
            Menu판매9_13.Visible = False
            Menu판매9_14.Visible = False

        Else
            afim.Add(Menu판매9_1)
            afim.Add(Menu판매9_2)
            afim.Add(Menu판매9_3)
            afim.Add(Menu판매9_4)
            afim.Add(Menu판매9_5)
            afim.Add(Menu판매9_6)
            afim.Add(Menu판매9_7)
            afim.Add(Menu판매9_8)
            afim.Add(Menu판매9_9)
            afim.Add(Menu판매9_10)
            afim.Add(Menu판매9_11)
            afim.Add(Menu판매9_12)
            afim.Add(Menu판매9_13)
            afim.Add(Menu판매9_14)

        End If

        For i = 0 To afim.Count - 1
            CallByName(afim(i), "Text", vbLet, Initial.SUB회계장부(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB회계장부(i))
        Next i

        ' The submenus under Menu고객5 and Menu고객6 are skipped entirely in the Storehouse edition,
        ' so they add no entries there.
        If config.MAINWORK = "Storehouse" Then
        Else
            afin.Add(Menu고객5_1)
            afin.Add(Menu고객5_2)
            afin.Add(Menu고객5_3)
            afin.Add(Menu고객5_4)
            For i = 0 To afin.Count - 1
                CallByName(afin(i), "Text", vbLet, Initial.SUB영업실적(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업실적(i))
            Next i

            afio.Add(Menu고객6_1)
            afio.Add(Menu고객6_2)
            afio.Add(Menu고객6_3)
            afio.Add(Menu고객6_4)
            For i = 0 To afio.Count - 1
                CallByName(afio(i), "Text", vbLet, Initial.SUB영업원장(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업원장(i))
            Next i

        End If


        ' The first two items are always listed, and only ONLYCUSTOMER hides Menu고객9_3.
        afip.Add(Menu고객9_1)
        afip.Add(Menu고객9_2)
        If config.MAINWORK = "ONLYCUSTOMER" Then
            Menu고객9_3.Visible = False
        Else
            afip.Add(Menu고객9_3)
        End If

        For i = 0 To afip.Count - 1
            CallByName(afip(i), "Text", vbLet, Initial.SUB라벨(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB라벨(i))
        Next i


        afiq.Add(Menu재고3_1)
        afiq.Add(Menu재고3_2)
        ' ONLYSTOREHOUSE keeps the first two items of this submenu and hides the other three.
        If config.MAINWORK = "ONLYSTOREHOUSE" Then
            Menu재고3_3.Visible = False
            Menu재고3_4.Visible = False
            Menu재고3_5.Visible = False
        Else
            afiq.Add(Menu재고3_3)
            afiq.Add(Menu재고3_4)
            afiq.Add(Menu재고3_5)
        End If


        For i = 0 To afiq.Count - 1
            CallByName(afiq(i), "Text", vbLet, Initial.SUB재고보고서(i))

            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB재고보고서(i))
        Next i


        ' Outside ONLYSTOREHOUSE this branch lists four more submenus. Because afiu holds the
        ' Menu원장2 items, that ledger submenu also depends on this edition value.
        If config.MAINWORK = "ONLYSTOREHOUSE" Then
        Else
            afir.Add(Menu재고4_1)
            afir.Add(Menu재고4_2)
            afir.Add(Menu재고4_3)
            afir.Add(Menu재고4_4)
            For i = 0 To afir.Count - 1
                CallByName(afir(i), "Text", vbLet, Initial.SUB재고조사서(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB재고조사서(i))
            Next i

            afis.Add(Menu재고9_1)
            afis.Add(Menu재고9_2)

            For i = 0 To afis.Count - 1
                CallByName(afis(i), "Text", vbLet, Initial.SUB소요량(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB소요량(i))
            Next i

            afit.Add(Menu재고10_1)
            afit.Add(Menu재고10_2)

            For i = 0 To afit.Count - 1
                CallByName(afit(i), "Text", vbLet, Initial.SUB지점(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB지점(i))
            Next i
            afiu.Add(Menu원장2_1)
            afiu.Add(Menu원장2_2)
            afiu.Add(Menu원장2_3)
            afiu.Add(Menu원장2_4)
            afiu.Add(Menu원장2_5)
            For i = 0 To afiu.Count - 1
                CallByName(afiu(i), "Text", vbLet, Initial.SUB복수거래원장(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB복수거래원장(i))
            Next i
        End If

        afiv.Add(Menu원장5_1)
        ' ONLYLEDGER keeps only Menu원장5_1 in this submenu and hides the other four.
        If config.MAINWORK = "ONLYLEDGER" Then
            Menu원장5_2.Visible = False
            Menu원장5_3.Visible = False
            Menu원장5_4.Visible = False
            Menu원장5_5.Visible = False
        Else
            afiv.Add(Menu원장5_2)
            afiv.Add(Menu원장5_3)
            afiv.Add(Menu원장5_4)
            afiv.Add(Menu원장5_5)
        End If
        For i = 0 To afiv.Count - 1
            CallByName(afiv(i), "Text", vbLet, Initial.SUB부가세원장(i))

            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB부가세원장(i))
        Next i

        ' The submenus under Menu원장9 and Menu원장10 are labelled and listed only outside ONLYLEDGER.
        If config.MAINWORK = "ONLYLEDGER" Then
        Else
            afiw.Add(Menu원장9_1)
            afiw.Add(Menu원장9_2)

            For i = 0 To afiw.Count - 1
                CallByName(afiw(i), "Text", vbLet, Initial.SUB발주관리(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB발주관리(i))
            Next i

            afix.Add(Menu원장10_1)
            afix.Add(Menu원장10_2)
            For i = 0 To afix.Count - 1
                CallByName(afix(i), "Text", vbLet, Initial.SUB수주관리(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB수주관리(i))
            Next i
        End If


        ' The sixteen Menu기타5 items are always listed with aCfgMenu texts and tagged 유틸리티.
        afiy.Add(Menu기타5_1)
        afiy.Add(Menu기타5_2)
        afiy.Add(Menu기타5_3)
        afiy.Add(Menu기타5_4)
        afiy.Add(Menu기타5_5)
        afiy.Add(Menu기타5_6)
        afiy.Add(Menu기타5_7)
        afiy.Add(Menu기타5_8)
        afiy.Add(Menu기타5_9)
        afiy.Add(Menu기타5_10)
        afiy.Add(Menu기타5_11)
        afiy.Add(Menu기타5_12)
        afiy.Add(Menu기타5_13)
        afiy.Add(Menu기타5_14)
        afiy.Add(Menu기타5_15)
        afiy.Add(Menu기타5_16)



        For i = 0 To afiy.Count - 1
            CallByName(afiy(i), "Text", vbLet, Initial.aCfgMenu(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            util.arrStrADD(config.al전체메뉴, Initial.aCfgMenu(i))
        Next i

        afiz.Add(Menu기타6_1)
        afiz.Add(Menu기타6_2)
        afiz.Add(Menu기타6_3)
        afiz.Add(Menu기타6_4)
        afiz.Add(Menu기타6_5)
        afiz.Add(Menu기타6_6)
        afiz.Add(Menu기타6_7)
        afiz.Add(Menu기타6_8)
        afiz.Add(Menu기타6_9)
        afiz.Add(Menu기타6_10)
        afiz.Add(Menu기타6_11)
        afiz.Add(Menu기타6_12)
        afiz.Add(Menu기타6_13)
        afiz.Add(Menu기타6_14)
        afiz.Add(Menu기타6_15)
        afiz.Add(Menu기타6_16)
        afiz.Add(Menu기타6_17)
        afiz.Add(Menu기타6_18)
        afiz.Add(Menu기타6_19)
        afiz.Add(Menu기타6_20)
        afiz.Add(Menu기타6_21)
        afiz.Add(Menu기타6_22)
        afiz.Add(Menu기타6_23)
        afiz.Add(Menu기타6_24)
        afiz.Add(Menu기타6_25)
        afiz.Add(Menu기타6_26)
        afiz.Add(Menu기타6_27)
        afiz.Add(Menu기타6_28)
        afiz.Add(Menu기타6_29)
        afiz.Add(Menu기타6_30)
        afiz.Add(Menu기타6_31)
        afiz.Add(Menu기타6_32)
        afiz.Add(Menu기타6_33)

        For i = 0 To afiz.Count - 1
            CallByName(afiz(i), "Text", vbLet, Initial.aFileMenu(i))

            ' Tags follow the one-based position: listed positions get 유틸리티 and the rest get an
            ' empty tag. Menu기타6_3, at i = 2 and position 3, gets an empty tag, while Menu기타6_4
            ' gets 유틸리티. Reordering the items above changes which entries count as utilities.
            Select Case i + 1
                Case 1, 2, 4, 5, 6, 7, 8, _
                11, 12, 13, 16, 19, 21, 25, _
                27, 28, 31, 32, 33
                    util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")

                Case Else
                    util.arrStrADD(config.al전체메뉴_실행가능, "")
            End Select
            util.arrStrADD(config.al전체메뉴, Initial.aFileMenu(i))
        Next i

        ' Entries from config.a특수서비스Menu are appended last and have no menu item behind them; each
        ' is tagged 부가서비스. An empty array adds nothing.
        For i = 0 To config.a특수서비스Menu.Length - 1
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, config.a특수서비스Menu(i))
        Next i

    End Sub


End Class
