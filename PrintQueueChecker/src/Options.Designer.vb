<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.QueueDir = New System.Windows.Forms.Label
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.queueDirPath = New System.Windows.Forms.TextBox
        Me.queueDirBrowse = New System.Windows.Forms.Button
        Me.ProgBrowser = New System.Windows.Forms.OpenFileDialog
        Me.autoDeleteBx = New System.Windows.Forms.CheckBox
        Me.MiscOptionsLabel = New System.Windows.Forms.Label
        Me.logonBx = New System.Windows.Forms.CheckBox
        Me.Save = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.IntegrateWithLabel = New System.Windows.Forms.Label
        Me.pluginList = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'QueueDir
        '
        Me.QueueDir.AutoSize = True
        Me.QueueDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueueDir.Location = New System.Drawing.Point(12, 21)
        Me.QueueDir.Name = "QueueDir"
        Me.QueueDir.Size = New System.Drawing.Size(103, 13)
        Me.QueueDir.TabIndex = 0
        Me.QueueDir.Text = "Queue Directory:"
        '
        'queueDirPath
        '
        Me.queueDirPath.Enabled = False
        Me.queueDirPath.Location = New System.Drawing.Point(15, 37)
        Me.queueDirPath.Name = "queueDirPath"
        Me.queueDirPath.Size = New System.Drawing.Size(327, 20)
        Me.queueDirPath.TabIndex = 1
        '
        'queueDirBrowse
        '
        Me.queueDirBrowse.Location = New System.Drawing.Point(348, 35)
        Me.queueDirBrowse.Name = "queueDirBrowse"
        Me.queueDirBrowse.Size = New System.Drawing.Size(80, 24)
        Me.queueDirBrowse.TabIndex = 2
        Me.queueDirBrowse.Text = "Browse"
        Me.queueDirBrowse.UseVisualStyleBackColor = True
        '
        'ProgBrowser
        '
        Me.ProgBrowser.AddExtension = False
        Me.ProgBrowser.CheckFileExists = False
        Me.ProgBrowser.DefaultExt = "exe"
        Me.ProgBrowser.FileName = "OpenFileDialog1"
        Me.ProgBrowser.Filter = "Program files|*.exe"
        Me.ProgBrowser.SupportMultiDottedExtensions = True
        '
        'autoDeleteBx
        '
        Me.autoDeleteBx.AutoSize = True
        Me.autoDeleteBx.Location = New System.Drawing.Point(103, 214)
        Me.autoDeleteBx.Name = "autoDeleteBx"
        Me.autoDeleteBx.Size = New System.Drawing.Size(107, 17)
        Me.autoDeleteBx.TabIndex = 3
        Me.autoDeleteBx.Text = "Auto-clear queue"
        Me.autoDeleteBx.UseVisualStyleBackColor = True
        '
        'MiscOptionsLabel
        '
        Me.MiscOptionsLabel.AutoSize = True
        Me.MiscOptionsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiscOptionsLabel.Location = New System.Drawing.Point(13, 214)
        Me.MiscOptionsLabel.Name = "MiscOptionsLabel"
        Me.MiscOptionsLabel.Size = New System.Drawing.Size(84, 13)
        Me.MiscOptionsLabel.TabIndex = 0
        Me.MiscOptionsLabel.Text = "Misc. Options"
        '
        'logonBx
        '
        Me.logonBx.AutoSize = True
        Me.logonBx.Location = New System.Drawing.Point(103, 237)
        Me.logonBx.Name = "logonBx"
        Me.logonBx.Size = New System.Drawing.Size(92, 17)
        Me.logonBx.TabIndex = 3
        Me.logonBx.Text = "Start on logon"
        Me.logonBx.UseVisualStyleBackColor = True
        '
        'Save
        '
        Me.Save.Location = New System.Drawing.Point(361, 229)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(68, 25)
        Me.Save.TabIndex = 4
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(287, 229)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(68, 25)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'IntegrateWithLabel
        '
        Me.IntegrateWithLabel.AutoSize = True
        Me.IntegrateWithLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntegrateWithLabel.Location = New System.Drawing.Point(12, 63)
        Me.IntegrateWithLabel.Name = "IntegrateWithLabel"
        Me.IntegrateWithLabel.Size = New System.Drawing.Size(85, 13)
        Me.IntegrateWithLabel.TabIndex = 0
        Me.IntegrateWithLabel.Text = "Integrate with"
        '
        'pluginList
        '
        Me.pluginList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pluginList.FormattingEnabled = True
        Me.pluginList.Location = New System.Drawing.Point(15, 79)
        Me.pluginList.Name = "pluginList"
        Me.pluginList.Size = New System.Drawing.Size(413, 21)
        Me.pluginList.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(16, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 100)
        Me.Panel1.TabIndex = 7
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 266)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pluginList)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.logonBx)
        Me.Controls.Add(Me.autoDeleteBx)
        Me.Controls.Add(Me.queueDirBrowse)
        Me.Controls.Add(Me.queueDirPath)
        Me.Controls.Add(Me.QueueDir)
        Me.Controls.Add(Me.IntegrateWithLabel)
        Me.Controls.Add(Me.MiscOptionsLabel)
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents QueueDir As System.Windows.Forms.Label
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents queueDirPath As System.Windows.Forms.TextBox
    Friend WithEvents queueDirBrowse As System.Windows.Forms.Button
    Friend WithEvents ProgBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents autoDeleteBx As System.Windows.Forms.CheckBox
    Friend WithEvents MiscOptionsLabel As System.Windows.Forms.Label
    Friend WithEvents logonBx As System.Windows.Forms.CheckBox
    Friend WithEvents Save As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents IntegrateWithLabel As System.Windows.Forms.Label
    Friend WithEvents pluginList As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
