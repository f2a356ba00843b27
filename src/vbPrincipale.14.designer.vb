Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_CTRL_03 As Label_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINSBL_SBLK As TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINSBL_SBLK_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_04_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_04 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_XX_PINMOD As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINMOD_INFO As TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINMOD_TITLE As Label_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINMOD_CMD As TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINMOD_CMD_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINMOD_SUBTITLE As Label_DblBuffered
    Friend WithEvents panelSUBMENU_XX_PINENA As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINENA_INFO As TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINENA_TITLE As Label_DblBuffered
    Friend WithEvents tblSUBMENU_XX_PINENA_CMD As TableLayoutPanel
    Friend WithEvents lblSUBMENU_XX_PINENA_CMD_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINENA_CMD_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINMOD_CMD_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_XX_PINENA_SUBTITLE As Label_DblBuffered
    Friend WithEvents grbSUBMENU_XX_PINMOD_CTRL_02 As GroupBox_DblBuffered
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_02_04 As TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_02_03 As TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_02_02 As TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_02_01 As TextBox
    Friend WithEvents grbSUBMENU_XX_PINMOD_CTRL_03 As GroupBox_DblBuffered
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_03_04 As TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_03_03 As TextBox
    Friend WithEvents txtSUBMENU_XX_PINMOD_CTRL_03_02 As TextBox
End Class
