Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_03_01 As System.Windows.Forms.TextBox
    Friend WithEvents grbSUBMENU_XX_PINMOD_CTRL_01 As GroupBox_DblBuffered
    Friend WithEvents pictSUBMENU_XX_PINMOD_CTRL_01 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_01_04 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_01_03 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_01_02 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_01_01 As System.Windows.Forms.TextBox
    Friend WithEvents pictSUBMENU_XX_PINMOD_CTRL_02 As System.Windows.Forms.PictureBox
    Friend WithEvents pictSUBMENU_XX_PINMOD_CTRL_03 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSUBMENU_01_04_SECT_04_02 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_XX_PINDIS As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINDIS_INFO As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINDIS_SUBTITLE As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINDIS_TITLE As Label_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINDIS_CMD As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINDIS_CMD_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINDIS_CMD_01 As Label_DblBuffered
    Friend WithEvents grbSUBMENU_XX_PINDIS_CTRL_01 As GroupBox_DblBuffered
    Friend WithEvents pictSUBMENU_XX_PINDIS_CTRL_01 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSUBMENU_XX_PINDIS_CTRL_01_04 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINDIS_CTRL_01_03 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINDIS_CTRL_01_02 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINDIS_CTRL_01_01 As System.Windows.Forms.TextBox
    Friend WithEvents grbSUBMENU_XX_PINENA_CTRL_02 As GroupBox_DblBuffered
    Friend WithEvents pictSUBMENU_XX_PINENA_CTRL_02 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_02_04 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_02_03 As System.Windows.Forms.TextBox
    Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_02_02 As System.Windows.Forms.TextBox
End Class
