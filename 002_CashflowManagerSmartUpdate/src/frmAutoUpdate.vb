''' <summary>
''' Looks for updates newer than the running version when the window loads and, on request,
''' downloads the newest one into the application's folder. Load gets the updates from
''' ApplicationUpdaterManager, at the given address or the config default, keeps the highest version
''' in mUpdate and fills the labels; any error while checking is shown in the version label instead.
''' The update button is enabled only when mUpdate is set, which cmdUpdate_Click relies on.
''' </summary>
Public Class frmAutoUpdate
    Private mVersion As Integer
    Private mURL As String
    ''' <summary>
    ''' The newest update above the current version; Nothing when there is none.
    ''' </summary>
    Private mUpdate As Manifest = Nothing

    ''' <summary>
    ''' Opens the window for the current version and the update address; an empty address means the updater's default.
    ''' </summary>
    Public Sub New(ByVal Version As Integer, ByVal URL As String)
        InitializeComponent()
        mVersion = Version
        mURL = URL
    End Sub

    Private Sub frmAutoUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim UpdateMan As ApplicationUpdaterManager = ApplicationUpdaterManager.GetUpdater()
            Dim updates() As Manifest
            ' VB's = treats Nothing as equal to "", so a Nothing address also uses the default.
            If mURL = "" Then
                updates = UpdateMan.CheckForUpdates(mVersion)
            Else
                updates = UpdateMan.CheckForUpdates(New Uri(mURL), mVersion)
            End If
            For Each update As Manifest In updates
                ' Manifest order doesn't matter: of 7001 and 7002, listed either way, 7002 is
                ' kept.
                If mUpdate Is Nothing OrElse update.Version > mUpdate.Version Then mUpdate = update
            Next
            If mUpdate Is Nothing Then
                lblVersion.Text = "There is no update available."
            Else
                lblVersion.Text = "Version " & mUpdate.Version & " is available."
                lblDescription.Text = mUpdate.Description
            End If
        Catch ex As Exception
            lblVersion.Text = ex.Message
        End Try
        cmdUpdate.Enabled = mUpdate IsNot Nothing
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ApplicationUpdaterManager.GetUpdater().Download(mUpdate, AppDomain.CurrentDomain.BaseDirectory)
        lblDescription.Text = "Version " & mUpdate.Version & " was downloaded."
        cmdUpdate.Enabled = False
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
