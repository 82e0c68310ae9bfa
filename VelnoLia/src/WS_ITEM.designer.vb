Partial Class WS_ITEM
    Inherits System.Windows.Forms.Form

    Friend WithEvents dt재고일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ctm클라우드이미지관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대분류온라인주문제외복구ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
