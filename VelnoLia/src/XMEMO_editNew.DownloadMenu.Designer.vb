Partial Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents tm1Sec창닫기 As System.Windows.Forms.Timer
    Friend WithEvents ctm본문팝업메뉴 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm본문글씨체 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_바탕색 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_글씨색 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm간단한화면 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm화면고정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm창최소화 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 종료XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 저장ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tm덧글갱신 As System.Windows.Forms.Timer
    Friend WithEvents pn덧글 As System.Windows.Forms.Panel
    Friend WithEvents ctm대화창으로열기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm스크롤바 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm본문_공개사용자표시 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 본문사진올리기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tb발신문자 As System.Windows.Forms.TextBox
    Friend WithEvents bt전송 As System.Windows.Forms.Button
    Friend WithEvents ctm덧글팝업메뉴 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm덧글_공개사용자표시 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_직전덧글삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm덧글글씨체 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm내덧글색상 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글바탕색상 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 파일올리기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm파일내려받기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Down09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문보기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 종료_덧글상태ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tm100ms As System.Windows.Forms.Timer
    Friend WithEvents ctm덧글_본문게시자 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 도움말ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_본문게시자 As System.Windows.Forms.ToolStripMenuItem

End Class
