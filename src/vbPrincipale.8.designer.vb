Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbSUBMENU_05_03_SECT_03_08 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_01 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_05_03_SECT_03_07 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_07 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSUBMENU_05_03_SECT_03_06 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_06 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSUBMENU_05_03_SECT_03_05 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_05 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSUBMENU_05_03_SECT_03_04 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_04 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSUBMENU_05_03_SECT_03_03 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_03 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSUBMENU_05_03_SECT_03_02 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_02 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_TMR_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_CMD_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_EVE_01 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_05_03_SECT_03_01 As Panel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_03_SECT_03_01 As System.Windows.Forms.ComboBox
    Friend WithEvents panelSUBMENU_05_03_SECT_03_09 As Panel_DblBuffered
    Friend WithEvents hsbSUBMENU_05_03_SECT_03_01 As System.Windows.Forms.HScrollBar
    Friend WithEvents tblSUBMENU_05_03_SETC_03_DAY As TableLayoutPanel_DblBuffered
End Class
