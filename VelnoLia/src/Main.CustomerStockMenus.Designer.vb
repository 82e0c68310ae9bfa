Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents Menu판매9_9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imglst추억 As System.Windows.Forms.ImageList
    Friend WithEvents Menu고객3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객5_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객5_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객5_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객5_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객6_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객6_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객6_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객6_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객9_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객9_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu고객9_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고3_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고3_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고3_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고3_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고3_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고4_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu재고4_2 As System.Windows.Forms.ToolStripMenuItem
End Class
