''' <summary>
''' The class body declares no members or handlers of its own.
''' </summary>
Public Class FrmDate

End Class
