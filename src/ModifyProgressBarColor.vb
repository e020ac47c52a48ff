''' <summary>
''' Colours a progress bar through its state, which the bar takes from a PBM_SETSTATE message:
''' 1 is normal (green), 2 is error (red) and 3 is paused (yellow).
''' </summary>
Module ModifyProgressBarColor
    Private Const PBM_SETSTATE As Integer = &H410

    Private Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Public Sub SetState(ByVal pBar As ProgressBar, ByVal state As Integer)
        SendMessage(pBar.Handle, PBM_SETSTATE, New IntPtr(state), IntPtr.Zero)
    End Sub
End Module
