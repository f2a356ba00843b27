' Designer-generated part of the vbPrincipale form. It only declares public fields: an opacity
' value, a year, a message form, a working directory path and two ListView hit-test results.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Friend frmPrincipale As vbPrincipale

    Public My_Opacity As Decimal
    Public My_Year As Integer

    Public frmMessage As vbMessage

    Public DirectoryLavoro As String

    Public listSUBMENU_02_01_SECT_01_Info As System.Windows.Forms.ListViewHitTestInfo

    Public listSUBMENU_03_01_SECT_02_Info As System.Windows.Forms.ListViewHitTestInfo

    'Microsoft Windows Form Designer richiede lo stato Designer
    Private components As System.ComponentModel.IContainer

End Class
