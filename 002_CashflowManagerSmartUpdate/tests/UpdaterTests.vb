''' <summary>
''' The pop-up notifier, update monitoring and the auto update window.
''' </summary>
Public Class UpdaterTests
    ''' <summary>
    ''' The same settings object as ProxySettingsTests; NotificationInterval and UseNotifications
    ''' are changed here and not restored.
    ''' </summary>
    Private Shared ReadOnly Settings As CashflowManager.SmartUpdate.My.MySettings = CashflowManager.SmartUpdate.My.MySettings.Default

    ''' <summary>
    ''' One update element per version, each naming payload.txt; ManifestXml(7001) gives a single
    ''' update with version "7001" and description "Release 7001".
    ''' </summary>
    Private Shared Function ManifestXml(ByVal ParamArray versions() As Integer) As String
        Dim xml As String = "<manifest>"
        For Each version As Integer In versions
            xml &= "<update version=""" & version & """ description=""Release " & version & """><file>payload.txt</file></update>"
        Next
        Return xml & "</manifest>"
    End Function

    ''' <summary>
    ''' Serves a manifest on a free localhost port and counts the requests.
    ''' </summary>
    Private Class ManifestServer
        Implements IDisposable
        Public Hits As Integer
        Public ReadOnly Url As String
        Private mListener As New Net.HttpListener

        Public Sub New(ByVal manifest As String)
            ' Port 0 makes the system pick a free port; the probe is stopped so the HttpListener
            ' can take that port.
            Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            probe.Start()
            Dim prefix As String = "http://localhost:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
            probe.Stop()
            Url = prefix & "manifest.xml"
            mListener.Prefixes.Add(prefix)
            mListener.Start()
            ' Every request, whatever its path, gets the manifest; once Dispose closes the
            ' listener GetContext throws and the empty Catch ends the thread.
            Dim serve As New Thread(Sub()
                                        Try
                                            While True
                                                Dim context As Net.HttpListenerContext = mListener.GetContext()
                                                Interlocked.Increment(Hits)
                                                Dim body() As Byte = Text.Encoding.UTF8.GetBytes(manifest)
                                                context.Response.OutputStream.Write(body, 0, body.Length)
                                                context.Response.Close()
                                            End While
                                        Catch ex As Exception
                                        End Try
                                    End Sub)
            ' A background thread still waiting in GetContext does not keep the test process
            ' alive.
            serve.IsBackground = True
            serve.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mListener.Close()
        End Sub
    End Class

    ''' <summary>
    ''' Polls up to 200 times with 50 ms pauses, about 10 s, returning the first non-Nothing result;
    ''' callers turn a condition into a result by returning any object, such as the server, when it
    ''' holds.
    ''' </summary>
    Private Shared Function WaitFor(Of T As Class)(ByVal probe As Func(Of T)) As T
        For i As Integer = 1 To 200
            Dim found As T = probe()
            If found IsNot Nothing Then Return found
            Thread.Sleep(50)
        Next
        Throw New TimeoutException()
    End Function

    ''' <summary>
    ''' Returns Nothing when no form of type T is open; the tests also find forms shown on other
    ''' threads this way.
    ''' </summary>
    Private Shared Function OpenForm(Of T As Form)() As T
        For Each form As Form In Application.OpenForms
            If TypeOf form Is T Then Return form
        Next
        Return Nothing
    End Function

    Private Shared Sub ClickAt(ByVal popup As TaskbarNotifier, ByVal area As Rectangle)
        ' OnMouseUp is protected, so reflection calls it with a left click at the rectangle's
        ' centre; a close box at (276, 6, 16, 16) is clicked at (284, 14).
        Dim onMouseUp As Reflection.MethodInfo = GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onMouseUp.Invoke(popup, New Object() {New MouseEventArgs(MouseButtons.Left, 1, area.Left + area.Width \ 2, area.Top + area.Height \ 2, 0)})
    End Sub

    ''' <summary>
    ''' Waits until the count has stood still for 300 ms.
    ''' </summary>
    Private Shared Function Settled(ByVal server As ManifestServer) As Integer
        ' Returns once two reads 300 ms apart agree, giving up after ten tries; a monitor still
        ' checking would change the count between reads.
        For i As Integer = 1 To 10
            Dim seen As Integer = server.Hits
            Thread.Sleep(300)
            If server.Hits = seen Then Return seen
        Next
        Throw New TimeoutException()
    End Function

    <Fact>
    Public Sub ClicksOnThePopUpRaiseTheNotifiersEvents()
        Dim raised As New List(Of String)
        For Each part As String In New String() {"title", "content", "close"}
            Dim n As New Notifier
            AddHandler n.TitleClick, Sub() raised.Add("title")
            AddHandler n.ContentClick, Sub() raised.Add("content")
            AddHandler n.CloseClick, Sub() raised.Add("close")
            AddHandler n.Closed, Sub() raised.Add("closed")
            n.ShowNotifier("Title", "Content")
            ' DoEvents runs the queued messages so the pop-up is shown before the click and hidden
            ' after it.
            Application.DoEvents()
            Dim popup As TaskbarNotifier = OpenForm(Of TaskbarNotifier)()
            ClickAt(popup, If(part = "title", popup.TitleRectangle, If(part = "content", popup.ContentRectangle, popup.CloseBoxRectangle)))
            Application.DoEvents()
            Assert.False(popup.Visible)
        Next
        ' Each click raises its own event and then Closed, so the pop-up closes whichever part is
        ' clicked.
        Assert.Equal(New String() {"title", "closed", "content", "closed", "close", "closed"}, raised)
    End Sub

    <Fact>
    Public Sub ClosingThePopUpEndsTheMessageLoopOfItsThread()
        Dim closed As Boolean = False
        Dim popupThread As New Thread(Sub()
                                          Dim n As New Notifier
                                          AddHandler n.Closed, Sub() closed = True
                                          ' This call keeps its thread in the pop-up's message
                                          ' loop; the Join below shows the loop ends once the
                                          ' pop-up closes.
                                          n.ShowNotifierOnThread("Title", "Content")
                                      End Sub)
        popupThread.Start()
        Dim popup As TaskbarNotifier = WaitFor(Function() OpenForm(Of TaskbarNotifier)())
        ' Invoke runs the click on the thread that owns the pop-up.
        popup.Invoke(New MethodInvoker(Sub() ClickAt(popup, popup.CloseBoxRectangle)))
        Assert.True(popupThread.Join(5000))
        Assert.True(closed)
    End Sub

    <Fact>
    Public Sub MonitoringStopsStartsAgainAndEndsWhenKilled()
        Using server As New ManifestServer(ManifestXml(7001))
            Try
                Settings.NotificationInterval = 50
                ' No update in the manifest is above 7001, so only the hits are counted.
                AutoUpdater.UpdateVersion = 7001
                AutoUpdater.URL = server.Url
                AutoUpdater.MonitorForUpdates = True
                ' Two hits show the checks repeat; Settled then shows they stop when monitoring is
                ' off, and again after KillThread, with a further 300 ms check.
                WaitFor(Function() If(server.Hits >= 2, server, Nothing))
                AutoUpdater.MonitorForUpdates = False
                Dim stopped As Integer = Settled(server)
                AutoUpdater.MonitorForUpdates = True
                WaitFor(Function() If(server.Hits >= stopped + 2, server, Nothing))
                AutoUpdater.KillThread()
                Dim killed As Integer = Settled(server)
                Thread.Sleep(300)
                Assert.Equal(killed, server.Hits)
            Finally
                ' Runs even on failure, so no monitoring leaks into later tests.
                AutoUpdater.MonitorForUpdates = False
                AutoUpdater.KillThread()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnUpdateShowsThePopUpWhoseClickOpensTheUpdateWindow()
        Using server As New ManifestServer(ManifestXml(7001))
            Try
                Settings.NotificationInterval = 50
                Settings.UseNotifications = True
                ' 7001 is above 7000, so the manifest's update is new and the pop-up appears.
                AutoUpdater.UpdateVersion = 7000
                AutoUpdater.URL = server.Url
                AutoUpdater.MonitorForUpdates = True
                Dim popup As TaskbarNotifier = WaitFor(Function() OpenForm(Of TaskbarNotifier)())
                Assert.Equal("New Cashflow Manager Update Available", popup.Text)
                ' BeginInvoke doesn't wait for the click to finish, so the test can go on to find
                ' and close the window the click opens.
                popup.BeginInvoke(New MethodInvoker(Sub() ClickAt(popup, popup.ContentRectangle)))
                Dim window As frmAutoUpdate = WaitFor(Function() OpenForm(Of frmAutoUpdate)())
                ' The labels are filled during Load's check, so the test waits for the text first.
                WaitFor(Function() If(window.lblVersion.Text <> "", window, Nothing))
                Assert.Equal("Version 7001 is available.", window.lblVersion.Text)
                window.Invoke(New MethodInvoker(AddressOf window.Close))
                WaitFor(Function() If(OpenForm(Of TaskbarNotifier)() Is Nothing, server, Nothing))
                ' Monitoring goes on once the pop-up has closed, so the update shows a new one.
                popup = WaitFor(Function() OpenForm(Of TaskbarNotifier)())
                ' Monitoring is switched off before this close, so the wait below for no open
                ' pop-up can hold.
                AutoUpdater.MonitorForUpdates = False
                popup.BeginInvoke(New MethodInvoker(Sub() ClickAt(popup, popup.CloseBoxRectangle)))
                WaitFor(Function() If(OpenForm(Of TaskbarNotifier)() Is Nothing, server, Nothing))
            Finally
                AutoUpdater.MonitorForUpdates = False
                AutoUpdater.KillThread()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheUpdateWindowFetchesTheNewestUpdateOrSaysThereIsNone()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(folder)
        ' The manifest is served from a file: address, and its file names resolve against it, so
        ' payload.txt is read from this folder.
        IO.File.WriteAllText(IO.Path.Combine(folder, "manifest.xml"), ManifestXml(7001, 7002))
        IO.File.WriteAllText(IO.Path.Combine(folder, "payload.txt"), "new client")
        AutoUpdater.URL = New Uri(IO.Path.Combine(folder, "manifest.xml")).AbsoluteUri
        Dim seen As New List(Of String)
        ' 7000 sees 7001 and 7002 and must pick 7002; 7002 sees none, so Update stays disabled,
        ' its PerformClick does nothing and the description stays empty.
        For Each version As Integer In New Integer() {7000, 7002}
            AutoUpdater.UpdateVersion = version
            ' ShowAutoUpdate does not return until the window is closed, so a timer on this thread
            ' drives the window from inside its message loop.
            Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim window As frmAutoUpdate = OpenForm(Of frmAutoUpdate)()
                                       If window Is Nothing Then Return
                                       timer.Stop()
                                       seen.Add(window.lblVersion.Text)
                                       window.cmdUpdate.PerformClick()
                                       seen.Add(window.lblDescription.Text)
                                       window.cmdClose.PerformClick()
                                   End Sub
            timer.Start()
            AutoUpdater.ShowAutoUpdate()
        Next
        Assert.Equal(New String() {"Version 7002 is available.", "Version 7002 was downloaded.", "There is no update available.", ""}, seen)
        ' Download writes into the application's base directory, where the fetched payload.txt is
        ' read back.
        Assert.Equal("new client", IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "payload.txt")))
    End Sub

    <Fact>
    Public Sub RelativeOrUnreadableAddressesThrow()
        ' A relative address is rejected as soon as it is set.
        Assert.Throws(Of UriFormatException)(Sub() AutoUpdater.URL = "updates/manifest.xml")
        ' An unreadable address throws WebException rather than returning no updates.
        Assert.Throws(Of Net.WebException)(Function() ApplicationUpdaterManager.GetUpdater().CheckForUpdates(New Uri("file:///no/such/manifest.xml"), 0))
    End Sub
End Class
