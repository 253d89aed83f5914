''' <summary>
''' The client's main form: it watches for updates while it is open.
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AutoUpdater.UpdateVersion = GetType(frmMain).Assembly.GetName().Version.Major
        Dim args() As String = Environment.GetCommandLineArgs()
        ' Index 0 is the program's own path, so the first real argument replaces the update
        ' address; a relative one throws, as UpdaterTests shows.
        If args.Length > 1 Then AutoUpdater.URL = args(1)
        lblVersion.Text = "Version " & AutoUpdater.UpdateVersion
        AutoUpdater.MonitorForUpdates = True
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Monitoring is switched off before its thread is killed, the same order the tests use in
        ' their cleanup.
        AutoUpdater.MonitorForUpdates = False
        AutoUpdater.KillThread()
    End Sub

    Private Sub cmdProxySettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProxySettings.Click
        Dim f As New frmProxySettings2
        f.ShowDialog()
    End Sub

    Private Sub cmdCheckForUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCheckForUpdates.Click
        AutoUpdater.ShowAutoUpdate()
    End Sub
End Class
