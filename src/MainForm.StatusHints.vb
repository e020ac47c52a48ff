' Shows a status-bar hint for the control under the mouse and restores one default prompt when the
' mouse leaves. It also lays the form out again for the current display DPI. The hints for the
' evaluate field and the memory buttons read the shared Record and fMValue values, so they show
' whatever the last calculation or memory action stored. The two DPI handlers have the same body:
' each rereads DeviceDpi, rescales the menu images, then resizes the form and Panel1 for whichever
' of the standard or scientific items is checked. The About and privacy items open their forms
' modally, one at a time.
Imports System.Windows.Forms
Imports System, System.Math, System.Text, System.Threading, System.Windows, System.IO, System.ComponentModel
Imports Microsoft.Win32, System.Drawing, System.Drawing.Drawing2D, Microsoft.VisualBasic
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.

    ''' <summary>
    ''' The DPI handlers take the DPI that the form now has, and scale the menu images from their
    ''' 16-pixel design size, so that a change that raises more than one handler scales them once.
    ''' </summary>
    Private Sub MainForm_DpiChangedAfterParent(sender As Object, e As EventArgs)
        ' Both axes take DeviceDpi, so horizontal and vertical scale always match. Every pixel
        ' figure below is a 96-DPI design value multiplied by dpi/96, and the Size conversion
        ' rounds it to whole pixels.
        dpiX = DeviceDpi
        dpiY = DeviceDpi
        'setting scaling size for menustrip
        MenuStrip1.ImageScalingSize = New Drawing.Size((16 * dpiX) / 96, (16 * dpiY) / 96)
        'check standard mode 
        If 일반용ToolStripMenuItem.Checked = True Then
            ' Standard mode wins if both items are checked, because this branch exits before the
            ' scientific check. The helper's result is kept in dpivalue for use elsewhere.
            dpivalue = GUIEffects.dpicalc(Me, 100)

            ' Example: at 144 DPI the factor is 1.5, which gives a 723 by 546 form and a 672 by
            ' 303 Panel1 placed at about 14 by 141.
            Me.Size = New Drawing.Size(482 * CDbl(dpiX / 96), 364 * CDbl(dpiY / 96))
            Me.MaximumSize = New Drawing.Size(482 * CDbl(dpiX / 96), 364 * CDbl(dpiY / 96))
            Panel1.Location = New Drawing.Size(9 * CDbl(dpiX / 96), 94 * CDbl(dpiY / 96))
            Panel1.Size = New Drawing.Size(448 * CDbl(dpiX / 96), 202 * CDbl(dpiY / 96))
            Exit Sub
        End If
        'check scientific mode
        If 공학용ToolStripMenuItem.Checked = True Then
            dpivalue = GUIEffects.dpicalc(Me, 100)

            ' The maximum is raised before Size is set because WinForms clamps Size to
            ' MaximumSize. Setting Size first could cut the taller 492-high layout down to a
            ' smaller earlier maximum.
            MaximumSize = New Drawing.Size(482 * CDbl(dpiX / 96), 492 * CDbl(dpiY / 96))
            Me.Size = New Drawing.Size(482 * CDbl(dpiX / 96), 492 * CDbl(dpiY / 96))
            Panel1.Location = New Drawing.Size(9 * CDbl(dpiX / 96), 137 * CDbl(dpiY / 96))
            Panel1.Size = New Drawing.Size(448 * CDbl(dpiX / 96), 285 * CDbl(dpiY / 96))
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the after-parent handler, so the form ends with the same layout whichever DPI
    ''' event fires. Running both only repeats the same assignments.
    ''' </summary>
    Private Sub MainForm_DpiChangedBeforeParent(sender As Object, e As EventArgs)
        dpiX = DeviceDpi
        dpiY = DeviceDpi
        'setting scaling size for menustrip
        MenuStrip1.ImageScalingSize = New Drawing.Size((16 * dpiX) / 96, (16 * dpiY) / 96)
        'check standard mode 
        If 일반용ToolStripMenuItem.Checked = True Then
            dpivalue = GUIEffects.dpicalc(Me, 100)

            Me.Size = New Drawing.Size(482 * CDbl(dpiX / 96), 364 * CDbl(dpiY / 96))
            Me.MaximumSize = New Drawing.Size(482 * CDbl(dpiX / 96), 364 * CDbl(dpiY / 96))
            Panel1.Location = New Drawing.Size(9 * CDbl(dpiX / 96), 94 * CDbl(dpiY / 96))
            Panel1.Size = New Drawing.Size(448 * CDbl(dpiX / 96), 202 * CDbl(dpiY / 96))
            Exit Sub
        End If
        'check scientific mode
        If 공학용ToolStripMenuItem.Checked = True Then
            dpivalue = GUIEffects.dpicalc(Me, 100)

            MaximumSize = New Drawing.Size(482 * CDbl(dpiX / 96), 492 * CDbl(dpiY / 96))
            Me.Size = New Drawing.Size(482 * CDbl(dpiX / 96), 492 * CDbl(dpiY / 96))
            Panel1.Location = New Drawing.Size(9 * CDbl(dpiX / 96), 137 * CDbl(dpiY / 96))
            Panel1.Size = New Drawing.Size(448 * CDbl(dpiX / 96), 285 * CDbl(dpiY / 96))
        End If
    End Sub


    Private Sub 계산쟁이정보ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 계산쟁이정보ToolStripMenuItem.Click
        ' If an AboutBox is already open, the click does nothing, so a second dialog never stacks
        ' on the first.
        Dim open = Application.OpenForms().OfType(Of AboutBox).Any
        If open = False Then
            ' The dialog copies the main form's TopMost so that a topmost calculator does not hide
            ' its own modal dialog. ShowDialog blocks until the dialog closes.
            If Me.TopMost = True Then
                AboutBox.TopMost = True
                AboutBox.ShowDialog()
            Else
                AboutBox.TopMost = False
                AboutBox.ShowDialog()
            End If
        End If
    End Sub

    Private Sub 개인정보취급방침ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 개인정보취급방침ToolStripMenuItem.Click
        ' Same single-instance and TopMost rule as the About item, applied to the privacy form.
        Dim open = Application.OpenForms().OfType(Of FrmPrivacy).Any
        If open = False Then
            If Me.TopMost = True Then
                FrmPrivacy.TopMost = True
                FrmPrivacy.ShowDialog()
            Else
                FrmPrivacy.TopMost = False
                FrmPrivacy.ShowDialog()
            End If
        End If
    End Sub

    Private Sub btnEval_MouseHover(sender As Object, e As EventArgs) Handles btnEval.MouseHover
        ' And binds tighter than Or, so this reads as: an upper- or lower-case N is present, and
        ' Record is not Nothing. A Record equal to Nothing falls through to the general prompt.
        ' Both sides are always evaluated, since And and Or do not short-circuit.
        If txtEval.Text.Contains("N") And Not Record = Nothing Or txtEval.Text.Contains("n") And Not Record = Nothing Then
            ' The last digit picks the Korean object particle. Digits whose Korean reading ends in
            ' a consonant (0, 1, 3, 6, 7, 8) take 을 and the rest take 를. For example, Record 13
            ' gives '13' 을, while 12 gives '12' 를.
            If Record.ToString.EndsWith(0) Or Record.ToString.EndsWith(1) Or Record.ToString.EndsWith(3) Or Record.ToString.EndsWith(6) Or Record.ToString.EndsWith(7) Or Record.ToString.EndsWith(8) Then
                ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "을 변수 N 에 대입하여 계산한 결과입니다."
            Else
                ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "를 변수 N 에 대입하여 계산한 결과입니다."
            End If
        Else
            ToolStripStatusLabel1.Text = "VBScript 식으로 구성된 계산 식을 입력하신 후 Enter 키를 누르세요."
        End If
    End Sub

    Private Sub btnMClear_MouseHover(sender As Object, e As EventArgs) Handles btnMClear.MouseHover
        ToolStripStatusLabel1.Text = "메모리를 초기화합니다. (Memory Clear)"
    End Sub

    Private Sub btnMRead_MouseHover(sender As Object, e As EventArgs) Handles btnMRead.MouseHover
        ' Same last-digit particle rule as the evaluate hint, applied to the memory value. For
        ' example, a stored 5 ends in a vowel reading and takes 를.
        If fMValue.ToString.EndsWith(0) Or fMValue.ToString.EndsWith(1) Or fMValue.ToString.EndsWith(3) Or fMValue.ToString.EndsWith(6) Or fMValue.ToString.EndsWith(7) Or fMValue.ToString.EndsWith(8) Then
            ToolStripStatusLabel1.Text = "메모리에 저장된 값 " & "'" & Val(fMValue) & "' 을 읽습니다. (Memory Read)"
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 값 " & Val(fMValue) & " 를 읽습니다. (Memory Read)"
        End If
    End Sub

    Private Sub btnMSet_MouseHover(sender As Object, e As EventArgs) Handles btnMSet.MouseHover
        ' The string form is compared with 0 numerically. A memory value of zero shows the generic
        ' action text, and any other value is written into the hint.
        If fMValue.ToString = 0 Then
            ToolStripStatusLabel1.Text = "메모리에 값을 대입합니다. (Memory Set)"
        Else
            ToolStripStatusLabel1.Text = "현재 메모리에 저장된 값은 " & Val(fMValue) & " 입니다."
        End If
    End Sub

    Private Sub btnMAdd_MouseHover(sender As Object, e As EventArgs) Handles btnMAdd.MouseHover
        ' Same zero test as the Memory Set hint: only a nonzero memory value is worked into the
        ' sentence.
        If fMValue.ToString = 0 Then
            ToolStripStatusLabel1.Text = "메모리에 값을 더합니다."
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 " & Val(fMValue) & " 에 결과 값을 더합니다."
        End If
    End Sub

    Private Sub btnMSub_MouseHover(sender As Object, e As EventArgs) Handles btnMSub.MouseHover
        If fMValue.ToString = 0 Then
            ToolStripStatusLabel1.Text = "메모리에서 값을 뺍니다."
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 " & Val(fMValue) & " 에서 결과 값을 뺍니다."
        End If
    End Sub

    Private Sub btnAveM_MouseHover(sender As Object, e As EventArgs) Handles btnAveM.MouseHover
        ' When memory holds something, the hint quotes the stored value itself, read through Val.
        If fMValue.ToString = 0 Then
            ToolStripStatusLabel1.Text = "메모리에 저장된 값의 평균을 계산합니다."
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 " & Val(fMValue) & " 의 평균을 계산합니다."
        End If
    End Sub

    Private Sub btnQuot_MouseHover(sender As Object, e As EventArgs) Handles btnQuot.MouseHover
        ' Fixed hints depend on no state. They stay in the bar until a MouseLeave handler or
        ' another hover replaces them.
        ToolStripStatusLabel1.Text = "몫만 구하는 나눗셈을 수행합니다."
    End Sub

    Private Sub btnBitSL_MouseHover(sender As Object, e As EventArgs) Handles btnBitSL.MouseHover
        ToolStripStatusLabel1.Text = "왼쪽으로 비트를 쉬프트합니다."
    End Sub

    Private Sub btnBitSR_MouseHover(sender As Object, e As EventArgs) Handles btnBitSR.MouseHover
        ToolStripStatusLabel1.Text = "오른쪽으로 비트를 쉬프트합니다."
    End Sub

    Private Sub btnBksp_MouseHover(sender As Object, e As EventArgs) Handles btnBksp.MouseHover
        ToolStripStatusLabel1.Text = "백스페이스 (Backspace)"
    End Sub

    Private Sub btnPlusMn_MouseHover(sender As Object, e As EventArgs) Handles btnPlusMn.MouseHover
        ToolStripStatusLabel1.Text = "수의 부호를 바꿉니다."
    End Sub

    Private Sub btnClearEntry_MouseHover(sender As Object, e As EventArgs) Handles btnClearEntry.MouseHover
        ToolStripStatusLabel1.Text = "부호와 메모리는 유지한 채 값만 '0' 으로 초기화합니다. (Clear Entry)"
    End Sub

    Private Sub btnClear_MouseHover(sender As Object, e As EventArgs) Handles btnClear.MouseHover
        ToolStripStatusLabel1.Text = "처음 켠 상태로 초기화 합니다. (Clear)"
    End Sub

    Private Sub txtEval_MouseHover(sender As Object, e As EventArgs) Handles txtEval.MouseHover
        ' Uses the same logic as the evaluate button's hover, so the input box and the button give
        ' the same hint for the same Record and text.
        If txtEval.Text.Contains("N") And Not Record = Nothing Or txtEval.Text.Contains("n") And Not Record = Nothing Then
            If Record.ToString.EndsWith(0) Or Record.ToString.EndsWith(1) Or Record.ToString.EndsWith(3) Or Record.ToString.EndsWith(6) Or Record.ToString.EndsWith(7) Or Record.ToString.EndsWith(8) Then
                ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "을 변수 N 에 대입하여 계산한 결과입니다."
            Else
                ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "를 변수 N 에 대입하여 계산한 결과입니다."
            End If
        Else
            ToolStripStatusLabel1.Text = "VBScript 식으로 구성된 계산 식을 입력하신 후 Enter 키를 누르세요."
        End If
    End Sub

    Private Sub btnMod_MouseHover(sender As Object, e As EventArgs) Handles btnMod.MouseHover
        ToolStripStatusLabel1.Text = "나머지만 구하는 나눗셈을 수행합니다."
    End Sub

    Private Sub btnEval_MouseLeave(sender As Object, e As EventArgs) Handles btnEval.MouseLeave
        ' Each MouseLeave handler here restores this same default prompt. Controls with no
        ' MouseLeave handler here, such as btnMod and btnBksp, keep their hint until another
        ' control changes the text.
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub txtEval_MouseLeave(sender As Object, e As EventArgs) Handles txtEval.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnQuot_MouseLeave(sender As Object, e As EventArgs) Handles btnQuot.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnBitSL_MouseLeave(sender As Object, e As EventArgs) Handles btnBitSL.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnBitSR_MouseLeave(sender As Object, e As EventArgs) Handles btnBitSR.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnAveM_MouseLeave(sender As Object, e As EventArgs) Handles btnAveM.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnMSub_MouseLeave(sender As Object, e As EventArgs) Handles btnMSub.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnMAdd_MouseLeave(sender As Object, e As EventArgs) Handles btnMAdd.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnMSet_MouseLeave(sender As Object, e As EventArgs) Handles btnMSet.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnMClear_MouseLeave(sender As Object, e As EventArgs) Handles btnMClear.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnMRead_MouseLeave(sender As Object, e As EventArgs) Handles btnMRead.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnPlusMn_MouseLeave(sender As Object, e As EventArgs) Handles btnPlusMn.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnClearEntry_MouseLeave(sender As Object, e As EventArgs) Handles btnClearEntry.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    Private Sub btnClear_MouseLeave(sender As Object, e As EventArgs) Handles btnClear.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only on an explicit Dispose call, not during finalization,
            ' when managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form releases its resources even if disposing a
            ' component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
