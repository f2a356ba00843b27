<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vbSplash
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
        Me.components = New System.ComponentModel.Container()
        Me.timerLIFE = New System.Windows.Forms.Timer(Me.components)
        Me.timerFADE = New System.Windows.Forms.Timer(Me.components)
        Me.pictSplash = New System.Windows.Forms.PictureBox()
        CType(Me.pictSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictSplash
        '
        Me.pictSplash.BackColor = System.Drawing.Color.Transparent
        Me.pictSplash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pictSplash.Image = My.Resources.Resources.QUANOTIX_MPI_Splash
        Me.pictSplash.Location = New System.Drawing.Point(1, 1)
        Me.pictSplash.Name = "pictSplash"
        Me.pictSplash.Size = New System.Drawing.Size(478, 206)
        Me.pictSplash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictSplash.TabIndex = 2
        Me.pictSplash.TabStop = False
        '
        'vbSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(480, 208)
        Me.ControlBox = False
        Me.Controls.Add(Me.pictSplash)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "vbSplash"
        Me.Opacity = 0R
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "vbSplash"
        Me.TransparencyKey = System.Drawing.Color.LightGray
        CType(Me.pictSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents timerLIFE As System.Windows.Forms.Timer
    Friend WithEvents timerFADE As System.Windows.Forms.Timer
    Friend WithEvents pictSplash As System.Windows.Forms.PictureBox
End Class
