''' <summary>
''' Checks MainForm's state at start and that its calculation menu opens the other windows, bringing
''' a minimised one back to normal when its item is clicked again.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormStartsCentredInDecimalAndDegrees()
        Ui.Run(Sub(main)
                   Assert.Equal("계산쟁이", main.Text)
                   Assert.True(main.rbtnDEC.Checked)
                   Assert.True(main.rbtnDEG.Checked)
                   ' A hex digit button is off while decimal mode is selected.
                   Assert.False(main.btnNumA.Enabled)
                   Assert.Equal("0.", main.txtResult.Text)
                   Dim screen = Windows.Forms.Screen.PrimaryScreen.Bounds
                   ' Centred horizontally within a pixel either way, allowing for the integer
                   ' halving.
                   Assert.InRange(main.Left, (screen.Width - main.Width) \ 2 - 1, (screen.Width - main.Width) \ 2 + 1)
               End Sub)
    End Sub

    <Fact>
    Public Sub CalculationMenuOpensAndRestoresTheOtherWindows()
        Ui.Run(Sub(main)
                   main.함수쟁이ToolStripMenuItem.PerformClick()
                   main.통계쟁이ToolStripMenuItem.PerformClick()
                   main.날짜쟁이ToolStripMenuItem.PerformClick()
                   Assert.True(Forms.FrmFunction.Visible)
                   Assert.Equal("함수쟁이", Forms.FrmFunction.Text)
                   Assert.True(Forms.FrmExcel.Visible)
                   Assert.True(Forms.FrmDate.Visible)
                   Forms.FrmDate.WindowState = FormWindowState.Minimized
                   ' Clicking the item of a window that is already open restores it rather than
                   ' leaving it minimised.
                   main.날짜쟁이ToolStripMenuItem.PerformClick()
                   Assert.Equal(FormWindowState.Normal, Forms.FrmDate.WindowState)
               End Sub)
    End Sub

End Class
