' Handlers for the calculator's memory keys, constant and single-operand function keys, drag and
' drop on the result box, history clearing, feedback, and DPI layout on the main form. The memory
' keys share fMValue and MRefCount, and they keep lblMemory and btnMRead in step with whether
' memory is non-zero. Keys that finish a pending binary operation call Calculate and then set
' State to StateInOperator, so the next digit starts a new operand. Function keys write fCurValue,
' call ApplyDouble to show it, and clear Record. Several status messages pick the Korean object
' particle 을 or 를 from the last character of the number.
Imports System.Management
Imports System.Text.RegularExpressions
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.DragDropEffects
Imports System.Runtime
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Permissions
Imports Microsoft.Win32

Partial Public Class MainForm
    Inherits Form


    ''' <summary>
    ''' Subtracts the current operand, not the calculated result, before any pending operation runs.
    ''' For 5 + 3 then M-, memory drops by 3 and then Calculate shows 8. Memory is left alone while
    ''' the calculator is in the error state.
    ''' </summary>
    Private Sub btnMSub_Click(sender As Object, e As EventArgs) Handles btnMSub.Click
        If State <> StateType.StateInError Then fMValue -= fCurValue
        ' The M indicator shows only while memory is non-zero, and MR is enabled only while the
        ' indicator shows, so a subtraction that brings memory to exactly 0 hides both.
        lblMemory.Text = IIf(fMValue <> 0, "M", "")
        btnMRead.Enabled = lblMemory.Text = "M"

        ' A value typed after an operator is completed here, the same way as pressing "=".
        If State = StateType.StateInValue AndAlso tOperator <> OperatorType.OperatorNothing Then
            Calculate()
        End If
        State = StateType.StateInOperator
        ' One message is used when memory is now zero and a different one that quotes the stored
        ' value otherwise.
        If CDbl(fMValue.ToString) = 0 Then
            ToolStripStatusLabel1.Text = "메모리에서 값을 뺍니다."
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 " & Val(fMValue) & " 에서 결과 값을 뺍니다."
        End If
    End Sub
    Private Sub btnMRead_Click(sender As Object, e As EventArgs) Handles btnMRead.Click
        ' With an operator pending, InputNumber(0) opens a new operand first, so the recalled
        ' value becomes the second operand instead of overwriting the first.
        If tOperator <> OperatorType.OperatorNothing Then
            InputNumber(0)
            fCurValue = fMValue
            ApplyDouble()
        Else
            fCurValue = fMValue
            ApplyDouble()
        End If
        Record = Nothing
        ' Numbers ending in 0, 1, 3, 6, 7 or 8 end with a consonant when read in Korean and take
        ' 을; the other endings take 를. The same test is repeated in the other handlers.
        If fMValue.ToString.EndsWith(0) = True Or
            fMValue.ToString.EndsWith(1) = True Or
            fMValue.ToString.EndsWith(3) = True Or
            fMValue.ToString.EndsWith(6) = True Or
            fMValue.ToString.EndsWith(7) = True Or
            fMValue.ToString.EndsWith(8) = True Then
            ToolStripStatusLabel1.Text = "메모리에 저장된 값 " & Val(fMValue) & " 을 읽습니다. (Memory Read)"
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 값 " & Val(fMValue) & " 를 읽습니다. (Memory Read)"
        End If
    End Sub
    Private Sub btnMSet_Click(sender As Object, e As EventArgs) Handles btnMSet.Click
        If State <> StateType.StateInError Then
            fMValue = fCurValue
            ' Storing a value resets the count that btnAveM divides by, so the average after MS is
            ' the stored value itself.
            MRefCount = 1
        End If
        lblMemory.Text = IIf(fMValue <> 0, "M", "")
        btnMRead.Enabled = lblMemory.Text = "M"

        If State = StateType.StateInValue AndAlso tOperator <> OperatorType.OperatorNothing Then
            Calculate()
        End If
        State = StateType.StateInOperator
        If fMValue.ToString.EndsWith(0) = True Or
            fMValue.ToString.EndsWith(1) = True Or
            fMValue.ToString.EndsWith(3) = True Or
            fMValue.ToString.EndsWith(6) = True Or
            fMValue.ToString.EndsWith(7) = True Or
            fMValue.ToString.EndsWith(8) = True Then
            ToolStripStatusLabel1.Text = "메모리에 " & Val(fMValue) & " 을 대입하였습니다."
        Else
            ToolStripStatusLabel1.Text = "메모리에 " & Val(fMValue) & " 를 대입하였습니다."
        End If
    End Sub
    Private Sub 계산쟁이업데이트ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 계산쟁이업데이트ToolStripMenuItem.Click
        ' Opens the update dialog modally only if no FrmUpdate is already open, and gives it the
        ' same TopMost setting as this form so it cannot end up hidden behind it.
        If Application.OpenForms.OfType(Of FrmUpdate)().Any = False Then
            If TopMost = True Then
                FrmUpdate.TopMost = True
                FrmUpdate.ShowDialog()
            ElseIf TopMost = False Then
                FrmUpdate.TopMost = False
                FrmUpdate.ShowDialog()
            End If
        End If
    End Sub
    Private Sub txtResult_MouseDown(sender As Object, e As MouseEventArgs) Handles txtResult.MouseDown
        ' Removes a trailing decimal point from the displayed text before offering it as copy-only
        ' drag data, so "12." is dragged as "12".
        If txtResult.Text.Substring(txtResult.Text.Length - 1) = "." Then
            txtResult.DoDragDrop(txtResult.Text.Remove(txtResult.Text.Length - 1), DragDropEffects.Copy)
        Else
            txtResult.DoDragDrop(txtResult.Text, DragDropEffects.Copy)
        End If
    End Sub
    Private Sub txtResult_DragDrop(sender As Object, e As DragEventArgs) Handles txtResult.DragDrop
        ' With an operator pending, the dropped text becomes the second operand. Any exception
        ' during conversion or parsing is caught and ignored.
        If tOperator <> OperatorType.OperatorNothing Then
            Try
                Dim imported As String = e.Data.GetData(DataFormats.Text).ToString
                ' Removes tabs, line breaks, double quotes (including quote-comma-quote
                ' separators), comma-space pairs, percent signs and degree marks with an optional
                ' space and C or F, so spreadsheet cells and temperatures reduce to a bare number.
                imported = Regex.Replace(imported, "(\t|\r|\n|(\u0022,\u0022|\u0022)|, |%|[ ]?°[CF]?)", "")

                ' Point-entry state is reset only when something is left after cleaning; an empty
                ' drop changes nothing.
                If Not Len(imported) = 0 Then
                    PointPressed = False
                    CurValue = 0
                    CurPointPos = 0
                End If

                ' Walks the cleaned text one character at a time. On each digit it restarts the
                ' operand and tries to parse the whole string, and on a "." it marks that a
                ' decimal point has been pressed.
                For i As Integer = 1 To Len(imported)
                    Dim c = Mid(imported, i, 1)

                    If IsNumeric(c) Then
                        InputNumber(0)
                        If imported.Contains(vbCrLf) Then imported = imported.Substring(0, imported.IndexOf(vbCrLf))
                        ' Accepts an optional sign, digits with optional comma thousands groups,
                        ' and an optional fraction. An exponent is allowed only after a fraction,
                        ' so "1,234.5" and "1.5e+3" pass but "1e3" does not.
                        If Regex.IsMatch(imported, "^[+-]?(\d+(,\d{3})*|)($|\.\d+($|[eE][+-]\d+))$") Then
                            fCurValue = CDbl(imported)
                            ApplyDouble()
                            Record = Nothing
                        End If
                    ElseIf c = "." Then
                        PointPressed = True
                    End If
                    Application.DoEvents()
                Next
            Catch ex As Exception

            End Try
        Else
            ' With no operator pending, the dropped number simply replaces the current value once
            ' it passes the same cleaning and pattern check.
            Dim imported As String = e.Data.GetData(DataFormats.Text).ToString
            imported = Regex.Replace(imported, "(\t|\r|\n|(\u0022,\u0022|\u0022)|, |%|[ ]?°[CF]?)", String.Empty)
            If imported.Contains(vbCrLf) Then imported = imported.Substring(0, imported.IndexOf(vbCrLf))
            If Regex.IsMatch(imported, "^[+-]?(\d+(,\d{3})*|)($|\.\d+($|[eE][+-]\d+))$") Then
                fCurValue = CDbl(imported)
                ApplyDouble()
                Record = Nothing
            End If
        End If
    End Sub

    Private Sub txtResult_DragEnter(sender As Object, e As DragEventArgs) Handles txtResult.DragEnter
        ' Only drags that carry text show the copy cursor, so other data cannot be dropped.
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub 천단위구분표시ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 천단위구분표시ToolStripMenuItem.Click
        천단위구분표시ToolStripMenuItem.Checked = Not 천단위구분표시ToolStripMenuItem.Checked
        ' Thousands separators apply only to decimal display, so the display is redrawn only when
        ' the base is 10.
        If NumberBase = 10 Then DisplayNumber()
    End Sub
    Private Sub txtResult_TextChanged(sender As Object, e As EventArgs) Handles txtResult.TextChanged
        ' Updates the status line of the function form to say which value was substituted for x: b
        ' when the expression contains "N", otherwise the leading number that Val reads from the
        ' expression text.
        If FrmFunction.txtEval.Text.Contains("N") Then
            If Val(b).ToString.EndsWith(0) = True Or
               Val(b).ToString.EndsWith(1) = True Or
               Val(b).ToString.EndsWith(3) = True Or
               Val(b).ToString.EndsWith(6) = True Or
               Val(b).ToString.EndsWith(7) = True Or
               Val(b).ToString.EndsWith(8) = True Then
                FrmFunction.ToolStripStatusLabel1.Text = "'" & Val(b) & "' 을  x 에 대입하여 계산한 결과입니다."
            Else
                FrmFunction.ToolStripStatusLabel1.Text = "'" & Val(b) & "' 를  x 에 대입하여 계산한 결과입니다."
            End If
        Else
            If Val(FrmFunction.txtEval.Text).ToString.EndsWith(0) = True Or
                Val(FrmFunction.txtEval.Text).ToString.EndsWith(1) = True Or
                Val(FrmFunction.txtEval.Text).ToString.EndsWith(3) = True Or
                Val(FrmFunction.txtEval.Text).ToString.EndsWith(6) = True Or
                Val(FrmFunction.txtEval.Text).ToString.EndsWith(7) = True Or
                Val(FrmFunction.txtEval.Text).ToString.EndsWith(8) = True Then
                FrmFunction.ToolStripStatusLabel1.Text = "'" & Val(FrmFunction.txtEval.Text) & "' 을  x 에 대입하여 계산한 결과입니다."
            Else
                FrmFunction.ToolStripStatusLabel1.Text = "'" & Val(FrmFunction.txtEval.Text) & "' 를  x 에 대입하여 계산한 결과입니다."
            End If
        End If

    End Sub
    Private Sub txtEval_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEval.KeyDown
        If e.KeyData = Keys.Enter Then
            btnEval_Click(btnEval, e)
            ' Because And binds tighter than Or, this reads as "contains N or n, and Record is
            ' set". Only then does the message quote Record as the value given to N.
            ' SuppressKeyPress stops Enter from also reaching the text box.
            If txtEval.Text.Contains("N") = True And (Not Record = Nothing) Or txtEval.Text.Contains("n") = True And (Not Record = Nothing) Then
                If Record.ToString.EndsWith(0) = True Or
                    Record.ToString.EndsWith(1) = True Or
                    Record.ToString.EndsWith(3) = True Or
                    Record.ToString.EndsWith(6) = True Or
                    Record.ToString.EndsWith(7) = True Or
                    Record.ToString.EndsWith(8) = True Then
                    ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "을 변수 N 에 대입하여 계산한 결과입니다."
                    e.SuppressKeyPress = True
                Else
                    ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "를 변수 N 에 대입하여 계산한 결과입니다."
                    e.SuppressKeyPress = True
                End If
            Else
                ToolStripStatusLabel1.Text = "VBScript 식으로 구성된 계산 식을 입력하신 후 Enter 키를 누르세요."
                e.SuppressKeyPress = True
            End If
        End If
        ' Escape takes focus away from the expression box without changing its text.
        If e.KeyData = Keys.Escape Then
            Me.ActiveControl = Nothing
        End If
    End Sub
    Private Sub 히스토리삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 히스토리삭제ToolStripMenuItem.Click
        Dim sMsg As String = "모든 계산기에 저장된 히스토리를 삭제합니다." & vbCrLf &
                             "계속하시겠습니까?"
        Dim sTitle As String = "계산쟁이"
        Dim eBtns As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim eIcon As MessageBoxIcon = MessageBoxIcon.Question
        Dim vResult As DialogResult = MessageBox.Show(sMsg, sTitle, eBtns, eIcon)
        ' After the user confirms, clears the autocomplete history of the expression boxes on this
        ' form and FrmFunction and of the item box on FrmExcel.
        If vResult = DialogResult.Yes Then
            txtEval.AutoCompleteCustomSource.Clear()
            FrmFunction.txtEval.AutoCompleteCustomSource.Clear()
            FrmExcel.txtItem.AutoCompleteCustomSource.Clear()
            MessageBox.Show("히스토리가 성공적으로 삭제되었습니다.", "계산쟁이", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub btnMClear_Click(sender As Object, e As EventArgs) Handles btnMClear.Click
        fMValue = 0
        ' Clearing memory also zeroes the count, which sends btnAveM to its zero branch.
        MRefCount = 0
        lblMemory.Text = Nothing
        btnMRead.Enabled = False
    End Sub
    Private Sub btnAveM_Click(sender As Object, e As EventArgs) Handles btnAveM.Click
        ' Divides the memory total by MRefCount. With memory 10 and a count of 1, the result is
        ' 10. A zero count yields 0 instead of dividing by zero.
        If MRefCount <> 0 Then
            fCurValue = fMValue / MRefCount
        Else
            fCurValue = 0
        End If
        ApplyDouble()
        Record = Nothing
    End Sub
    Private Sub btnPi_Click(sender As Object, e As EventArgs) Handles btnPi.Click
        ' While an operand is being typed after an operator, π replaces that operand and the
        ' operation completes at once. Otherwise π starts a new operand.
        If State = StateType.StateInValue AndAlso tOperator <> OperatorType.OperatorNothing Then
            fCurValue = Math.PI
            ApplyDouble()
            Calculate()
            State = StateType.StateInOperator
        Else
            InputNumber(0)
            fCurValue = Math.PI
            ApplyDouble()
        End If
        Record = Nothing
    End Sub
    Private Sub btnMultInv_Click(sender As Object, e As EventArgs) Handles btnMultInv.Click
        ' The zero check uses the displayed text, while the reciprocal uses fCurValue. When the
        ' display reads 0, a message box appears and the value is left unchanged.
        If CDbl(txtResult.Text) = 0 Then
            MessageBox.Show("'0' 으로 나눌 수 없습니다.", "계산쟁이", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        fCurValue = 1 / fCurValue
        ApplyDouble()
        Record = Nothing
    End Sub
    Private Sub BtnCos_Click(sender As Object, e As EventArgs) Handles BtnCos.Click
        Dim fInputValue = fCurValue
        ' Degrees are scaled by π/180 and grads by π/200. When neither option is checked, the
        ' value is taken as radians. For example, 90 in degrees becomes about 1.5708. The same
        ' conversion is used for sine and tangent.
        If rbtnDEG.Checked Then fInputValue = fInputValue * (3.14159265358979 / 180)
        If rbtnGRAD.Checked Then fInputValue = fInputValue * (3.14159265358979 / 200)
        fCurValue = Math.Cos(fInputValue)
        ApplyDouble()
        Record = Nothing
    End Sub
    Private Sub btnSin_Click(sender As Object, e As EventArgs) Handles btnSin.Click
        Dim fInputValue = fCurValue
        If rbtnDEG.Checked Then fInputValue = fInputValue * (3.14159265358979 / 180)
        If rbtnGRAD.Checked Then fInputValue = fInputValue * (3.14159265358979 / 200)
        fCurValue = Math.Sin(fInputValue)
        ApplyDouble()
        Record = Nothing
    End Sub
    Private Sub btnTan_Click(sender As Object, e As EventArgs) Handles btnTan.Click
        Dim fInputValue = fCurValue
        If rbtnDEG.Checked Then fInputValue = fInputValue * (3.14159265358979 / 180)
        If rbtnGRAD.Checked Then fInputValue = fInputValue * (3.14159265358979 / 200)
        fCurValue = Math.Tan(fInputValue)
        ApplyDouble()
        Record = Nothing
    End Sub
    Private Sub btnExp_Click(sender As Object, e As EventArgs) Handles btnExp.Click
        fCurValue = Math.Exp(fCurValue)
        ApplyDouble()
        Record = Nothing
    End Sub
    Private Sub GetSystemInfo()
        ' Reads each property from SystemInfoWMI and formats it as "Korean caption : value"; the
        ' clock speed gets a GHz suffix and the memory size an MB suffix.
        Dim mySystemInfo As SystemInfoWMI = New SystemInfoWMI
        ComputerName = String.Format("{0} : {1}", "컴퓨터 이름", mySystemInfo.ComputerName)
        ComputerManufacturer = String.Format("{0} : {1}", "시스템 제조 업체", mySystemInfo.Manufacturer)
        ComputerModel = String.Format("{0} : {1}", "시스템 모델", mySystemInfo.Model)
        OSName = String.Format("{0} : {1}", "운영체제", mySystemInfo.OsName)
        OSVersion = String.Format("{0} : {1}", "운영체제 버전", mySystemInfo.OsVersion)
        ApplicationVersion = String.Format("{0} : {1}", "응용 프로그램 버전", Application.ProductVersion)
        SystemType = String.Format("{0} : {1}", "시스템 종류", mySystemInfo.SystemType)
        CPUName = String.Format("{0} : {1}", "프로세서", mySystemInfo.CPUName)
        NumberOfCores = String.Format("{0} : {1}", "프로세서 코어", mySystemInfo.NumberOfCores)
        NumberOfLogicalProcessors = String.Format("{0} : {1}", "논리 프로세서", mySystemInfo.NumberOfLogicalProcessors)
        MaxClockSpeed = String.Format("{0} : {1}GHz", "프로세서 최대 속도", mySystemInfo.MaxClockSpeed)
        TotalPhysicalMemory = String.Format("{0} : {1}MB", "총 가상 메모리", mySystemInfo.TotalPhysicalMemory)
        WindowsDirectory = String.Format("{0} : {1}", "Windows 설치 경로", mySystemInfo.WindowsDirectory)
        mySystemInfo = Nothing
    End Sub
    Private Sub ClearSystemInfo()
        ComputerName = String.Empty
        ComputerManufacturer = String.Empty
        ComputerModel = String.Empty
        OSName = String.Empty
        OSVersion = String.Empty
        ApplicationVersion = String.Empty
        SystemType = String.Empty
        CPUName = String.Empty
        NumberOfCores = String.Empty
        NumberOfLogicalProcessors = String.Empty
        MaxClockSpeed = String.Empty
        TotalPhysicalMemory = String.Empty
        WindowsDirectory = String.Empty
    End Sub
    Private Sub 기술지원및피드백ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 기술지원및피드백ToolStripMenuItem.Click
        ' Builds an email feedback message, then empties the system info fields, which stay empty
        ' until GetSystemInfo runs again.
        FeedbackMessage.CreateFeedbackMessage(FeedbackMessage.ContactMethod.Email,
                                          FeedbackMessage.ContactType.Feedback)
        ClearSystemInfo()
    End Sub
    Private Sub MainForm_DpiChanged(sender As Object, e As DpiChangedEventArgs)
        ' The layout sizes are design values for 96 DPI. At DeviceDpi 144 the factor is 1.5, so
        ' 482 × 364 becomes 723 × 546.
        dpiX = DeviceDpi
        dpiY = DeviceDpi
        MenuStrip1.ImageScalingSize = New Size(16 * dpiX / 96, 16 * dpiY / 96)
        ' Each checked layout mode gets its own form height and panel placement. In the 공학용
        ' branch, MaximumSize is raised before Size, because WinForms limits Size to the current
        ' MaximumSize and would otherwise clamp the taller form.
        If 일반용ToolStripMenuItem.Checked = True Then
            dpivalue = GUIEffects.dpicalc(Me, 100)
            Me.Size = New Size(482 * (dpiX / 96), 364 * (dpiY / 96))
            Me.MaximumSize = New Size(482 * (dpiX / 96), 364 * (dpiY / 96))
            Panel1.Location = New Size(9 * (dpiX / 96), 94 * (dpiY / 96))
            Panel1.Size = New Size(448 * (dpiX / 96), 202 * (dpiY / 96))
        ElseIf 공학용ToolStripMenuItem.Checked = True Then
            dpivalue = GUIEffects.dpicalc(Me, 100)
            Me.MaximumSize = New Size(482 * (dpiX / 96), 492 * (dpiY / 96))
            Me.Size = New Size(482 * (dpiX / 96), 492 * (dpiY / 96))
            Panel1.Location = New Size(9 * (dpiX / 96), 137 * (dpiY / 96))
            Panel1.Size = New Size(448 * (dpiX / 96), 285 * (dpiY / 96))
        End If
    End Sub

#Region "위젯디자이너"
#End Region
End Class
