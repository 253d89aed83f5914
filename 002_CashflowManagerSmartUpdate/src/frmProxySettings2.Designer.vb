<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProxySettings2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton
        Me.chkProxy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblProxyType = New Infragistics.Win.Misc.UltraLabel
        Me.lblServer = New Infragistics.Win.Misc.UltraLabel
        Me.lblPort = New Infragistics.Win.Misc.UltraLabel
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel
        Me.lblUserID = New Infragistics.Win.Misc.UltraLabel
        Me.cboProxyTypes = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtPort = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtUsername = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnlButtons.SuspendLayout()
        CType(Me.cboProxyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Controls.Add(Me.cmdSave)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(1, 167)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(401, 33)
        Me.pnlButtons.TabIndex = 124
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(316, 5)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 23)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(5, 5)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        '
        'chkProxy
        '
        Me.chkProxy.BackColor = System.Drawing.Color.Transparent
        Me.chkProxy.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkProxy.ForeColor = System.Drawing.Color.Black
        Me.chkProxy.Location = New System.Drawing.Point(12, 22)
        Me.chkProxy.Name = "chkProxy"
        Me.chkProxy.Size = New System.Drawing.Size(128, 16)
        Me.chkProxy.TabIndex = 125
        Me.chkProxy.Text = "I use a Proxy Server"
        '
        'lblProxyType
        '
        Appearance5.TextHAlignAsString = "Left"
        Me.lblProxyType.Appearance = Appearance5
        Me.lblProxyType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblProxyType.ForeColor = System.Drawing.Color.Black
        Me.lblProxyType.Location = New System.Drawing.Point(12, 59)
        Me.lblProxyType.Name = "lblProxyType"
        Me.lblProxyType.Size = New System.Drawing.Size(75, 16)
        Me.lblProxyType.TabIndex = 126
        Me.lblProxyType.Text = "Proxy Type"
        '
        'lblServer
        '
        Appearance26.TextHAlignAsString = "Left"
        Me.lblServer.Appearance = Appearance26
        Me.lblServer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblServer.ForeColor = System.Drawing.Color.Black
        Me.lblServer.Location = New System.Drawing.Point(165, 59)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(75, 16)
        Me.lblServer.TabIndex = 127
        Me.lblServer.Text = "Server"
        '
        'lblPort
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.lblPort.Appearance = Appearance1
        Me.lblPort.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPort.ForeColor = System.Drawing.Color.Black
        Me.lblPort.Location = New System.Drawing.Point(321, 59)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(75, 16)
        Me.lblPort.TabIndex = 128
        Me.lblPort.Text = "Port"
        '
        'lblPassword
        '
        Appearance3.TextHAlignAsString = "Left"
        Me.lblPassword.Appearance = Appearance3
        Me.lblPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPassword.ForeColor = System.Drawing.Color.Black
        Me.lblPassword.Location = New System.Drawing.Point(165, 105)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(75, 16)
        Me.lblPassword.TabIndex = 133
        Me.lblPassword.Text = "Password"
        '
        'lblUserID
        '
        Appearance7.TextHAlignAsString = "Left"
        Me.lblUserID.Appearance = Appearance7
        Me.lblUserID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserID.ForeColor = System.Drawing.Color.Black
        Me.lblUserID.Location = New System.Drawing.Point(12, 105)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(75, 16)
        Me.lblUserID.TabIndex = 132
        Me.lblUserID.Text = "User ID"
        '
        'cboProxyTypes
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.cboProxyTypes.Appearance = Appearance8
        Me.cboProxyTypes.BackColor = System.Drawing.Color.White
        Me.cboProxyTypes.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.cboProxyTypes.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboProxyTypes.ForeColor = System.Drawing.Color.Black
        Me.cboProxyTypes.Location = New System.Drawing.Point(12, 75)
        Me.cboProxyTypes.Name = "cboProxyTypes"
        Me.cboProxyTypes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboProxyTypes.Size = New System.Drawing.Size(150, 21)
        Me.cboProxyTypes.TabIndex = 129
        '
        'txtPassword
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Appearance = Appearance10
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(168, 121)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(150, 21)
        Me.txtPassword.TabIndex = 135
        '
        'txtServer
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.txtServer.Appearance = Appearance4
        Me.txtServer.BackColor = System.Drawing.Color.White
        Me.txtServer.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.txtServer.ForeColor = System.Drawing.Color.Black
        Me.txtServer.Location = New System.Drawing.Point(168, 75)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServer.Size = New System.Drawing.Size(150, 21)
        Me.txtServer.TabIndex = 130
        '
        'txtPort
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.txtPort.Appearance = Appearance6
        Me.txtPort.BackColor = System.Drawing.Color.White
        Me.txtPort.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.txtPort.ForeColor = System.Drawing.Color.Black
        Me.txtPort.Location = New System.Drawing.Point(324, 75)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPort.Size = New System.Drawing.Size(65, 21)
        Me.txtPort.TabIndex = 131
        '
        'txtUsername
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.txtUsername.Appearance = Appearance2
        Me.txtUsername.BackColor = System.Drawing.Color.White
        Me.txtUsername.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.txtUsername.ForeColor = System.Drawing.Color.Black
        Me.txtUsername.Location = New System.Drawing.Point(12, 121)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUsername.Size = New System.Drawing.Size(150, 21)
        Me.txtUsername.TabIndex = 134
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmProxySettings2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 201)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkProxy)
        Me.Controls.Add(Me.lblProxyType)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUserID)
        Me.Controls.Add(Me.cboProxyTypes)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmProxySettings2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proxy Settings"
        Me.TopMost = True
        Me.pnlButtons.ResumeLayout(False)
        CType(Me.cboProxyTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkProxy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblProxyType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblServer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPort As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboProxyTypes As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPort As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtUsername As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
