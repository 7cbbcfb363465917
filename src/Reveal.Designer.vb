<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reveal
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
        Me.DataGridViewShow = New System.Windows.Forms.DataGridView
        Me.PathNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FileNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PasswordDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OrigAttDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QSIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HiddenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QSDataSet = New QwikSecure.QSDataSet
        Me.ButtonBack = New System.Windows.Forms.Button
        Me.ButtonUnlock = New System.Windows.Forms.Button
        Me.GroupBoxShow = New System.Windows.Forms.GroupBox
        Me.lblShow = New System.Windows.Forms.Label
        Me.ProgressBarShow = New System.Windows.Forms.ProgressBar
        Me.lblShowInstruction = New System.Windows.Forms.Label
        Me.ToolTipShow = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGridViewShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxShow.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewShow
        '
        Me.DataGridViewShow.AllowUserToAddRows = False
        Me.DataGridViewShow.AllowUserToDeleteRows = False
        Me.DataGridViewShow.AutoGenerateColumns = False
        Me.DataGridViewShow.BackgroundColor = System.Drawing.Color.CornflowerBlue
        Me.DataGridViewShow.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PathNameDataGridViewTextBoxColumn, Me.FileNameDataGridViewTextBoxColumn, Me.PasswordDataGridViewTextBoxColumn, Me.OrigAttDataGridViewTextBoxColumn, Me.QSIDDataGridViewTextBoxColumn})
        Me.DataGridViewShow.DataSource = Me.HiddenBindingSource
        Me.DataGridViewShow.Location = New System.Drawing.Point(15, 14)
        Me.DataGridViewShow.MultiSelect = False
        Me.DataGridViewShow.Name = "DataGridViewShow"
        Me.DataGridViewShow.ReadOnly = True
        Me.DataGridViewShow.RowHeadersVisible = False
        Me.DataGridViewShow.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewShow.Size = New System.Drawing.Size(528, 331)
        Me.DataGridViewShow.TabIndex = 0
        Me.ToolTipShow.SetToolTip(Me.DataGridViewShow, "Click On The Folder Or File You Wish To Reveal.")
        '
        'PathNameDataGridViewTextBoxColumn
        '
        Me.PathNameDataGridViewTextBoxColumn.DataPropertyName = "PathName"
        Me.PathNameDataGridViewTextBoxColumn.HeaderText = "Path"
        Me.PathNameDataGridViewTextBoxColumn.Name = "PathNameDataGridViewTextBoxColumn"
        Me.PathNameDataGridViewTextBoxColumn.ReadOnly = True
        Me.PathNameDataGridViewTextBoxColumn.Width = 300
        '
        'FileNameDataGridViewTextBoxColumn
        '
        Me.FileNameDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FileNameDataGridViewTextBoxColumn.DataPropertyName = "FileName"
        Me.FileNameDataGridViewTextBoxColumn.HeaderText = "File Name"
        Me.FileNameDataGridViewTextBoxColumn.Name = "FileNameDataGridViewTextBoxColumn"
        Me.FileNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PasswordDataGridViewTextBoxColumn
        '
        Me.PasswordDataGridViewTextBoxColumn.DataPropertyName = "Password"
        Me.PasswordDataGridViewTextBoxColumn.HeaderText = "Password"
        Me.PasswordDataGridViewTextBoxColumn.Name = "PasswordDataGridViewTextBoxColumn"
        Me.PasswordDataGridViewTextBoxColumn.ReadOnly = True
        Me.PasswordDataGridViewTextBoxColumn.Visible = False
        '
        'OrigAttDataGridViewTextBoxColumn
        '
        Me.OrigAttDataGridViewTextBoxColumn.DataPropertyName = "OrigAtt"
        Me.OrigAttDataGridViewTextBoxColumn.HeaderText = "OrigAtt"
        Me.OrigAttDataGridViewTextBoxColumn.Name = "OrigAttDataGridViewTextBoxColumn"
        Me.OrigAttDataGridViewTextBoxColumn.ReadOnly = True
        Me.OrigAttDataGridViewTextBoxColumn.Visible = False
        '
        'QSIDDataGridViewTextBoxColumn
        '
        Me.QSIDDataGridViewTextBoxColumn.DataPropertyName = "QSID"
        Me.QSIDDataGridViewTextBoxColumn.HeaderText = "QSID"
        Me.QSIDDataGridViewTextBoxColumn.Name = "QSIDDataGridViewTextBoxColumn"
        Me.QSIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.QSIDDataGridViewTextBoxColumn.Visible = False
        '
        'HiddenBindingSource
        '
        Me.HiddenBindingSource.DataMember = "Hidden"
        Me.HiddenBindingSource.DataSource = Me.QSDataSet
        '
        'QSDataSet
        '
        Me.QSDataSet.DataSetName = "QSDataSet"
        Me.QSDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ButtonBack
        '
        Me.ButtonBack.Location = New System.Drawing.Point(449, 358)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(93, 29)
        Me.ButtonBack.TabIndex = 2
        Me.ButtonBack.Text = "Back"
        Me.ToolTipShow.SetToolTip(Me.ButtonBack, "Click Here To Return To The Main Screen.")
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'ButtonUnlock
        '
        Me.ButtonUnlock.Location = New System.Drawing.Point(344, 358)
        Me.ButtonUnlock.Name = "ButtonUnlock"
        Me.ButtonUnlock.Size = New System.Drawing.Size(93, 29)
        Me.ButtonUnlock.TabIndex = 1
        Me.ButtonUnlock.Text = "Reveal"
        Me.ToolTipShow.SetToolTip(Me.ButtonUnlock, "Click Here To Reveal The Chosen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Folder Or File.")
        Me.ButtonUnlock.UseVisualStyleBackColor = True
        '
        'GroupBoxShow
        '
        Me.GroupBoxShow.Controls.Add(Me.lblShow)
        Me.GroupBoxShow.Controls.Add(Me.ProgressBarShow)
        Me.GroupBoxShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxShow.Location = New System.Drawing.Point(15, 130)
        Me.GroupBoxShow.Name = "GroupBoxShow"
        Me.GroupBoxShow.Size = New System.Drawing.Size(528, 134)
        Me.GroupBoxShow.TabIndex = 4
        Me.GroupBoxShow.TabStop = False
        Me.GroupBoxShow.Text = "Revealing Object..."
        '
        'lblShow
        '
        Me.lblShow.AutoSize = True
        Me.lblShow.Location = New System.Drawing.Point(20, 34)
        Me.lblShow.Name = "lblShow"
        Me.lblShow.Size = New System.Drawing.Size(0, 16)
        Me.lblShow.TabIndex = 1
        '
        'ProgressBarShow
        '
        Me.ProgressBarShow.Location = New System.Drawing.Point(20, 82)
        Me.ProgressBarShow.Maximum = 6
        Me.ProgressBarShow.Name = "ProgressBarShow"
        Me.ProgressBarShow.Size = New System.Drawing.Size(484, 27)
        Me.ProgressBarShow.TabIndex = 0
        '
        'lblShowInstruction
        '
        Me.lblShowInstruction.AutoSize = True
        Me.lblShowInstruction.BackColor = System.Drawing.Color.Transparent
        Me.lblShowInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowInstruction.ForeColor = System.Drawing.Color.White
        Me.lblShowInstruction.Location = New System.Drawing.Point(15, 360)
        Me.lblShowInstruction.Name = "lblShowInstruction"
        Me.lblShowInstruction.Size = New System.Drawing.Size(294, 24)
        Me.lblShowInstruction.TabIndex = 3
        Me.lblShowInstruction.Text = "Choose A File Or Folder To Reveal."
        '
        'ToolTipShow
        '
        Me.ToolTipShow.AutoPopDelay = 8000
        Me.ToolTipShow.InitialDelay = 500
        Me.ToolTipShow.IsBalloon = True
        Me.ToolTipShow.ReshowDelay = 100
        Me.ToolTipShow.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipShow.ToolTipTitle = "Reveal Screen Help"
        '
        'Reveal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblShowInstruction)
        Me.Controls.Add(Me.ButtonUnlock)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.DataGridViewShow)
        Me.Controls.Add(Me.GroupBoxShow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Reveal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QwikSecure - Reveal"
        CType(Me.DataGridViewShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxShow.ResumeLayout(False)
        Me.GroupBoxShow.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewShow As System.Windows.Forms.DataGridView
    Friend WithEvents PathNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FileNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PasswordDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrigAttDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QSIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HiddenBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QSDataSet As QwikSecure.QSDataSet
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents ButtonUnlock As System.Windows.Forms.Button
    Friend WithEvents GroupBoxShow As System.Windows.Forms.GroupBox
    Friend WithEvents lblShow As System.Windows.Forms.Label
    Friend WithEvents ProgressBarShow As System.Windows.Forms.ProgressBar
    Friend WithEvents lblShowInstruction As System.Windows.Forms.Label
    Friend WithEvents ToolTipShow As System.Windows.Forms.ToolTip

End Class
