<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.lblVersion = New Infragistics.Win.Misc.UltraLabel
        Me.cmdProxySettings = New Infragistics.Win.Misc.UltraButton
        Me.cmdCheckForUpdates = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(12, 15)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(260, 16)
        Me.lblVersion.TabIndex = 0
        '
        'cmdProxySettings
        '
        Me.cmdProxySettings.Location = New System.Drawing.Point(12, 45)
        Me.cmdProxySettings.Name = "cmdProxySettings"
        Me.cmdProxySettings.Size = New System.Drawing.Size(125, 23)
        Me.cmdProxySettings.TabIndex = 1
        Me.cmdProxySettings.Text = "&Proxy Settings"
        '
        'cmdCheckForUpdates
        '
        Me.cmdCheckForUpdates.Location = New System.Drawing.Point(147, 45)
        Me.cmdCheckForUpdates.Name = "cmdCheckForUpdates"
        Me.cmdCheckForUpdates.Size = New System.Drawing.Size(125, 23)
        Me.cmdCheckForUpdates.TabIndex = 2
        Me.cmdCheckForUpdates.Text = "Check for &Updates"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(209, 201, 192)
        Me.ClientSize = New System.Drawing.Size(284, 81)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.cmdProxySettings)
        Me.Controls.Add(Me.cmdCheckForUpdates)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cashflow Manager"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVersion As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdProxySettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCheckForUpdates As Infragistics.Win.Misc.UltraButton
End Class
