Partial Public Class fmDalteVelMain
    Inherits ucMain


    Friend WithEvents btum5 As crystalButton
    Friend WithEvents btum9 As crystalButton
    Friend WithEvents btum8 As crystalButton
    Friend WithEvents btumDanga As crystalButton
    Friend WithEvents btumDcGum As crystalButton
    Friend WithEvents btumDcPer As crystalButton
    Friend WithEvents btum7 As crystalButton
    Friend WithEvents btum6 As crystalButton
    Friend WithEvents btum4 As crystalButton
    Friend WithEvents btum3 As crystalButton
    Friend WithEvents btum2 As crystalButton
    Friend WithEvents btumIncEa As crystalButton
    Friend WithEvents btum1 As crystalButton
    Friend WithEvents btumDecEa As crystalButton
    Friend WithEvents btum0 As crystalButton
    Friend WithEvents btumBs As crystalButton
    Friend WithEvents btumEnter As crystalButton
    Friend WithEvents btumUp As crystalButton
    Friend WithEvents btumCls As crystalButton
    Friend WithEvents btumDown As crystalButton
    Friend WithEvents btumDel As crystalButton
    Friend WithEvents pnbtUmMenu As System.Windows.Forms.Panel
    Friend WithEvents btumRecentGurae As crystalButton
    Friend WithEvents btumrecentItem As crystalButton
    Friend WithEvents btumNewPanme As crystalButton
    Friend WithEvents btumWait As crystalButton
    Friend WithEvents btumPayEtc As crystalButton
    Friend WithEvents btumBanPum As crystalButton
    Friend WithEvents btumPanmeList As crystalButton
    Friend WithEvents btumFindGurae As crystalButton
    Friend WithEvents btumFindItem As crystalButton
    Friend WithEvents btumMenu As crystalButton
    Friend WithEvents pnTotGum As System.Windows.Forms.Panel
    Friend WithEvents pnumTextBox As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btRecentGurae As crystalButton
    Friend WithEvents btRecentItem As crystalButton
    Friend WithEvents bt메뉴 As crystalButton
    Friend WithEvents bt사원변경 As crystalButton
    Friend WithEvents btNewPanme As crystalButton


#Region " Windows Form Designer generated code "
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents bt부가세 As crystalButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents pnDialog As System.Windows.Forms.Panel
    Friend WithEvents lbldialog As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDangaMode As System.Windows.Forms.Label
    Friend WithEvents lblInsertItem As System.Windows.Forms.Label
    Friend WithEvents lblMiniPrt As System.Windows.Forms.Label
    Friend WithEvents lblDrawer As System.Windows.Forms.Label
#End Region

End Class
