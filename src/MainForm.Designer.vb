<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ShowLocked = New System.Windows.Forms.Button
        Me.Version = New System.Windows.Forms.Label
        Me.ApplicationTitle = New System.Windows.Forms.Label
        Me.Copyright = New System.Windows.Forms.Label
        Me.Settings = New System.Windows.Forms.Button
        Me.ShowUnlocked = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.lblAbout = New System.Windows.Forms.LinkLabel
        Me.QSNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.QSContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItemOpenQS = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemExitQS = New System.Windows.Forms.ToolStripMenuItem
        Me.LinkLabelRegister = New System.Windows.Forms.LinkLabel
        Me.LinkLabelHelp = New System.Windows.Forms.LinkLabel
        Me.lblTimeRemaining = New System.Windows.Forms.Label
        Me.HiddenTableAdapter = New QwikSecure.QSDataSetTableAdapters.HiddenTableAdapter
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.QSContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShowLocked
        '
        Me.ShowLocked.BackgroundImage = CType(resources.GetObject("ShowLocked.BackgroundImage"), System.Drawing.Image)
        Me.ShowLocked.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ShowLocked.Location = New System.Drawing.Point(12, 12)
        Me.ShowLocked.Name = "ShowLocked"
        Me.ShowLocked.Size = New System.Drawing.Size(58, 65)
        Me.ShowLocked.TabIndex = 1
        Me.ShowLocked.Text = "Hide"
        Me.ShowLocked.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTipMain.SetToolTip(Me.ShowLocked, "Click Here To Open The Screen Used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To Hide Files And Folders.")
        Me.ShowLocked.UseVisualStyleBackColor = True
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.White
        Me.Version.Location = New System.Drawing.Point(356, 317)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(202, 20)
        Me.Version.TabIndex = 5
        Me.Version.Text = "Version {0}.{1:00}"
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.ForeColor = System.Drawing.Color.White
        Me.ApplicationTitle.Location = New System.Drawing.Point(355, 239)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(207, 60)
        Me.ApplicationTitle.TabIndex = 4
        Me.ApplicationTitle.Text = "QwikSecure File Protection System"
        '
        'Copyright
        '
        Me.Copyright.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.ForeColor = System.Drawing.Color.White
        Me.Copyright.Location = New System.Drawing.Point(357, 353)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(202, 40)
        Me.Copyright.TabIndex = 6
        Me.Copyright.Text = "Copyright"
        '
        'Settings
        '
        Me.Settings.BackgroundImage = CType(resources.GetObject("Settings.BackgroundImage"), System.Drawing.Image)
        Me.Settings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Settings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Settings.Location = New System.Drawing.Point(12, 257)
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(58, 65)
        Me.Settings.TabIndex = 10
        Me.Settings.Text = "Settings"
        Me.Settings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTipMain.SetToolTip(Me.Settings, "Click Here To Open The Screen Used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To Set Up Your Preferences For " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "QwikSecure.")
        Me.Settings.UseVisualStyleBackColor = True
        '
        'ShowUnlocked
        '
        Me.ShowUnlocked.BackgroundImage = CType(resources.GetObject("ShowUnlocked.BackgroundImage"), System.Drawing.Image)
        Me.ShowUnlocked.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ShowUnlocked.Location = New System.Drawing.Point(14, 83)
        Me.ShowUnlocked.Name = "ShowUnlocked"
        Me.ShowUnlocked.Size = New System.Drawing.Size(58, 65)
        Me.ShowUnlocked.TabIndex = 9
        Me.ShowUnlocked.Text = "Reveal"
        Me.ShowUnlocked.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTipMain.SetToolTip(Me.ShowUnlocked, "Click Here To Open The Screen Used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To Reveal Files And Folders.")
        Me.ShowUnlocked.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.BackgroundImage = CType(resources.GetObject("ExitButton.BackgroundImage"), System.Drawing.Image)
        Me.ExitButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitButton.Location = New System.Drawing.Point(12, 328)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(58, 65)
        Me.ExitButton.TabIndex = 8
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTipMain.SetToolTip(Me.ExitButton, "Click Here To Exit Or Minimize QwikSecure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Depending On Your Settings.")
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'lblAbout
        '
        Me.lblAbout.AutoSize = True
        Me.lblAbout.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout.LinkColor = System.Drawing.Color.White
        Me.lblAbout.Location = New System.Drawing.Point(425, 9)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(118, 16)
        Me.lblAbout.TabIndex = 11
        Me.lblAbout.TabStop = True
        Me.lblAbout.Text = "About QwikSecure"
        Me.ToolTipMain.SetToolTip(Me.lblAbout, "Click Here To Open The Screen That Describes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "QwikSecure.")
        '
        'QSNotifyIcon
        '
        Me.QSNotifyIcon.ContextMenuStrip = Me.QSContextMenuStrip
        Me.QSNotifyIcon.Icon = CType(resources.GetObject("QSNotifyIcon.Icon"), System.Drawing.Icon)
        Me.QSNotifyIcon.Text = "QwikSecure"
        '
        'QSContextMenuStrip
        '
        Me.QSContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemOpenQS, Me.MenuItemExitQS})
        Me.QSContextMenuStrip.Name = "QSContextMenuStrip"
        Me.QSContextMenuStrip.Size = New System.Drawing.Size(171, 48)
        '
        'MenuItemOpenQS
        '
        Me.MenuItemOpenQS.Name = "MenuItemOpenQS"
        Me.MenuItemOpenQS.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemOpenQS.Text = "Open QwikSecure"
        '
        'MenuItemExitQS
        '
        Me.MenuItemExitQS.Name = "MenuItemExitQS"
        Me.MenuItemExitQS.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemExitQS.Text = "Exit QwikSecure"
        '
        'LinkLabelRegister
        '
        Me.LinkLabelRegister.AutoSize = True
        Me.LinkLabelRegister.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelRegister.LinkColor = System.Drawing.Color.White
        Me.LinkLabelRegister.Location = New System.Drawing.Point(425, 61)
        Me.LinkLabelRegister.Name = "LinkLabelRegister"
        Me.LinkLabelRegister.Size = New System.Drawing.Size(134, 16)
        Me.LinkLabelRegister.TabIndex = 12
        Me.LinkLabelRegister.TabStop = True
        Me.LinkLabelRegister.Text = "Register QwikSecure"
        Me.ToolTipMain.SetToolTip(Me.LinkLabelRegister, "Click Here To Open The Web Site" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "That Helps You Purchase QwikSecure.")
        '
        'LinkLabelHelp
        '
        Me.LinkLabelHelp.AutoSize = True
        Me.LinkLabelHelp.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelHelp.LinkColor = System.Drawing.Color.White
        Me.LinkLabelHelp.Location = New System.Drawing.Point(425, 35)
        Me.LinkLabelHelp.Name = "LinkLabelHelp"
        Me.LinkLabelHelp.Size = New System.Drawing.Size(112, 16)
        Me.LinkLabelHelp.TabIndex = 13
        Me.LinkLabelHelp.TabStop = True
        Me.LinkLabelHelp.Text = "QwikSecure Help"
        Me.ToolTipMain.SetToolTip(Me.LinkLabelHelp, "Click Here To Open The QwikSecure Web" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Page For Tips And Answers About QwikSecure.")
        '
        'lblTimeRemaining
        '
        Me.lblTimeRemaining.AutoSize = True
        Me.lblTimeRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemaining.ForeColor = System.Drawing.Color.White
        Me.lblTimeRemaining.Location = New System.Drawing.Point(96, 12)
        Me.lblTimeRemaining.Name = "lblTimeRemaining"
        Me.lblTimeRemaining.Size = New System.Drawing.Size(209, 16)
        Me.lblTimeRemaining.TabIndex = 14
        Me.lblTimeRemaining.Text = "Time Remaining For Trial Version"
        Me.lblTimeRemaining.Visible = False
        '
        'HiddenTableAdapter
        '
        Me.HiddenTableAdapter.ClearBeforeFill = True
        '
        'ToolTipMain
        '
        Me.ToolTipMain.AutoPopDelay = 8000
        Me.ToolTipMain.InitialDelay = 500
        Me.ToolTipMain.IsBalloon = True
        Me.ToolTipMain.ReshowDelay = 100
        Me.ToolTipMain.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipMain.ToolTipTitle = "QwikSecure Main Screen Help"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 405)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTimeRemaining)
        Me.Controls.Add(Me.LinkLabelHelp)
        Me.Controls.Add(Me.lblAbout)
        Me.Controls.Add(Me.LinkLabelRegister)
        Me.Controls.Add(Me.Settings)
        Me.Controls.Add(Me.ShowUnlocked)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.ShowLocked)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "QwikSecure"
        Me.QSContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ShowLocked As System.Windows.Forms.Button
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents Settings As System.Windows.Forms.Button
    Friend WithEvents ShowUnlocked As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents HiddenTableAdapter As QwikSecure.QSDataSetTableAdapters.HiddenTableAdapter
    Friend WithEvents lblAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents QSNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents QSContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemOpenQS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemExitQS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabelRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip

End Class
