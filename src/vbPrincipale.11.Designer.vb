Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSUBMENU_04_01_SECT_02_CMD_01 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_04_01_SECT_02_02 As Panel_DblBuffered
    Friend WithEvents panelSUBMENU_04_01_SECT_02_01 As Panel_DblBuffered
    Friend WithEvents lblSUBMENU_01_02_PROT_14 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_02_PROT_14_CMD As Label_DblBuffered
    Friend WithEvents tblSUBMENU_03_MENU As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_03_MENU_01 As Label_DblBuffered
    Friend WithEvents tblSUBMENU_03_COMANDI As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_03_COMANDI_01 As Label_DblBuffered
    Friend WithEvents grbSUBMENU_03_01_SECT_03 As GroupBox_DblBuffered
    Friend WithEvents panelSUBMENU_03_01 As Panel_DblBuffered
    Friend WithEvents grbSUBMENU_03_01_SECT_02 As GroupBox_DblBuffered
    Friend WithEvents listSUBMENU_03_01_SECT_02 As System.Windows.Forms.ListView
    Friend WithEvents grbSUBMENU_03_01_SECT_01 As GroupBox_DblBuffered
    Friend WithEvents tblSUBMENU_03_01 As TableLayoutPanel_DblBuffered
    Friend WithEvents txtSUBMENU_03_01_SECT_01_06 As TextBox
    Friend WithEvents txtSUBMENU_03_01_SECT_01_05 As TextBox
    Friend WithEvents txtSUBMENU_03_01_SECT_01_01 As TextBox
    Friend WithEvents txtSUBMENU_03_01_SECT_01_04 As TextBox
    Friend WithEvents txtSUBMENU_03_01_SECT_01_02 As TextBox
    Friend WithEvents txtSUBMENU_03_01_SECT_01_03 As TextBox
    Friend WithEvents lblSUBMENU_03_COMANDI_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_COMANDI_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_COMANDI_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_COMANDI_02 As Label_DblBuffered
    Friend WithEvents varSUBMENU_03_01_SECT_03_01 As ComboBox
    Friend WithEvents varSUBMENU_03_01_SECT_03_03 As TextBox
    Friend WithEvents lblSUBMENU_03_01_SECT_03_03 As Label_DblBuffered
    Friend WithEvents varSUBMENU_03_01_SECT_03_02 As TextBox
    Friend WithEvents lblSUBMENU_03_01_SECT_03_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_01_SECT_03_02 As Label_DblBuffered
    Friend WithEvents varSUBMENU_03_01_SECT_03_08 As CheckBox
    Friend WithEvents tblSUBMENU_03_01_SECT_02 As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_03_01_SECT_02_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_01_SECT_02_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_01_SECT_02_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_01_SECT_02_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_03_01_SECT_02_05 As Label_DblBuffered
End Class
