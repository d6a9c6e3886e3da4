<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetSettings))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.linkDonate = New System.Windows.Forms.LinkLabel
        Me.txtInitialFolder = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnFolderBrowse = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMaxAge = New System.Windows.Forms.TextBox
        Me.btnLogFileBrowse = New System.Windows.Forms.Button
        Me.txtLogFile = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLogFilesToKeep = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMaxLogFileSize = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.cbxRL1 = New System.Windows.Forms.CheckBox
        Me.cbxCleanupRoot = New System.Windows.Forms.CheckBox
        Me.cbxDeleteAny = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbxLogOnly = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbxLogAll = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnGenerateCLI = New System.Windows.Forms.Button
        Me.btnClearAll = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GenerateCLIStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(482, 24)
        Me.MenuStrip1.TabIndex = 75
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerateCLIStringToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'linkDonate
        '
        Me.linkDonate.AutoSize = True
        Me.linkDonate.Location = New System.Drawing.Point(401, 321)
        Me.linkDonate.Name = "linkDonate"
        Me.linkDonate.Size = New System.Drawing.Size(72, 13)
        Me.linkDonate.TabIndex = 79
        Me.linkDonate.TabStop = True
        Me.linkDonate.Text = "$$ Donate $$"
        '
        'txtInitialFolder
        '
        Me.txtInitialFolder.Location = New System.Drawing.Point(139, 37)
        Me.txtInitialFolder.Name = "txtInitialFolder"
        Me.txtInitialFolder.Size = New System.Drawing.Size(288, 20)
        Me.txtInitialFolder.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(67, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "Initial Folder:"
        '
        'btnFolderBrowse
        '
        Me.btnFolderBrowse.Location = New System.Drawing.Point(433, 37)
        Me.btnFolderBrowse.Name = "btnFolderBrowse"
        Me.btnFolderBrowse.Size = New System.Drawing.Size(31, 23)
        Me.btnFolderBrowse.TabIndex = 1
        Me.btnFolderBrowse.Text = "..."
        Me.btnFolderBrowse.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Max File Age (Days):"
        '
        'txtMaxAge
        '
        Me.txtMaxAge.Location = New System.Drawing.Point(139, 63)
        Me.txtMaxAge.Name = "txtMaxAge"
        Me.txtMaxAge.Size = New System.Drawing.Size(86, 20)
        Me.txtMaxAge.TabIndex = 2
        '
        'btnLogFileBrowse
        '
        Me.btnLogFileBrowse.Location = New System.Drawing.Point(433, 87)
        Me.btnLogFileBrowse.Name = "btnLogFileBrowse"
        Me.btnLogFileBrowse.Size = New System.Drawing.Size(31, 23)
        Me.btnLogFileBrowse.TabIndex = 4
        Me.btnLogFileBrowse.Text = "..."
        Me.btnLogFileBrowse.UseVisualStyleBackColor = True
        '
        'txtLogFile
        '
        Me.txtLogFile.Location = New System.Drawing.Point(139, 89)
        Me.txtLogFile.Name = "txtLogFile"
        Me.txtLogFile.Size = New System.Drawing.Size(288, 20)
        Me.txtLogFile.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(80, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 92
        Me.Label19.Text = "Log Path:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "# Log Files to Keep:"
        '
        'txtLogFilesToKeep
        '
        Me.txtLogFilesToKeep.Location = New System.Drawing.Point(139, 115)
        Me.txtLogFilesToKeep.Name = "txtLogFilesToKeep"
        Me.txtLogFilesToKeep.Size = New System.Drawing.Size(86, 20)
        Me.txtLogFilesToKeep.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Max Log File Size:"
        '
        'txtMaxLogFileSize
        '
        Me.txtMaxLogFileSize.Location = New System.Drawing.Point(139, 141)
        Me.txtMaxLogFileSize.Name = "txtMaxLogFileSize"
        Me.txtMaxLogFileSize.Size = New System.Drawing.Size(86, 20)
        Me.txtMaxLogFileSize.TabIndex = 6
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"bytes", "KB", "MB"})
        Me.ComboBox1.Location = New System.Drawing.Point(231, 141)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(66, 21)
        Me.ComboBox1.TabIndex = 7
        '
        'cbxRL1
        '
        Me.cbxRL1.AutoSize = True
        Me.cbxRL1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxRL1.Location = New System.Drawing.Point(9, 190)
        Me.cbxRL1.Name = "cbxRL1"
        Me.cbxRL1.Size = New System.Drawing.Size(144, 17)
        Me.cbxRL1.TabIndex = 9
        Me.cbxRL1.Text = "Remove Level 1 Folders:"
        Me.cbxRL1.UseVisualStyleBackColor = True
        '
        'cbxCleanupRoot
        '
        Me.cbxCleanupRoot.AutoSize = True
        Me.cbxCleanupRoot.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxCleanupRoot.Location = New System.Drawing.Point(30, 213)
        Me.cbxCleanupRoot.Name = "cbxCleanupRoot"
        Me.cbxCleanupRoot.Size = New System.Drawing.Size(123, 17)
        Me.cbxCleanupRoot.TabIndex = 10
        Me.cbxCleanupRoot.Text = "Clean Up Root Files:"
        Me.cbxCleanupRoot.UseVisualStyleBackColor = True
        '
        'cbxDeleteAny
        '
        Me.cbxDeleteAny.AutoSize = True
        Me.cbxDeleteAny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxDeleteAny.Location = New System.Drawing.Point(36, 236)
        Me.cbxDeleteAny.Name = "cbxDeleteAny"
        Me.cbxDeleteAny.Size = New System.Drawing.Size(117, 17)
        Me.cbxDeleteAny.TabIndex = 11
        Me.cbxDeleteAny.Text = "Delete All Old Files:"
        Me.cbxDeleteAny.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 191)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "(if empty after clean up)"
        '
        'cbxLogOnly
        '
        Me.cbxLogOnly.AutoSize = True
        Me.cbxLogOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxLogOnly.Location = New System.Drawing.Point(83, 259)
        Me.cbxLogOnly.Name = "cbxLogOnly"
        Me.cbxLogOnly.Size = New System.Drawing.Size(71, 17)
        Me.cbxLogOnly.TabIndex = 12
        Me.cbxLogOnly.Text = "Log Only:"
        Me.cbxLogOnly.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 260)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(291, 13)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "(don't actually delete files, but tell me what you would delete)"
        '
        'cbxLogAll
        '
        Me.cbxLogAll.AutoSize = True
        Me.cbxLogAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbxLogAll.Location = New System.Drawing.Point(55, 167)
        Me.cbxLogAll.Name = "cbxLogAll"
        Me.cbxLogAll.Size = New System.Drawing.Size(99, 17)
        Me.cbxLogAll.TabIndex = 8
        Me.cbxLogAll.Text = "Log All Actions:"
        Me.cbxLogAll.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(160, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(251, 13)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "(if not checked, only errors and totals will be logged)"
        '
        'btnGenerateCLI
        '
        Me.btnGenerateCLI.Image = CType(resources.GetObject("btnGenerateCLI.Image"), System.Drawing.Image)
        Me.btnGenerateCLI.Location = New System.Drawing.Point(171, 289)
        Me.btnGenerateCLI.Name = "btnGenerateCLI"
        Me.btnGenerateCLI.Size = New System.Drawing.Size(140, 25)
        Me.btnGenerateCLI.TabIndex = 77
        Me.btnGenerateCLI.Text = "&Generate CLI string"
        Me.btnGenerateCLI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGenerateCLI.UseVisualStyleBackColor = True
        '
        'btnClearAll
        '
        Me.btnClearAll.Image = My.Resources.Resources.Clear
        Me.btnClearAll.Location = New System.Drawing.Point(12, 289)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(140, 25)
        Me.btnClearAll.TabIndex = 76
        Me.btnClearAll.Text = "Cl&ear all settings"
        Me.btnClearAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = My.Resources.Resources.Close_
        Me.btnClose.Location = New System.Drawing.Point(330, 289)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(140, 25)
        Me.btnClose.TabIndex = 78
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.Close_
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "&Close"
        '
        'GenerateCLIStringToolStripMenuItem
        '
        Me.GenerateCLIStringToolStripMenuItem.Image = My.Resources.Resources.Yes
        Me.GenerateCLIStringToolStripMenuItem.Name = "GenerateCLIStringToolStripMenuItem"
        Me.GenerateCLIStringToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GenerateCLIStringToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.GenerateCLIStringToolStripMenuItem.Text = "&Generate CLI String"
        '
        'frmSetSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 346)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbxLogAll)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbxLogOnly)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbxDeleteAny)
        Me.Controls.Add(Me.cbxCleanupRoot)
        Me.Controls.Add(Me.cbxRL1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMaxLogFileSize)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLogFilesToKeep)
        Me.Controls.Add(Me.btnLogFileBrowse)
        Me.Controls.Add(Me.txtLogFile)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMaxAge)
        Me.Controls.Add(Me.txtInitialFolder)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnFolderBrowse)
        Me.Controls.Add(Me.linkDonate)
        Me.Controls.Add(Me.btnGenerateCLI)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Settings"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateCLIStringToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents linkDonate As System.Windows.Forms.LinkLabel
    Friend WithEvents btnGenerateCLI As System.Windows.Forms.Button
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtInitialFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnFolderBrowse As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxAge As System.Windows.Forms.TextBox
    Friend WithEvents btnLogFileBrowse As System.Windows.Forms.Button
    Friend WithEvents txtLogFile As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLogFilesToKeep As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMaxLogFileSize As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbxRL1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxCleanupRoot As System.Windows.Forms.CheckBox
    Friend WithEvents cbxDeleteAny As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbxLogOnly As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxLogAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
