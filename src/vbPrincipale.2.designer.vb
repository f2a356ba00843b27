Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSUBMENU_01_MENU_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_MENU_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_01 As System.Windows.Forms.PictureBox
    Friend WithEvents panelSUBMENU_01_04 As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_01_04 As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_03_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_03_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_03_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_02_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_02_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_01_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_01_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_01_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_04_SECT_01 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_01_03 As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_01_03 As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_04_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_03_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_04_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_03_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_02_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_02_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_01_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_01_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_01 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_01_02 As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_01_02 As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_01_02_PROT_15_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_02_PROT_13_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_02_PROT_12_CMD As Label_DblBuffered
End Class
