Namespace Global.CashflowManager.Frameworks.Updater
    ''' <summary>
    ''' Reads the update manifest and fetches the files of an update. The manifest is XML:
    ''' &lt;manifest&gt;&lt;update version="7001" description="..."&gt;&lt;file&gt;Client.exe&lt;/file&gt;&lt;/update&gt;&lt;/manifest&gt;,
    ''' its file addresses relative to the manifest's own.
    ''' </summary>
    Public Class ApplicationUpdaterManager
        ''' <summary>
        ''' The key of the default manifest address in the application's config file.
        ''' </summary>
        Public Const ManifestUrlSetting As String = "UpdateManifestUrl"

        ''' <summary>
        ''' Returns an updater.
        ''' </summary>
        Public Shared Function GetUpdater() As ApplicationUpdaterManager
            Return New ApplicationUpdaterManager
        End Function

        ''' <summary>
        ''' Returns the updates above the version listed by the manifest at the default address.
        ''' </summary>
        Public Function CheckForUpdates(ByVal version As Integer) As Manifest()
            Return CheckForUpdates(New Uri(System.Configuration.ConfigurationManager.AppSettings(ManifestUrlSetting)), version)
        End Function

        ''' <summary>
        ''' Returns the updates above the version listed by the manifest at the address; an empty
        ''' array when there is none. An address that cannot be read throws.
        ''' </summary>
        Public Function CheckForUpdates(ByVal uri As Uri, ByVal version As Integer) As Manifest()
            Dim document As New XmlDocument
            Using client As New WebClient
                document.LoadXml(client.DownloadString(uri))
            End Using
            Dim updates As New List(Of Manifest)
            For Each node As XmlElement In document.SelectNodes("/manifest/update")
                Dim updateVersion As Integer = CInt(node.GetAttribute("version"))
                If updateVersion > version Then
                    Dim update As New Manifest
                    update.Version = updateVersion
                    update.Description = node.GetAttribute("description")
                    Dim files As New List(Of Uri)
                    For Each file As XmlElement In node.SelectNodes("file")
                        files.Add(New Uri(uri, file.InnerText))
                    Next
                    update.Files = files.ToArray()
                    updates.Add(update)
                End If
            Next
            Return updates.ToArray()
        End Function

        ''' <summary>
        ''' Fetches the files of the update into the folder.
        ''' </summary>
        Public Sub Download(ByVal update As Manifest, ByVal folder As String)
            Using client As New WebClient
                For Each file As Uri In update.Files
                    client.DownloadFile(file, IO.Path.Combine(folder, IO.Path.GetFileName(file.LocalPath)))
                Next
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' One update of the manifest: its version, what it brings and the addresses of its files.
    ''' </summary>
    Public Class Manifest
        ''' <summary>The update's version number.</summary>
        Public Property Version As Integer
        ''' <summary>What the update brings.</summary>
        Public Property Description As String
        ''' <summary>The absolute addresses of the update's files.</summary>
        Public Property Files As Uri()
    End Class
End Namespace
