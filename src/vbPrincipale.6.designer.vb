Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbSUBMENU_05_02_SECT_03_03 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_02 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_08 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_07 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_06 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_05 As CyraTix.Label_DblBuffered
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_01 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_04 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_02 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_03 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_EVE_01 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_01 As CyraTix.Label_DblBuffered
    Friend WithEvents panelSUBMENU_00 As CyraTix.Panel_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_01 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_03 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_08 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_07 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_06 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_04 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_05 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_TMR_02 As CyraTix.Label_DblBuffered
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_01 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_08 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_07 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_06 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_05 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_04 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_03 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbSUBMENU_05_02_SECT_03_02 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_08 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_07 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_06 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_05 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_04 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_03 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_CMD_02 As CyraTix.Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_COMANDI_05 As CyraTix.Label_DblBuffered
End Class
