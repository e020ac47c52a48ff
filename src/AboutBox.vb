''' <summary>
''' A dialog that fills its labels once on Load from the application's info and closes on OK,
''' keeping no state.
''' </summary>
Public Class AboutBox

    ''' <summary>
    ''' Fills the box from the assembly's attributes through My.Application.Info.
    ''' </summary>
    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "버전 " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Close()
    End Sub

End Class
