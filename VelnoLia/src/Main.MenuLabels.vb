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
        al판매메뉴 = New ArrayList
        al고객메뉴 = New ArrayList
        al재고메뉴 = New ArrayList
        al원장메뉴 = New ArrayList
        al어음메뉴 = New ArrayList
        al기타메뉴 = New ArrayList

        al거래명세표메뉴 = New ArrayList
        al전표입력메뉴 = New ArrayList
        al세금계산서메뉴 = New ArrayList
        al판매현황메뉴 = New ArrayList
        al순위표메뉴 = New ArrayList
        al일보월보메뉴 = New ArrayList
        al회계장부메뉴 = New ArrayList
        al영업실적메뉴 = New ArrayList
        al영업원장메뉴 = New ArrayList
        al라벨메뉴 = New ArrayList
        al재고보고서메뉴 = New ArrayList
        al재고조사서메뉴 = New ArrayList
        al소요량메뉴 = New ArrayList
        al지점메뉴 = New ArrayList
        al복수거래원장메뉴 = New ArrayList
        al부가세원장메뉴 = New ArrayList
        al발주관리메뉴 = New ArrayList
        al수주관리메뉴 = New ArrayList
        al환경설정메뉴 = New ArrayList
        al파일메뉴 = New ArrayList
        al창메뉴 = New ArrayList
        afjb = New ArrayList


        ' In the Sales edition only items 1, 2, 8 and 9 of this group are listed, and the rest are
        ' hidden together with four separators. Every other MAINWORK value, ONLYONE included,
        ' lists all ten items.
        If config.MAINWORK = "Sales" Then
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
            ToolStripSeparator5.Visible = False
            ToolStripSeparator6.Visible = False
            ToolStripSeparator7.Visible = False
            ToolStripSeparator8.Visible = False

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

        Dim i As Integer
        ' Texts come from Initial.PANMENU by position in al판매메뉴, not by the item's number. In the
        ' Sales edition Menu판매8 sits at index 2 and gets PANMENU(2), and Menu판매9 gets PANMENU(3).
        ' PANMENU must have at least al판매메뉴.Count entries.
        For i = 0 To al판매메뉴.Count - 1
            ' CallByName with vbLet assigns the Text property by late binding, because ArrayList
            ' returns each item as Object.
            CallByName(al판매메뉴(i), "Text", vbLet, Initial.PANMENU(i))
            ' With MAINWORK set to ONLYONE every entry of this group is tagged 유틸리티; otherwise the
            ' tag depends on the one-based list position.
            If config.MAINWORK = "ONLYONE" Then
                util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            Else
                ' The test uses the position i + 1 in al판매메뉴, so the same item can get a different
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
            al고객메뉴.Add(Menu고객1)
            al고객메뉴.Add(Menu고객2)
            Menu고객3.Visible = False
            Menu고객4.Visible = False
            Menu고객5.Visible = False
            Menu고객6.Visible = False
            al고객메뉴.Add(Menu고객7)
            al고객메뉴.Add(Menu고객8)
            al고객메뉴.Add(Menu고객9)
            ToolStripSeparator9.Visible = False
            ToolStripSeparator10.Visible = False
            ToolStripSeparator11.Visible = False
            ToolStripSeparator12.Visible = False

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
            CallByName(al고객메뉴(i), "Text", vbLet, Initial.MEMMENU(i))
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
            ToolStripSeparator13.Visible = False
            ToolStripSeparator14.Visible = False
            ToolStripSeparator15.Visible = False
            ToolStripSeparator16.Visible = False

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
            CallByName(al재고메뉴(i), "Text", vbLet, Initial.JAJEMENU(i))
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
            ToolStripSeparator17.Visible = False
            ToolStripSeparator18.Visible = False
            ToolStripSeparator19.Visible = False
            ToolStripSeparator20.Visible = False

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
            CallByName(al원장메뉴(i), "Text", vbLet, Initial.WONMENU(i))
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
        al어음메뉴.Add(Menu어음1)
        al어음메뉴.Add(Menu어음2)
        al어음메뉴.Add(Menu어음3)
        al어음메뉴.Add(Menu어음4)
        al어음메뉴.Add(Menu어음5)
        al어음메뉴.Add(Menu어음6)


        For i = 0 To al어음메뉴.Count - 1
            CallByName(al어음메뉴(i), "Text", vbLet, Initial.EMMENU(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.EMMENU(i))
        Next i


        ' All ten Menu기타 items are always listed and tagged 유틸리티, whatever MAINWORK holds.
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
            CallByName(al기타메뉴(i), "Text", vbLet, Initial.UTILMENU(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            util.arrStrADD(config.al전체메뉴, Initial.UTILMENU(i))
        Next i


        ' The window menu items get their texts from Initial.창MENU. Unlike every other group, they
        ' add nothing to al전체메뉴 or al전체메뉴_실행가능, so they take no index there.
        al창메뉴.Add(win맨위로정렬기본크기)
        al창메뉴.Add(win계단식정렬기본크기)
        al창메뉴.Add(win계단식정렬)
        al창메뉴.Add(Menu수직)
        al창메뉴.Add(Menu수평)
        al창메뉴.Add(win모든창닫기)
        al창메뉴.Add(win모든창보기)
        al창메뉴.Add(win모든창감추기)
        al창메뉴.Add(win모든창초기화)
        al창메뉴.Add(ToolStripMenuItem6)
        al창메뉴.Add(Menu아이콘)
        al창메뉴.Add(ctm쪽지관리)
        al창메뉴.Add(ToolStripMenuItem8)
        al창메뉴.Add(ctm날씨와환율)
        al창메뉴.Add(Menu도움말)
        For i = 0 To al창메뉴.Count - 1
            CallByName(al창메뉴(i), "Text", vbLet, Initial.창MENU(i))
        Next i

        ' All 23 items under Menu판매1 are always listed with SUB거래명세표 texts and the 부가서비스 tag.
        al거래명세표메뉴.Add(Menu판매1_1)
        al거래명세표메뉴.Add(Menu판매1_2)
        al거래명세표메뉴.Add(Menu판매1_3)
        al거래명세표메뉴.Add(Menu판매1_4)
        al거래명세표메뉴.Add(Menu판매1_5)
        al거래명세표메뉴.Add(Menu판매1_6)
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

        For i = 0 To al거래명세표메뉴.Count - 1
            CallByName(al거래명세표메뉴(i), "Text", vbLet, Initial.SUB거래명세표(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB거래명세표(i))
        Next i

        ' Menu판매2_1 is listed in every edition, while ONLYSALES hides the other four items of this
        ' submenu.
        al전표입력메뉴.Add(Menu판매2_1)

        If config.MAINWORK = "ONLYSALES" Then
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

        ' al전표입력메뉴 holds one item under ONLYSALES and five otherwise, so SUB전표입력 is read at index 0
        ' only, or at 0 through 4.
        For i = 0 To al전표입력메뉴.Count - 1
            CallByName(al전표입력메뉴(i), "Text", vbLet, Initial.SUB전표입력(i))

            ' This is the only group whose entries are tagged 실행가능.
            util.arrStrADD(config.al전체메뉴_실행가능, "실행가능")

            util.arrStrADD(config.al전체메뉴, Initial.SUB전표입력(i))
        Next i

        ' Under ONLYSALES al세금계산서메뉴 stays empty, so the loop below runs zero times and Menu판매3_1
        ' through Menu판매3_5 keep their current text and visibility.
        If config.MAINWORK = "ONLYSALES" Then
        Else
            al세금계산서메뉴.Add(Menu판매3_1)
            al세금계산서메뉴.Add(Menu판매3_2)
            al세금계산서메뉴.Add(Menu판매3_3)
            al세금계산서메뉴.Add(Menu판매3_4)
            al세금계산서메뉴.Add(Menu판매3_5)
        End If

        For i = 0 To al세금계산서메뉴.Count - 1
            CallByName(al세금계산서메뉴(i), "Text", vbLet, Initial.SUB세금계산서(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB세금계산서(i))
        Next i

        ' The submenus under Menu판매5, Menu판매6 and Menu판매7 are labelled and listed only outside
        ' ONLYSALES, because their loops sit inside this branch.
        If config.MAINWORK = "ONLYSALES" Then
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
                CallByName(al판매현황메뉴(i), "Text", vbLet, Initial.SUB판매현황(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB판매현황(i))
            Next i

            al순위표메뉴.Add(Menu판매6_1)
            al순위표메뉴.Add(Menu판매6_2)
            al순위표메뉴.Add(Menu판매6_3)
            For i = 0 To al순위표메뉴.Count - 1
                CallByName(al순위표메뉴(i), "Text", vbLet, Initial.SUB순위표(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB순위표(i))
            Next i

            al일보월보메뉴.Add(Menu판매7_1)
            al일보월보메뉴.Add(Menu판매7_2)
            al일보월보메뉴.Add(Menu판매7_3)
            al일보월보메뉴.Add(Menu판매7_4)
            al일보월보메뉴.Add(Menu판매7_5)
            al일보월보메뉴.Add(Menu판매7_6)
            al일보월보메뉴.Add(Menu판매7_7)
            al일보월보메뉴.Add(Menu판매7_8)
            For i = 0 To al일보월보메뉴.Count - 1
                CallByName(al일보월보메뉴(i), "Text", vbLet, Initial.SUB일보월보(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB일보월보(i))
            Next i
        End If


        ' In the Customer edition items 1, 3 and 6 of this submenu stay and read SUB회계장부(0)
        ' through (2); the other eleven are hidden.
        If config.MAINWORK = "Customer" Then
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
            CallByName(al회계장부메뉴(i), "Text", vbLet, Initial.SUB회계장부(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB회계장부(i))
        Next i

        ' The submenus under Menu고객5 and Menu고객6 are skipped entirely in the Storehouse edition,
        ' so they add no entries there.
        If config.MAINWORK = "Storehouse" Then
        Else
            al영업실적메뉴.Add(Menu고객5_1)
            al영업실적메뉴.Add(Menu고객5_2)
            al영업실적메뉴.Add(Menu고객5_3)
            al영업실적메뉴.Add(Menu고객5_4)
            For i = 0 To al영업실적메뉴.Count - 1
                CallByName(al영업실적메뉴(i), "Text", vbLet, Initial.SUB영업실적(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업실적(i))
            Next i

            al영업원장메뉴.Add(Menu고객6_1)
            al영업원장메뉴.Add(Menu고객6_2)
            al영업원장메뉴.Add(Menu고객6_3)
            al영업원장메뉴.Add(Menu고객6_4)
            For i = 0 To al영업원장메뉴.Count - 1
                CallByName(al영업원장메뉴(i), "Text", vbLet, Initial.SUB영업원장(i))
                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB영업원장(i))
            Next i

        End If


        ' The first two items are always listed, and only ONLYCUSTOMER hides Menu고객9_3.
        al라벨메뉴.Add(Menu고객9_1)
        al라벨메뉴.Add(Menu고객9_2)
        If config.MAINWORK = "ONLYCUSTOMER" Then
            Menu고객9_3.Visible = False
        Else
            al라벨메뉴.Add(Menu고객9_3)
        End If

        For i = 0 To al라벨메뉴.Count - 1
            CallByName(al라벨메뉴(i), "Text", vbLet, Initial.SUB라벨(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB라벨(i))
        Next i


        al재고보고서메뉴.Add(Menu재고3_1)
        al재고보고서메뉴.Add(Menu재고3_2)
        ' ONLYSTOREHOUSE keeps the first two items of this submenu and hides the other three.
        If config.MAINWORK = "ONLYSTOREHOUSE" Then
            Menu재고3_3.Visible = False
            Menu재고3_4.Visible = False
            Menu재고3_5.Visible = False
        Else
            al재고보고서메뉴.Add(Menu재고3_3)
            al재고보고서메뉴.Add(Menu재고3_4)
            al재고보고서메뉴.Add(Menu재고3_5)
        End If


        For i = 0 To al재고보고서메뉴.Count - 1
            CallByName(al재고보고서메뉴(i), "Text", vbLet, Initial.SUB재고보고서(i))

            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB재고보고서(i))
        Next i


        ' Outside ONLYSTOREHOUSE this branch lists four more submenus. Because al복수거래원장메뉴 holds the
        ' Menu원장2 items, that ledger submenu also depends on this edition value.
        If config.MAINWORK = "ONLYSTOREHOUSE" Then
        Else
            al재고조사서메뉴.Add(Menu재고4_1)
            al재고조사서메뉴.Add(Menu재고4_2)
            al재고조사서메뉴.Add(Menu재고4_3)
            al재고조사서메뉴.Add(Menu재고4_4)
            For i = 0 To al재고조사서메뉴.Count - 1
                CallByName(al재고조사서메뉴(i), "Text", vbLet, Initial.SUB재고조사서(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB재고조사서(i))
            Next i

            al소요량메뉴.Add(Menu재고9_1)
            al소요량메뉴.Add(Menu재고9_2)

            For i = 0 To al소요량메뉴.Count - 1
                CallByName(al소요량메뉴(i), "Text", vbLet, Initial.SUB소요량(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB소요량(i))
            Next i

            al지점메뉴.Add(Menu재고10_1)
            al지점메뉴.Add(Menu재고10_2)

            For i = 0 To al지점메뉴.Count - 1
                CallByName(al지점메뉴(i), "Text", vbLet, Initial.SUB지점(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB지점(i))
            Next i
            al복수거래원장메뉴.Add(Menu원장2_1)
            al복수거래원장메뉴.Add(Menu원장2_2)
            al복수거래원장메뉴.Add(Menu원장2_3)
            al복수거래원장메뉴.Add(Menu원장2_4)
            al복수거래원장메뉴.Add(Menu원장2_5)
            For i = 0 To al복수거래원장메뉴.Count - 1
                CallByName(al복수거래원장메뉴(i), "Text", vbLet, Initial.SUB복수거래원장(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB복수거래원장(i))
            Next i
        End If

        al부가세원장메뉴.Add(Menu원장5_1)
        ' ONLYLEDGER keeps only Menu원장5_1 in this submenu and hides the other four.
        If config.MAINWORK = "ONLYLEDGER" Then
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
            CallByName(al부가세원장메뉴(i), "Text", vbLet, Initial.SUB부가세원장(i))

            util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
            util.arrStrADD(config.al전체메뉴, Initial.SUB부가세원장(i))
        Next i

        ' The submenus under Menu원장9 and Menu원장10 are labelled and listed only outside ONLYLEDGER.
        If config.MAINWORK = "ONLYLEDGER" Then
        Else
            al발주관리메뉴.Add(Menu원장9_1)
            al발주관리메뉴.Add(Menu원장9_2)

            For i = 0 To al발주관리메뉴.Count - 1
                CallByName(al발주관리메뉴(i), "Text", vbLet, Initial.SUB발주관리(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB발주관리(i))
            Next i

            al수주관리메뉴.Add(Menu원장10_1)
            al수주관리메뉴.Add(Menu원장10_2)
            For i = 0 To al수주관리메뉴.Count - 1
                CallByName(al수주관리메뉴(i), "Text", vbLet, Initial.SUB수주관리(i))

                util.arrStrADD(config.al전체메뉴_실행가능, "부가서비스")
                util.arrStrADD(config.al전체메뉴, Initial.SUB수주관리(i))
            Next i
        End If


        ' The sixteen Menu기타5 items are always listed with aCfgMenu texts and tagged 유틸리티.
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
            CallByName(al환경설정메뉴(i), "Text", vbLet, Initial.aCfgMenu(i))
            util.arrStrADD(config.al전체메뉴_실행가능, "유틸리티")
            util.arrStrADD(config.al전체메뉴, Initial.aCfgMenu(i))
        Next i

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
            CallByName(al파일메뉴(i), "Text", vbLet, Initial.aFileMenu(i))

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
