Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Calculatina.My

''' <summary>
''' Runs a test as the program runs: on a UI thread of its own, where My.Forms gives new default
''' instances, with MainForm shown first; and reaches the forms as a user does, through their
''' buttons, menus, keys and dialogs.
''' </summary>
Friend Module Ui

    Friend ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Settings As MySettings
        Get
            Return MySettings.Default
        End Get
    End Property

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    ''' <summary>
    ''' Mono's Windows Forms hands the completions of background work to the first thread that
    ''' made a control, so every test runs on this one UI thread.
    ''' </summary>
    Private Function StartUiThread() As Thread
        Dim thread As New Thread(
            Sub()
                For Each item In work.GetConsumingEnumerable()
                    item()
                Next
            End Sub) With {.IsBackground = True}
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ''' <summary>
    ''' Shows MainForm on the UI thread and runs body there; afterwards every default instance is
    ''' disposed, so that the next test gets new ones. MainForm starts as a later start of the
    ''' program does, with no settings upgrade, so that a setting that a test sets is the one that
    ''' its job reads. The check for a newer version at start is off unless autoUpdate is set.
    ''' </summary>
    Friend Sub Run(body As Action(Of MainForm), Optional autoUpdate As Boolean = False)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(
                Sub()
                    Try
                        Settings.RestorePrevSettings = False
                        Settings.AutoUpdate = autoUpdate
                        Forms.MainForm.Show()
                        Application.DoEvents()
                        body(Forms.MainForm)
                    Catch ex As Exception
                        failure = ex
                    Finally
                        For Each field In GetType(MyProject.MyForms).GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
                            TryCast(field.GetValue(Forms), Form)?.Dispose()
                        Next
                        done.Set()
                    End Try
                End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Clicks the calculator's buttons for each character: digits and A-F, ".", + - * / \ ^ % "="
    ''' and "!" (x!).
    ''' </summary>
    Friend Sub Press(main As MainForm, keys As String)
        For Each key In keys
            Dim button As Button
            Select Case key
                Case "."c : button = main.btnDecPt
                Case "+"c : button = main.btnAdd
                Case "-"c : button = main.btnSub
                Case "*"c : button = main.btnMul
                Case "/"c : button = main.btnDiv
                Case "\"c : button = main.btnQuot
                Case "^"c : button = main.btnPower
                Case "%"c : button = main.btnPerc
                Case "="c : button = main.btnEqual
                Case "!"c : button = main.btnFact
                Case Else : button = DirectCast(main.Panel1.Controls("btnNum" & key), Button)
            End Select
            button.PerformClick()
        Next
    End Sub

    ''' <summary>Opens 통계쟁이 from MainForm's menu and adds the values through its entry box.</summary>
    Friend Function OpenStatistics(main As MainForm, ParamArray values() As String) As FrmExcel
        main.통계쟁이ToolStripMenuItem.PerformClick()
        For Each value In values
            Forms.FrmExcel.txtItem.Text = value
            Forms.FrmExcel.btnAdd.PerformClick()
        Next
        Return Forms.FrmExcel
    End Function

    ''' <summary>
    ''' Runs action and answers each modal dialog that it opens (message boxes and forms shown
    ''' with ShowDialog) with result, after inspect has seen it. Returns each dialog's message, or
    ''' its title where it is a form of the program.
    ''' </summary>
    Friend Function Answering(action As Action, Optional result As DialogResult = DialogResult.OK,
                              Optional inspect As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Using timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f)).ToList()
                        answered.Add(dialog)
                        Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
                        inspect?.Invoke(dialog)
                        dialog.DialogResult = result
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return seen
    End Function

    ''' <summary>Raises an event of a control as Windows Forms does, through its On method.</summary>
    Friend Sub Raise(control As Control, onMethod As String, e As EventArgs)
        control.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>Hands a key to a control as the window system does, in a key message.</summary>
    Friend Sub PressKey(control As Control, key As Keys)
        Dim keyMessage = Message.Create(control.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {keyMessage})
    End Sub

    Friend Sub KeyDown(control As Control, keyData As Keys)
        Raise(control, "OnKeyDown", New KeyEventArgs(keyData))
    End Sub

    ''' <summary>
    ''' A key that reaches FrmExcel_KeyDown, as it does once Esc has taken the focus off the entry
    ''' box. Mono keeps a control active there, so a button stands for none.
    ''' </summary>
    Friend Sub StatisticsKey(excel As FrmExcel, keyData As Keys)
        excel.ActiveControl = excel.btnSettings
        KeyDown(excel, keyData)
    End Sub

    Friend Function TextDrop(text As String) As DragEventArgs
        Return New DragEventArgs(New DataObject(DataFormats.Text, text), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    End Function

End Module
