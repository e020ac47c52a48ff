Public Class FrmExcelModify

    ''' <summary>
    ''' OK takes numeric text only, as FrmExcel's 추가 does.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        OK_Button.Enabled = TextBox1.TextLength <> 0 AndAlso IsNumeric(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Puts the number in place of the selected item, stored as a Double like every other add path
    ''' of FrmExcel, and recalculates the chosen statistic.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        FrmExcel.ListBox1.Items(FrmExcel.ListBox1.SelectedIndex) = CDbl(TextBox1.Text)
        FrmExcel.Calculate()
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub

End Class
