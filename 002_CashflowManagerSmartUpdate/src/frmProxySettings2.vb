Public Class frmProxySettings2
    Private Sub frmProxySettings2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindData()
        SetControlState(My.Settings.UseProxy)
        ' Handlers are attached only after BindData, so setting chkProxy.Checked from the stored
        ' settings does not run validation and flag errors on load.
        AddHandler chkProxy.CheckedValueChanged, AddressOf chkProxy_CheckedValueChanged
        AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
        AddHandler cmdSave.Click, AddressOf cmdSave_Click

        pnlButtons.BackColor = Color.FromArgb(93, 84, 67)
        cmdCancel.BackColor = Color.FromArgb(93, 84, 67)
        cmdSave.BackColor = Color.FromArgb(93, 84, 67)
        Me.BackColor = Color.FromArgb(209, 201, 192)
    End Sub
    Private Sub BindData()
        ' A stored ProxyType other than 1 matches no item, leaving SelectedItem empty and failing
        ' validation.
        cboProxyTypes.Items.Add(1, "SOCKS Version 5")
        chkProxy.Checked = My.Settings.UseProxy
        cboProxyTypes.Value = My.Settings.ProxyType
        txtServer.Text = My.Settings.Server
        txtPort.Text = My.Settings.Port
        txtUsername.Text = My.Settings.Username
        txtPassword.Text = My.Settings.Password
    End Sub
    Private Sub SetControlState(ByVal IsEnabled As Boolean)
        'This procedure loops through all of the controls on the form and enables/disables them based on if a proxy is used
        Dim ctrl As Control

        For Each ctrl In Me.Controls
            ' The check box is an UltraCheckEditor and matches neither type, so it stays enabled
            ' and can turn the editors back on.
            If TypeOf ctrl Is Infragistics.Win.UltraWinEditors.UltraTextEditor Or TypeOf ctrl Is Infragistics.Win.UltraWinEditors.UltraComboEditor Then
                ctrl.Enabled = IsEnabled
            End If
        Next

    End Sub
    Private Sub SaveData()
        ' UseProxy is always written; the other settings are overwritten only when the box is
        ' checked and every field passes, otherwise the previous values stay.
        My.Settings.UseProxy = chkProxy.Checked
        ' "And" evaluates both sides, so ValidateControls runs even when the box is unchecked.
        If chkProxy.Checked And ValidateControls() Then
            My.Settings.ProxyType = cboProxyTypes.Value
            My.Settings.Server = txtServer.Text.Trim
            My.Settings.Port = Integer.Parse(txtPort.Text.Trim)
            My.Settings.Username = txtUsername.Text.Trim
            My.Settings.Password = txtPassword.Text.Trim
        End If
        ' Stored so that the settings are still there when the program starts again.
        My.Settings.Save()
    End Sub
    Private Function ValidateControls() As Boolean
        Me.Validate()
        ' ValidateChildren raises Validating on every child, so each field gets its error set, not
        ' just the focused one.
        ValidateChildren()
        Dim x As Integer
        ' A copy, since Mono's ErrorProvider adds its icon windows to Controls when GetError is asked.
        Dim fields() As Control = Controls.Cast(Of Control)().ToArray()
        For x = 0 To fields.Length - 1
            ' Only the form's direct controls are checked; any non-empty error fails the whole
            ' save.
            If ErrorProvider1.GetError(fields(x)) <> "" Then Return False
        Next

        Return True
    End Function
    Private Sub chkProxy_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'if use proxy is checked, then all controls should be enabled and vice versa
        SetControlState(chkProxy.Checked)
        If chkProxy.Checked Then
            'force validation of the controls
            ValidateControls()
        Else
            'clear the error message on the controls
            ErrorProvider1.Clear()
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A checked box with a field that fails keeps the dialog open with its errors shown.
        If chkProxy.Checked AndAlso Not ValidateControls() Then Exit Sub
        SaveData()
        Me.Close()
    End Sub
    Private Sub frmProxySettings2_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The dialog closes whether or not its fields pass, as a modal form does on .NET; Mono
        ' validates every child on close and would otherwise keep it open.
        e.Cancel = False
    End Sub
    Private Sub txtServer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtServer.Validating
        If txtServer.Text.Trim = String.Empty Then
            ErrorProvider1.SetError(txtServer, "Please enter a Server")
            ' Cancelling keeps focus in the field until it is filled.
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtServer, "")
            e.Cancel = False
        End If
    End Sub
    Private Sub cboProxyTypes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboProxyTypes.Validating
        If cboProxyTypes.SelectedItem Is Nothing Then
            ErrorProvider1.SetError(cboProxyTypes, "Please Choose a Proxy")
            e.Cancel = True
        Else
            ErrorProvider1.SetError(cboProxyTypes, "")
            e.Cancel = False
        End If
    End Sub
    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        If txtPassword.Text.Trim = String.Empty Then
            ErrorProvider1.SetError(txtPassword, "Please enter a Password")
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtPassword, "")
            e.Cancel = False
        End If
    End Sub
    Private Sub txtPort_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPort.Validating
        If txtPort.Text.Trim = String.Empty Or Not Integer.TryParse(txtPort.Text.Trim, Nothing) Then
            ErrorProvider1.SetError(txtPort, "Please enter a valid Port")
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtPort, "")
            e.Cancel = False
        End If
    End Sub
    Private Sub txtUsername_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUsername.Validating
        If txtUsername.Text.Trim = String.Empty Then
            ErrorProvider1.SetError(txtUsername, "Please enter a User Name")
            e.Cancel = True
        Else
            ErrorProvider1.SetError(txtUsername, "")
            e.Cancel = False
        End If
    End Sub
End Class
