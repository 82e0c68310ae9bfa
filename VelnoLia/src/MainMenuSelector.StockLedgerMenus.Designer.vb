Partial Class MainMenuSelector
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "
    Friend WithEvents Menu고객6_4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar2_6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객7 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar2_8 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객9_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객9_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu고객9_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar3_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고3_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고3_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고3_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고3_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고3_5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고4_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고4_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고4_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고4_4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar3_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar3_7 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고8 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고9_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고9_2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar3_9 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고10 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고10_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu재고10_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장2_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장2_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장2_3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장2_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장2_5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar4_2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBar4_4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장5_1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu원장5_2 As System.Windows.Forms.MenuItem
#End Region

End Class
