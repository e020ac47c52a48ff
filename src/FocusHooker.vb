''' <summary>
''' Watches one control of MainForm. When that control gets the focus, the focus is handed back to
''' the form, so that MainForm_KeyDown receives the keys. MainForm_Load makes one for each button
''' and text box on the form but txtEval, where expressions are typed.
''' </summary>
Public Class FocusHooker
    Private WithEvents hookedControl As Control

    Public Property oObj As Control
        Get
            Return hookedControl
        End Get
        Set(value As Control)
            hookedControl = value
        End Set
    End Property

    Private Sub hookedControl_GotFocus(sender As Object, e As EventArgs) Handles hookedControl.GotFocus
        hookedControl.FindForm().ActiveControl = Nothing
    End Sub
End Class
