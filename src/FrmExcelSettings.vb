''' <summary>
''' Lets the user pick which of twelve statistics (sum through max) to include, one checkbox each,
''' as a dialog that returns OK or Cancel. On load the current checkbox states are copied into a
''' snapshot array, and Cancel writes that snapshot back so the user's edits are undone. OK keeps
''' the edited states, so the caller reads the choices from the checkboxes. Every checkbox's
''' CheckedChanged handler refreshes the all-or-none toggle button's label, and the Mode box also
''' shows or clears a warning icon.
''' </summary>
Public Class FrmExcelSettings

    ''' <summary>
    ''' The index order is 0 Sum, 1 Ave, 2 GeoMean, 3 HarMean, 4 STDev, 5 STDevP, 6 Var, 7 VarP, 8
    ''' Mode, 9 Min, 10 Med, 11 Max, and the Load and Cancel handlers must use the same order.
    ''' </summary>
    Dim excelFuncSettings(11) As Boolean
    'True라면 함수를 넣는다.

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The snapshot array is left unchanged, and the checkboxes keep their edited states for
        ' the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Restoring each box raises its CheckedChanged event, so the button label and the Mode
        ' warning follow the restored states.
        chbSum.Checked = excelFuncSettings(0)
        chbAve.Checked = excelFuncSettings(1)
        chbGeoMean.Checked = excelFuncSettings(2)
        chbHarMean.Checked = excelFuncSettings(3)
        chbSTDev.Checked = excelFuncSettings(4)
        chbSTDevP.Checked = excelFuncSettings(5)
        chbVar.Checked = excelFuncSettings(6)
        chbVarP.Checked = excelFuncSettings(7)
        chbMode.Checked = excelFuncSettings(8)
        chbMin.Checked = excelFuncSettings(9)
        chbMed.Checked = excelFuncSettings(10)
        chbMax.Checked = excelFuncSettings(11)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The button clears every box only when all twelve are checked. In any other case, even
        ' with eleven checked, it checks all of them.
        If chbSum.CheckState = CheckState.Checked And chbAve.CheckState = CheckState.Checked And chbGeoMean.CheckState = CheckState.Checked And chbHarMean.CheckState = CheckState.Checked And chbSTDev.CheckState = CheckState.Checked And chbSTDevP.CheckState = CheckState.Checked And chbVar.CheckState = CheckState.Checked And chbVarP.CheckState = CheckState.Checked And chbMode.CheckState = CheckState.Checked And chbMin.CheckState = CheckState.Checked And chbMed.CheckState = CheckState.Checked And chbMax.CheckState = CheckState.Checked Then
            ' Each assignment that changes a state raises that box's CheckedChanged, so
            ' ButtonLabelChange runs once per changed box. The label settles on "전체 선택" as soon as
            ' the first box is cleared.
            chbSum.CheckState = CheckState.Unchecked
            chbAve.CheckState = CheckState.Unchecked
            chbGeoMean.CheckState = CheckState.Unchecked
            chbHarMean.CheckState = CheckState.Unchecked
            chbSTDev.CheckState = CheckState.Unchecked
            chbSTDevP.CheckState = CheckState.Unchecked
            chbVar.CheckState = CheckState.Unchecked
            chbVarP.CheckState = CheckState.Unchecked
            chbMode.CheckState = CheckState.Unchecked
            chbMin.CheckState = CheckState.Unchecked
            chbMed.CheckState = CheckState.Unchecked
            chbMax.CheckState = CheckState.Unchecked
        Else
            ' With eleven boxes already checked, only the remaining box changes, and its handler
            ' turns the label to "초기화".
            chbSum.CheckState = CheckState.Checked
            chbAve.CheckState = CheckState.Checked
            chbGeoMean.CheckState = CheckState.Checked
            chbHarMean.CheckState = CheckState.Checked
            chbSTDev.CheckState = CheckState.Checked
            chbSTDevP.CheckState = CheckState.Checked
            chbVar.CheckState = CheckState.Checked
            chbVarP.CheckState = CheckState.Checked
            chbMode.CheckState = CheckState.Checked
            chbMin.CheckState = CheckState.Checked
            chbMed.CheckState = CheckState.Checked
            chbMax.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub ButtonLabelChange()
        ' This uses the same all-twelve test as the toggle button, so the label always names what
        ' the next click will do.
        If chbSum.CheckState = CheckState.Checked And chbAve.CheckState = CheckState.Checked And chbGeoMean.CheckState = CheckState.Checked And chbHarMean.CheckState = CheckState.Checked And chbSTDev.CheckState = CheckState.Checked And chbSTDevP.CheckState = CheckState.Checked And chbVar.CheckState = CheckState.Checked And chbVarP.CheckState = CheckState.Checked And chbMode.CheckState = CheckState.Checked And chbMin.CheckState = CheckState.Checked And chbMed.CheckState = CheckState.Checked And chbMax.CheckState = CheckState.Checked Then
            ' "초기화" is shown when everything is checked, because the next click clears all boxes.
            Button1.Text = "초기화"
        Else
            Button1.Text = "전체 선택"
        End If
    End Sub

    Private Sub FrmExcelSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The snapshot holds the states present when the form loads, which are the states Cancel
        ' brings back.
        excelFuncSettings(0) = chbSum.Checked
        excelFuncSettings(1) = chbAve.Checked
        excelFuncSettings(2) = chbGeoMean.Checked
        excelFuncSettings(3) = chbHarMean.Checked
        excelFuncSettings(4) = chbSTDev.Checked
        excelFuncSettings(5) = chbSTDevP.Checked
        excelFuncSettings(6) = chbVar.Checked
        excelFuncSettings(7) = chbVarP.Checked
        excelFuncSettings(8) = chbMode.Checked
        excelFuncSettings(9) = chbMin.Checked
        excelFuncSettings(10) = chbMed.Checked
        excelFuncSettings(11) = chbMax.Checked
    End Sub

    Private Sub chbMode_CheckedChanged(sender As Object, e As EventArgs) Handles chbMode.CheckedChanged
        ButtonLabelChange()
        ' Checking Mode attaches a warning to the box through the error provider. The message says
        ' that processing may take long when there is a lot of data.
        If chbMode.CheckState = CheckState.Checked Then
            Warning.SetError(chbMode, "데이터가 많을 경우 처리 시간이" & vbNewLine & "길어질 수 있습니다.")
        Else
            ' Clear removes every error on the provider, not just Mode's. In this form only
            ' chbMode ever sets one.
            Warning.Clear()
        End If
    End Sub

    Private Sub chbSum_CheckedChanged(sender As Object, e As EventArgs) Handles chbSum.CheckedChanged
        ' This and each handler below only refresh the toggle label, because these boxes carry no
        ' warning.
        ButtonLabelChange()
    End Sub

    Private Sub chbAve_CheckedChanged(sender As Object, e As EventArgs) Handles chbAve.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbGeoMean_CheckedChanged(sender As Object, e As EventArgs) Handles chbGeoMean.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbHarMean_CheckedChanged(sender As Object, e As EventArgs) Handles chbHarMean.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbSTDev_CheckedChanged(sender As Object, e As EventArgs) Handles chbSTDev.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbSTDevP_CheckedChanged(sender As Object, e As EventArgs) Handles chbSTDevP.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbVar_CheckedChanged(sender As Object, e As EventArgs) Handles chbVar.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbVarP_CheckedChanged(sender As Object, e As EventArgs) Handles chbVarP.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbMin_CheckedChanged(sender As Object, e As EventArgs) Handles chbMin.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbMed_CheckedChanged(sender As Object, e As EventArgs) Handles chbMed.CheckedChanged
        ButtonLabelChange()
    End Sub
    Private Sub chbMax_CheckedChanged(sender As Object, e As EventArgs) Handles chbMax.CheckedChanged
        ButtonLabelChange()
    End Sub

End Class
