<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Register))
        Me.TableLayoutPanelReg = New System.Windows.Forms.TableLayoutPanel
        Me.lblResult = New System.Windows.Forms.Label
        Me.lblLicense = New System.Windows.Forms.Label
        Me.lblRegister = New System.Windows.Forms.Label
        Me.ButtonBack = New System.Windows.Forms.Button
        Me.Version = New System.Windows.Forms.Label
        Me.Copyright = New System.Windows.Forms.Label
        Me.ApplicationTitle = New System.Windows.Forms.Label
        Me.LinkLabelPurchase = New System.Windows.Forms.LinkLabel
        Me.PanelLicense = New System.Windows.Forms.Panel
        Me.TextBoxLic5 = New System.Windows.Forms.TextBox
        Me.TextBoxLic4 = New System.Windows.Forms.TextBox
        Me.TextBoxLic3 = New System.Windows.Forms.TextBox
        Me.TextBoxLic2 = New System.Windows.Forms.TextBox
        Me.TextBoxLic1 = New System.Windows.Forms.TextBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lblRegCode = New System.Windows.Forms.Label
        Me.txtRegCode = New System.Windows.Forms.TextBox
        Me.ToolTipRegister = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelReg.SuspendLayout()
        Me.PanelLicense.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelReg
        '
        Me.TableLayoutPanelReg.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelReg.ColumnCount = 2
        Me.TableLayoutPanelReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.94201!))
        Me.TableLayoutPanelReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.05799!))
        Me.TableLayoutPanelReg.Controls.Add(Me.lblResult, 1, 0)
        Me.TableLayoutPanelReg.Controls.Add(Me.lblLicense, 0, 3)
        Me.TableLayoutPanelReg.Controls.Add(Me.lblRegister, 0, 0)
        Me.TableLayoutPanelReg.Controls.Add(Me.ButtonBack, 1, 4)
        Me.TableLayoutPanelReg.Controls.Add(Me.Version, 1, 2)
        Me.TableLayoutPanelReg.Controls.Add(Me.Copyright, 1, 3)
        Me.TableLayoutPanelReg.Controls.Add(Me.ApplicationTitle, 1, 1)
        Me.TableLayoutPanelReg.Controls.Add(Me.LinkLabelPurchase, 0, 1)
        Me.TableLayoutPanelReg.Controls.Add(Me.PanelLicense, 0, 4)
        Me.TableLayoutPanelReg.Controls.Add(Me.SplitContainer1, 0, 2)
        Me.TableLayoutPanelReg.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelReg.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelReg.Name = "TableLayoutPanelReg"
        Me.TableLayoutPanelReg.Padding = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanelReg.RowCount = 5
        Me.TableLayoutPanelReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 78.96552!))
        Me.TableLayoutPanelReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.03448!))
        Me.TableLayoutPanelReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanelReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanelReg.Size = New System.Drawing.Size(569, 407)
        Me.TableLayoutPanelReg.TabIndex = 0
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.BackColor = System.Drawing.Color.Transparent
        Me.lblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(326, 5)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(207, 58)
        Me.lblResult.TabIndex = 11
        Me.lblResult.Text = "QwikSecure File Protection System"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblResult.Visible = False
        '
        'lblLicense
        '
        Me.lblLicense.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLicense.BackColor = System.Drawing.Color.Transparent
        Me.lblLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ForeColor = System.Drawing.Color.White
        Me.lblLicense.Location = New System.Drawing.Point(8, 332)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(312, 30)
        Me.lblLicense.TabIndex = 9
        Me.lblLicense.Text = "Enter Your License Key In The Spaces Below."
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRegister
        '
        Me.lblRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRegister.BackColor = System.Drawing.Color.Transparent
        Me.lblRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegister.ForeColor = System.Drawing.Color.White
        Me.lblRegister.Location = New System.Drawing.Point(8, 194)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.Size = New System.Drawing.Size(299, 30)
        Me.lblRegister.TabIndex = 6
        Me.lblRegister.Text = "Register QwikSecure"
        Me.lblRegister.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ButtonBack
        '
        Me.ButtonBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBack.Location = New System.Drawing.Point(468, 368)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(93, 31)
        Me.ButtonBack.TabIndex = 5
        Me.ButtonBack.Text = "Back"
        Me.ToolTipRegister.SetToolTip(Me.ButtonBack, "Click Here To Return To The Main Screen")
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.White
        Me.Version.Location = New System.Drawing.Point(326, 296)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(235, 20)
        Me.Version.TabIndex = 3
        Me.Version.Text = "Version {0}.{1:00}"
        '
        'Copyright
        '
        Me.Copyright.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.ForeColor = System.Drawing.Color.White
        Me.Copyright.Location = New System.Drawing.Point(326, 330)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(235, 35)
        Me.Copyright.TabIndex = 4
        Me.Copyright.Text = "Copyright"
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.ForeColor = System.Drawing.Color.White
        Me.ApplicationTitle.Location = New System.Drawing.Point(326, 224)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(235, 58)
        Me.ApplicationTitle.TabIndex = 1
        Me.ApplicationTitle.Text = "QwikSecure File Protection System"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LinkLabelPurchase
        '
        Me.LinkLabelPurchase.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LinkLabelPurchase.AutoSize = True
        Me.LinkLabelPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelPurchase.LinkColor = System.Drawing.Color.White
        Me.LinkLabelPurchase.Location = New System.Drawing.Point(8, 244)
        Me.LinkLabelPurchase.Name = "LinkLabelPurchase"
        Me.LinkLabelPurchase.Size = New System.Drawing.Size(251, 18)
        Me.LinkLabelPurchase.TabIndex = 8
        Me.LinkLabelPurchase.TabStop = True
        Me.LinkLabelPurchase.Text = "Click Here To Purchase QwikSecure"
        Me.ToolTipRegister.SetToolTip(Me.LinkLabelPurchase, "Click Here TO Open The Registration Page" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For QwikSecure On Our Web Site." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "http://www.vendor-site.example/qwiksecure_register.htm" & _
                    "")
        '
        'PanelLicense
        '
        Me.PanelLicense.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelLicense.Controls.Add(Me.TextBoxLic5)
        Me.PanelLicense.Controls.Add(Me.TextBoxLic4)
        Me.PanelLicense.Controls.Add(Me.TextBoxLic3)
        Me.PanelLicense.Controls.Add(Me.TextBoxLic2)
        Me.PanelLicense.Controls.Add(Me.TextBoxLic1)
        Me.PanelLicense.Location = New System.Drawing.Point(27, 368)
        Me.PanelLicense.Name = "PanelLicense"
        Me.PanelLicense.Size = New System.Drawing.Size(273, 31)
        Me.PanelLicense.TabIndex = 10
        '
        'TextBoxLic5
        '
        Me.TextBoxLic5.Location = New System.Drawing.Point(220, 5)
        Me.TextBoxLic5.MaxLength = 5
        Me.TextBoxLic5.Name = "TextBoxLic5"
        Me.TextBoxLic5.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxLic5.TabIndex = 4
        Me.TextBoxLic5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipRegister.SetToolTip(Me.TextBoxLic5, resources.GetString("TextBoxLic5.ToolTip"))
        '
        'TextBoxLic4
        '
        Me.TextBoxLic4.Location = New System.Drawing.Point(166, 5)
        Me.TextBoxLic4.MaxLength = 5
        Me.TextBoxLic4.Name = "TextBoxLic4"
        Me.TextBoxLic4.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxLic4.TabIndex = 3
        Me.TextBoxLic4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipRegister.SetToolTip(Me.TextBoxLic4, resources.GetString("TextBoxLic4.ToolTip"))
        '
        'TextBoxLic3
        '
        Me.TextBoxLic3.Location = New System.Drawing.Point(112, 5)
        Me.TextBoxLic3.MaxLength = 5
        Me.TextBoxLic3.Name = "TextBoxLic3"
        Me.TextBoxLic3.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxLic3.TabIndex = 2
        Me.TextBoxLic3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipRegister.SetToolTip(Me.TextBoxLic3, resources.GetString("TextBoxLic3.ToolTip"))
        '
        'TextBoxLic2
        '
        Me.TextBoxLic2.Location = New System.Drawing.Point(58, 5)
        Me.TextBoxLic2.MaxLength = 5
        Me.TextBoxLic2.Name = "TextBoxLic2"
        Me.TextBoxLic2.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxLic2.TabIndex = 1
        Me.TextBoxLic2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipRegister.SetToolTip(Me.TextBoxLic2, resources.GetString("TextBoxLic2.ToolTip"))
        '
        'TextBoxLic1
        '
        Me.TextBoxLic1.Location = New System.Drawing.Point(4, 5)
        Me.TextBoxLic1.MaxLength = 5
        Me.TextBoxLic1.Name = "TextBoxLic1"
        Me.TextBoxLic1.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxLic1.TabIndex = 0
        Me.TextBoxLic1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipRegister.SetToolTip(Me.TextBoxLic1, resources.GetString("TextBoxLic1.ToolTip"))
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 290)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblRegCode)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRegCode)
        Me.SplitContainer1.Size = New System.Drawing.Size(312, 31)
        Me.SplitContainer1.SplitterDistance = 225
        Me.SplitContainer1.TabIndex = 12
        '
        'lblRegCode
        '
        Me.lblRegCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRegCode.AutoSize = True
        Me.lblRegCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegCode.ForeColor = System.Drawing.Color.White
        Me.lblRegCode.Location = New System.Drawing.Point(4, 6)
        Me.lblRegCode.Name = "lblRegCode"
        Me.lblRegCode.Size = New System.Drawing.Size(218, 20)
        Me.lblRegCode.TabIndex = 0
        Me.lblRegCode.Text = "Enter Your Registration Code"
        Me.lblRegCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRegCode
        '
        Me.txtRegCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtRegCode.Location = New System.Drawing.Point(10, 6)
        Me.txtRegCode.MaxLength = 5
        Me.txtRegCode.Name = "txtRegCode"
        Me.txtRegCode.Size = New System.Drawing.Size(48, 20)
        Me.txtRegCode.TabIndex = 0
        Me.txtRegCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipRegister.SetToolTip(Me.txtRegCode, resources.GetString("txtRegCode.ToolTip"))
        '
        'ToolTipRegister
        '
        Me.ToolTipRegister.AutoPopDelay = 8000
        Me.ToolTipRegister.InitialDelay = 500
        Me.ToolTipRegister.IsBalloon = True
        Me.ToolTipRegister.ReshowDelay = 100
        Me.ToolTipRegister.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipRegister.ToolTipTitle = "QwikSecure Registration Help"
        '
        'Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(570, 405)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanelReg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanelReg.ResumeLayout(False)
        Me.TableLayoutPanelReg.PerformLayout()
        Me.PanelLicense.ResumeLayout(False)
        Me.PanelLicense.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelReg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents lblRegister As System.Windows.Forms.Label
    Friend WithEvents LinkLabelPurchase As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents PanelLicense As System.Windows.Forms.Panel
    Friend WithEvents TextBoxLic2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLic1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLic5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLic4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLic3 As System.Windows.Forms.TextBox
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblRegCode As System.Windows.Forms.Label
    Friend WithEvents txtRegCode As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipRegister As System.Windows.Forms.ToolTip

End Class
