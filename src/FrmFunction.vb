''' <summary>
''' MainForm reads this form's txtEval and writes its status label; the body adds nothing.
''' </summary>
Public Class FrmFunction

End Class
