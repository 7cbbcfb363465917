<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preferances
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preferances))
        Me.ButtonBack = New System.Windows.Forms.Button
        Me.GroupBoxSettings = New System.Windows.Forms.GroupBox
        Me.lblPswd = New System.Windows.Forms.Label
        Me.txtPswd = New System.Windows.Forms.TextBox
        Me.RadioAppPswd = New System.Windows.Forms.RadioButton
        Me.RadioSeperatePswd = New System.Windows.Forms.RadioButton
        Me.CheckBoxMinimize = New System.Windows.Forms.CheckBox
        Me.CheckBoxAutoStart = New System.Windows.Forms.CheckBox
        Me.GroupBoxSkins = New System.Windows.Forms.GroupBox
        Me.ChangeSkinDefault = New System.Windows.Forms.Button
        Me.ChangeSkinPreferances = New System.Windows.Forms.Button
        Me.ChangeSkinUnLock = New System.Windows.Forms.Button
        Me.ChangeSkinLock = New System.Windows.Forms.Button
        Me.ChangeSkinMain = New System.Windows.Forms.Button
        Me.ofdPreferances = New System.Windows.Forms.OpenFileDialog
        Me.ToolTipPref = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxNoTips = New System.Windows.Forms.CheckBox
        Me.GroupBoxSettings.SuspendLayout()
        Me.GroupBoxSkins.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonBack
        '
        Me.ButtonBack.Location = New System.Drawing.Point(452, 368)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(93, 29)
        Me.ButtonBack.TabIndex = 5
        Me.ButtonBack.Text = "Back"
        Me.ToolTipPref.SetToolTip(Me.ButtonBack, "Click Here To Return To The Main Screen.")
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'GroupBoxSettings
        '
        Me.GroupBoxSettings.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxSettings.Controls.Add(Me.lblPswd)
        Me.GroupBoxSettings.Controls.Add(Me.txtPswd)
        Me.GroupBoxSettings.Controls.Add(Me.RadioAppPswd)
        Me.GroupBoxSettings.Controls.Add(Me.RadioSeperatePswd)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxMinimize)
        Me.GroupBoxSettings.Controls.Add(Me.CheckBoxAutoStart)
        Me.GroupBoxSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSettings.ForeColor = System.Drawing.Color.White
        Me.GroupBoxSettings.Location = New System.Drawing.Point(25, 15)
        Me.GroupBoxSettings.Name = "GroupBoxSettings"
        Me.GroupBoxSettings.Size = New System.Drawing.Size(520, 193)
        Me.GroupBoxSettings.TabIndex = 6
        Me.GroupBoxSettings.TabStop = False
        Me.GroupBoxSettings.Text = "Run Settings"
        '
        'lblPswd
        '
        Me.lblPswd.AutoSize = True
        Me.lblPswd.Location = New System.Drawing.Point(17, 155)
        Me.lblPswd.Name = "lblPswd"
        Me.lblPswd.Size = New System.Drawing.Size(339, 20)
        Me.lblPswd.TabIndex = 5
        Me.lblPswd.Text = "Enter Your Password: (8 Characters Maximum)"
        Me.lblPswd.Visible = False
        '
        'txtPswd
        '
        Me.txtPswd.Location = New System.Drawing.Point(362, 152)
        Me.txtPswd.MaxLength = 8
        Me.txtPswd.Name = "txtPswd"
        Me.txtPswd.Size = New System.Drawing.Size(111, 26)
        Me.txtPswd.TabIndex = 4
        Me.ToolTipPref.SetToolTip(Me.txtPswd, resources.GetString("txtPswd.ToolTip"))
        Me.txtPswd.Visible = False
        '
        'RadioAppPswd
        '
        Me.RadioAppPswd.AutoSize = True
        Me.RadioAppPswd.Location = New System.Drawing.Point(21, 123)
        Me.RadioAppPswd.Name = "RadioAppPswd"
        Me.RadioAppPswd.Size = New System.Drawing.Size(430, 24)
        Me.RadioAppPswd.TabIndex = 3
        Me.RadioAppPswd.Text = "Use One Password For All Protected Items. (Single-User)"
        Me.ToolTipPref.SetToolTip(Me.RadioAppPswd, resources.GetString("RadioAppPswd.ToolTip"))
        Me.RadioAppPswd.UseVisualStyleBackColor = True
        '
        'RadioSeperatePswd
        '
        Me.RadioSeperatePswd.AutoSize = True
        Me.RadioSeperatePswd.Checked = True
        Me.RadioSeperatePswd.Location = New System.Drawing.Point(21, 92)
        Me.RadioSeperatePswd.Name = "RadioSeperatePswd"
        Me.RadioSeperatePswd.Size = New System.Drawing.Size(467, 24)
        Me.RadioSeperatePswd.TabIndex = 2
        Me.RadioSeperatePswd.TabStop = True
        Me.RadioSeperatePswd.Text = "Use Seperate Password For Each Protected Item. (Multi-User)"
        Me.ToolTipPref.SetToolTip(Me.RadioSeperatePswd, resources.GetString("RadioSeperatePswd.ToolTip"))
        Me.RadioSeperatePswd.UseVisualStyleBackColor = True
        '
        'CheckBoxMinimize
        '
        Me.CheckBoxMinimize.AutoSize = True
        Me.CheckBoxMinimize.Location = New System.Drawing.Point(21, 61)
        Me.CheckBoxMinimize.Name = "CheckBoxMinimize"
        Me.CheckBoxMinimize.Size = New System.Drawing.Size(364, 24)
        Me.CheckBoxMinimize.TabIndex = 1
        Me.CheckBoxMinimize.Text = "Keep QwikSecure In The Systray For Quick Use"
        Me.ToolTipPref.SetToolTip(Me.CheckBoxMinimize, resources.GetString("CheckBoxMinimize.ToolTip"))
        Me.CheckBoxMinimize.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoStart
        '
        Me.CheckBoxAutoStart.AutoSize = True
        Me.CheckBoxAutoStart.Location = New System.Drawing.Point(21, 31)
        Me.CheckBoxAutoStart.Name = "CheckBoxAutoStart"
        Me.CheckBoxAutoStart.Size = New System.Drawing.Size(411, 24)
        Me.CheckBoxAutoStart.TabIndex = 0
        Me.CheckBoxAutoStart.Text = "Automatically Start QwikSecure When Windows Starts"
        Me.ToolTipPref.SetToolTip(Me.CheckBoxAutoStart, resources.GetString("CheckBoxAutoStart.ToolTip"))
        Me.CheckBoxAutoStart.UseVisualStyleBackColor = True
        '
        'GroupBoxSkins
        '
        Me.GroupBoxSkins.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxSkins.Controls.Add(Me.ChangeSkinDefault)
        Me.GroupBoxSkins.Controls.Add(Me.ChangeSkinPreferances)
        Me.GroupBoxSkins.Controls.Add(Me.ChangeSkinUnLock)
        Me.GroupBoxSkins.Controls.Add(Me.ChangeSkinLock)
        Me.GroupBoxSkins.Controls.Add(Me.ChangeSkinMain)
        Me.GroupBoxSkins.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSkins.ForeColor = System.Drawing.Color.White
        Me.GroupBoxSkins.Location = New System.Drawing.Point(25, 213)
        Me.GroupBoxSkins.Name = "GroupBoxSkins"
        Me.GroupBoxSkins.Size = New System.Drawing.Size(520, 149)
        Me.GroupBoxSkins.TabIndex = 7
        Me.GroupBoxSkins.TabStop = False
        Me.GroupBoxSkins.Text = "Screen Pictures"
        '
        'ChangeSkinDefault
        '
        Me.ChangeSkinDefault.ForeColor = System.Drawing.Color.Black
        Me.ChangeSkinDefault.Location = New System.Drawing.Point(26, 107)
        Me.ChangeSkinDefault.Name = "ChangeSkinDefault"
        Me.ChangeSkinDefault.Size = New System.Drawing.Size(468, 35)
        Me.ChangeSkinDefault.TabIndex = 4
        Me.ChangeSkinDefault.Text = "Restore Default Screen Pictures"
        Me.ToolTipPref.SetToolTip(Me.ChangeSkinDefault, "Click Here To Restore All Screen Pictures To Their " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Default P" & _
                "ictures.")
        Me.ChangeSkinDefault.UseVisualStyleBackColor = True
        '
        'ChangeSkinPreferances
        '
        Me.ChangeSkinPreferances.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSkinPreferances.ForeColor = System.Drawing.Color.Black
        Me.ChangeSkinPreferances.Location = New System.Drawing.Point(269, 66)
        Me.ChangeSkinPreferances.Name = "ChangeSkinPreferances"
        Me.ChangeSkinPreferances.Size = New System.Drawing.Size(225, 35)
        Me.ChangeSkinPreferances.TabIndex = 3
        Me.ChangeSkinPreferances.Text = "Change Preferances Screen Picture"
        Me.ToolTipPref.SetToolTip(Me.ChangeSkinPreferances, "Click Here To Choose A New Picture For The Preferences" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Screen.")
        Me.ChangeSkinPreferances.UseVisualStyleBackColor = True
        '
        'ChangeSkinUnLock
        '
        Me.ChangeSkinUnLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSkinUnLock.ForeColor = System.Drawing.Color.Black
        Me.ChangeSkinUnLock.Location = New System.Drawing.Point(26, 66)
        Me.ChangeSkinUnLock.Name = "ChangeSkinUnLock"
        Me.ChangeSkinUnLock.Size = New System.Drawing.Size(225, 35)
        Me.ChangeSkinUnLock.TabIndex = 2
        Me.ChangeSkinUnLock.Text = "Change Reveal Screen Picture"
        Me.ToolTipPref.SetToolTip(Me.ChangeSkinUnLock, "Click Here To Choose A New Picture For The Screen Used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To Reveal Files" & _
                " And Folders.")
        Me.ChangeSkinUnLock.UseVisualStyleBackColor = True
        '
        'ChangeSkinLock
        '
        Me.ChangeSkinLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSkinLock.ForeColor = System.Drawing.Color.Black
        Me.ChangeSkinLock.Location = New System.Drawing.Point(269, 25)
        Me.ChangeSkinLock.Name = "ChangeSkinLock"
        Me.ChangeSkinLock.Size = New System.Drawing.Size(225, 35)
        Me.ChangeSkinLock.TabIndex = 1
        Me.ChangeSkinLock.Text = "Change Hide Screen Picture"
        Me.ToolTipPref.SetToolTip(Me.ChangeSkinLock, "Click Here To Choose A New Picture For The Screen Used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To Hide Files" & _
                " And Folders.")
        Me.ChangeSkinLock.UseVisualStyleBackColor = True
        '
        'ChangeSkinMain
        '
        Me.ChangeSkinMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeSkinMain.ForeColor = System.Drawing.Color.Black
        Me.ChangeSkinMain.Location = New System.Drawing.Point(26, 25)
        Me.ChangeSkinMain.Name = "ChangeSkinMain"
        Me.ChangeSkinMain.Size = New System.Drawing.Size(225, 35)
        Me.ChangeSkinMain.TabIndex = 0
        Me.ChangeSkinMain.Text = "Change Main Screen Picture"
        Me.ToolTipPref.SetToolTip(Me.ChangeSkinMain, "Click Here To Choose A New Picture For The Main Screen.")
        Me.ChangeSkinMain.UseVisualStyleBackColor = True
        '
        'ofdPreferances
        '
        Me.ofdPreferances.FileName = "ofdPreferances"
        Me.ofdPreferances.Filter = "BitMap files (*.bmp)|*.bmp|JPEG files (*.jpg)|*.jpg"
        '
        'ToolTipPref
        '
        Me.ToolTipPref.AutoPopDelay = 8000
        Me.ToolTipPref.InitialDelay = 500
        Me.ToolTipPref.IsBalloon = True
        Me.ToolTipPref.ReshowDelay = 100
        Me.ToolTipPref.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipPref.ToolTipTitle = "Preferences Screen Help"
        '
        'CheckBoxNoTips
        '
        Me.CheckBoxNoTips.AutoSize = True
        Me.CheckBoxNoTips.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxNoTips.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNoTips.ForeColor = System.Drawing.Color.White
        Me.CheckBoxNoTips.Location = New System.Drawing.Point(25, 373)
        Me.CheckBoxNoTips.Name = "CheckBoxNoTips"
        Me.CheckBoxNoTips.Size = New System.Drawing.Size(135, 20)
        Me.CheckBoxNoTips.TabIndex = 8
        Me.CheckBoxNoTips.Text = "Disable Tool Tips"
        Me.ToolTipPref.SetToolTip(Me.CheckBoxNoTips, "Click Here To Disable All Tool Tips.")
        Me.CheckBoxNoTips.UseVisualStyleBackColor = False
        '
        'Preferances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 405)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBoxNoTips)
        Me.Controls.Add(Me.GroupBoxSkins)
        Me.Controls.Add(Me.GroupBoxSettings)
        Me.Controls.Add(Me.ButtonBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Preferances"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBoxSettings.ResumeLayout(False)
        Me.GroupBoxSettings.PerformLayout()
        Me.GroupBoxSkins.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSettings As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxMinimize As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxSkins As System.Windows.Forms.GroupBox
    Friend WithEvents ChangeSkinMain As System.Windows.Forms.Button
    Friend WithEvents ofdPreferances As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChangeSkinDefault As System.Windows.Forms.Button
    Friend WithEvents ChangeSkinPreferances As System.Windows.Forms.Button
    Friend WithEvents ChangeSkinUnLock As System.Windows.Forms.Button
    Friend WithEvents ChangeSkinLock As System.Windows.Forms.Button
    Friend WithEvents RadioAppPswd As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSeperatePswd As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTipPref As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxNoTips As System.Windows.Forms.CheckBox
    Friend WithEvents txtPswd As System.Windows.Forms.TextBox
    Friend WithEvents lblPswd As System.Windows.Forms.Label
End Class
