<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vbMessage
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
        Me.panelMessage = New System.Windows.Forms.Panel()
        Me.tblSUBMENU_05_COMANDI = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblMESSAGE_CMD_OK = New CyraTix.Label_DblBuffered()
        Me.lblMESSAGE_CMD_NO = New CyraTix.Label_DblBuffered()
        Me.lblMESSAGE_CMD_YES = New CyraTix.Label_DblBuffered()
        Me.lblMESSAGE_TEXT = New System.Windows.Forms.Label()
        Me.timerFADE = New System.Windows.Forms.Timer(Me.components)
        Me.panelMessage.SuspendLayout()
        Me.tblSUBMENU_05_COMANDI.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelMessage
        '
        Me.panelMessage.BackColor = System.Drawing.Color.Transparent
        Me.panelMessage.BackgroundImage = My.Resources.Resources.QUANOTIX_MPI_Message
        Me.panelMessage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panelMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMessage.Controls.Add(Me.tblSUBMENU_05_COMANDI)
        Me.panelMessage.Controls.Add(Me.lblMESSAGE_TEXT)
        Me.panelMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelMessage.Location = New System.Drawing.Point(0, 0)
        Me.panelMessage.Margin = New System.Windows.Forms.Padding(0)
        Me.panelMessage.Name = "panelMessage"
        Me.panelMessage.Size = New System.Drawing.Size(470, 213)
        Me.panelMessage.TabIndex = 0
        '
        'tblSUBMENU_05_COMANDI
        '
        Me.tblSUBMENU_05_COMANDI.BackColor = System.Drawing.Color.Transparent
        Me.tblSUBMENU_05_COMANDI.ColumnCount = 3
        Me.tblSUBMENU_05_COMANDI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblSUBMENU_05_COMANDI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblSUBMENU_05_COMANDI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblSUBMENU_05_COMANDI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSUBMENU_05_COMANDI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSUBMENU_05_COMANDI.Controls.Add(Me.lblMESSAGE_CMD_OK, 1, 0)
        Me.tblSUBMENU_05_COMANDI.Controls.Add(Me.lblMESSAGE_CMD_NO, 2, 0)
        Me.tblSUBMENU_05_COMANDI.Controls.Add(Me.lblMESSAGE_CMD_YES, 0, 0)
        Me.tblSUBMENU_05_COMANDI.Location = New System.Drawing.Point(10, 166)
        Me.tblSUBMENU_05_COMANDI.Margin = New System.Windows.Forms.Padding(0)
        Me.tblSUBMENU_05_COMANDI.Name = "tblSUBMENU_05_COMANDI"
        Me.tblSUBMENU_05_COMANDI.RowCount = 1
        Me.tblSUBMENU_05_COMANDI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblSUBMENU_05_COMANDI.Size = New System.Drawing.Size(450, 35)
        Me.tblSUBMENU_05_COMANDI.TabIndex = 16
        '
        'lblMESSAGE_CMD_OK
        '
        Me.lblMESSAGE_CMD_OK.AutoSize = True
        Me.lblMESSAGE_CMD_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMESSAGE_CMD_OK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMESSAGE_CMD_OK.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMESSAGE_CMD_OK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.lblMESSAGE_CMD_OK.Location = New System.Drawing.Point(160, 0)
        Me.lblMESSAGE_CMD_OK.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblMESSAGE_CMD_OK.Name = "lblMESSAGE_CMD_OK"
        Me.lblMESSAGE_CMD_OK.Size = New System.Drawing.Size(130, 35)
        Me.lblMESSAGE_CMD_OK.TabIndex = 3
        Me.lblMESSAGE_CMD_OK.Text = "OK"
        Me.lblMESSAGE_CMD_OK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMESSAGE_CMD_NO
        '
        Me.lblMESSAGE_CMD_NO.AutoSize = True
        Me.lblMESSAGE_CMD_NO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMESSAGE_CMD_NO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMESSAGE_CMD_NO.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMESSAGE_CMD_NO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.lblMESSAGE_CMD_NO.Location = New System.Drawing.Point(310, 0)
        Me.lblMESSAGE_CMD_NO.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblMESSAGE_CMD_NO.Name = "lblMESSAGE_CMD_NO"
        Me.lblMESSAGE_CMD_NO.Size = New System.Drawing.Size(130, 35)
        Me.lblMESSAGE_CMD_NO.TabIndex = 2
        Me.lblMESSAGE_CMD_NO.Text = "ANNULLA"
        Me.lblMESSAGE_CMD_NO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMESSAGE_CMD_YES
        '
        Me.lblMESSAGE_CMD_YES.AutoSize = True
        Me.lblMESSAGE_CMD_YES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMESSAGE_CMD_YES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMESSAGE_CMD_YES.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMESSAGE_CMD_YES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.lblMESSAGE_CMD_YES.Location = New System.Drawing.Point(10, 0)
        Me.lblMESSAGE_CMD_YES.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lblMESSAGE_CMD_YES.Name = "lblMESSAGE_CMD_YES"
        Me.lblMESSAGE_CMD_YES.Size = New System.Drawing.Size(130, 35)
        Me.lblMESSAGE_CMD_YES.TabIndex = 1
        Me.lblMESSAGE_CMD_YES.Text = "CONFERMA"
        Me.lblMESSAGE_CMD_YES.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMESSAGE_TEXT
        '
        Me.lblMESSAGE_TEXT.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMESSAGE_TEXT.ForeColor = System.Drawing.Color.DimGray
        Me.lblMESSAGE_TEXT.Location = New System.Drawing.Point(10, 10)
        Me.lblMESSAGE_TEXT.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMESSAGE_TEXT.Name = "lblMESSAGE_TEXT"
        Me.lblMESSAGE_TEXT.Size = New System.Drawing.Size(450, 150)
        Me.lblMESSAGE_TEXT.TabIndex = 0
        Me.lblMESSAGE_TEXT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timerFADE
        '
        '
        'vbMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(470, 213)
        Me.ControlBox = False
        Me.Controls.Add(Me.panelMessage)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "vbMessage"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.panelMessage.ResumeLayout(False)
        Me.tblSUBMENU_05_COMANDI.ResumeLayout(False)
        Me.tblSUBMENU_05_COMANDI.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panelMessage As Panel
    Friend WithEvents timerFADE As Timer
    Friend WithEvents lblMESSAGE_TEXT As Label
    Friend WithEvents tblSUBMENU_05_COMANDI As TableLayoutPanel_DblBuffered
    Friend WithEvents lblMESSAGE_CMD_OK As Label_DblBuffered
    Friend WithEvents lblMESSAGE_CMD_NO As Label_DblBuffered
    Friend WithEvents lblMESSAGE_CMD_YES As Label_DblBuffered
End Class
