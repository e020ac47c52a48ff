Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents 계산ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 초기화ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 함수쟁이ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 통계쟁이ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 날짜쟁이ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 종료ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 편집ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 복사ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 붙여넣기ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents 한칸지우기ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 지우기ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents 히스토리삭제ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 보기ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 일반용ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 공학용ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents 천단위구분표시ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 창을항상위로ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 도움말ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 계산쟁이업데이트ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 개인정보취급방침ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 기술지원및피드백ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents 계산쟁이정보ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents txtResult As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtEval As TextBox
    Friend WithEvents btnEval As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnMClear As Button
    Friend WithEvents btnBksp As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnEqual As Button
    Friend WithEvents btnDecPt As Button
    Friend WithEvents btnNum0 As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents btnPower As Button
    Friend WithEvents btnSub As Button
End Class
