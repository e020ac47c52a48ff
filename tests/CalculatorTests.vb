''' <summary>
''' Drives the calculator form through its own controls and checks what it shows. Each test gives
''' Ui.Run a lambda that receives the main form. The lambda clicks buttons and menu items, sends
''' keys with Press, PressKey and KeyDown, or raises a drop with Raise. It then asserts on the
''' display text, the memory and status labels, which digit buttons are enabled, a few public fields
''' and Gamma. Answering returns the texts of the messages shown during the call, answered with the
''' result it is given. Steps within a lambda build on the state the previous step left, so btnClear
''' separates cases that must start from 0.
''' </summary>
Public Class CalculatorTests

    <Fact>
    Public Sub DigitsAndPointShowGroupedAndBackspaceRemovesOne()
        Ui.Run(Sub(main)
                   ' Typed digits are grouped by thousands as they are entered. Backspace removes
                   ' only the last digit and keeps the point, so "1,234.5" becomes "1,234.".
                   Press(main, "1234.5")
                   Assert.Equal("1,234.5", main.txtResult.Text)
                   main.한칸지우기ToolStripMenuItem.PerformClick()
                   Assert.Equal("1,234.", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   Press(main, "0.05")
                   Assert.Equal("0.05", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OperatorsChainLeftToRightWithoutPrecedence()
        Ui.Run(Sub(main)
                   ' Pressing * after 2+3 already shows 5., so each operator finishes the one
                   ' before it. Then 4= gives 5*4 = 20, not the 14 that precedence would give.
                   Press(main, "2+3*")
                   Assert.Equal("5.", main.txtResult.Text)
                   Press(main, "4=")
                   Assert.Equal("20.", main.txtResult.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Whole results end in a point ("3.") and fractional ones don't ("3.5"). \ is integer
    ''' division: 7\2 is 3, and 2.5\1 shows 2., so the fraction of the left operand does not reach
    ''' the quotient.
    ''' </summary>
    <Theory>
    <InlineData("7\2=", "3.")>
    <InlineData("2^10=", "1024.")>
    <InlineData("7-9=", "-2.")>
    <InlineData("7/2=", "3.5")>
    <InlineData("2.5\1=", "2.")>
    Public Sub EachOperatorCalculates(keys As String, shown As String)
        Ui.Run(Sub(main)
                   Press(main, keys)
                   Assert.Equal(shown, main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModulusAndShiftsCalculate()
        Ui.Run(Sub(main)
                   ' 7 Mod 3 is 1. Shifting 5 left by 3 gives 5*8 = 40. The 40 then stays as the
                   ' left operand, so shifting right by 3 gives 40/8 = 5.
                   Press(main, "7") : main.btnMod.PerformClick() : Press(main, "3=")
                   Assert.Equal("1.", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   Press(main, "5") : main.btnBitSL.PerformClick() : Press(main, "3=")
                   Assert.Equal("40.", main.txtResult.Text)
                   main.btnBitSR.PerformClick() : Press(main, "3=")
                   Assert.Equal("5.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DivisionByZeroHoldsTheErrorUntilClearEntry()
        Ui.Run(Sub(main)
                   ' After 7/0 the display holds "∞": a digit or a change of base does not replace
                   ' it. rbtnDEC is clicked before btnClearEntry so that the 5 typed next is read
                   ' in decimal. 0/0 shows a message text instead of ∞, so the two cases are kept
                   ' apart.
                   Press(main, "7/0=")
                   Assert.Equal("∞", main.txtResult.Text)
                   Press(main, "5")
                   Assert.Equal("∞", main.txtResult.Text)
                   main.rbtnHEX.PerformClick()
                   Assert.Equal("∞", main.txtResult.Text)
                   main.rbtnDEC.PerformClick()
                   main.btnClearEntry.PerformClick()
                   Press(main, "5")
                   Assert.Equal("5.", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   Press(main, "0/0=")
                   Assert.Equal("함수 값이 정수가 아닙니다.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OneOperandFunctions()
        Ui.Run(Sub(main)
                   ' The steps chain on the shown value: 5! = 120, √120 ≈ 10.954, Int gives 10,
                   ' the sign button gives -10, squaring gives 100, and 1/x gives 0.01. % takes a
                   ' share of the pending left operand: 200+15% shows 15% of 200 = 30, and
                   ' 50+12.5% shows 6.25.
                   Press(main, "5!")
                   Assert.Equal("120.", main.txtResult.Text)
                   main.btnSqrt.PerformClick()
                   Assert.StartsWith("10.954", main.txtResult.Text)
                   main.btnInt.PerformClick()
                   main.btnPlusMn.PerformClick()
                   Assert.Equal("-10.", main.txtResult.Text)
                   main.btnSq.PerformClick()
                   Assert.Equal("100.", main.txtResult.Text)
                   main.btnMultInv.PerformClick()
                   Assert.Equal("0.01", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   Press(main, "200+15%")
                   Assert.Equal("30.", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   Press(main, "50+12.5%")
                   Assert.Equal("6.25", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub InverseOfZeroShowsItsMessageAndKeepsTheValue()
        Ui.Run(Sub(main)
                   ' 1/x on the starting 0 raises exactly one message and leaves 0. on the
                   ' display.
                   Dim messages = Answering(Sub() main.btnMultInv.PerformClick())
                   Assert.Equal({"'0' 으로 나눌 수 없습니다."}, messages)
                   Assert.Equal("0.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TrigonometryFollowsTheAngleUnit()
        Ui.Run(Sub(main)
                   ' sin 30 = 0.5 only in degrees, so degrees is the unit at start. In grads 100
                   ' is a right angle, so sin gives 1. In radians cos π gives -1. btnExp on a
                   ' cleared 0 shows 1., as e^0 is.
                   Press(main, "30")
                   main.btnSin.PerformClick()
                   Assert.Equal("0.5", main.txtResult.Text)
                   main.rbtnGRAD.PerformClick()
                   main.btnClear.PerformClick()
                   Press(main, "100")
                   main.btnSin.PerformClick()
                   Assert.Equal("1.", main.txtResult.Text)
                   main.rbtnRAD.PerformClick()
                   main.btnClear.PerformClick()
                   main.btnPi.PerformClick()
                   main.BtnCos.PerformClick()
                   Assert.Equal("-1.", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   main.btnExp.PerformClick()
                   Assert.Equal("1.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub GammaCoversEachRange()
        Ui.Run(Sub(main)
                   ' Gamma(5) = 4! = 24, Gamma(0.5) = √π, and Gamma(-0.5) = -2√π. Gamma(40) = 39!
                   ' ≈ 2.04E+46 is checked to within 1E+34. The last line uses the reflection rule
                   ' Γ(z)Γ(1−z) = π/sin(πz): with z = -40.5, sin(-40.5π) = -1, so the product is
                   ' -π.
                   Assert.Equal(24, main.Gamma(5))
                   Assert.Equal(Math.Sqrt(Math.PI), main.Gamma(0.5), 10)
                   Assert.Equal(-2 * Math.Sqrt(Math.PI), main.Gamma(-0.5), 10)
                   Assert.Equal(2.0397882081197447E+46, main.Gamma(40), 1.0E+34)
                   Assert.Equal(-Math.PI, main.Gamma(-40.5) * main.Gamma(41.5), 10)
               End Sub)
    End Sub

    <Fact>
    Public Sub NumberBaseConvertsTheShownNumberAndEnablesItsDigits()
        Ui.Run(Sub(main)
                   ' 26 is 1A in hex, 11010 in binary and 32 in octal. Each base enables only its
                   ' own digits: F is enabled in hex, 2 is disabled in binary and 8 is disabled in
                   ' octal. A negative value keeps its sign across bases, so -26 shows as -1A.
                   Press(main, "26")
                   main.rbtnHEX.PerformClick()
                   Assert.Equal("1A.", main.txtResult.Text)
                   Assert.True(main.btnNumF.Enabled)
                   main.rbtnBIN.PerformClick()
                   Assert.Equal("11010.", main.txtResult.Text)
                   Assert.False(main.btnNum2.Enabled)
                   main.rbtnOCT.PerformClick()
                   Assert.Equal("32.", main.txtResult.Text)
                   Assert.False(main.btnNum8.Enabled)
                   main.rbtnDEC.PerformClick()
                   Assert.Equal("26.", main.txtResult.Text)
                   main.btnPlusMn.PerformClick()
                   main.rbtnHEX.PerformClick()
                   Assert.Equal("-1A.", main.txtResult.Text)
                   main.rbtnDEC.PerformClick()
                   Assert.Equal("-26.", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   ' The product, 99,999,999,899,000,000,001, is far beyond the range of a Long
                   ' (about 9.22E+18). The expected hex ends in 4000, a multiple of 16384, which
                   ' is the spacing of Doubles near 1E+20, so the converted value is the rounded
                   ' Double.
                   Press(main, "99999999999*999999999=")
                   main.rbtnHEX.PerformClick()
                   Assert.Equal("56BC75E15DEFE4000.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FractionsConvertBothWays()
        Ui.Run(Sub(main)
                   ' 0.5 is 8/16 and 1/2, so 26.5 shows as 1A.8 in hex and as 11010.1 in binary,
                   ' and comes back unchanged in decimal. Hex entry of AF stores 10*16 + 15 = 175.
                   ' Backspace then drops one hex digit and leaves A.
                   Press(main, "26.5")
                   main.rbtnHEX.PerformClick()
                   Assert.Equal("1A.8", main.txtResult.Text)
                   main.rbtnBIN.PerformClick()
                   Assert.Equal("11010.1", main.txtResult.Text)
                   main.rbtnDEC.PerformClick()
                   Assert.Equal("26.5", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   main.rbtnHEX.PerformClick()
                   Press(main, "AF")
                   Assert.Equal(175, main.fCurValue)
                   main.btnBksp.PerformClick()
                   Assert.Equal("A.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MemoryStoresAddsAndAverages()
        Ui.Run(Sub(main)
                   ' MR stays disabled until memory holds a value. Memory gets 10 and then M+ 20,
                   ' so btnAveM shows 15., the mean of those two entries. M- then takes the shown
                   ' 15 from the total of 30, so MR also shows 15.
                   Assert.False(main.btnMRead.Enabled)
                   Press(main, "10")
                   main.btnMSet.PerformClick()
                   Assert.Equal("M", main.lblMemory.Text)
                   Assert.True(main.btnMRead.Enabled)
                   Assert.Equal("메모리에 10 을 대입하였습니다.", main.ToolStripStatusLabel1.Text)
                   Press(main, "20")
                   main.btnMAdd.PerformClick()
                   main.btnAveM.PerformClick()
                   Assert.Equal("15.", main.txtResult.Text)
                   main.btnMSub.PerformClick()
                   main.btnMRead.PerformClick()
                   Assert.Equal("15.", main.txtResult.Text)
                   main.btnMClear.PerformClick()
                   Assert.False(main.btnMRead.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyPasteClearAndReset()
        Ui.Run(Sub(main)
                   Press(main, "12")
                   ' The copied text has no trailing point. Pasted text may carry group
                   ' separators: "1,234.5" is read as 1234.5. 지우기 clears the display but keeps the
                   ' memory mark, while 초기화 also empties memory.
                   main.복사ToolStripMenuItem.PerformClick()
                   Assert.Equal("12", Clipboard.GetText())
                   Clipboard.SetText("1,234.5")
                   main.붙여넣기ToolStripMenuItem.PerformClick()
                   Assert.Equal(1234.5, main.fCurValue)
                   main.btnMSet.PerformClick()
                   main.지우기ToolStripMenuItem.PerformClick()
                   Assert.Equal("0.", main.txtResult.Text)
                   Assert.Equal("M", main.lblMemory.Text)
                   main.초기화ToolStripMenuItem.PerformClick()
                   Assert.Equal("", main.lblMemory.Text)
                   Assert.Equal(0, main.fMValue)
               End Sub)
    End Sub

    <Fact>
    Public Sub HistoryDeletionEmptiesTheThreeHistoriesAfterYes()
        Ui.Run(Sub(main)
                   ' One entry is put into each of the three autocomplete lists, on this form,
                   ' FrmFunction and FrmExcel. Answering No keeps them. Answering Yes shows two
                   ' messages and empties all three lists.
                   main.txtEval.AutoCompleteCustomSource.Add("N*2")
                   Forms.FrmFunction.txtEval.AutoCompleteCustomSource.Add("x")
                   Forms.FrmExcel.txtItem.AutoCompleteCustomSource.Add("3")
                   Answering(Sub() main.히스토리삭제ToolStripMenuItem.PerformClick(), DialogResult.No)
                   Assert.Equal(1, main.txtEval.AutoCompleteCustomSource.Count)
                   Dim messages = Answering(Sub() main.히스토리삭제ToolStripMenuItem.PerformClick(), DialogResult.Yes)
                   Assert.Equal(2, messages.Count)
                   Assert.Equal(0, main.txtEval.AutoCompleteCustomSource.Count)
                   Assert.Equal(0, Forms.FrmFunction.txtEval.AutoCompleteCustomSource.Count)
                   Assert.Equal(0, Forms.FrmExcel.txtItem.AutoCompleteCustomSource.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedTextBecomesTheNumber()
        Ui.Run(Sub(main)
                   ' Dropped text keeps only its number: "25 °C" becomes 25, and the quoted,
                   ' grouped "1,234.5" becomes 1234.5. So 25 + 1234.5 gives 1259.5.
                   Raise(main.txtResult, "OnDragDrop", TextDrop("25 °C"))
                   Assert.Equal("25.", main.txtResult.Text)
                   Press(main, "+")
                   Raise(main.txtResult, "OnDragDrop", TextDrop("""1,234.5"""))
                   Press(main, "=")
                   Assert.Equal("1259.5", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewMenuSwitchesLayoutGroupingAndTopMost()
        Ui.Run(Sub(main)
                   ' The scientific layout places Panel1 below GroupBox1 and makes the form taller
                   ' than the standard layout does. The grouping item toggles separators off and
                   ' then on again, on the value already shown.
                   main.공학용ToolStripMenuItem.PerformClick()
                   Dim scientificHeight = main.Height
                   Assert.True(main.Panel1.Top > main.GroupBox1.Bottom)
                   main.일반용ToolStripMenuItem.PerformClick()
                   Assert.True(main.Height < scientificHeight)
                   Assert.False(main.공학용ToolStripMenuItem.Checked)
                   Press(main, "1234*1000=")
                   main.천단위구분표시ToolStripMenuItem.PerformClick()
                   Assert.Equal("1234000.", main.txtResult.Text)
                   main.천단위구분표시ToolStripMenuItem.PerformClick()
                   Assert.Equal("1,234,000.", main.txtResult.Text)
                   Dim messages = Answering(Sub() main.창을항상위로ToolStripMenuItem.PerformClick())
                   Assert.Single(messages)
                   Assert.True(main.TopMost)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackspaceContinuesFromAComputedWholeNumber()
        Ui.Run(Sub(main)
                   ' Backspace works on a computed result too: 1234 loses its last digit and
                   ' becomes 123. A digit typed next is appended, giving 1,234.
                   Press(main, "1000+234=")
                   main.btnBksp.PerformClick()
                   Assert.Equal("123.", main.txtResult.Text)
                   Press(main, "4")
                   Assert.Equal("1,234.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub KeysReachTheCalculatorWhileTheDisplayHasTheFocus()
        Ui.Run(Sub(main)
                   main.txtResult.Focus()
                   ' DoEvents lets the focus change take effect before the keys are sent.
                   Application.DoEvents()
                   ' While the display has focus the keys still reach the calculator: 1, 2, +,
                   ' NumPad3, then Space, which acts as =, so 12+3 gives 15.
                   For Each key In {Keys.D1, Keys.D2, Keys.Add, Keys.NumPad3, Keys.Space}
                       PressKey(main.txtResult, key)
                   Next
                   Assert.Equal("15.", main.txtResult.Text)
                   ' Shift+8 acts as *, so 15*2 gives 30. Back leaves 3. Shift+1 is the factorial,
                   ' 3! = 6. Shift+6 squares the shown value at once, 6² = 36. Delete clears the
                   ' display to 0.
                   KeyDown(main, Keys.D8 Or Keys.Shift)
                   KeyDown(main, Keys.D2)
                   KeyDown(main, Keys.Space)
                   Assert.Equal("30.", main.txtResult.Text)
                   KeyDown(main, Keys.Back)
                   Assert.Equal("3.", main.txtResult.Text)
                   KeyDown(main, Keys.D1 Or Keys.Shift)
                   Assert.Equal("6.", main.txtResult.Text)
                   KeyDown(main, Keys.D6 Or Keys.Shift)
                   Assert.Equal("36.", main.txtResult.Text)
                   KeyDown(main, Keys.Delete)
                   Assert.Equal("0.", main.txtResult.Text)
                   main.txtEval.Focus()
                   Application.DoEvents()
                   ' With txtEval focused, a digit key goes to that box and leaves the display at
                   ' 0.
                   PressKey(main.txtEval, Keys.D7)
                   Assert.Equal("0.", main.txtResult.Text)
               End Sub)
    End Sub

End Class
