Imports CashflowManager.Frameworks.Updater

''' <summary>
''' Autoupdater for CashflowManager
''' </summary>
Public Class AutoUpdater
    ''' <summary>
    ''' Delegate to show notifyer
    ''' </summary>
    Public Delegate Sub ShowNotifierEventHandler()
    ''' <summary>
    ''' Not raised anywhere in this class.
    ''' </summary>
    Public Shared Event ShowNotifier As ShowNotifierEventHandler

    Private Shared mPollThread As Threading.Thread = Nothing
    Private Shared mMonitorUpdates As Boolean = False
    Private Shared mStopThread As Boolean = False
    Private Shared mUpdateVersion As Integer = 7000
    Private Shared mURL As String = ""
    Private Shared mURI As Uri = Nothing
    ''' <summary>
    ''' Will begin/end looking for an update to the client application. Defult: false
    ''' </summary>
    Public Shared Property MonitorForUpdates() As Boolean
        Get
            Return mMonitorUpdates
        End Get
        Set(ByVal value As Boolean)
            mMonitorUpdates = value
            If mMonitorUpdates Then
                ' start monitoring
                ActivateBackgroundMonitor()
            Else
                DeactivateBackgroundMonitor()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Current version of the client application. This should be set on the main form's Load() event.
    ''' </summary>
    Public Shared Property UpdateVersion() As Integer
        Get
            Return mUpdateVersion
        End Get
        Set(ByVal value As Integer)
            mUpdateVersion = value
        End Set
    End Property
    ''' <summary>
    ''' The update URL of the client application. This should be set on the main form's Load() event.
    ''' </summary>
    Public Shared Property URL() As String
        Get
            Return mURL
        End Get
        Set(ByVal value As String)
            mURL = value
            ' New Uri throws on Nothing, empty, relative or malformed text, and mURL keeps the new
            ' string. Once set, polling checks this address instead of the updater's default
            ' source.
            mURI = New Uri(URL)
        End Set
    End Property

    Private Shared Sub ActivateBackgroundMonitor()
        Dim DoStart As New Threading.ThreadStart(AddressOf CheckforUpdates)
        mStopThread = False
        ' A new thread starts when there is none yet or the previous one has ended; while one is
        ' still alive, clearing mStopThread keeps it polling.
        If mPollThread Is Nothing OrElse Not mPollThread.IsAlive Then
            mPollThread = New Threading.Thread(DoStart)
            mPollThread.Start()
        End If
    End Sub

    Private Shared Sub DeactivateBackgroundMonitor()
        ' Only sets the flag; the thread is neither aborted nor joined here.
        mStopThread = True
    End Sub

    Private Shared Sub CheckforUpdates()
        ' Created before the Try so the Finally block can close it on every exit path.
        Dim Notifier As New Notifier

        If mStopThread Then
            Exit Sub
        End If

        Try
            Dim UpdateMan As ApplicationUpdaterManager = ApplicationUpdaterManager.GetUpdater()
            ' Passed to Thread.Sleep, so it is in milliseconds: 60000 waits one minute between
            ' checks.
            Dim Interval As Integer = My.Settings.NotificationInterval
            Dim UseNotifications As Boolean = My.Settings.UseNotifications
            Dim updates() As Manifest = Nothing
            ' Polls until MonitorForUpdates = False or ShowAutoUpdate sets mStopThread.
            While Not mStopThread
                If mURI IsNot Nothing Then
                    updates = UpdateMan.CheckForUpdates(mURI, mUpdateVersion)
                Else
                    updates = UpdateMan.CheckForUpdates(mUpdateVersion)
                End If

                ' Expects CheckForUpdates to return an array, even an empty one.
                If updates.Length > 0 Then
                    ' we have an update available
                    ' show GUI notification
                    If UseNotifications Then
                        AddHandler Notifier.TitleClick, AddressOf TitleClick
                        AddHandler Notifier.ContentClick, AddressOf ContentClick
                        AddHandler Notifier.CloseClick, AddressOf CloseClick
                        ' Closed is routed to the same handler so that closing the pop-up by any
                        ' route resumes monitoring.
                        AddHandler Notifier.Closed, AddressOf CloseClick
                        ' Blocks this thread in a message loop until the pop-up closes.
                        Notifier.ShowNotifierOnThread("New Cashflow Manager Update Available", "Click Here to update now.")
                        ' Closing it cleared mStopThread if monitoring is still on: this thread polls
                        ' on after the interval, with a new pop-up, since a closed one cannot be shown again.
                        Notifier = New Notifier
                        Threading.Thread.Sleep(Interval)
                    Else
                        Threading.Thread.Sleep(Interval)
                    End If
                Else
                    Threading.Thread.Sleep(Interval)
                End If
            End While
        Catch ex As Threading.ThreadAbortException
            ' Raised by KillThread. The Finally block still runs.
            Exit Sub
        Catch ex As Exception
            ' Errors whose message contains this text end the thread without a message box.
            If Not ex.Message.Contains("not be resolved") Then MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Notifier.CloseNotifier()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the auto update window
    ''' </summary>
    Public Shared Sub ShowAutoUpdate()
        ' Monitoring is paused while the modal dialog is open and resumes afterwards only if
        ' MonitorForUpdates is still True.
        DeactivateBackgroundMonitor()
        Dim UpdateForm As New frmAutoUpdate(mUpdateVersion, mURL)
        UpdateForm.ShowDialog()
        If mMonitorUpdates Then ActivateBackgroundMonitor()
    End Sub
    ''' <summary>
    ''' Aborts the update notifier thread
    ''' </summary>
    Public Shared Sub KillThread()
        If mPollThread IsNot Nothing Then
            mPollThread.Abort()
        End If
    End Sub

    Public Shared Sub CloseClick()
        If mMonitorUpdates Then ActivateBackgroundMonitor()
    End Sub

    Public Shared Sub TitleClick()
        ShowAutoUpdate()
    End Sub

    Public Shared Sub ContentClick()
        ShowAutoUpdate()
    End Sub

End Class
