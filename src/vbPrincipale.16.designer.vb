Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region " DEFINIZIONE VARIABILI CONTROLLO E STATO "

    Public Enum ctrlSYSTEM_Bit

        SYS_form_opening
        SYS_form_closing
        SYS_esporta_open
        SYS_inporta_open
        SYS_conferma_active
        SYS_recursive_stop
        SYS_user_code
        SYS_scroll_active
        SYS_recursive_date

    End Enum

  Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_02_01 As System.Windows.Forms.TextBox
  Friend WithEvents grbSUBMENU_XX_PINENA_CTRL_01 As GroupBox_DblBuffered
  Friend WithEvents pictSUBMENU_XX_PINENA_CTRL_01 As System.Windows.Forms.PictureBox
  Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_01_04 As System.Windows.Forms.TextBox
  Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_01_03 As System.Windows.Forms.TextBox
  Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_01_02 As System.Windows.Forms.TextBox
  Friend WithEvents txtSUBMENU_XX_PINENA_CTRL_01_01 As System.Windows.Forms.TextBox
  Friend WithEvents lblSUBMENU_01_03_SECT_06_01 As Label_DblBuffered
  Friend WithEvents lblSUBMENU_01_03_SECT_06_CMD As Label_DblBuffered
  Friend WithEvents lblSUBMENU_01_03_SECT_06 As Label_DblBuffered
#End Region

End Class
