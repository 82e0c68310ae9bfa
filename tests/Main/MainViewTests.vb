Imports VelnoLia

''' <summary>
''' Main, the menu window, made the way LOGO2015 makes it once the licence check has passed:
''' Initial.PUBARRAY fills the menu lists, then New Main builds the view and labels its items. A
''' menu item's Text is the command its Click handler hands to MainMenuSender, and
''' MainMenuExcuterGO finds that command by its position in the Initial list of its group.
''' </summary>
Public Class MainViewTests

    <Fact>
    Public Sub 메뉴항목마다_MainMenuExcuter가_화면으로_잇는_명령이_달린다()
        Initial.PUBARRAY()
        Using f As New Main
            ' Position 4 of PANMENU opens GURMAN, position 1 of MEMMENU BIWON, of JAJEMENU JEGOINQR,
            ' of WONMENU ITEMWON, of EMMENU XCARD, of UTILMENU SMSimg, position 2 of SUB순위표 DEPART.
            Assert.Equal(3, StrASCAN(Initial.PANMENU, f.Menu판매4.Text))
            Assert.Equal(0, StrASCAN(Initial.MEMMENU, f.Menu고객1.Text))
            Assert.Equal(0, StrASCAN(Initial.JAJEMENU, f.Menu재고1.Text))
            Assert.Equal(0, StrASCAN(Initial.WONMENU, f.Menu원장1.Text))
            Assert.Equal(0, StrASCAN(Initial.EMMENU, f.Menu어음1.Text))
            Assert.Equal(0, StrASCAN(Initial.UTILMENU, f.Menu기타1.Text))
            Assert.Equal(1, StrASCAN(Initial.SUB순위표, f.Menu판매6_2.Text))

            ' Each item hangs under the group its name gives it.
            Assert.Same(f.Menu판매, f.Menu판매4.OwnerItem)
            Assert.Same(f.Menu판매6, f.Menu판매6_2.OwnerItem)
            Assert.Same(f.Menu판매, f.Menu판매6.OwnerItem)
            Assert.Same(f.Menu기타5_4, f.ctm계정과목변경.OwnerItem)
        End Using
    End Sub

End Class
