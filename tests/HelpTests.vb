Imports System.Threading

Public Class HelpTests

    <Fact>
    Public Sub AboutBoxOpensOnceWithTheVersion()
        Ui.Run(Sub(main)
                   ' The expected version comes from MainForm's assembly, so the test holds for
                   ' any build.
                   Dim version = GetType(MainForm).Assembly.GetName().Version.ToString()
                   Dim shown As String = Nothing
                   ' Clicking the menu item again while the about box is still open must not open
                   ' a second one, so Answering sees exactly one title.
                   Dim titles = Answering(Sub() main.계산쟁이정보ToolStripMenuItem.PerformClick(),
                                          inspect:=Sub(dialog)
                                                       shown = Forms.AboutBox.LabelVersion.Text
                                                       main.계산쟁이정보ToolStripMenuItem.PerformClick()
                                                   End Sub)
                   Assert.Equal({"계산쟁이 정보"}, titles)
                   Assert.Equal("버전 " & version, shown)
                   ' OnActivated is called through reflection, and after it runs the menu item's
                   ' text is expected to carry the version.
                   Raise(main, "OnActivated", EventArgs.Empty)
                   Assert.Equal("계산쟁이 v" & version & " 정보", main.계산쟁이정보ToolStripMenuItem.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrivacyPolicyIsDownloadedAndKept()
        ' Clearing the kept copy first makes the first openings show downloads rather than text
        ' left from an earlier run.
        Settings.TermsOfUse = ""
        Dim shown As New List(Of String)
        Dim readPolicy = Sub(main As MainForm)
                             Answering(Sub() main.개인정보취급방침ToolStripMenuItem.PerformClick(),
                                       inspect:=Sub(dialog) shown.Add(Forms.FrmPrivacy.PrivacyTextBox.Text))
                         End Sub
        Dim editions = {"개인정보 취급 방침 1", "개인정보 취급 방침 2", "개인정보 취급 방침 3", "개인정보 취급 방침 4"}
        Using server As New LocalServer("")
            Settings.PrivacyUrl = server.Url & "privacy.txt"
            ' Each opening asks the server again, so each shows what it serves at that moment.
            Ui.Run(Sub(main)
                       For Each edition In editions
                           server.Text = edition
                           readPolicy(main)
                       Next
                   End Sub)
        End Using
        Assert.Equal(editions, shown)
        ' The last download is kept in the setting.
        Assert.Equal("개인정보 취급 방침 4", Settings.TermsOfUse)
        ' With the server gone, the kept copy is shown; once it is cleared, opening shows a
        ' message instead, as shown(4) and shown(5) check.
        Ui.Run(readPolicy)
        Settings.TermsOfUse = ""
        Ui.Run(readPolicy)
        ' shown(0) to shown(3) came from the server, shown(4) from the kept copy and shown(5)
        ' after it was cleared.
        Assert.Equal("개인정보 취급 방침 4", shown(4))
        Assert.StartsWith("인터넷에 연결되어 있지 않거나", shown(5))
    End Sub

    <Fact>
    Public Sub FeedbackMessageCarriesThisMachine()
        Ui.Run(Sub(main)
                   ' With the clipboard contact method, the message is put on the clipboard, where
                   ' the test reads it.
                   FeedbackMessage.CreateFeedbackMessage(FeedbackMessage.ContactMethod.Clipboard, FeedbackMessage.ContactType.Feedback)
                   Dim message = Clipboard.GetText()
                   ' Expected processor values come from /proc/cpuinfo, so this test needs a
                   ' system that has that file.
                   Dim cpuInfo = IO.File.ReadAllText("/proc/cpuinfo")
                   Assert.Contains("컴퓨터 이름 : " & Environment.MachineName & vbNewLine, message)
                   Assert.Contains("프로세서 : " & Text.RegularExpressions.Regex.Match(cpuInfo, "model name\s*:\s*(.*)").Groups(1).Value.Trim(), message)
                   Assert.Matches("프로세서 코어 : [1-9]", message)
                   ' Each line starting with "processor" stands for one logical processor, so
                   ' their count is the expected figure.
                   Assert.Contains("논리 프로세서 : " & Text.RegularExpressions.Regex.Matches(cpuInfo, "^processor", Text.RegularExpressions.RegexOptions.Multiline).Count, message)
                   Assert.Matches("총 가상 메모리: [1-9][0-9]* MB", message)
                   Assert.Contains("화면 해상도1 (기본) : ", message)
                   Assert.Contains("New Version Check : False", message)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckAtStartShowsANewerVersion()
        Using server As New LocalServer("9.9.9")
            Settings.UpdateUrl = server.Url & "version.txt"
            Ui.Run(Sub(main)
                       ' The check at start runs in the background, so messages are pumped for up
                       ' to 20 seconds until FrmUpdate opens; if it never does, the Visible
                       ' assertion fails.
                       Dim deadline = DateTime.Now.AddSeconds(20)
                       Do Until Application.OpenForms.OfType(Of FrmUpdate).Any() OrElse DateTime.Now > deadline
                           Application.DoEvents()
                           Thread.Sleep(20)
                       Loop
                       Dim update = Forms.FrmUpdate
                       Assert.True(update.Visible)
                       Assert.Equal({"현재 버전 : " & main.ProductVersion, "최신 버전 : 9.9.9", "새로운 버전의 계산쟁이가 있습니다."},
                                    {update.lblCurrentVersion.Text, update.lblLatestVersion.Text, update.lblMessage.Text})
                   End Sub, autoUpdate:=True)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateMenuTellsCurrentOrFailed()
        Dim messages As New List(Of String)
        Dim checkNow = Sub(main As MainForm)
                           Answering(Sub() main.계산쟁이업데이트ToolStripMenuItem.PerformClick(),
                                     inspect:=Sub(dialog) messages.Add(Forms.FrmUpdate.lblMessage.Text))
                       End Sub
        ' The server reports 1.0.0, which the menu check is expected to report as already current.
        Using server As New LocalServer("1.0.0")
            Settings.UpdateUrl = server.Url & "version.txt"
            Ui.Run(checkNow)
        End Using
        ' The second run has no server, so the check fails and the failure message is expected.
        Ui.Run(checkNow)
        Assert.Equal({"최신 버전의 계산쟁이를 사용하고 있습니다.", "업데이트 확인에 실패했습니다. 인터넷 연결 상태를 확인해 주세요."}, messages)
    End Sub

End Class
