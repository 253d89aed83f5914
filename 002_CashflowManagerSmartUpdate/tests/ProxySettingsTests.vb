<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The proxy settings dialog, opened with ShowDialog and driven through its controls.
''' </summary>
Public Class ProxySettingsTests
    ''' <summary>
    ''' MySettings.Default is shared with UpdaterTests, which is why the assembly attribute turns
    ''' off parallel test runs.
    ''' </summary>
    Private Shared ReadOnly Settings As CashflowManager.SmartUpdate.My.MySettings = CashflowManager.SmartUpdate.My.MySettings.Default

    ''' <summary>
    ''' Stores the given settings, opens the dialog and runs the steps once it is shown; the steps end with Save or Cancel.
    ''' </summary>
    Private Shared Function RunDialog(ByVal UseProxy As Boolean, ByVal ProxyType As Integer, ByVal steps As Action(Of frmProxySettings2)) As frmProxySettings2
        ' Known stored values before each run let later asserts tell whether anything was saved,
        ' e.g. the server still being old.example.
        Settings.UseProxy = UseProxy
        Settings.ProxyType = ProxyType
        Settings.Server = "old.example"
        Settings.Port = 8080
        Settings.Username = "user"
        Settings.Password = "secret"
        Dim f As New frmProxySettings2
        Dim failure As Exception = Nothing
        ' ShowDialog blocks until the dialog closes, so the steps run once it is shown; a failing
        ' step closes the dialog so ShowDialog returns, and its exception is rethrown afterwards.
        AddHandler f.Shown, Sub()
                                Try
                                    steps(f)
                                Catch ex As Exception
                                    failure = ex
                                    f.Close()
                                End Try
                            End Sub
        f.ShowDialog()
        If failure IsNot Nothing Then Throw failure
        Return f
    End Function

    <Fact>
    Public Sub OpensTheStoredSettingsAndSavesThemForTheNextStart()
        Dim shown As New List(Of Object)
        RunDialog(False, 1, Sub(f)
                                ' The button panel must fit wholly inside the client area, or Save
                                ' and Cancel would be cut off.
                                Assert.True(f.ClientRectangle.Contains(f.pnlButtons.Bounds))
                                shown.Add(f.cboProxyTypes.Text)
                                shown.Add(f.txtServer.Enabled)
                                f.chkProxy.Checked = True
                                shown.Add(f.txtServer.Enabled And f.cboProxyTypes.Enabled)
                                f.txtServer.Text = "proxy.example"
                                f.txtPort.Text = "1080"
                                f.cmdSave.PerformClick()
                            End Sub)
        ' Stored ProxyType 1 is shown as "SOCKS Version 5", and the server field stays disabled
        ' until the box is checked.
        Assert.Equal(New Object() {"SOCKS Version 5", False, True}, shown)
        Settings.Server = "not saved"
        ' Changing Server in memory and then reloading proves the asserted values come from the
        ' saved settings.
        Settings.Reload()
        Assert.True(Settings.UseProxy)
        Assert.Equal("proxy.example", Settings.Server)
        Assert.Equal(1080, Settings.Port)
        Assert.Equal(1, Settings.ProxyType)
    End Sub

    ''' <summary>
    ''' A single space counts as an empty user name; a port must be a whole number, so "80a", "1.5"
    ''' and "" all fail.
    ''' </summary>
    <Theory>
    <InlineData("txtServer", "", "Please enter a Server")>
    <InlineData("txtUsername", " ", "Please enter a User Name")>
    <InlineData("txtPassword", "", "Please enter a Password")>
    <InlineData("txtPort", "80a", "Please enter a valid Port")>
    <InlineData("txtPort", "1.5", "Please enter a valid Port")>
    <InlineData("txtPort", "", "Please enter a valid Port")>
    <InlineData("cboProxyTypes", Nothing, "Please Choose a Proxy")>
    Public Sub ABadFieldIsMarkedWhileTheBoxIsCheckedAndStopsTheSave(ByVal field As String, ByVal text As String, ByVal message As String)
        Dim marks As New List(Of String)
        ' The combo box row sets no text and stores ProxyType 2, expecting "Please Choose a
        ' Proxy".
        RunDialog(False, If(text Is Nothing, 2, 1), Sub(f)
                                                       ' A valid server is entered first so only the field
                                                       ' under test is bad; the txtServer row blanks it
                                                       ' again.
                                                       f.txtServer.Text = "new.example"
                                                       Dim bad As Control = f.Controls(field)
                                                       If text IsNot Nothing Then bad.Text = text
                                                       ' Unchecked, checked, unchecked, checked: the mark
                                                       ' must appear only while the box is checked and
                                                       ' clear when it is unchecked.
                                                       For Each check As Boolean In New Boolean() {False, True, False, True}
                                                           f.chkProxy.Checked = check
                                                           marks.Add(f.ErrorProvider1.GetError(bad))
                                                       Next
                                                       f.cmdSave.PerformClick()
                                                       ' A bad field keeps Save from closing the dialog;
                                                       ' Cancel then closes it and nothing is stored.
                                                       Assert.True(f.Visible)
                                                       f.cmdCancel.PerformClick()
                                                   End Sub)
        Assert.Equal(New String() {"", message, "", message}, marks)
        Assert.False(Settings.UseProxy)
        Assert.Equal("old.example", Settings.Server)
    End Sub

    <Fact>
    Public Sub AnUncheckedSaveStoresOnlyUseProxy()
        ' Unchecking and saving stores UseProxy False but keeps the stored server, though its text
        ' box was changed.
        RunDialog(True, 1, Sub(f)
                               f.chkProxy.Checked = False
                               f.txtServer.Text = "other.example"
                               f.cmdSave.PerformClick()
                           End Sub)
        Settings.Reload()
        Assert.False(Settings.UseProxy)
        Assert.Equal("old.example", Settings.Server)
    End Sub
End Class
