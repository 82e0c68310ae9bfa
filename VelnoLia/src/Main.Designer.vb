Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents tm_1sec As System.Windows.Forms.Timer
    Friend WithEvents Menu판매3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매3_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매3_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매3_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매3_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매3_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매5_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매6_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매6_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매6_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매7_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu판매9_8 As System.Windows.Forms.ToolStripMenuItem
End Class
