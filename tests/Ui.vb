Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Calculatina.My

''' <summary>
''' Runs a test as the program runs: on a UI thread of its own, where My.Forms gives new default
''' instances, with MainForm shown first.
''' </summary>
Friend Module Ui

    Friend ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Friend Sub Run(body As Action(Of MainForm))
        Dim failure As Exception = Nothing
        Dim thread As New Thread(
            Sub()
                Try
                    MySettings.Default.AutoUpdate = False
                    Forms.MainForm.Show()
                    Application.DoEvents()
                    body(Forms.MainForm)
                Catch ex As Exception
                    failure = ex
                Finally
                    For Each form In Application.OpenForms.Cast(Of Form).ToList()
                        form.Dispose()
                    Next
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

End Module
