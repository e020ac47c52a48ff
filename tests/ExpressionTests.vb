''' <summary>
''' Drives the calculator's expression box with N bound to the displayed value, checking results,
''' operator precedence, the autocomplete history and that an error stays shown until Clear.
''' </summary>
Public Class ExpressionTests

    <Fact>
    Public Sub ExpressionRunsWithNHoldingTheShownValue()
        Ui.Run(Sub(main)
                   Press(main, "2.5")
                   main.txtEval.Text = "N*2"
                   KeyDown(main.txtEval, Keys.Enter)
                   Assert.Equal("5.", main.txtResult.Text)
                   Assert.Equal("'2.5' 를 변수 N 에 대입하여 계산한 결과입니다.", main.ToolStripStatusLabel1.Text)
                   ' Each evaluated expression joins the box's autocomplete list.
                   Assert.Contains("N*2", main.txtEval.AutoCompleteCustomSource.Cast(Of String))
                   main.txtEval.Text = "Sqr(16) + 2^3 Mod 5"
                   main.btnEval.PerformClick()
                   ' Sqr(16)=4, then 2^3=8 and 8 Mod 5=3, so 4+3=7: ^ binds before Mod, and Mod
                   ' before +.
                   Assert.Equal("7.", main.txtResult.Text)
                   main.txtEval.Text = "-2^2 + 10 \ 3"
                   main.btnEval.PerformClick()
                   ' -2^2 gives -4, so ^ binds before negation; 10\3 is integer division giving 3,
                   ' and -4+3=-1.
                   Assert.Equal("-1.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FaultyExpressionShowsTheErrorUntilClear()
        Ui.Run(Sub(main)
                   main.txtEval.Text = "2+*3"
                   main.btnEval.PerformClick()
                   Assert.StartsWith("<오류 : ", main.txtResult.Text)
                   Dim faulty = main.txtResult.Text
                   Press(main, "5")
                   main.txtEval.Text = "1+1"
                   main.btnEval.PerformClick()
                   ' Neither a button press nor a new evaluation replaces the error text.
                   Assert.Equal(faulty, main.txtResult.Text)
                   main.btnClear.PerformClick()
                   main.txtEval.Text = "1/0"
                   main.btnEval.PerformClick()
                   Assert.Equal("<오류 : Division by zero>", main.txtResult.Text)
                   main.btnClear.PerformClick()
                   main.txtEval.Text = "Round(2.5) + CInt(3.5)"
                   main.btnEval.PerformClick()
                   ' Both round half to even: Round(2.5)=2 and CInt(3.5)=4.
                   Assert.Equal("6.", main.txtResult.Text)
                   main.txtEval.Text = "x + 1"
                   main.btnEval.PerformClick()
                   Assert.Equal("<오류 : Variable is undefined: 'x'>", main.txtResult.Text)
               End Sub)
    End Sub

End Class
