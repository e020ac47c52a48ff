Imports System.ComponentModel
Imports System.Net

''' <summary>
''' The check for a newer version. MainForm_Load sets currentAppVersion and starts
''' AppUpdateWorker when My.Settings.AutoUpdate is on; when the version at My.Settings.UpdateUrl is
''' newer, FrmUpdate is shown. FrmUpdate asks the same address when it opens.
''' </summary>
Module AppUpdating
    Public currentAppVersion As String
    Public WithEvents AppUpdateWorker As New BackgroundWorker

    ''' <summary>
    ''' The version text at My.Settings.UpdateUrl, such as "1.2.0". Throws when the address can't
    ''' be read.
    ''' </summary>
    Public Function GetLatestVersion() As String
        Using client As New WebClient
            Return client.DownloadString(My.Settings.UpdateUrl).Trim()
        End Using
    End Function

    ''' <summary>
    ''' True when latest is a version above current; text that is not a version is never newer.
    ''' </summary>
    Public Function IsNewer(ByVal latest As String, ByVal current As String) As Boolean
        Dim latestVersion As Version = Nothing
        Return Version.TryParse(latest, latestVersion) AndAlso latestVersion > New Version(current)
    End Function

    Private Sub AppUpdateWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles AppUpdateWorker.DoWork
        e.Result = GetLatestVersion()
    End Sub

    ''' <summary>
    ''' Runs on the thread that started the worker, and shows FrmUpdate beside the calculator
    ''' rather than holding it up. A failed check at start stays silent; the menu item 계산쟁이
    ''' 업데이트 tells of it.
    ''' </summary>
    Private Sub AppUpdateWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles AppUpdateWorker.RunWorkerCompleted
        If e.Error Is Nothing AndAlso IsNewer(e.Result, currentAppVersion) Then FrmUpdate.Show()
    End Sub
End Module
