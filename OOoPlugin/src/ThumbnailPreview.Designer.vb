<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThumbnailPreview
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
        Me.components = New System.ComponentModel.Container
        Me.Image = New System.Windows.Forms.PictureBox
        Me.fadeInTimer = New System.Windows.Forms.Timer(Me.components)
        Me.fadeOutTimer = New System.Windows.Forms.Timer(Me.components)
        Me.killTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Image
        '
        Me.Image.Location = New System.Drawing.Point(2, 2)
        Me.Image.Name = "Image"
        Me.Image.Size = New System.Drawing.Size(113, 160)
        Me.Image.TabIndex = 0
        Me.Image.TabStop = False
        '
        'fadeInTimer
        '
        Me.fadeInTimer.Interval = 1
        '
        'fadeOutTimer
        '
        Me.fadeOutTimer.Interval = 1
        '
        'killTimer
        '
        Me.killTimer.Interval = 10000
        '
        'ThumbnailPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(116, 163)
        Me.ControlBox = False
        Me.Controls.Add(Me.Image)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ThumbnailPreview"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Image As System.Windows.Forms.PictureBox
    Friend WithEvents fadeInTimer As System.Windows.Forms.Timer
    Friend WithEvents fadeOutTimer As System.Windows.Forms.Timer
    Friend WithEvents killTimer As System.Windows.Forms.Timer
End Class
