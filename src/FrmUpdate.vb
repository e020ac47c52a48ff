Public Class FrmUpdate

    ''' <summary>
    ''' Asks My.Settings.UpdateUrl for the latest version each time the dialog opens, like
    ''' FrmPrivacy, so the dialog waits for the answer.
    ''' </summary>
    Private Sub FrmUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCurrentVersion.Text = "현재 버전 : " & ProductVersion
        Try
            Dim latest As String = AppUpdating.GetLatestVersion()
            lblLatestVersion.Text = "최신 버전 : " & latest
            If AppUpdating.IsNewer(latest, ProductVersion) Then
                lblMessage.Text = "새로운 버전의 계산쟁이가 있습니다."
            Else
                lblMessage.Text = "최신 버전의 계산쟁이를 사용하고 있습니다."
            End If
        Catch ex As Exception
            lblLatestVersion.Text = "최신 버전 : -"
            lblMessage.Text = "업데이트 확인에 실패했습니다. 인터넷 연결 상태를 확인해 주세요."
        End Try
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Close()
    End Sub

End Class
