Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSqrt As Button
    Friend WithEvents btnNum3 As Button
    Friend WithEvents btnNum2 As Button
    Friend WithEvents btnNum1 As Button
    Friend WithEvents btnClearEntry As Button
    Friend WithEvents btnBitSR As Button
    Friend WithEvents btnMul As Button
    Friend WithEvents btnPerc As Button
    Friend WithEvents btnNum6 As Button
    Friend WithEvents btnNum5 As Button
    Friend WithEvents btnNum4 As Button
    Friend WithEvents btnPlusMn As Button
    Friend WithEvents btnBitSL As Button
    Friend WithEvents btnDiv As Button
    Friend WithEvents btnInt As Button
    Friend WithEvents btnNum9 As Button
    Friend WithEvents btnNum8 As Button
    Friend WithEvents btnNum7 As Button
    Friend WithEvents btnMRead As Button
    Friend WithEvents btnQuot As Button
    Friend WithEvents btnMod As Button
    Friend WithEvents btnAveM As Button
    Friend WithEvents btnMSub As Button
    Friend WithEvents btnMAdd As Button
    Friend WithEvents btnMSet As Button
    Friend WithEvents btnExp As Button
    Friend WithEvents btnTan As Button
    Friend WithEvents BtnCos As Button
    Friend WithEvents btnSin As Button
    Friend WithEvents btnMultInv As Button
    Friend WithEvents btnPi As Button
    Friend WithEvents btnFact As Button
    Friend WithEvents btnSq As Button
    Friend WithEvents btnNumF As Button
    Friend WithEvents btnNumE As Button
    Friend WithEvents btnNumD As Button
    Friend WithEvents btnNumC As Button
    Friend WithEvents btnNumB As Button
    Friend WithEvents btnNumA As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbtnBIN As RadioButton
End Class
