<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configure
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.FilenameFilter = New System.Windows.Forms.Label
        Me.fileFilterBx = New System.Windows.Forms.TextBox
        Me.PrintQueueProg = New System.Windows.Forms.Label
        Me.printProg = New System.Windows.Forms.TextBox
        Me.printProgBrowse = New System.Windows.Forms.Button
        Me.progBrowser = New System.Windows.Forms.OpenFileDialog
        Me.Apply = New System.Windows.Forms.Button
        Me.Clear = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'FilenameFilter
        '
        Me.FilenameFilter.AutoSize = True
        Me.FilenameFilter.Location = New System.Drawing.Point(9, 54)
        Me.FilenameFilter.Name = "FilenameFilter"
        Me.FilenameFilter.Size = New System.Drawing.Size(74, 13)
        Me.FilenameFilter.TabIndex = 1
        Me.FilenameFilter.Text = "Filename Filter"
        '
        'fileFilterBx
        '
        Me.fileFilterBx.Location = New System.Drawing.Point(12, 70)
        Me.fileFilterBx.Name = "fileFilterBx"
        Me.fileFilterBx.Size = New System.Drawing.Size(138, 20)
        Me.fileFilterBx.TabIndex = 2
        '
        'PrintQueueProg
        '
        Me.PrintQueueProg.AutoSize = True
        Me.PrintQueueProg.Location = New System.Drawing.Point(9, 15)
        Me.PrintQueueProg.Name = "PrintQueueProg"
        Me.PrintQueueProg.Size = New System.Drawing.Size(218, 13)
        Me.PrintQueueProg.TabIndex = 1
        Me.PrintQueueProg.Text = "Print app (include command line paramaters):"
        '
        'printProg
        '
        Me.printProg.Location = New System.Drawing.Point(12, 31)
        Me.printProg.Name = "printProg"
        Me.printProg.Size = New System.Drawing.Size(294, 20)
        Me.printProg.TabIndex = 2
        '
        'printProgBrowse
        '
        Me.printProgBrowse.Location = New System.Drawing.Point(312, 28)
        Me.printProgBrowse.Name = "printProgBrowse"
        Me.printProgBrowse.Size = New System.Drawing.Size(75, 23)
        Me.printProgBrowse.TabIndex = 3
        Me.printProgBrowse.Text = "Browse"
        Me.printProgBrowse.UseVisualStyleBackColor = True
        '
        'progBrowser
        '
        Me.progBrowser.AddExtension = False
        Me.progBrowser.CheckFileExists = False
        Me.progBrowser.FileName = "OpenFileDialog1"
        '
        'Apply
        '
        Me.Apply.Location = New System.Drawing.Point(194, 67)
        Me.Apply.Name = "Apply"
        Me.Apply.Size = New System.Drawing.Size(94, 23)
        Me.Apply.TabIndex = 3
        Me.Apply.Text = "Apply Settings"
        Me.Apply.UseVisualStyleBackColor = True
        '
        'Clear
        '
        Me.Clear.Location = New System.Drawing.Point(294, 67)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(93, 23)
        Me.Clear.TabIndex = 3
        Me.Clear.Text = "Clear Settings"
        Me.Clear.UseVisualStyleBackColor = True
        '
        'Configure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.Apply)
        Me.Controls.Add(Me.printProgBrowse)
        Me.Controls.Add(Me.printProg)
        Me.Controls.Add(Me.PrintQueueProg)
        Me.Controls.Add(Me.fileFilterBx)
        Me.Controls.Add(Me.FilenameFilter)
        Me.Name = "Configure"
        Me.Size = New System.Drawing.Size(400, 100)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FilenameFilter As System.Windows.Forms.Label
    Friend WithEvents fileFilterBx As System.Windows.Forms.TextBox
    Friend WithEvents PrintQueueProg As System.Windows.Forms.Label
    Friend WithEvents printProg As System.Windows.Forms.TextBox
    Friend WithEvents printProgBrowse As System.Windows.Forms.Button
    Friend WithEvents progBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Apply As System.Windows.Forms.Button
    Friend WithEvents Clear As System.Windows.Forms.Button

End Class
