Imports System.IO

Public Class StatisticsTests

    <Fact>
    Public Sub EnteredNumberIsAddedByEnterAndTheStatisticFollows()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main, "2")
                   excel.txtItem.Text = "abc"
                   ' Add stays disabled while the entry box does not hold a number.
                   Assert.False(excel.btnAdd.Enabled)
                   excel.txtItem.Text = "4"
                   ' Enter in the entry box adds the value as the button does.
                   KeyDown(excel.txtItem, Keys.Enter)
                   Assert.Equal({2.0, 4.0}, excel.ListBox1.Items.Cast(Of Double))
                   Assert.Equal("총 데이터 개수 : 2", excel.ToolStripStatusLabel2.Text)
                   ' Sum is the statistic at start: 2+4=6.
                   Assert.Equal("통계 결과 : 6", excel.lblResult.Text)
                   excel.txtItem.Text = "1,234.5"
                   excel.btnAdd.PerformClick()
                   ' Thousands separators are accepted, so "1,234.5" is stored as 1234.5.
                   Assert.Equal(1234.5, excel.ListBox1.Items(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub CalculatorValueIsTakenButNotInfinity()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   Press(main, "7")
                   ' Ctrl+L takes the calculator's displayed value into the list.
                   StatisticsKey(excel, Keys.Control Or Keys.L)
                   ' 7/0 shows infinity, which Ctrl+L does not add, so the list keeps only 7.
                   Press(main, "/0=")
                   StatisticsKey(excel, Keys.Control Or Keys.L)
                   Assert.Equal({7.0}, excel.ListBox1.Items.Cast(Of Double))
               End Sub)
    End Sub

    <Fact>
    Public Sub TwelveStatisticsByTheirKeys()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main, "2", "4", "6")
                   ' For 2, 4 and 6: mean 4; geometric mean is the cube root of 48, about 3.634;
                   ' harmonic mean 3/(1/2+1/4+1/6)=36/11, about 3.272; sample deviation
                   ' sqrt(8/2)=2 and population deviation sqrt(8/3), about 1.632; sample variance
                   ' 4 and population variance 8/3, about 2.666; mode NaN as no value repeats; min
                   ' 2, median 4, max 6, sum 12. StartsWith lets longer decimals pass.
                   Dim expected As New Dictionary(Of Keys, String) From {
                       {Keys.A, "4"}, {Keys.G, "3.634"}, {Keys.H, "3.272"}, {Keys.D, "2"},
                       {Keys.Control Or Keys.P, "1.632"}, {Keys.V, "4"}, {Keys.Control Or Keys.V, "2.666"},
                       {Keys.M, "NaN"}, {Keys.I, "2"}, {Keys.E, "4"}, {Keys.X, "6"}, {Keys.S, "12"}}
                   For Each pair In expected
                       StatisticsKey(excel, pair.Key)
                       Assert.StartsWith("통계 결과 : " & pair.Value, excel.lblResult.Text)
                   Next
                   ' Each key also checks its statistic's radio button, so the last key, S, leaves
                   ' Sum checked.
                   Assert.True(excel.rbtnSUM.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModeTakesTheSmallestOfTheMostFrequent()
        Ui.Run(Sub(main)
                   ' 3 and 2 each appear twice; the smaller, 2, is the mode.
                   Dim excel = OpenStatistics(main, "3", "1", "3", "2", "2")
                   excel.rbtnMode.PerformClick()
                   Assert.Equal("통계 결과 : 2", excel.lblResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyListGivesZeroOrNaN()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   ' On an empty list the mean, geometric mean, minimum, median and maximum show
                   ' 0, and the rest show NaN.
                   Dim expected As New Dictionary(Of RadioButton, String) From {
                       {excel.rbtnAve, "0"}, {excel.rbtnGeoMean, "0"}, {excel.rbtnHarmMean, "NaN"},
                       {excel.rbtnSTDev, "NaN"}, {excel.rbtnVarP, "NaN"}, {excel.rbtnMode, "NaN"},
                       {excel.rbtnMin, "0"}, {excel.rbtnMed, "0"}, {excel.rbtnMax, "0"}}
                   For Each pair In expected
                       pair.Key.PerformClick()
                       Assert.Equal("통계 결과 : " & pair.Value, excel.lblResult.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectInvertDeleteAndClearTheSelection()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main, "1", "2", "3", "4")
                   excel.btnSelectAll.PerformClick()
                   Assert.Equal(4, excel.ListBox1.SelectedItems.Count)
                   ' Deselecting index 2 (value 3) and inverting leaves only 3 selected.
                   excel.ListBox1.SelectedIndices.Remove(2)
                   excel.btnInvSelect.PerformClick()
                   Assert.Equal({3.0}, excel.ListBox1.SelectedItems.Cast(Of Double))
                   ' Inverting again selects 1, 2 and 4; Delete removes them, leaving 3 as the
                   ' sum.
                   excel.btnInvSelect.PerformClick()
                   KeyDown(excel.ListBox1, Keys.Delete)
                   Assert.Equal({3.0}, excel.ListBox1.Items.Cast(Of Double))
                   Assert.Equal("통계 결과 : 3", excel.lblResult.Text)
                   excel.btnSelectAll.PerformClick()
                   ' Esc clears the selection.
                   StatisticsKey(excel, Keys.Escape)
                   Assert.Equal(0, excel.ListBox1.SelectedItems.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub PasteAddsEveryNumberAndCopyTakesTheSelection()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   ' Ctrl+V adds every number in the text, skipping words and reading separators
                   ' and exponents: "-2.5e+3" becomes -2500.
                   Clipboard.SetText("1,234.5 and -2.5e+3")
                   KeyDown(excel.ListBox1, Keys.Control Or Keys.V)
                   Assert.Equal({1234.5, -2500.0}, excel.ListBox1.Items.Cast(Of Double))
                   Clipboard.SetText("7")
                   ' The menu's paste appends 7 as the third item.
                   excel.붙여넣기ToolStripMenuItem.PerformClick()
                   excel.ListBox1.SelectedIndices.Add(0)
                   excel.ListBox1.SelectedIndices.Add(2)
                   excel.복사ToolStripMenuItem.PerformClick()
                   ' Copy joins the selected items, 1234.5 and 7, in list order with new lines.
                   Assert.Equal("1234.5" & Environment.NewLine & "7", Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectedItemIsChangedThroughTheModifyDialog()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main, "2", "4")
                   excel.ListBox1.SelectedIndex = 0
                   ' A right click on the selected item fills the modify dialog with its value;
                   ' the context menu that the click opens is closed again.
                   Raise(excel.ListBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                   excel.ContextMenuStrip1.Close()
                   Assert.Equal("2", Forms.FrmExcelModify.TextBox1.Text)
                   Answering(Sub() excel.선택수정ToolStripMenuItem.PerformClick(),
                             inspect:=Sub(dialog)
                                          Forms.FrmExcelModify.TextBox1.Text = "x"
                                          ' OK stays disabled while the text is not a number;
                                          ' "1,000" is accepted as 1000 and replaces the selected
                                          ' first item.
                                          Assert.False(Forms.FrmExcelModify.OK_Button.Enabled)
                                          Forms.FrmExcelModify.TextBox1.Text = "1,000"
                                          Forms.FrmExcelModify.OK_Button.PerformClick()
                                      End Sub)
                   Assert.Equal({1000.0, 4.0}, excel.ListBox1.Items.Cast(Of Double))
                   ' 1000+4 under the default sum.
                   Assert.Equal("통계 결과 : 1004", excel.lblResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedTextAndWordHtmlAddTheirNumbers()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   ' Tab-separated dropped text adds each number, 3 and 4.5.
                   Raise(excel.ListBox1, "OnDragDrop", TextDrop("3" & vbTab & "4.5"))
                   Dim word As New DataObject()
                   ' Word's HTML is read in place of the plain text, so 99 is not added; text
                   ' inside one paragraph joins, "1" and "<b>2</b>" giving 12, while separate
                   ' paragraphs give separate numbers.
                   word.SetData("HTML Format", "<html xmlns:w=""urn:schemas-microsoft-com:office:word""><body><p>1<b>2</b></p><p>-8</p></body></html>")
                   word.SetData(DataFormats.Text, "ignored 99")
                   Raise(excel.ListBox1, "OnDragDrop", New DragEventArgs(word, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   Assert.Equal({3.0, 4.5, 12.0, -8.0}, excel.ListBox1.Items.Cast(Of Double))
                   ' A drop on the entry box fills it with the number, without the thousands
                   ' separator.
                   Raise(excel.txtItem, "OnDragDrop", TextDrop("1,234.5"))
                   Assert.Equal("1234.5", excel.txtItem.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ResultGoesToTheCalculatorUnlessItIsNaN()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main, "2", "4")
                   ' Ctrl+T sends the sum, 6, to the calculator's display.
                   StatisticsKey(excel, Keys.Control Or Keys.T)
                   Assert.Equal("6.", main.txtResult.Text)
                   excel.rbtnMode.PerformClick()
                   ' The mode of 2 and 4 is NaN, so Button7 shows a single refusal and the display
                   ' keeps 6.
                   Dim messages = Answering(Sub() excel.Button7.PerformClick())
                   Assert.Equal({"이러한 형식의 값은 이동이 불가능합니다."}, messages)
                   Assert.Equal("6.", main.txtResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportWritesTheSheetWithTheChosenStatistics()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   ' Exporting an empty list shows exactly one dialog.
                   Assert.Single(Answering(Sub() StatisticsKey(excel, Keys.Control Or Keys.X)))
                   ' FrmExcel is a default instance, so this call adds 2, 4 and 6 to the same open
                   ' window.
                   OpenStatistics(main, "2", "4", "6")
                   excel.txtDataTitle.Text = "점수"
                   Dim output As New StringWriter
                   Dim console = System.Console.Out
                   ' The export's rows are read from standard output, which is restored in Finally
                   ' so that later output does not go to the StringWriter.
                   System.Console.SetOut(output)
                   Try
                       excel.btnExcel.PerformClick()
                   Finally
                       System.Console.SetOut(console)
                   End Try
                   Dim rows = output.ToString().Split({Environment.NewLine}, StringSplitOptions.None)
                   ' The title appears on the first two rows, then a blank row.
                   Assert.Equal({"점수", "점수", ""}, rows.Take(3))
                   Assert.Equal({"", "데이터 목록", "", "통계 요약", ""}, rows(3).Split(ControlChars.Tab))
                   ' Formulas refer to B4:B6, the cells of the three values, with each chosen
                   ' statistic on its own row, Sum first and Max at rows(15).
                   Assert.Equal({"", "2", "", "합계", "=SUM(B4:B6)"}, rows(4).Split(ControlChars.Tab))
                   Assert.Equal({"", "", "", "최대값", "=MAX(B4:B6)"}, rows(15).Split(ControlChars.Tab))
                   ' A title containing "/" stops the export with one dialog and leaves the
                   ' running state of Excel as it was.
                   excel.txtDataTitle.Text = "a/b"
                   Dim running = Microsoft.Office.Interop.Excel.ExcelApplication.Running
                   Assert.Single(Answering(Sub() excel.btnExcel.PerformClick()))
                   Assert.Equal(running, Microsoft.Office.Interop.Excel.ExcelApplication.Running)
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsToggleAllAndCancelRestoresTheBoxes()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   Dim settings = Forms.FrmExcelSettings
                   Answering(Sub() excel.btnSettings.PerformClick(),
                             inspect:=Sub(dialog)
                                          ' With every box checked, Button1 clears them all and
                                          ' its caption changes; Cancel then restores the boxes.
                                          settings.Button1.PerformClick()
                                          Assert.False(settings.chbSum.Checked)
                                          Assert.Equal("전체 선택", settings.Button1.Text)
                                          settings.Cancel_Button.PerformClick()
                                      End Sub)
                   Assert.True(settings.chbSum.Checked)
                   Answering(Sub() excel.btnSettings.PerformClick(),
                             inspect:=Sub(dialog)
                                          settings.chbMode.Checked = False
                                          ' With one box cleared, a click gives Button1 the
                                          ' caption "초기화"; after a second click, chbSum set by
                                          ' hand and OK, chbSum is checked and chbMax is not.
                                          settings.Button1.PerformClick()
                                          Assert.Equal("초기화", settings.Button1.Text)
                                          settings.Button1.PerformClick()
                                          settings.chbSum.Checked = True
                                          settings.OK_Button.PerformClick()
                                      End Sub)
                   Assert.True(settings.chbSum.Checked)
                   Assert.False(settings.chbMax.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub TitlePlaceholderClearsOnEntryAndReturnsWhenLeftBlank()
        Ui.Run(Sub(main)
                   Dim excel = OpenStatistics(main)
                   ' The placeholder title goes on entry and comes back when the box is left
                   ' blank.
                   Assert.Equal("제목 없는 데이터", excel.txtDataTitle.Text)
                   Raise(excel.txtDataTitle, "OnEnter", EventArgs.Empty)
                   Assert.Equal("", excel.txtDataTitle.Text)
                   Raise(excel.txtDataTitle, "OnLeave", EventArgs.Empty)
                   Assert.Equal("제목 없는 데이터", excel.txtDataTitle.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData("A", "B")>
    <InlineData("Z", "AA")>
    <InlineData("AZ", "BA")>
    <InlineData("ZZ", "AAA")>
    <InlineData("ABZ", "ACA")>
    <InlineData("AZZ", "BAA")>
    Public Sub NextColumnCarriesPastZ(column As String, nextColumn As String)
        ' Columns count like base 26 with no zero digit: Z carries to AA, ZZ to AAA and AZZ to
        ' BAA.
        Ui.Run(Sub(main) Assert.Equal(nextColumn, Forms.FrmExcel.GetNextCol(column)))
    End Sub

End Class
