' On load, downloads the privacy text from the PrivacyUrl setting, shows it and caches it in
' TermsOfUse; on any failure it shows the cached copy instead.
Imports System.Net
Imports System.IO

Public Class FrmPrivacy
    Private WithEvents httpclient As WebClient

    Private Sub FrmPrivacy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim privacy = CType(getSrc(My.Settings.PrivacyUrl), String)
            My.Settings.TermsOfUse = privacy
            PrivacyTextBox.Text = privacy
            LabelTitle.Select()
        Catch ex As Exception
            ' An empty cache means no earlier download succeeded, so a fixed offline notice is
            ' shown.
            If My.Settings.TermsOfUse = "" Then
                PrivacyTextBox.Text = "인터넷에 연결되어 있지 않거나 연결된 네트워크가 불안정하여 개인정보 취급 방침에 대한 자세한 내용을 받아올 수 없습니다." & vbCrLf & "인터넷 연결 상태를 확인 하신 후 다시 시도 해 주세요."
            Else
                PrivacyTextBox.Text = My.Settings.TermsOfUse
            End If
        End Try
        TopMost = True
    End Sub

    Private Function getSrc(url As String)
        ' Any request failure or HTTP error status throws here, sending control to the load
        ' handler's Catch.
        Using response = DirectCast(DirectCast(WebRequest.Create(url), HttpWebRequest).GetResponse(), HttpWebResponse), reader As New StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

End Class
