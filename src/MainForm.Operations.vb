' Handles the calculator form's buttons and menu commands through a set of shared fields.
' fCurValue holds the shown number as a Double, fOldValue the left operand, tOperator the pending
' binary operator, State the input phase and NumberBase the radix in use. Binary-operator buttons
' first call Calculate when a value has just been entered and an operator is already pending, so a
' chain such as 2 + 3 × is reduced left to right before the new operator is stored. One-operand
' buttons replace fCurValue, call ApplyDouble and clear Record, the value btnEval reports as
' substituted for N. Expression evaluation goes through the VBScript ScriptControl, factorial goes
' through Gamma, and paste and memory commands feed the same fields.
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.IO
Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs txtEval's text as a VBScript expression with N bound to the current value, stores the
    ''' result in fCurValue and redisplays it in whichever radix button is checked; any failure
    ''' shows a message in txtResult and puts the form in the error state.
    ''' </summary>
    Private Sub btnEval_Click(sender As Object, e As EventArgs) Handles btnEval.Click
        Try
            ' In the error state evaluation is refused until btnClear or btnClearEntry sets State
            ' back to StateNothing.
            If State = StateType.StateInError Then Exit Sub
            Dim N As String
            Dim RE As Object
            Dim RES As Double
            ' CreateObject late-binds to the ScriptControl COM component, so RE stays As Object
            ' and its members are resolved at run time; if the component cannot be created, the
            ' failure lands in one of the Catch blocks.
            RE = CreateObject("ScriptControl")
            ' Record keeps the value N is about to receive, so the status message after the Try
            ' can name it.
            Record = CStr(fCurValue)
            RE.Language = "VBScript"
            ' The expression text is pasted verbatim into a generated function: for a current
            ' value of 4 and the text N*2+1, the script is Function Evaler() / Dim N: N = 4 /
            ' Evaler = CDbl(N*2+1) / End Function, and Run below returns 9.
            RE.ExecuteStatement("Function Evaler()" + vbCrLf + "Dim N: N = " + CStr(fCurValue) + vbCrLf + "Evaler = CDbl(" + txtEval.Text + ")" + vbCrLf + "End Function")
            RES = RE.Run("Evaler")
            ' InStr on a Double converts it to text first; a whole result such as 9 has no point,
            ' so N becomes "9." to match the trailing-point form that txtResult uses elsewhere, as
            ' in "0.".
            If InStr(RES, ".") <> 0 Then
                N = RES
            Else
                N = CStr(RES) + "."
            End If
            fCurValue = RES
            CurValue = MakeStringFromDouble(fCurValue, CurPointPos)
            RE = Nothing
            ' Each radix branch reads N in the previous NumberBase through ChangeNumberBaseTo10,
            ' writes it in the checked radix, and only then makes that radix current. For example,
            ' with HEX checked a result of 255 goes through ChangeNumber10ToBase with base 16 and
            ' NumberBase becomes 16.
            If rbtnBIN.Checked = True Then
                txtResult.Text = ChangeNumber10ToBase(ChangeNumberBaseTo10(N, NumberBase), 2)
                If InStr(N, ".") = 0 Then N = N + "."
                NumberBase = 2
                ApplyDouble()
            End If
            If rbtnDEC.Checked = True Then
                txtResult.Text = CStr(ChangeNumberBaseTo10(N, NumberBase))
                If InStr(N, ".") = 0 Then N = N + "."
                NumberBase = 10
                ApplyDouble()
            End If
            If rbtnOCT.Checked = True Then
                txtResult.Text = ChangeNumber10ToBase(ChangeNumberBaseTo10(N, NumberBase), 8)
                If InStr(N, ".") = 0 Then N = N + "."
                NumberBase = 8
                ApplyDouble()
            End If
            If rbtnHEX.Checked = True Then
                txtResult.Text = ChangeNumber10ToBase(ChangeNumberBaseTo10(N, NumberBase), 16)
                If InStr(N, ".") = 0 Then N = N + "."
                NumberBase = 16
                ApplyDouble()
            End If
        Catch ex As COMException
            ' Script syntax and run-time errors raised inside the ScriptControl arrive as
            ' COMException, and their message takes the place of the number.
            txtResult.Text = "<오류 : " & ex.Message & ">"
            State = StateType.StateInError
            Exit Sub
        Catch ex As OverflowException
            ' An overflow shows a fixed too-large message instead of the exception text.
            txtResult.Text = "숫자가 너무 큽니다."
            State = StateType.StateInError
            Exit Sub
        Catch ex As Exception
            txtResult.Text = "<오류 : " & ex.Message & ">"
            State = StateType.StateInError
            Exit Sub
        End Try
        ' Only expressions that ran without error reach this point, because every Catch exits;
        ' each one is added to the autocomplete list so it can be recalled.
        txtEval.AutoCompleteCustomSource.Add(txtEval.Text)
        ' And binds tighter than Or, so this reads as (text contains N and Record is set) or (text
        ' contains n and Record is set).
        If txtEval.Text.Contains("N") And Not Record = Nothing Or txtEval.Text.Contains("n") And Not Record = Nothing Then
            ' The last digit of the substituted value picks the Korean object particle: digits
            ' whose Korean reading ends in a consonant (0, 1, 3, 6, 7, 8) take 을, the others take
            ' 를. For example, 10 gives 을 and 2 gives 를.
            If Record.ToString.EndsWith(0) Or Record.ToString.EndsWith(1) Or Record.ToString.EndsWith(3) Or Record.ToString.EndsWith(6) Or Record.ToString.EndsWith(7) Or Record.ToString.EndsWith(8) Then
                ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "을 변수 N 에 대입하여 계산한 결과입니다."
            Else
                ToolStripStatusLabel1.Text = "'" & Record & "'" & " " & "를 변수 N 에 대입하여 계산한 결과입니다."
            End If
        Else
            ' When N was not used, the status bar shows the input hint instead.
            ToolStripStatusLabel1.Text = "VBScript 식으로 구성된 계산 식을 입력하신 후 Enter 키를 누르세요."
        End If
    End Sub

    Private Sub btnSqrt_Click(sender As Object, e As EventArgs) Handles btnSqrt.Click
        ' Math.Sqrt of a negative value yields NaN rather than throwing, and that NaN is passed on
        ' to ApplyDouble.
        fCurValue = Math.Sqrt(fCurValue)
        ApplyDouble()
        Record = Nothing
    End Sub

    Private Sub btnPerc_Click(sender As Object, e As EventArgs) Handles btnPerc.Click
        ' A percentage needs a pending operator's left operand, so with no operator the key does
        ' nothing.
        If tOperator = OperatorType.OperatorNothing Then Exit Sub
        ' The shown value is taken as a percentage of the left operand. For example, 200 and 15
        ' give 200 * 0.15 = 30, and 50 and 12.5 give 6.25.
        fCurValue = fOldValue * (fCurValue / 100)
        ApplyDouble()
        Record = Nothing
    End Sub

    ''' <summary>
    ''' In decimal the last digit is dropped arithmetically; other radixes edit the displayed text
    ''' and parse it again.
    ''' </summary>
    Private Sub btnBksp_Click(sender As Object, e As EventArgs) Handles btnBksp.Click
        Dim sTemp As String
        If State = StateType.StateInError Then Exit Sub
        ' A decimal point that has been pressed but has no digits after it yet is undone first,
        ' leaving the digits alone.
        If PointPressed = True Then
            PointPressed = False
            Exit Sub
        End If
        If NumberBase = 10 Then
            ' Integer division drops the last digit, so 1234 becomes 123 and -1234 becomes -123;
            ' CurPointPos counts down by one but never below 0.
            CurValue = CurValue \ 10
            If CurPointPos > 0 Then CurPointPos -= 1
            DisplayNumber()
        Else
            sTemp = txtResult.Text
            ' The trailing point only marks the display, so it is stripped before the last real
            ' character is removed: "1A." becomes "1A" and then "1".
            If Microsoft.VisualBasic.Right(sTemp, 1) = "." Then sTemp = Microsoft.VisualBasic.Left(sTemp, Len(sTemp) - 1)
            sTemp = Microsoft.VisualBasic.Left(sTemp, Len(sTemp) - 1)
            fCurValue = ChangeNumberBaseTo10(sTemp, NumberBase)
            txtResult.Text = sTemp
            ' Deleting the only character shows "0" instead of an empty box, and the trailing
            ' point is added back, giving "0.".
            If Len(sTemp) = 0 Then txtResult.Text = "0"
            If InStr(1, sTemp, ".") = 0 Then txtResult.Text += "."
        End If
        Record = Nothing
    End Sub

    ''' <summary>
    ''' When a number has just been entered and an operator is pending, Calculate applies that
    ''' operator first, so 2 + 3 + shows 5 before addition is stored again. Pressing an operator
    ''' right after another only replaces tOperator, because State is then StateInOperator. The
    ''' other operator buttons below follow the same steps.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorAddition
        lblOperator.Text = "+"
    End Sub

    Private Sub btnSub_Click(sender As Object, e As EventArgs) Handles btnSub.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorSubtraction
        lblOperator.Text = "–"
        ' Setting ActiveControl to Nothing takes keyboard focus off the button.
        Me.ActiveControl = Nothing
    End Sub

    Private Sub btnMul_Click(sender As Object, e As EventArgs) Handles btnMul.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorMultiplication
        lblOperator.Text = "×"
    End Sub

    Private Sub btnDiv_Click(sender As Object, e As EventArgs) Handles btnDiv.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorDivision
        lblOperator.Text = "÷"
    End Sub

    Private Sub btnMod_Click(sender As Object, e As EventArgs) Handles btnMod.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorModulus
        lblOperator.Text = "Mod"
        Record = Nothing
    End Sub

    Private Sub btnQuot_Click(sender As Object, e As EventArgs) Handles btnQuot.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorQuotient
        lblOperator.Text = "\"
    End Sub

    Private Sub btnEqual_Click(sender As Object, e As EventArgs) Handles btnEqual.Click
        ' Applies whatever operator is pending to fOldValue and the current value.
        Calculate()
    End Sub

    Private Sub btnDecPt_Click(sender As Object, e As EventArgs) Handles btnDecPt.Click
        ' In decimal the point only sets PointPressed; a second press changes nothing.
        If NumberBase = 10 Then
            If PointPressed = False Then
                PointPressed = True
                Exit Sub
            End If
        Else
            If PointPressed = False Then
                Dim sTemp As String
                sTemp = txtResult.Text
                If Microsoft.VisualBasic.Right(sTemp, 1) = "." Then sTemp = Microsoft.VisualBasic.Left(sTemp, Len(sTemp) - 1)
                ' In other radixes the point is accepted only if the displayed text, without its
                ' trailing marker point, has no point yet, so "1.1." refuses a second point.
                If InStr(1, sTemp, ".") = 0 Then PointPressed = True
            End If
        End If
    End Sub

    Private Sub btnFact_Click(sender As Object, e As EventArgs) Handles btnFact.Click
        ' n! = Γ(n+1), so 5 gives Gamma(6) = 120, and a non-integer such as 0.5 gives Γ(1.5) ≈
        ' 0.8862.
        fCurValue = Gamma(fCurValue + 1)
        ApplyDouble()
        Record = Nothing
    End Sub

    Private Sub btnSq_Click(sender As Object, e As EventArgs) Handles btnSq.Click
        fCurValue = Math.Pow(fCurValue, 2)
        ApplyDouble()
        Record = Nothing
    End Sub

    Private Sub btnClearEntry_Click(sender As Object, e As EventArgs) Handles btnClearEntry.Click
        ' Clears the current entry, the error state and any pending operator, but keeps fOldValue,
        ' OldValue and memory, which btnClear also resets.
        State = StateType.StateNothing
        tOperator = OperatorType.OperatorNothing
        lblOperator.Text = Nothing
        CurValue = 0
        CurPointPos = 0
        fCurValue = 0
        PointPressed = False
        txtResult.Text = "0."
        Record = Nothing
    End Sub

    Private Sub 초기화ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 초기화ToolStripMenuItem.Click
        ' Reuses the button handler, passing the button itself as the sender.
        btnClear_Click(btnClear, e)
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Full reset: the expression box, memory (with MR disabled), the operator, both operands
        ' and the error state return to their start values.
        If txtEval.Text.Length > 0 Then txtEval.Text = String.Empty
        lblOperator.Text = Nothing
        lblMemory.Text = Nothing
        fMValue = 0
        btnMRead.Enabled = False
        State = StateType.StateNothing
        tOperator = OperatorType.OperatorNothing
        OldValue = 0
        OldPointPos = 0
        fOldValue = 0
        CurValue = 0
        CurPointPos = 0
        fCurValue = 0
        PointPressed = False
        txtResult.Text = "0."
        Record = Nothing
    End Sub

    Private Sub btnPower_Click(sender As Object, e As EventArgs) Handles btnPower.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorExponent
        lblOperator.Text = "xⁿ"
    End Sub

    Private Sub btnInt_Click(sender As Object, e As EventArgs) Handles btnInt.Click
        ' Int rounds toward negative infinity, so -2.5 becomes -3, not -2.
        fCurValue = Int(fCurValue)
        ApplyDouble()
        Record = Nothing
    End Sub

    Private Sub btnPlusMn_Click(sender As Object, e As EventArgs) Handles btnPlusMn.Click
        fCurValue = -fCurValue
        ApplyDouble()
        Record = Nothing
    End Sub

    ''' <summary>
    ''' Fetches url with a synchronous request and returns the whole body as text; the Using blocks
    ''' close the reader and the response even though Return leaves from inside them. With no
    ''' declared return type, callers receive Object.
    ''' </summary>
    Private Function getSrc(url As String)
        Dim request As HttpWebRequest = WebRequest.Create(url)
        Using response As HttpWebResponse = request.GetResponse()
            Dim dataStream As Stream = response.GetResponseStream
            Using reader As New StreamReader(dataStream)
                Dim responseFromServer As String = reader.ReadToEnd
                Return responseFromServer
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Places the window, carries settings forward after an upgrade, hooks focus handling onto the
    ''' input controls, optionally starts the update check, scales controls for DPI, and selects
    ''' decimal and degree modes.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim xdimen As Integer
        Dim ydimen As Integer
        Dim sngScreenPosX As Integer
        Dim sngScreenPosY As Integer
        Dim FocusHookCount As Integer = 0
        Dim c As Control
        xdimen = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        ydimen = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        sngScreenPosX = xdimen - Me.Width
        sngScreenPosY = ydimen - Me.Height
        ' The window is centered by halving the spare width and height: a 400×300 form on a
        ' 1920×1080 screen lands at (760, 390). The / operator gives Doubles, which are converted
        ' back to Integer for Point.
        Me.Location = New Point(sngScreenPosX / 2, sngScreenPosY / 2)
        ' While the flag is set, Upgrade copies the previous settings into the current ones;
        ' clearing and saving the flag makes this happen once.
        If My.Settings.RestorePrevSettings Then
            My.Settings.Upgrade()
            My.Settings.RestorePrevSettings = False
            My.Settings.Save()
        End If
        ' Controls lists only the form's direct children, so controls inside containers get no
        ' hook. ReDim Preserve grows FocusHook by one element per match, so the array ends with
        ' FocusHookCount entries.
        For Each c In Controls
            If TypeOf c Is Button OrElse TypeOf c Is TextBox Then
                If c IsNot txtEval Then
                    ReDim Preserve FocusHook(FocusHookCount)
                    FocusHook(FocusHookCount) = New FocusHooker
                    FocusHook(FocusHookCount).oObj = c
                    FocusHookCount += 1
                End If
            End If
        Next
        If My.Settings.AutoUpdate Then
            AppUpdating.currentAppVersion = Me.ProductVersion
            AppUpdating.AppUpdateWorker.RunWorkerAsync()
        End If
        fOldValue = 0
        ' Sizes scale relative to 96 DPI: at 144 DPI the 48×25 labels become 72×37.5, which
        ' converts to 72×38.
        lblMemory.Size = New Size(48 * (dpiX / 96), 25 * (dpiY / 96))
        lblOperator.Size = New Size(48 * (dpiX / 96), 25 * (dpiY / 96))
        btnMRead.Enabled = False
        MenuStrip1.ImageScalingSize = New Size(MenuStrip1.ImageScalingSize.Width * dpiX / 96, MenuStrip1.ImageScalingSize.Height * dpiY / 96)
        ' PerformClick runs the radio buttons' own handlers, so the decimal and degree modes are
        ' set up the same way as a user click.
        rbtnDEC.PerformClick()
        rbtnDEG.PerformClick()
    End Sub

    Private Sub MainForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The Static flag persists between calls, so SetFocus moves focus to txtResult only on the
        ' first activation. The About menu text is rebuilt from the assembly version on every
        ' activation.
        Static f As Boolean
        If Not f Then
            SetFocus(txtResult.Handle)
            f = True
        End If
        계산쟁이정보ToolStripMenuItem.Text = "계산쟁이 v" + My.Application.Info.Version.ToString + " 정보"
    End Sub

    Private Sub 창을항상위로ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 창을항상위로ToolStripMenuItem.Click
        ' Toggles always-on-top mode; in that mode the window also leaves the taskbar and loses
        ' its minimize box, and the maximize box stays off in both modes.
        With 창을항상위로ToolStripMenuItem
            .Checked = Not .Checked
            If .Checked Then
                MessageBox.Show("""창 항상 위"" 모드로 전환합니다.", "계산쟁이", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TopMost = True
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.ShowInTaskbar = False
            Else
                MessageBox.Show("""창 항상 위"" 모드가 해제됩니다.", "계산쟁이", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TopMost = False
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.ShowInTaskbar = True
            End If
        End With
    End Sub

    Private Sub 종료ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 종료ToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Computes Γ(x). Above |x| = 33, positive arguments go to the Stirling series in GammaStirF
    ''' and negative ones use the reflection formula Γ(-q) = -π / (q sin(πq) Γ(q)). Smaller
    ''' arguments are moved into [2, 3) with Γ(x+1) = xΓ(x), the factors collected in Z, and a
    ''' rational approximation finishes on that interval.
    ''' </summary>
    Public Function Gamma(ByVal X As Double) As Double
        Const PI As Double = 3.14159265358979
        Dim SgnGam As Double
        Dim Z As Double
        Dim P As Double
        Dim PP As Double
        Dim Q As Double
        Dim QQ As Double
        SgnGam = 1
        Q = Abs(X)
        If (Q > 33) Then
            If (X >= 0) Then
                Gamma = GammaStirF(X)
                Exit Function
            End If
            Z = Int(Q)
            ' The sign comes from the parity of the integer part: for x = -34.5, Z = 34 is even,
            ' so SgnGam is -1, matching Γ(-34.5) < 0.
            If CLng(Z) Mod 2# = 0 Then
                SgnGam = -1
            End If
            P = Q - Z
            ' P becomes the distance from q to the nearest integer, which keeps sin(πP) accurate;
            ' the absolute value is taken because the sign is already fixed.
            If (P > 0.5) Then
                Z += 1
                P = Q - Z
            End If
            P = Q * Sin(PI * P)
            P = Abs(P)
            Z = PI / (P * GammaStirF(Q))
            Gamma = SgnGam * Z
        Else
            Z = 1
            ' For X = 5 the loop multiplies 4, 3 and 2 into Z and stops at X = 2, where the exact
            ' check below returns 24 = Γ(5).
            Do While (X >= 3)
                X = X - 1
                Z = Z * X
            Loop
            Do While X < 0
                ' Close to a pole the leading term 1/(x(1+γx)), with γ the Euler–Mascheroni
                ' constant, replaces further steps. At exactly zero or a negative integer, the
                ' division by zero gives an infinity rather than an exception.
                If X > -0.000000001 Then
                    Gamma = Z / ((1 + 0.577215664901533 * X) * X)
                    Exit Function
                End If
                Z = Z / X
                X = X + 1
            Loop
            Do While X < 2
                If X < 0.000000001 Then
                    Gamma = Z / ((1 + 0.577215664901533 * X) * X)
                    Exit Function
                End If
                Z /= X
                X += 1
            Loop
            If X = 2 Then
                Gamma = Z
                Exit Function
            End If
            ' X now lies in (0, 1); the two polynomials, evaluated by Horner's rule, form the
            ' rational approximation of Γ on [2, 3).
            X = X - 2
            PP = 0.000160119522476752
            PP = 0.00119135147006586 + X * PP
            PP = 0.0104213797561762 + X * PP
            PP = 0.0476367800457137 + X * PP
            PP = 0.207448227648436 + X * PP
            PP = 0.494214826801497 + X * PP
            PP = 1 + X * PP
            QQ = -0.000023158187332412
            QQ = 0.000539605580493303 + X * QQ
            QQ = -0.00445641913851797 + X * QQ
            QQ = 0.011813978522206 + X * QQ
            QQ = 0.0358236398605499 + X * QQ
            QQ = -0.234591795718243 + X * QQ
            QQ = 0.0714304917030273 + X * QQ
            QQ = 1 + X * QQ
            Gamma = Z * PP / QQ
        End If
    End Function

    ''' <summary>
    ''' Returns ln|Γ(x)| and sets SgnGam to the sign of Γ(x). Arguments below -34 use reflection;
    ''' arguments below 13 use the same recurrence into [2, 3) with a rational correction; larger
    ''' ones use Stirling's series, whose correction terms shrink as 1/x.
    ''' </summary>
    Public Function LnGamma(X As Double, ByRef SgnGam As Double) As Double
        Const PI As Double = 3.14159265358979
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim p As Double
        Dim q As Double
        Dim u As Double
        Dim W As Double
        Dim z As Double
        Dim LogPi As Double
        Dim LS2PI As Double
        Dim Tmp As Double
        SgnGam = 1
        LogPi = 1.1447298858494
        LS2PI = 0.918938533204673
        If X < -34 Then
            q = -X
            ' Tmp receives the sign for q, which is not needed here because the parity test below
            ' sets SgnGam.
            W = LnGamma(q, Tmp)
            p = Int(q)
            If (CLng(p) Mod 2# = 0) Then
                SgnGam = -1
            Else
                SgnGam = 1
            End If
            z = q - p
            If (z > 0.5) Then
                p = p + 1
                z = p - q
            End If
            z = q * Sin(PI * z)
            LnGamma = LogPi - Log(z) - W
            Exit Function
        End If
        If X < 13 Then
            z = 1
            p = 0
            u = X
            ' u = X + p walks down in whole steps while z collects the factors. For X = 5, z =
            ' 4·3·2 = 24 and u stops at 2, so the result is Log(24) = ln Γ(5).
            Do While u >= 3
                p = p - 1
                u = X + p
                z = z * u
            Loop
            Do While u < 2
                z = z / u
                p = p + 1
                u = X + p
            Loop
            ' z is negative after an odd number of divisions by negative u; its sign becomes
            ' SgnGam and the logarithm takes its absolute value.
            If z < 0 Then
                SgnGam = -1
                z = -z
            Else
                SgnGam = 1
            End If
            If u = 2 Then
                LnGamma = Log(z)
                Exit Function
            End If
            ' Subtracting 2 shifts the argument from (2, 3) into (0, 1) for the rational
            ' correction.
            p = p - 2
            X = X + p
            B = -1378.25152569121
            B = -38801.6315134638 + X * B
            B = -331612.992738871 + X * B
            B = -1162370.97492762 + X * B
            B = -1721737.0082084 + X * B
            B = -853555.664245765 + X * B
            C = 1
            C = -351.815701436523 + X * C
            C = -17064.2106651881 + X * C
            C = -220528.590553854 + X * C
            C = -1133933.44367983 + X * C
            C = -2532523.07177583 + X * C
            C = -2018891.41433533 + X * C
            p = X * B / C
            LnGamma = Log(z) + p
            Exit Function
        End If
        q = (X - 0.5) * Log(X) - X + LS2PI
        ' Above 1e8 the series corrections fall below Double precision relative to q, so the base
        ' Stirling term is returned.
        If X > 100000000 Then
            LnGamma = q
            Exit Function
        End If
        p = 1 / (X * X)
        If X >= 1000 Then
            ' From 1000 up, three terms suffice; the coefficients are 1/1260, 1/360 and 1/12 of
            ' the Stirling series.
            q = q + ((7.93650793650794 * 0.0001 * p - 2.777777777777778 * 0.001) * p + 8.333333333333333 * 0.01) / X
        Else
            A = 8.11614167470508 * 0.0001
            A = -(5.95061904284301 * 0.0001) + p * A
            A = 7.93650340457717 * 0.0001 + p * A
            A = -(2.777777777301 * 0.001) + p * A
            A = 8.333333333333332 * 0.01 + p * A
            q = q + A / X
        End If
        LnGamma = q
    End Function

    ''' <summary>
    ''' Stirling's formula Γ(x) ≈ √(2π) x^(x-1/2) e^(-x) (1 + W·Z), where Z is a polynomial in 1/x;
    ''' 2.506628274631 is √(2π).
    ''' </summary>
    Private Function GammaStirF(ByVal X As Double) As Double
        Dim Y As Double
        Dim W As Double
        Dim V As Double
        Dim Z As Double
        W = 1 / X
        Z = 0.000787311395793094
        Z = -(2.2954996161337813 * 0.0001) + W * Z
        Z = -(2.68132617805781 * 0.001) + W * Z
        Z = 3.47222221605459 * 0.001 + W * Z
        Z = 8.333333333333482 * 0.01 + W * Z
        W = 1 + W * Z
        Y = Exp(X)
        ' Above about 143, x^(x-0.5) would overflow a Double before the division by e^x, so the
        ' power is split into two halves V = x^(x/2-1/4) and combined as V·(V/e^x).
        If X > 143.01608 Then
            V = X ^ (0.5 * X - 0.25)
            Y = V * (V / Y)
        Else
            Y = X ^ (X - 0.5) / Y
        End If
        GammaStirF = 2.506628274631 * Y * W
    End Function

    Private Sub btnBitSL_Click(sender As Object, e As EventArgs) Handles btnBitSL.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorShiftLeft
        lblOperator.Text = "<<"
    End Sub

    Private Sub btnBitSR_Click(sender As Object, e As EventArgs) Handles btnBitSR.Click
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        tOperator = OperatorType.OperatorShiftRight
        lblOperator.Text = ">>"
    End Sub

    Private Sub 지우기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 지우기ToolStripMenuItem.Click
        btnClearEntry_Click(btnClearEntry, e)
    End Sub

    Private Sub 한칸지우기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 한칸지우기ToolStripMenuItem.Click
        btnBksp_Click(btnBksp, e)
    End Sub

    ''' <summary>
    ''' Copies the shown number without the trailing marker point, so "12." goes to the clipboard as
    ''' "12"; clipboard failures are ignored.
    ''' </summary>
    Private Sub 복사ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 복사ToolStripMenuItem.Click
        Try
            Dim sTemp As String
            sTemp = txtResult.Text
            If Microsoft.VisualBasic.Right(sTemp, 1) = "." Then
                Clipboard.SetText(Microsoft.VisualBasic.Left(sTemp, Len(sTemp) - 1))
            Else
                Clipboard.SetText(sTemp)
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub 붙여넣기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 붙여넣기ToolStripMenuItem.Click
        If tOperator <> OperatorType.OperatorNothing Then
            Try
                Dim sTemp As String = Clipboard.GetText
                Dim cTemp$
                ' The cleanup pattern strips tabs, line breaks, double quotes (alone or around a
                ' comma), comma-space pairs, percent signs and a degree sign with an optional C or
                ' F, so "1,234.5 °C" becomes "1,234.5".
                sTemp = Regex.Replace(sTemp, "(\t|\r|\n|(\u0022,\u0022|\u0022)|, |%|[ ]?°[CF]?)", "")
                ' A non-empty paste starts a new entry: the point flag and the digit fields are
                ' reset before any character is processed.
                If Len(sTemp) Then PointPressed = False : CurValue = 0 : CurPointPos = 0
                For i As Integer = 1 To Len(sTemp)
                    cTemp = Mid(sTemp, i, 1)
                    If IsNumeric(cTemp) Then
                        InputNumber(0)
                        If sTemp.Contains(vbCrLf) Then
                            sTemp = sTemp.Substring(0, sTemp.IndexOf(vbCrLf))
                        End If
                        ' The number pattern allows thousands groups of exactly three digits, and
                        ' an exponent only after a fractional part and with an explicit sign, so
                        ' 1.5e+3 and 1,234.5 are accepted but 1e3 and 1,23 are not.
                        If Regex.IsMatch(sTemp, "^[+-]?(\d+(,\d{3})*|)($|\.\d+($|[eE][+-]\d+))$") Then fCurValue = CDbl(sTemp) : ApplyDouble() : Record = Nothing
                    ElseIf cTemp = "." Then
                        PointPressed = True
                    End If
                    ' DoEvents lets the form process pending messages between characters.
                    Application.DoEvents()
                Next
            Catch ex As Exception
                Exit Sub
            End Try
        Else
            ' Without a pending operator, the text replaces the shown value only if the whole
            ' cleaned text matches the number pattern; otherwise nothing changes.
            Dim sTemp As String = Clipboard.GetText
            sTemp = Regex.Replace(sTemp, "(\t|\r|\n|(\u0022,\u0022|\u0022)|, |%|[ ]?°[CF]?)", String.Empty)
            If sTemp.Contains(vbCrLf) Then sTemp = sTemp.Substring(0, sTemp.IndexOf(vbCrLf))
            If Regex.IsMatch(sTemp, "^[+-]?(\d+(,\d{3})*|)($|\.\d+($|[eE][+-]\d+))$") Then fCurValue = CDbl(sTemp) : ApplyDouble() : Record = Nothing
        End If
    End Sub

    ''' <summary>
    ''' M+ adds the shown value to memory unless the form is in error, then behaves like an operator
    ''' key: a pending operator is resolved and State becomes StateInOperator.
    ''' </summary>
    Private Sub btnMAdd_Click(sender As Object, e As EventArgs) Handles btnMAdd.Click
        If State <> StateType.StateInError Then
            fMValue += fCurValue
            MRefCount += 1
        End If
        ' The indicator and MR follow the sum, so adding 5 and then -5 hides the M and disables MR
        ' again.
        lblMemory.Text = IIf(fMValue <> 0, "M", "")
        btnMRead.Enabled = (lblMemory.Text = "M")
        If State = StateType.StateInValue Then
            If tOperator <> OperatorType.OperatorNothing Then Calculate()
        End If
        State = StateType.StateInOperator
        ' Comparing the String with 0 converts it back to a number, so this tests for zero memory
        ' after the addition.
        If fMValue.ToString = 0 Then
            ToolStripStatusLabel1.Text = "메모리에 값을 더합니다."
        Else
            ToolStripStatusLabel1.Text = "메모리에 저장된 " & Val(fMValue) & " 에 결과 값을 더합니다."
        End If
    End Sub
End Class
