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

    ''' <summary>
    ''' Mono's forms keep their active control when it is set to Nothing, so the control keeps the
    ''' keys there; the form then previews them instead, and MainForm_KeyDown still leaves txtEval's
    ''' keys alone.
    ''' </summary>
    Private Sub hookedControl_GotFocus(sender As Object, e As EventArgs) Handles hookedControl.GotFocus
        Dim form As Form = hookedControl.FindForm()
        form.ActiveControl = Nothing
        If form.ActiveControl IsNot Nothing Then form.KeyPreview = True
    End Sub
End Class
