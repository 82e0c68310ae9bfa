Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents Menu어음4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고4_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents Menu고객 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu원장 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu어음 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu아이콘 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu수직 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu수평 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win모든창닫기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win1024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win모든창보기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win모든창감추기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win모든창초기화 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win계단식정렬 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win계단식정렬기본크기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu창 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu열린창목록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win맨위로정렬기본크기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tm_100ms As System.Windows.Forms.Timer
    Public WithEvents Menu판매 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매1_19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매1_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu사용회사 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_18 As System.Windows.Forms.ToolStripMenuItem
End Class
