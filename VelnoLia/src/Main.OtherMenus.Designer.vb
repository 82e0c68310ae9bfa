Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents Menu기타6_19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타6_33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu기타5_16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu도움말 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents win600 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win800 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents win1366 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tm가상시계 As System.Windows.Forms.Timer
End Class
