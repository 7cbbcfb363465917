<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HideItem
    Inherits System.Windows.Forms.Form

    'Form reemplaza a dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HideItem))
        Me.PanelLock = New System.Windows.Forms.Panel
        Me.lblFile = New System.Windows.Forms.Label
        Me.lblPath = New System.Windows.Forms.Label
        Me.lblFileDesc = New System.Windows.Forms.Label
        Me.lblPathDesc = New System.Windows.Forms.Label
        Me.FileListBoxLock = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.DirListBoxLock = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.DriveListBoxLock = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.ButtonBack = New System.Windows.Forms.Button
        Me.ButtonLock = New System.Windows.Forms.Button
        Me.GroupBoxLock = New System.Windows.Forms.GroupBox
        Me.lblLock = New System.Windows.Forms.Label
        Me.ProgressBarLock = New System.Windows.Forms.ProgressBar
        Me.lblHideInstruction = New System.Windows.Forms.Label
        Me.ToolTipHide = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelLock.SuspendLayout()
        Me.GroupBoxLock.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelLock
        '
        Me.PanelLock.Controls.Add(Me.lblFile)
        Me.PanelLock.Controls.Add(Me.lblPath)
        Me.PanelLock.Controls.Add(Me.lblFileDesc)
        Me.PanelLock.Controls.Add(Me.lblPathDesc)
        Me.PanelLock.Controls.Add(Me.FileListBoxLock)
        Me.PanelLock.Controls.Add(Me.DirListBoxLock)
        Me.PanelLock.Controls.Add(Me.DriveListBoxLock)
        Me.PanelLock.Location = New System.Drawing.Point(15, 14)
        Me.PanelLock.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelLock.Name = "PanelLock"
        Me.PanelLock.Size = New System.Drawing.Size(528, 331)
        Me.PanelLock.TabIndex = 0
        '
        'lblFile
        '
        Me.lblFile.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.Location = New System.Drawing.Point(0, 26)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(82, 26)
        Me.lblFile.TabIndex = 10
        Me.lblFile.Text = "File Name:"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPath
        '
        Me.lblPath.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath.Location = New System.Drawing.Point(0, 0)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(82, 26)
        Me.lblPath.TabIndex = 9
        Me.lblPath.Text = "Path:"
        Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileDesc
        '
        Me.lblFileDesc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblFileDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileDesc.Location = New System.Drawing.Point(82, 26)
        Me.lblFileDesc.Name = "lblFileDesc"
        Me.lblFileDesc.Size = New System.Drawing.Size(446, 26)
        Me.lblFileDesc.TabIndex = 8
        Me.lblFileDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipHide.SetToolTip(Me.lblFileDesc, resources.GetString("lblFileDesc.ToolTip"))
        '
        'lblPathDesc
        '
        Me.lblPathDesc.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblPathDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPathDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPathDesc.Location = New System.Drawing.Point(82, 0)
        Me.lblPathDesc.Name = "lblPathDesc"
        Me.lblPathDesc.Size = New System.Drawing.Size(446, 26)
        Me.lblPathDesc.TabIndex = 7
        Me.lblPathDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipHide.SetToolTip(Me.lblPathDesc, resources.GetString("lblPathDesc.ToolTip"))
        '
        'FileListBoxLock
        '
        Me.FileListBoxLock.FormattingEnabled = True
        Me.FileListBoxLock.Location = New System.Drawing.Point(264, 77)
        Me.FileListBoxLock.Name = "FileListBoxLock"
        Me.FileListBoxLock.Pattern = "*.*"
        Me.FileListBoxLock.Size = New System.Drawing.Size(264, 251)
        Me.FileListBoxLock.TabIndex = 4
        Me.ToolTipHide.SetToolTip(Me.FileListBoxLock, "Double-Click On A File To Populate The File Name Box Above.")
        '
        'DirListBoxLock
        '
        Me.DirListBoxLock.FormattingEnabled = True
        Me.DirListBoxLock.IntegralHeight = False
        Me.DirListBoxLock.Location = New System.Drawing.Point(0, 77)
        Me.DirListBoxLock.Name = "DirListBoxLock"
        Me.DirListBoxLock.Size = New System.Drawing.Size(264, 251)
        Me.DirListBoxLock.TabIndex = 3
        Me.ToolTipHide.SetToolTip(Me.DirListBoxLock, "Double-Click On A Folder To Populate The Path Box Above.")
        '
        'DriveListBoxLock
        '
        Me.DriveListBoxLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DriveListBoxLock.FormattingEnabled = True
        Me.DriveListBoxLock.Location = New System.Drawing.Point(0, 55)
        Me.DriveListBoxLock.Name = "DriveListBoxLock"
        Me.DriveListBoxLock.Size = New System.Drawing.Size(528, 23)
        Me.DriveListBoxLock.TabIndex = 0
        Me.ToolTipHide.SetToolTip(Me.DriveListBoxLock, "Choose The Hard Drive Containing the File Or Folder " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You Wish To" & _
                " Hide From This Drop Down List." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You Cannot Hide Items On CD or DVD D" & _
                "rives Or Items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "On Write Protected Media.")
        '
        'ButtonBack
        '
        Me.ButtonBack.Location = New System.Drawing.Point(449, 358)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(93, 29)
        Me.ButtonBack.TabIndex = 1
        Me.ButtonBack.Text = "Back"
        Me.ToolTipHide.SetToolTip(Me.ButtonBack, "Click Here To Return To The Main Screen.")
        Me.ButtonBack.UseVisualStyleBackColor = True
        '
        'ButtonLock
        '
        Me.ButtonLock.Location = New System.Drawing.Point(344, 358)
        Me.ButtonLock.Name = "ButtonLock"
        Me.ButtonLock.Size = New System.Drawing.Size(93, 29)
        Me.ButtonLock.TabIndex = 3
        Me.ButtonLock.Text = "Hide"
        Me.ToolTipHide.SetToolTip(Me.ButtonLock, resources.GetString("ButtonLock.ToolTip"))
        Me.ButtonLock.UseVisualStyleBackColor = True
        '
        'GroupBoxLock
        '
        Me.GroupBoxLock.Controls.Add(Me.lblLock)
        Me.GroupBoxLock.Controls.Add(Me.ProgressBarLock)
        Me.GroupBoxLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLock.Location = New System.Drawing.Point(15, 130)
        Me.GroupBoxLock.Name = "GroupBoxLock"
        Me.GroupBoxLock.Size = New System.Drawing.Size(528, 134)
        Me.GroupBoxLock.TabIndex = 4
        Me.GroupBoxLock.TabStop = False
        Me.GroupBoxLock.Text = "Hiding Object..."
        '
        'lblLock
        '
        Me.lblLock.AutoSize = True
        Me.lblLock.Location = New System.Drawing.Point(20, 34)
        Me.lblLock.Name = "lblLock"
        Me.lblLock.Size = New System.Drawing.Size(0, 16)
        Me.lblLock.TabIndex = 1
        '
        'ProgressBarLock
        '
        Me.ProgressBarLock.Location = New System.Drawing.Point(20, 82)
        Me.ProgressBarLock.Maximum = 7
        Me.ProgressBarLock.Name = "ProgressBarLock"
        Me.ProgressBarLock.Size = New System.Drawing.Size(484, 27)
        Me.ProgressBarLock.TabIndex = 0
        '
        'lblHideInstruction
        '
        Me.lblHideInstruction.AutoSize = True
        Me.lblHideInstruction.BackColor = System.Drawing.Color.Transparent
        Me.lblHideInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHideInstruction.ForeColor = System.Drawing.Color.White
        Me.lblHideInstruction.Location = New System.Drawing.Point(15, 360)
        Me.lblHideInstruction.Name = "lblHideInstruction"
        Me.lblHideInstruction.Size = New System.Drawing.Size(294, 24)
        Me.lblHideInstruction.TabIndex = 9
        Me.lblHideInstruction.Text = "Choose A File Or Folder To Hide."
        '
        'ToolTipHide
        '
        Me.ToolTipHide.AutoPopDelay = 8000
        Me.ToolTipHide.InitialDelay = 500
        Me.ToolTipHide.IsBalloon = True
        Me.ToolTipHide.ReshowDelay = 100
        Me.ToolTipHide.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHide.ToolTipTitle = "Hide Screen Help"
        '
        'HideItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHideInstruction)
        Me.Controls.Add(Me.ButtonLock)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.PanelLock)
        Me.Controls.Add(Me.GroupBoxLock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "HideItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QwikSecure - Hide"
        Me.PanelLock.ResumeLayout(False)
        Me.GroupBoxLock.ResumeLayout(False)
        Me.GroupBoxLock.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelLock As System.Windows.Forms.Panel
    Friend WithEvents DriveListBoxLock As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents DirListBoxLock As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents FileListBoxLock As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents ButtonLock As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLock As System.Windows.Forms.GroupBox
    Friend WithEvents lblLock As System.Windows.Forms.Label
    Friend WithEvents ProgressBarLock As System.Windows.Forms.ProgressBar
    Friend WithEvents lblHideInstruction As System.Windows.Forms.Label
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblFileDesc As System.Windows.Forms.Label
    Friend WithEvents lblPathDesc As System.Windows.Forms.Label
    Friend WithEvents ToolTipHide As System.Windows.Forms.ToolTip
End Class
