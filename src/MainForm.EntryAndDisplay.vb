' Turns keypad clicks and keys into digits on the calculator display, and keeps the display in
' step with the chosen number base and window layout. Each digit goes through NumberPad_Click into
' InputNumber. In base 10 a digit extends the integer CurValue and the decimal-place count
' CurPointPos, which DisplayNumber renders into the text and fCurValue; other bases rebuild the
' text and convert it into fCurValue. Calculate combines fOldValue and fCurValue with the pending
' tOperator, and ApplyDouble writes fCurValue back in the current base, resyncing CurValue and
' CurPointPos through MakeStringFromDouble. State gates all of this: StateInError blocks digits,
' and StateInOperator or StateResult makes the next digit start a new number.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Engineering layout: every logical size is scaled by dpiX/96 and dpiY/96, so at 144 DPI the
    ''' 482×492 form becomes 723×738.
    ''' </summary>
    Private Sub 공학용ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 공학용ToolStripMenuItem.Click
        dpivalue = dpicalc(Me, 100)
        공학용ToolStripMenuItem.Checked = True
        일반용ToolStripMenuItem.Checked = False
        ' MaximumSize is raised before Size, because WinForms clamps Size to the current maximum
        ' and a smaller maximum left from the general layout would cap the growth.
        MaximumSize = New Size(482 * CDbl(dpiX / 96), 492 * CDbl(dpiY / 96))
        Size = New Size(482 * CDbl(dpiX / 96), 492 * CDbl(dpiY / 96))
        Panel1.Location = New Point(9 * CDbl(dpiX / 96), 137 * CDbl(dpiY / 96))
        Panel1.Size = New Size(448 * CDbl(dpiX / 96), 285 * CDbl(dpiY / 96))
    End Sub

    Private Sub 일반용ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 일반용ToolStripMenuItem.Click
        dpivalue = dpicalc(Me, 100)
        공학용ToolStripMenuItem.Checked = False
        일반용ToolStripMenuItem.Checked = True
        ' When shrinking, Size goes down first and the lower maximum follows, so neither
        ' assignment is clamped by the other.
        Size = New Size(482 * CDbl(dpiX / 96), 364 * CDbl(dpiY / 96))
        MaximumSize = New Size(482 * CDbl(dpiX / 96), 364 * CDbl(dpiY / 96))
        Panel1.Location = New Point(9 * CDbl(dpiX / 96), 94 * CDbl(dpiY / 96))
        Panel1.Size = New Size(448 * CDbl(dpiX / 96), 202 * CDbl(dpiY / 96))
    End Sub

    Private Sub rbtnBIN_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnBIN.CheckedChanged
        ' CheckedChanged fires for the button being unchecked as well as the one being checked;
        ' only the newly chosen base gets past this test.
        If DirectCast(sender, RadioButton).Checked Then
            ' Only the digit buttons valid in base 2 stay enabled, so a click can't enter 2–F.
            btnNum0.Enabled = True
            btnNum1.Enabled = True
            btnNum2.Enabled = False
            btnNum3.Enabled = False
            btnNum4.Enabled = False
            btnNum5.Enabled = False
            btnNum6.Enabled = False
            btnNum7.Enabled = False
            btnNum8.Enabled = False
            btnNum9.Enabled = False
            btnNumA.Enabled = False
            btnNumB.Enabled = False
            btnNumC.Enabled = False
            btnNumD.Enabled = False
            btnNumE.Enabled = False
            btnNumF.Enabled = False
            If State = StateType.StateInError Then
                ' The display holds a message, not a number, so it stays as it is until C or CE.
                NumberBase = 2
                Exit Sub
            End If
            ' NumberBase still holds the old base here, which is needed to read the current text
            ' before NumberBase is switched on the next line.
            txtResult.Text = ChangeNumber10ToBase(ChangeNumberBaseTo10(txtResult.Text, NumberBase), 2)
            NumberBase = 2
            ' ApplyDouble re-renders fCurValue in the new base, or shows the error text if the
            ' value is NaN or infinite.
            ApplyDouble()
            ' The display always keeps a trailing point, so "101" is shown as "101.".
            If InStr(txtResult.Text, ".") = 0 Then
                txtResult.Text &= "."
            End If
        End If
    End Sub

    Private Sub rbtnDEC_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnDEC.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            btnNum0.Enabled = True
            btnNum1.Enabled = True
            btnNum2.Enabled = True
            btnNum3.Enabled = True
            btnNum4.Enabled = True
            btnNum5.Enabled = True
            btnNum6.Enabled = True
            btnNum7.Enabled = True
            btnNum8.Enabled = True
            btnNum9.Enabled = True
            btnNumA.Enabled = False
            btnNumB.Enabled = False
            btnNumC.Enabled = False
            btnNumD.Enabled = False
            btnNumE.Enabled = False
            btnNumF.Enabled = False
            If State = StateType.StateInError Then
                NumberBase = 10
                Exit Sub
            End If
            ' Base 10 needs no second conversion; ApplyDouble then rebuilds CurValue and
            ' CurPointPos, so decimal digit entry continues from the converted value.
            txtResult.Text = CStr(ChangeNumberBaseTo10(txtResult.Text, NumberBase))
            NumberBase = 10
            ApplyDouble()
            If InStr(txtResult.Text, ".") = 0 Then
                txtResult.Text &= "."
            End If
        End If
    End Sub

    Private Sub rbtnOCT_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnOCT.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            btnNum0.Enabled = True
            btnNum1.Enabled = True
            btnNum2.Enabled = True
            btnNum3.Enabled = True
            btnNum4.Enabled = True
            btnNum5.Enabled = True
            btnNum6.Enabled = True
            btnNum7.Enabled = True
            btnNum8.Enabled = False
            btnNum9.Enabled = False
            btnNumA.Enabled = False
            btnNumB.Enabled = False
            btnNumC.Enabled = False
            btnNumD.Enabled = False
            btnNumE.Enabled = False
            btnNumF.Enabled = False
            If State = StateType.StateInError Then
                NumberBase = 8
                Exit Sub
            End If
            txtResult.Text = ChangeNumber10ToBase(ChangeNumberBaseTo10(txtResult.Text, NumberBase), 8)
            NumberBase = 8
            ApplyDouble()
            If InStr(txtResult.Text, ".") = 0 Then
                txtResult.Text &= "."
            End If
        End If
    End Sub

    Private Sub rbtnHEX_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnHEX.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            btnNum0.Enabled = True
            btnNum1.Enabled = True
            btnNum2.Enabled = True
            btnNum3.Enabled = True
            btnNum4.Enabled = True
            btnNum5.Enabled = True
            btnNum6.Enabled = True
            btnNum7.Enabled = True
            btnNum8.Enabled = True
            btnNum9.Enabled = True
            btnNumA.Enabled = True
            btnNumB.Enabled = True
            btnNumC.Enabled = True
            btnNumD.Enabled = True
            btnNumE.Enabled = True
            btnNumF.Enabled = True
            If State = StateType.StateInError Then
                NumberBase = 16
                Exit Sub
            End If
            txtResult.Text = ChangeNumber10ToBase(ChangeNumberBaseTo10(txtResult.Text, NumberBase), 16)
            NumberBase = 16
            ApplyDouble()
            If InStr(txtResult.Text, ".") = 0 Then
                txtResult.Text &= "."
            End If
        End If
    End Sub

    Public Sub InputNumber(ByRef Number As String)
        Try
            ' The digit is read as hex, so "A" gives 10 and "9" gives 9; any digit not below the
            ' current base, such as "9" in base 8, is ignored.
            If Len(Number) = 1 And Val("&H" & Number) >= NumberBase Then Exit Sub
            If State = StateType.StateInError Then Exit Sub
            ' The first digit after an operator moves the current operand into the Old fields as
            ' the left operand; the first digit after a result clears them. Either way a fresh
            ' number starts at "0.".
            If State = StateType.StateInOperator Or State = StateType.StateResult Then
                If State = StateType.StateInOperator Then
                    State = StateType.StateInValue
                    OldPointPos = CurPointPos
                    OldValue = CurValue
                    fOldValue = fCurValue
                Else
                    OldPointPos = 0
                    OldValue = 0
                    fOldValue = 0
                End If
                CurPointPos = 0
                CurValue = 0
                fCurValue = 0
                txtResult.Text = "0."
                PointPressed = False
            End If
            If Len(Number) = 1 Then
                ' Decimal entry works on the integer CurValue; the point is only inserted later by
                ' DisplayNumber.
                If IsNumeric(Number) And NumberBase = 10 Then
                    Dim lngNumber As Long = CLng(Number)
                    ' Once the point is pressed, each further digit adds one decimal place: "1",
                    ' ".", "5" gives CurValue 15 with CurPointPos 1, shown as 1.5.
                    If PointPressed Or CurPointPos > 0 Then
                        PointPressed = False
                        CurPointPos += 1
                    End If
                    ' The digit takes the sign of the value, so -1 followed by 5 gives -15, not
                    ' -5.
                    CurValue = CurValue * 10 + IIf(CurValue >= 0, 1, -1) * lngNumber
                Else
                    Dim tmpStr As String
                    ' Other bases edit the display text itself: the trailing point placeholder is
                    ' removed, and a real point is added only if one was just pressed.
                    If Strings.Right(txtResult.Text, 1) = "." Then
                        tmpStr = Strings.Left(txtResult.Text, Len(txtResult.Text) - 1)
                    Else
                        tmpStr = txtResult.Text
                    End If
                    If PointPressed Then
                        tmpStr &= "."
                        PointPressed = False
                    End If
                    tmpStr &= Number
                    ' Leading zeros are stripped by turning zeros into spaces, trimming the left
                    ' and turning the spaces back, so "010" becomes "10".
                    tmpStr = Replace(LTrim(Replace(tmpStr, "0", " ")), " ", "0")
                    fCurValue = ChangeNumberBaseTo10(tmpStr, NumberBase)
                    txtResult.Text = tmpStr
                    If InStr(1, tmpStr, ".") = 0 Then
                        txtResult.Text &= "."
                    End If
                End If
            ElseIf Number = "00" Then
                ' "00" in base 10 shifts the value by two digits and, when fractional, adds two
                ' places: 1.5 (15, 1 place) becomes 1500 with 3 places, shown as 1.500.
                If NumberBase = 10 Then
                    If PointPressed Or CurPointPos > 0 Then CurPointPos += 2
                    CurValue *= 100
                Else
                    Dim tmpStr As String
                    If Strings.Right(txtResult.Text, 1) = "." Then
                        tmpStr = Strings.Left(txtResult.Text, Len(txtResult.Text) - 1)
                    Else
                        tmpStr = txtResult.Text
                    End If
                    tmpStr &= "00"
                    fCurValue = ChangeNumberBaseTo10(tmpStr, NumberBase)
                    txtResult.Text = tmpStr
                    If InStr(1, tmpStr, ".") = 0 Then
                        txtResult.Text &= "."
                    End If
                End If
            End If
            ' Only base 10 needs DisplayNumber; the other branches have already written the text.
            If (NumberBase = 10) Then DisplayNumber()
        Catch ex As Exception
            ' Overflow from growing CurValue past Long range, and argument errors, drop the digit
            ' without a message; any other exception is reported.
            If Not TypeOf ex Is OverflowException And Not TypeOf ex Is ArgumentException Then
                MessageBox.Show(ex.ToString(), "예외가 발생하였습니다 : Input Number", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try
    End Sub

    Public Sub Calculate()
        Try
            ' In StateInOperator no right operand has been typed yet, so nothing is computed and
            ' focus is only released.
            If State <> StateType.StateInOperator Then
                Select Case tOperator
                    Case OperatorType.OperatorNothing

                    Case OperatorType.OperatorAddition
                        fCurValue = fOldValue + fCurValue
                    Case OperatorType.OperatorSubtraction
                        fCurValue = fOldValue - fCurValue
                    Case OperatorType.OperatorMultiplication
                        fCurValue = fOldValue * fCurValue
                    Case OperatorType.OperatorDivision
                        ' Double division by zero gives infinity or NaN rather than an exception,
                        ' and the checks below turn it into error text.
                        fCurValue = fOldValue / fCurValue
                    Case OperatorType.OperatorModulus
                        fCurValue = fOldValue Mod fCurValue
                    Case OperatorType.OperatorQuotient
                        ' CLng rounds both sides to the nearest whole number first, so 7.6 \ 2 is
                        ' 8 \ 2 = 4; a zero divisor throws and ends in the Catch below.
                        fCurValue = CLng(fOldValue) \ CLng(fCurValue)
                    Case OperatorType.OperatorShiftLeft
                        ' Shifts are multiplication and division by a power of two on Int values:
                        ' 5 shifted left by 3 is 5 × 8 = 40.
                        fCurValue = Int(fOldValue) * 2 ^ Int(fCurValue)
                    Case OperatorType.OperatorShiftRight
                        ' Shifting 13 right by 2 gives 13 \ 4 = 3.
                        fCurValue = Int(fOldValue) \ (2 ^ Int(fCurValue))
                    Case OperatorType.OperatorExponent
                        fCurValue = fOldValue ^ fCurValue
                End Select
                ' NaN comes from cases such as 0 / 0, a Double Mod by 0, or a negative base raised
                ' to a fractional power.
                If Double.IsNaN(fCurValue) Then
                    txtResult.Text = "함수 값이 정수가 아닙니다."
                    State = StateType.StateInError
                    Exit Sub
                ElseIf fCurValue = Double.PositiveInfinity Then
                    txtResult.Text = "∞"
                    State = StateType.StateInError
                    Exit Sub
                ElseIf fCurValue = Double.NegativeInfinity Then
                    txtResult.Text = "-∞"
                    State = StateType.StateInError
                    Exit Sub
                End If
                ApplyDouble()
                lblOperator.Text = Nothing
                ' Clearing the operator makes a repeated Calculate leave fCurValue unchanged.
                tOperator = OperatorType.OperatorNothing
            Else
                ActiveControl = Nothing
            End If
        Catch ex As Exception
            ' Exceptions such as the integer division by zero or an overflow in CLng are shown in
            ' the display, and the calculator enters the error state.
            txtResult.Text = "<오류 : " & ex.Message & ">"
            State = StateType.StateInError
            tOperator = OperatorType.OperatorNothing
        End Try
    End Sub

    Private Sub DisplayNumber()
        ' CurValue holds every digit typed; CurPointPos says how many of them belong after the
        ' point.
        Dim tmpStr As String = CStr(CurValue)
        ' The string is compared with the number 0, so this branch is taken only for a zero value.
        If tmpStr = 0 Then
            If 천단위구분표시ToolStripMenuItem.Checked Then
                txtResult.Text = FormatComma(tmpStr) & "."
            Else
                txtResult.Text = tmpStr & "."
            End If
            fCurValue = CDbl(tmpStr)
        Else
            ' The point goes CurPointPos digits from the right: 1234567 with 2 places gives
            ' "12345.67", or "12,345.67" with grouping.
            If Len(tmpStr) > CurPointPos Then
                If 천단위구분표시ToolStripMenuItem.Checked Then
                    txtResult.Text = FormatComma(Strings.Left(tmpStr, Len(tmpStr) - CurPointPos)) & "." & Strings.Right(tmpStr, CurPointPos)
                    ' fCurValue is parsed from the ungrouped digits, not from the displayed text
                    ' with its commas.
                    fCurValue = CDbl(Strings.Left(tmpStr, Len(tmpStr) - CurPointPos) & "." & Strings.Right(tmpStr, CurPointPos))
                Else
                    txtResult.Text = Strings.Left(tmpStr, Len(tmpStr) - CurPointPos) & "." & Strings.Right(tmpStr, CurPointPos)
                    fCurValue = CDbl(txtResult.Text)
                End If
            Else
                ' No digits remain left of the point, so a leading "0" is supplied, and zeros fill
                ' the places before the digits: 5 with 3 gives "0.005", and -5 with 2 gives "-0.05".
                txtResult.Text = If(CurValue < 0, "-0.", "0.") & Strings.Right(StrDup(CInt(CurPointPos), "0"c) & Math.Abs(CurValue), CurPointPos)
                fCurValue = CDbl(txtResult.Text)
            End If
        End If
    End Sub

    Public Function FormatComma(ByVal sNumeric As String, Optional ByVal CommaLen As Integer = 3) As String
        ' Splitting at most twice keeps any fraction whole; only the integer part is grouped.
        If UBound(Split(sNumeric, ".", 2)) <> 0 Then
            ' "1234567.89" recurses on "1234567", which peels ",567" then ",234" and yields
            ' "1,234,567.89".
            FormatComma = FormatComma(Split(sNumeric, ".", 2)(0), CommaLen) & "." & Split(sNumeric, ".", 2)(1)
        ElseIf Strings.Left(sNumeric, 1) = "-" Then
            ' The sign is no digit, so only the digits after it are grouped: "-123" stays as it is.
            FormatComma = "-" & FormatComma(Mid(sNumeric, 2), CommaLen)
        ElseIf Len(sNumeric) <= CommaLen Then
            FormatComma = sNumeric
        Else
            ' The last CommaLen digits are split off and the rest is grouped recursively.
            FormatComma = FormatComma(Strings.Left(sNumeric, Len(sNumeric) - CommaLen), CommaLen) & "," & Strings.Right(sNumeric, CommaLen)
        End If
    End Function

    ''' <summary>
    ''' Returns the digits of dbl as a Long with the point removed and sets PointPos to the number
    ''' of decimal places: 12.345 gives 12345 with 3.
    ''' </summary>
    Public Function MakeStringFromDouble(dbl As Double, ByRef PointPos As Long) As Long
        Try
            Dim tmpStr As String = CStr(dbl)
            ' Exponent notation such as "1E+20" can't be split this way, so both results are set
            ' to -1.
            If InStr(tmpStr, "E") <> 0 Then
                PointPos = -1
                MakeStringFromDouble = -1
                Exit Function
            End If
            If InStr(tmpStr, ".") <> 0 Then
                PointPos = Len(tmpStr) - InStr(tmpStr, ".")
                ' A negative fraction keeps its sign: "-0.5" becomes "-05", which gives -5 with 1
                ' place.
                MakeStringFromDouble = CLng(Replace(tmpStr, ".", vbNullString))
            Else
                PointPos = 0
                MakeStringFromDouble = CLng(tmpStr)
            End If
        Catch e As Exception
        End Try
    End Function

    Private Sub NumberPad_Click(sender As Object, e As EventArgs) Handles btnNum0.Click, btnNum3.Click, btnNum2.Click, btnNum1.Click, btnNum6.Click, btnNum5.Click, btnNum4.Click, btnNum9.Click, btnNum8.Click, btnNum7.Click, btnNumF.Click, btnNumE.Click, btnNumD.Click, btnNumC.Click, btnNumB.Click, btnNumA.Click
        Try
            ' The digit is the last character of the button's name, so btnNumA supplies "A".
            InputNumber(Strings.Right(DirectCast(sender, Button).Name, 1))
            Record = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Exception : NumberPad_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Writes fCurValue to the display in the current base, putting the calculator into the error
    ''' state for NaN or infinity.
    ''' </summary>
    Public Sub ApplyDouble()
        If Double.IsNaN(fCurValue) Then
            txtResult.Text = "결과 값이 정수가 아닙니다."
            State = StateType.StateInError
            Exit Sub
        ElseIf fCurValue = Double.PositiveInfinity Then
            txtResult.Text = "∞"
            State = StateType.StateInError
            Exit Sub
        ElseIf fCurValue = Double.NegativeInfinity Then
            txtResult.Text = "-∞"
            State = StateType.StateInError
            Exit Sub
        End If
        ' In base 10 CurValue and CurPointPos are rebuilt from fCurValue, so further digits extend
        ' the value shown: 2.5 becomes CurValue 25 with 1 place.
        If NumberBase = 10 Then
            Dim dbl As String = CStr(fCurValue)
            If InStr(dbl, ".") <> 0 Then
                txtResult.Text = dbl
            Else
                txtResult.Text = dbl & "."
            End If
            CurValue = MakeStringFromDouble(fCurValue, CurPointPos)
        Else
            txtResult.Text = ChangeNumber10ToBase(fCurValue, NumberBase)
            If InStr(1, txtResult.Text, ".") = 0 Then
                txtResult.Text &= "."
            End If
        End If
    End Sub

    Private Sub MainForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored while the expression box has focus, so typing there isn't turned into
        ' keypad input.
        If ActiveControl IsNot txtEval Then
            If e.KeyCode = Keys.NumPad0 Then NumberPad_Click(btnNum0, e)
            If e.KeyCode = Keys.NumPad1 Then NumberPad_Click(btnNum1, e)
            If e.KeyCode = Keys.NumPad2 Then NumberPad_Click(btnNum2, e)
            If e.KeyCode = Keys.NumPad3 Then NumberPad_Click(btnNum3, e)
            If e.KeyCode = Keys.NumPad4 Then NumberPad_Click(btnNum4, e)
            If e.KeyCode = Keys.NumPad5 Then NumberPad_Click(btnNum5, e)
            If e.KeyCode = Keys.NumPad6 Then NumberPad_Click(btnNum6, e)
            If e.KeyCode = Keys.NumPad7 Then NumberPad_Click(btnNum7, e)
            If e.KeyCode = Keys.NumPad8 Then NumberPad_Click(btnNum8, e)
            If e.KeyCode = Keys.NumPad9 Then NumberPad_Click(btnNum9, e)
            ' Shift 키와 같이 누르지 않았을 때만 인식.
            If Not e.Shift Then
                If e.KeyCode = Keys.D0 Then NumberPad_Click(btnNum0, e)
                If e.KeyCode = Keys.D1 Then NumberPad_Click(btnNum1, e)
                If e.KeyCode = Keys.D2 Then NumberPad_Click(btnNum2, e)
                If e.KeyCode = Keys.D3 Then NumberPad_Click(btnNum3, e)
                If e.KeyCode = Keys.D4 Then NumberPad_Click(btnNum4, e)
                If e.KeyCode = Keys.D5 Then NumberPad_Click(btnNum5, e)
                If e.KeyCode = Keys.D6 Then NumberPad_Click(btnNum6, e)
                If e.KeyCode = Keys.D7 Then NumberPad_Click(btnNum7, e)
                If e.KeyCode = Keys.D8 Then NumberPad_Click(btnNum8, e)
                If e.KeyCode = Keys.D9 Then NumberPad_Click(btnNum9, e)
            End If

            ' Letter keys always go to the hex digit buttons; InputNumber drops any that aren't
            ' valid in the current base.
            If e.KeyCode = Keys.A Then NumberPad_Click(btnNumA, e)
            If e.KeyCode = Keys.B Then NumberPad_Click(btnNumB, e)
            If e.KeyCode = Keys.C Then NumberPad_Click(btnNumC, e)
            If e.KeyCode = Keys.D Then NumberPad_Click(btnNumD, e)
            If e.KeyCode = Keys.E Then NumberPad_Click(btnNumE, e)
            If e.KeyCode = Keys.F Then NumberPad_Click(btnNumF, e)

            ' Space completes the pending operation.
            If e.KeyCode = Keys.Space Then Calculate()
            If e.KeyCode = Keys.Enter AndAlso e.Shift Then btnEval_Click(btnEval, e)
            If e.KeyCode = Keys.Back Then btnBksp_Click(btnBksp, e)
            ' KeyData includes the modifiers, so these numpad operator keys match only when
            ' pressed without Shift, Ctrl or Alt.
            If e.KeyData = Keys.Add Then btnAdd_Click(btnAdd, e)
            If e.KeyCode = Keys.Oemplus And e.Shift Then btnAdd_Click(btnAdd, e)
            If e.KeyData = Keys.Subtract Then btnSub_Click(btnSub, e)
            If e.KeyCode = Keys.OemMinus Then btnSub_Click(btnSub, e)
            If e.KeyData = Keys.Multiply Then btnMul_Click(btnMul, e)
            ' Shift combined with a digit key is read as the symbol on that key in a US layout:
            ' Shift+8 multiplies, Shift+5 is percent, Shift+1 is factorial and Shift+6 squares.
            If e.KeyCode = Keys.D8 And e.Shift Then btnMul_Click(btnMul, e)
            If e.KeyData = Keys.Divide Then btnDiv_Click(btnDiv, e)
            If e.KeyCode = Keys.OemQuestion Then btnDiv_Click(btnDiv, e)
            If e.KeyCode = Keys.D5 And e.Shift Then btnPerc_Click(btnPerc, e)
            If e.KeyCode = Keys.OemPipe Then btnQuot_Click(btnQuot, e)
            If e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Decimal Then btnDecPt_Click(btnDecPt, e)
            If e.KeyCode = Keys.D1 And e.Shift Then btnFact_Click(btnFact, e)
            If e.KeyCode = Keys.D6 And e.Shift Then btnSq_Click(btnSq, e)
            ' Escape resets the calculator through the menu handler, then clears the expression
            ' box, returns focus to the result box and restores the status hint.
            If e.KeyData = Keys.Escape Or e.KeyCode = Keys.Escape Then
                초기화ToolStripMenuItem_Click(초기화ToolStripMenuItem, e)
                txtResult.[Select]()
                txtEval.Text = String.Empty
                ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
            End If
            If e.KeyData = Keys.Delete Or e.KeyCode = Keys.Delete Then btnClearEntry_Click(btnClearEntry, e)
            ' SuppressKeyPress keeps the key from also being typed into whichever control has
            ' focus.
            e.SuppressKeyPress = True
        End If
    End Sub

End Class
