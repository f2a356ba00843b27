Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSUBMENU_05_01_SECT_02_CMD As Label_DblBuffered
    Friend WithEvents grbSUBMENU_05_02_SECT_01 As GroupBox_DblBuffered
    Friend WithEvents grbSUBMENU_05_02_SECT_03 As GroupBox_DblBuffered
    Friend WithEvents grbSUBMENU_05_02_SECT_02 As GroupBox_DblBuffered
    Friend WithEvents splitPrincipale As SplitContainer_DblBuffered
    Friend WithEvents splitSUBMENU_05_02_01 As SplitContainer_DblBuffered
    Friend WithEvents splitSUBMENU_05_02_02 As SplitContainer_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_02_01 As Label_DblBuffered
    Friend WithEvents cmbSUBMENU_05_02_SECT_02_01 As ComboBox
    Friend WithEvents tblSUBMENU_05_02_SECT_02 As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_02_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_02_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_02_03 As Label_DblBuffered
    Friend WithEvents cmbSUBMENU_05_02_SECT_02_04 As ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_02_03 As ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_02_02 As ComboBox
    Friend WithEvents listSUBMENU_05_02_SECT_01 As ListView
    Friend WithEvents listSUBMENU_05_02_SECT_01_COL1 As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents listSUBMENU_05_02_SECT_01_COL2 As ColumnHeader
    Friend WithEvents listSUBMENU_05_02_SECT_01_COL3 As ColumnHeader
    Friend WithEvents listSUBMENU_05_02_SECT_01_COL4 As ColumnHeader
    Friend WithEvents lblSUBMENU_05_COMANDI_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_COMANDI_04 As Label_DblBuffered
    Friend WithEvents tblSUBMENU_05_02_SETC_03_DAY As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_07 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_08 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_06 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_05 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_03 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_05_02_SECT_03_DAY_01 As Label_DblBuffered
    Friend WithEvents tblSUBMENU_05_02_SETC_03_EVE As TableLayoutPanel_DblBuffered
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_08 As ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_07 As ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_05 As ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_06 As ComboBox
    Friend WithEvents cmbSUBMENU_05_02_SECT_03_04 As ComboBox
End Class
