Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_03_DAY_02 As Label_DblBuffered
    Friend WithEvents listSUBMENU_05_03_SECT_01_COL1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents grbSUBMENU_05_03_SECT_02_LOCA As GroupBox_DblBuffered
    Friend WithEvents grbSUBMENU_05_03_SECT_02_TRAM As GroupBox_DblBuffered
    Friend WithEvents numSUBMENU_05_03_SECT_02_TRAM As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSUBMENU_05_03_SECT_02_TRAM As System.Windows.Forms.ComboBox
    Friend WithEvents grbSUBMENU_05_03_SECT_02_ALBA As GroupBox_DblBuffered
    Friend WithEvents numSUBMENU_05_03_SECT_02_ALBA As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSUBMENU_05_03_SECT_02_ALBA As System.Windows.Forms.ComboBox
    Friend WithEvents lblSUBMENU_05_03_SECT_02_LOCA_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_02_LOCA_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_02_LOCA_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_02_LOCA_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_02_ALBA_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_03_SECT_02_TRAM_02 As Label_DblBuffered
    Friend WithEvents numSUBMENU_05_03_SECT_02_LOCA_02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSUBMENU_05_03_SECT_02_LOCA_01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSUBMENU_05_03_SECT_02_LOCA_05 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_05_03_SECT_02_LOCA_02 As System.Windows.Forms.PictureBox
    Friend WithEvents pictSUBMENU_05_03_SECT_02_LOCA_01 As System.Windows.Forms.PictureBox
    Friend WithEvents pictSUBMENU_05_03_SECT_02_ALBA As System.Windows.Forms.PictureBox
    Friend WithEvents lblSUBMENU_05_03_SECT_02_ALBA_01 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_05_03_SECT_02_TRAM As System.Windows.Forms.PictureBox
    Friend WithEvents lblSUBMENU_05_03_SECT_02_TRAM_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_05_CMD As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_05_01 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_03_SECT_05 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_04_01 As Panel_DblBuffered
    Friend WithEvents splitSUBMENU_04_01_01 As SplitContainer_DblBuffered
    Friend WithEvents grbSUBMENU_04_01_SECT_02 As GroupBox_DblBuffered
    Friend WithEvents grbSUBMENU_04_01_SECT_03 As GroupBox_DblBuffered
    Friend WithEvents tblSUBMENU_04_MENU As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_04_MENU_01 As Label_DblBuffered
    Friend WithEvents tblSUBMENU_04_COMANDI As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_04_COMANDI_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_04_COMANDI_01 As Label_DblBuffered

End Class
