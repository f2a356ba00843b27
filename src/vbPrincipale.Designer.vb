Partial Class vbPrincipale
    Inherits System.Windows.Forms.Form

    'Procedura richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.timerSERVICE = New System.Windows.Forms.Timer(Me.components)
        Me.timerFADE = New System.Windows.Forms.Timer(Me.components)
        Me.timerCICLO = New System.Windows.Forms.Timer(Me.components)
        Me.timerREFRESH = New System.Windows.Forms.Timer(Me.components)
        Me.tooltipPrincipale = New System.Windows.Forms.ToolTip(Me.components)
        Me.windowIMPORTA = New System.Windows.Forms.OpenFileDialog()
        Me.windowESPORTA = New System.Windows.Forms.SaveFileDialog()
        Me.splitPrincipale = New CyraTix.SplitContainer_DblBuffered()
        Me.tblINFO = New System.Windows.Forms.TableLayoutPanel()
        Me.lblINFO_Status = New System.Windows.Forms.Label()
        Me.lblINFO_Port = New System.Windows.Forms.Label()
        Me.lblINFO_Version = New System.Windows.Forms.Label()
        Me.lblINFO_Time = New System.Windows.Forms.Label()
        Me.pictFLAG_ITA = New System.Windows.Forms.PictureBox()
        Me.pictFLAG_ENG = New System.Windows.Forms.PictureBox()
        Me.pictFLAG_FRA = New System.Windows.Forms.PictureBox()
        Me.pictFLAG_DEU = New System.Windows.Forms.PictureBox()
        Me.pictFLAG_SPA = New System.Windows.Forms.PictureBox()
        Me.pictFLAG_OLA = New System.Windows.Forms.PictureBox()
        Me.panelMENU = New CyraTix.Panel_DblBuffered()
        Me.tblMENU = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.pictMENU_01 = New System.Windows.Forms.PictureBox()
        Me.pictMENU_02 = New System.Windows.Forms.PictureBox()
        Me.pictMENU_03 = New System.Windows.Forms.PictureBox()
        Me.pictMENU_04 = New System.Windows.Forms.PictureBox()
        Me.pictMENU_05 = New System.Windows.Forms.PictureBox()
        Me.pictMENU_06 = New System.Windows.Forms.PictureBox()
        Me.lblMENU_01 = New CyraTix.Label_DblBuffered()
        Me.lblMENU_02 = New CyraTix.Label_DblBuffered()
        Me.lblMENU_03 = New CyraTix.Label_DblBuffered()
        Me.lblMENU_04 = New CyraTix.Label_DblBuffered()
        Me.lblMENU_05 = New CyraTix.Label_DblBuffered()
        Me.lblMENU_06 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_01 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_01 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_01 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_01_MENU = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_01_MENU_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_MENU_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_MENU_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_MENU_04 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_01_COMANDI = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_01_COMANDI_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_COMANDI_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_01_01 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_01_01 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_01_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_02_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_03_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_04_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_01_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_02_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_03_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_04_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_05_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_06_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_07_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_08 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_05_08_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_01_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_02_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_01_SECT_06_03_INF = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_01_02 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_01_02 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_01_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_02_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_03_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_04_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_05_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_06_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_07_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_08 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_08_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_09 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_09_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_10 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_10_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_11 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_11_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_12 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_12_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_13 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_13_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_14 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_14_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_15 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_02_PROT_15_CMD = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_01_03 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_01_03 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_01_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_01_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_02_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_03_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_03_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_04_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_04_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_05_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_05_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_06_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_03_SECT_06_01 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_01_04 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_01_04 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_01_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_01_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_01_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_02_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_03_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_03_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_03_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_03_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_04_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_01_04_SECT_04_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_02 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_02 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_02 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_02_MENU = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_02_MENU_01 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_02_COMANDI = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_02_COMANDI_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_COMANDI_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_COMANDI_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_COMANDI_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_COMANDI_05 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_02_01 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_02_01 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.grbSUBMENU_02_01_SECT_01 = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_02_01_SECT_01 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_08 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_01_09 = New CyraTix.Label_DblBuffered()
        Me.listSUBMENU_02_01_SECT_01 = New System.Windows.Forms.ListView()
        Me.listSUBMENU_02_01_SECT_01_COL1 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL2 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL3 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL4 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL5 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL6 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL7 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL8 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_02_01_SECT_01_COL9 = New System.Windows.Forms.ColumnHeader()
        Me.grbSUBMENU_02_01_SECT_02 = New CyraTix.GroupBox_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_02_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_02_01_SECT_02_03 = New CyraTix.Label_DblBuffered()
        Me.varSUBMENU_02_01_SECT_02_01 = New System.Windows.Forms.TextBox()
        Me.varSUBMENU_02_01_SECT_02_02 = New System.Windows.Forms.TextBox()
        Me.varSUBMENU_02_01_SECT_02_03 = New System.Windows.Forms.TextBox()
        Me.varSUBMENU_02_01_SECT_02_04 = New System.Windows.Forms.CheckBox()
        Me.varSUBMENU_02_01_SECT_02_05 = New System.Windows.Forms.CheckBox()
        Me.varSUBMENU_02_01_SECT_02_06 = New System.Windows.Forms.CheckBox()
        Me.varSUBMENU_02_01_SECT_02_07 = New System.Windows.Forms.CheckBox()
        Me.panelSUBMENU_03 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_03 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_03 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_03_MENU = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_03_MENU_01 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_03_COMANDI = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_03_COMANDI_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_COMANDI_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_COMANDI_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_COMANDI_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_COMANDI_05 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_03_01 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_03_01 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.grbSUBMENU_03_01_SECT_01 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_03_01_SECT_01_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_03_01_SECT_01_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_03_01_SECT_01_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_03_01_SECT_01_04 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_03_01_SECT_01_05 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_03_01_SECT_01_06 = New System.Windows.Forms.TextBox()
        Me.grbSUBMENU_03_01_SECT_02 = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_03_01_SECT_02 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_08 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_02_09 = New CyraTix.Label_DblBuffered()
        Me.listSUBMENU_03_01_SECT_02 = New System.Windows.Forms.ListView()
        Me.listSUBMENU_03_01_SECT_02_COL1 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL2 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL3 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL4 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL5 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL6 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL7 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL8 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_03_01_SECT_02_COL9 = New System.Windows.Forms.ColumnHeader()
        Me.grbSUBMENU_03_01_SECT_03 = New CyraTix.GroupBox_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_03_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_03_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_03_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_03_01_SECT_03_04 = New CyraTix.Label_DblBuffered()
        Me.varSUBMENU_03_01_SECT_03_01 = New System.Windows.Forms.ComboBox()
        Me.varSUBMENU_03_01_SECT_03_02 = New System.Windows.Forms.TextBox()
        Me.varSUBMENU_03_01_SECT_03_03 = New System.Windows.Forms.TextBox()
        Me.varSUBMENU_03_01_SECT_03_04 = New System.Windows.Forms.TextBox()
        Me.varSUBMENU_03_01_SECT_03_05 = New System.Windows.Forms.CheckBox()
        Me.varSUBMENU_03_01_SECT_03_06 = New System.Windows.Forms.CheckBox()
        Me.varSUBMENU_03_01_SECT_03_07 = New System.Windows.Forms.CheckBox()
        Me.varSUBMENU_03_01_SECT_03_08 = New System.Windows.Forms.CheckBox()
        Me.panelSUBMENU_04 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_04 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_04 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_04_MENU = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_04_MENU_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_MENU_02 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_04_COMANDI = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_04_COMANDI_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_COMANDI_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_04_01 = New CyraTix.Panel_DblBuffered()
        Me.splitSUBMENU_04_01_01 = New CyraTix.SplitContainer_DblBuffered()
        Me.splitSUBMENU_04_01_02 = New CyraTix.SplitContainer_DblBuffered()
        Me.grbSUBMENU_04_01_SECT_01 = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_04_01_SECT_01 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_01_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_01_01_VAL = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_01_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_01_02_VAL = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_01_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_01_03_VAL = New CyraTix.Label_DblBuffered()
        Me.grbSUBMENU_04_01_SECT_02 = New CyraTix.GroupBox_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_02_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_02_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_02_04 = New CyraTix.Label_DblBuffered()
        Me.filterSUBMENU_04_01_SECT_02_01 = New System.Windows.Forms.DateTimePicker()
        Me.filterSUBMENU_04_01_SECT_02_02 = New System.Windows.Forms.ComboBox()
        Me.filterSUBMENU_04_01_SECT_02_03 = New System.Windows.Forms.TextBox()
        Me.filterSUBMENU_04_01_SECT_02_04 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_04_01_SECT_02_01 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_02_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_04_01_SECT_02_02 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_04_01_SECT_02_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.splitSUBMENU_04_01_03 = New CyraTix.SplitContainer_DblBuffered()
        Me.grbSUBMENU_04_01_SECT_03 = New CyraTix.GroupBox_DblBuffered()
        Me.listSUBMENU_04_01_SECT_03 = New System.Windows.Forms.ListView()
        Me.listSUBMENU_04_01_SECT_03_COL1 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_03_COL2 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_03_COL3 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_03_COL4 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_03_COL5 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_03_COL6 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_03_COL7 = New System.Windows.Forms.ColumnHeader()
        Me.grbSUBMENU_04_01_SECT_04 = New CyraTix.GroupBox_DblBuffered()
        Me.listSUBMENU_04_01_SECT_04 = New System.Windows.Forms.ListView()
        Me.listSUBMENU_04_01_SECT_04_COL1 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_04_COL2 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_04_COL3 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_04_COL4 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_04_COL5 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_04_COL6 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_04_01_SECT_04_COL7 = New System.Windows.Forms.ColumnHeader()
        Me.panelSUBMENU_04_02 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_04_02 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_01_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_01_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_02_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_03_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_04_02_SECT_03_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_05 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_05 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_05_MENU = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_MENU_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_MENU_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_MENU_03 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_05_COMANDI = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_COMANDI_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_COMANDI_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_COMANDI_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_COMANDI_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_COMANDI_05 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_01 = New CyraTix.Panel_DblBuffered()
        Me.tblSUBMENU_05_01 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_01_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_01_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_02_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_02_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_03_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_03_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_04_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_04_INF = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_05_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_01_SECT_05_INF = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02 = New CyraTix.Panel_DblBuffered()
        Me.splitSUBMENU_05_02_01 = New CyraTix.SplitContainer_DblBuffered()
        Me.splitSUBMENU_05_02_02 = New CyraTix.SplitContainer_DblBuffered()
        Me.grbSUBMENU_05_02_SECT_01 = New CyraTix.GroupBox_DblBuffered()
        Me.listSUBMENU_05_02_SECT_01 = New System.Windows.Forms.ListView()
        Me.listSUBMENU_05_02_SECT_01_COL1 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_05_02_SECT_01_COL2 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_05_02_SECT_01_COL3 = New System.Windows.Forms.ColumnHeader()
        Me.listSUBMENU_05_02_SECT_01_COL4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.grbSUBMENU_05_02_SECT_02 = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_05_02_SECT_02 = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_02_01 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_02_01 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_02_01 = New System.Windows.Forms.ComboBox()
        Me.lblSUBMENU_05_02_SECT_02_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_02_02 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_02_02 = New System.Windows.Forms.ComboBox()
        Me.lblSUBMENU_05_02_SECT_02_03 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_02_03 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_02_03 = New System.Windows.Forms.ComboBox()
        Me.lblSUBMENU_05_02_SECT_02_04 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_02_04 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_02_04 = New System.Windows.Forms.ComboBox()
        Me.grbSUBMENU_05_02_SECT_03 = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_05_02_SETC_03_DAY = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_DAY_08 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_05_02_SETC_03_EVE = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_01 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_01 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_01 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_09 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_01 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_02 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_02 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_10 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_02 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_03 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_03 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_03 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_11 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_03 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_04 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_04 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_04 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_12 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_04 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_05 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_05 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_05 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_13 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_05 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_06 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_06 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_06 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_14 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_06 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_07 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_07 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_07 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_15 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_07 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_EVE_08 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_02_SECT_03_08 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_02_SECT_03_08 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_02_SECT_03_16 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_02_SECT_03_08 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_02_SECT_03_TMR_08 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_02_SECT_03_CMD_08 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03 = New CyraTix.Panel_DblBuffered()
        Me.splitSUBMENU_05_03_01 = New CyraTix.SplitContainer_DblBuffered()
        Me.splitSUBMENU_05_03_02 = New CyraTix.SplitContainer_DblBuffered()
        Me.grbSUBMENU_05_03_SECT_01 = New CyraTix.GroupBox_DblBuffered()
        Me.listSUBMENU_05_03_SECT_01 = New System.Windows.Forms.ListView()
        Me.listSUBMENU_05_03_SECT_01_COL1 = New System.Windows.Forms.ColumnHeader()
        Me.grbSUBMENU_05_03_SECT_02 = New CyraTix.GroupBox_DblBuffered()
        Me.grbSUBMENU_05_03_SECT_02_ALBA = New CyraTix.GroupBox_DblBuffered()
        Me.pictSUBMENU_05_03_SECT_02_ALBA = New System.Windows.Forms.PictureBox()
        Me.lblSUBMENU_05_03_SECT_02_ALBA_01 = New CyraTix.Label_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_02_ALBA = New System.Windows.Forms.ComboBox()
        Me.numSUBMENU_05_03_SECT_02_ALBA = New System.Windows.Forms.NumericUpDown()
        Me.lblSUBMENU_05_03_SECT_02_ALBA_02 = New CyraTix.Label_DblBuffered()
        Me.grbSUBMENU_05_03_SECT_02_TRAM = New CyraTix.GroupBox_DblBuffered()
        Me.pictSUBMENU_05_03_SECT_02_TRAM = New System.Windows.Forms.PictureBox()
        Me.lblSUBMENU_05_03_SECT_02_TRAM_01 = New CyraTix.Label_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_02_TRAM = New System.Windows.Forms.ComboBox()
        Me.numSUBMENU_05_03_SECT_02_TRAM = New System.Windows.Forms.NumericUpDown()
        Me.lblSUBMENU_05_03_SECT_02_TRAM_02 = New CyraTix.Label_DblBuffered()
        Me.grbSUBMENU_05_03_SECT_02_LOCA = New CyraTix.GroupBox_DblBuffered()
        Me.pictSUBMENU_05_03_SECT_02_LOCA_01 = New System.Windows.Forms.PictureBox()
        Me.lblSUBMENU_05_03_SECT_02_LOCA_01 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_05_03_SECT_02_LOCA_02 = New System.Windows.Forms.PictureBox()
        Me.lblSUBMENU_05_03_SECT_02_LOCA_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_02_LOCA_03 = New CyraTix.Label_DblBuffered()
        Me.numSUBMENU_05_03_SECT_02_LOCA_01 = New System.Windows.Forms.NumericUpDown()
        Me.lblSUBMENU_05_03_SECT_02_LOCA_04 = New CyraTix.Label_DblBuffered()
        Me.numSUBMENU_05_03_SECT_02_LOCA_02 = New System.Windows.Forms.NumericUpDown()
        Me.lblSUBMENU_05_03_SECT_02_LOCA_05 = New CyraTix.Label_DblBuffered()
        Me.grbSUBMENU_05_03_SECT_03 = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_05_03_SETC_03_DAY = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_DAY_08 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_05_03_SETC_03_EVE = New CyraTix.TableLayoutPanel_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_01 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_01 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_01 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_09 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_01 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_02 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_02 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_10 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_02 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_03 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_03 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_03 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_11 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_03 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_04 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_04 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_04 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_12 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_04 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_05 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_05 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_05 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_13 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_05 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_06 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_06 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_06 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_14 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_06 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_07 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_07 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_07 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_15 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_07 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_EVE_08 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_05_03_SECT_03_08 = New CyraTix.Panel_DblBuffered()
        Me.cmbSUBMENU_05_03_SECT_03_08 = New System.Windows.Forms.ComboBox()
        Me.panelSUBMENU_05_03_SECT_03_16 = New CyraTix.Panel_DblBuffered()
        Me.hsbSUBMENU_05_03_SECT_03_08 = New System.Windows.Forms.HScrollBar()
        Me.lblSUBMENU_05_03_SECT_03_TMR_08 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_05_03_SECT_03_CMD_08 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_06 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_06 = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_06 = New System.Windows.Forms.PictureBox()
        Me.panelSUBMENU_06_01 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_06_01_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_06_01_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_06_01_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_06_01_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_06_01_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_06_01_08_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_06_01_09_CMD = New CyraTix.Label_DblBuffered()
        Me.pictSUBMENU_06_01 = New System.Windows.Forms.PictureBox()
        Me.pictSUBMENU_06_02 = New System.Windows.Forms.PictureBox()
        Me.pictSUBMENU_06_03 = New System.Windows.Forms.PictureBox()
        Me.panelSUBMENU_00 = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_00 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_EXP = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_EXP = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_IMP = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_IMP = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_XX_PININS = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_XX_PININS_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PININS_CODE_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PININS_CODE_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PININS_CODE_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PININS_CODE_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PININS_REPORT = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PININS_CMD = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PININS_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PININS_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_XX_PINFOR = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_SUBTITLE = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINFOR_INFO = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINFOR_OPT1_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_OPT1_INFO = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_OPT1_CMD = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_OPT2_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_OPT2_INFO = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINFOR_OPT2_CMD = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINFOR_CMD = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINFOR_CANC_CMD = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_XX_PINSBL = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_TITLE = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINSBL_INFO = New System.Windows.Forms.TableLayoutPanel()
        Me.grbSUBMENU_XX_PINSBL_CTRL = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_XX_PINSBL_CTRL = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINSBL_CTRL_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CTRL_08 = New CyraTix.Label_DblBuffered()
        Me.grbSUBMENU_XX_PINSBL_SBLK = New CyraTix.GroupBox_DblBuffered()
        Me.tblSUBMENU_XX_PINSBL_SBLK = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINSBL_SBLK_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_02 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_03 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_04 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_05 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_06 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_07 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_SBLK_08 = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINSBL_CMD = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINSBL_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINSBL_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_XX_PINMOD = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_XX_PINMOD_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINMOD_SUBTITLE = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINMOD_INFO = New System.Windows.Forms.TableLayoutPanel()
        Me.grbSUBMENU_XX_PINMOD_CTRL_01 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_04 = New System.Windows.Forms.TextBox()
        Me.pictSUBMENU_XX_PINMOD_CTRL_01 = New System.Windows.Forms.PictureBox()
        Me.grbSUBMENU_XX_PINMOD_CTRL_02 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_04 = New System.Windows.Forms.TextBox()
        Me.pictSUBMENU_XX_PINMOD_CTRL_02 = New System.Windows.Forms.PictureBox()
        Me.grbSUBMENU_XX_PINMOD_CTRL_03 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_04 = New System.Windows.Forms.TextBox()
        Me.pictSUBMENU_XX_PINMOD_CTRL_03 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_XX_PINMOD_CMD = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINMOD_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINMOD_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_XX_PINENA = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_XX_PINENA_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINENA_SUBTITLE = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINENA_INFO = New System.Windows.Forms.TableLayoutPanel()
        Me.grbSUBMENU_XX_PINENA_CTRL_01 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_XX_PINENA_CTRL_01_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINENA_CTRL_01_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINENA_CTRL_01_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINENA_CTRL_01_04 = New System.Windows.Forms.TextBox()
        Me.pictSUBMENU_XX_PINENA_CTRL_01 = New System.Windows.Forms.PictureBox()
        Me.grbSUBMENU_XX_PINENA_CTRL_02 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_XX_PINENA_CTRL_02_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINENA_CTRL_02_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINENA_CTRL_02_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINENA_CTRL_02_04 = New System.Windows.Forms.TextBox()
        Me.pictSUBMENU_XX_PINENA_CTRL_02 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_XX_PINENA_CMD = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINENA_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINENA_CMD_02 = New CyraTix.Label_DblBuffered()
        Me.panelSUBMENU_XX_PINDIS = New CyraTix.Panel_DblBuffered()
        Me.lblSUBMENU_XX_PINDIS_TITLE = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINDIS_SUBTITLE = New CyraTix.Label_DblBuffered()
        Me.tblSUBMENU_XX_PINDIS_INFO = New System.Windows.Forms.TableLayoutPanel()
        Me.grbSUBMENU_XX_PINDIS_CTRL_01 = New CyraTix.GroupBox_DblBuffered()
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_01 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_02 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_03 = New System.Windows.Forms.TextBox()
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_04 = New System.Windows.Forms.TextBox()
        Me.pictSUBMENU_XX_PINDIS_CTRL_01 = New System.Windows.Forms.PictureBox()
        Me.tblSUBMENU_XX_PINDIS_CMD = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSUBMENU_XX_PINDIS_CMD_01 = New CyraTix.Label_DblBuffered()
        Me.lblSUBMENU_XX_PINDIS_CMD_02 = New CyraTix.Label_DblBuffered()
        '
        'Contenitori
        '
        Me.splitPrincipale.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.panelSUBMENU_00, Me.panelSUBMENU_EXP, Me.panelSUBMENU_IMP, Me.panelSUBMENU_XX_PININS, Me.panelSUBMENU_XX_PINFOR, Me.panelSUBMENU_XX_PINSBL,
            Me.panelSUBMENU_XX_PINMOD, Me.panelSUBMENU_XX_PINENA, Me.panelSUBMENU_XX_PINDIS,
            Me.panelMENU, Me.panelSUBMENU_01, Me.panelSUBMENU_02, Me.panelSUBMENU_03, Me.panelSUBMENU_04, Me.panelSUBMENU_05, Me.panelSUBMENU_06})
        Me.splitPrincipale.Panel2.Controls.Add(Me.tblINFO)
        Me.tblINFO.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblINFO_Status, Me.lblINFO_Port, Me.lblINFO_Version, Me.lblINFO_Time,
            Me.pictFLAG_ITA, Me.pictFLAG_ENG, Me.pictFLAG_FRA, Me.pictFLAG_DEU, Me.pictFLAG_SPA, Me.pictFLAG_OLA})
        Me.panelMENU.Controls.Add(Me.tblMENU)
        Me.tblMENU.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictMENU_01, Me.pictMENU_02, Me.pictMENU_03, Me.pictMENU_04, Me.pictMENU_05, Me.pictMENU_06,
            Me.lblMENU_01, Me.lblMENU_02, Me.lblMENU_03, Me.lblMENU_04, Me.lblMENU_05, Me.lblMENU_06})
        Me.panelSUBMENU_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_01, Me.lblSUBMENU_01, Me.tblSUBMENU_01_MENU, Me.tblSUBMENU_01_COMANDI,
            Me.panelSUBMENU_01_01, Me.panelSUBMENU_01_02, Me.panelSUBMENU_01_03, Me.panelSUBMENU_01_04})
        Me.tblSUBMENU_01_MENU.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_01_MENU_01, Me.lblSUBMENU_01_MENU_02, Me.lblSUBMENU_01_MENU_03, Me.lblSUBMENU_01_MENU_04})
        Me.tblSUBMENU_01_COMANDI.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_01_COMANDI_01, Me.lblSUBMENU_01_COMANDI_02})
        Me.panelSUBMENU_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_02, Me.lblSUBMENU_02, Me.tblSUBMENU_02_MENU, Me.tblSUBMENU_02_COMANDI,
            Me.panelSUBMENU_02_01})
        Me.tblSUBMENU_02_MENU.Controls.Add(Me.lblSUBMENU_02_MENU_01)
        Me.tblSUBMENU_02_COMANDI.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_02_COMANDI_01, Me.lblSUBMENU_02_COMANDI_02, Me.lblSUBMENU_02_COMANDI_03, Me.lblSUBMENU_02_COMANDI_04, Me.lblSUBMENU_02_COMANDI_05})
        Me.panelSUBMENU_03.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_03, Me.lblSUBMENU_03, Me.tblSUBMENU_03_MENU, Me.tblSUBMENU_03_COMANDI,
            Me.panelSUBMENU_03_01})
        Me.tblSUBMENU_03_MENU.Controls.Add(Me.lblSUBMENU_03_MENU_01)
        Me.tblSUBMENU_03_COMANDI.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_03_COMANDI_01, Me.lblSUBMENU_03_COMANDI_02, Me.lblSUBMENU_03_COMANDI_03, Me.lblSUBMENU_03_COMANDI_04, Me.lblSUBMENU_03_COMANDI_05})
        Me.panelSUBMENU_04.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_04, Me.lblSUBMENU_04, Me.tblSUBMENU_04_MENU, Me.tblSUBMENU_04_COMANDI,
            Me.panelSUBMENU_04_01, Me.panelSUBMENU_04_02})
        Me.tblSUBMENU_04_MENU.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_04_MENU_01, Me.lblSUBMENU_04_MENU_02})
        Me.tblSUBMENU_04_COMANDI.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_04_COMANDI_01, Me.lblSUBMENU_04_COMANDI_02})
        Me.panelSUBMENU_05.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_05, Me.lblSUBMENU_05, Me.tblSUBMENU_05_MENU, Me.tblSUBMENU_05_COMANDI,
            Me.panelSUBMENU_05_01, Me.panelSUBMENU_05_02, Me.panelSUBMENU_05_03})
        Me.tblSUBMENU_05_MENU.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_05_MENU_01, Me.lblSUBMENU_05_MENU_02, Me.lblSUBMENU_05_MENU_03})
        Me.tblSUBMENU_05_COMANDI.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_COMANDI_01, Me.lblSUBMENU_05_COMANDI_02, Me.lblSUBMENU_05_COMANDI_03, Me.lblSUBMENU_05_COMANDI_04, Me.lblSUBMENU_05_COMANDI_05})
        Me.panelSUBMENU_06.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_06, Me.lblSUBMENU_06,
            Me.panelSUBMENU_06_01})
        Me.panelSUBMENU_01_01.Controls.Add(Me.tblSUBMENU_01_01)
        Me.tblSUBMENU_01_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_01_01_SECT_01, Me.lblSUBMENU_01_01_SECT_01_INF,
            Me.lblSUBMENU_01_01_SECT_02, Me.lblSUBMENU_01_01_SECT_02_INF,
            Me.lblSUBMENU_01_01_SECT_03, Me.lblSUBMENU_01_01_SECT_03_INF,
            Me.lblSUBMENU_01_01_SECT_04, Me.lblSUBMENU_01_01_SECT_04_INF,
            Me.lblSUBMENU_01_01_SECT_05,
            Me.lblSUBMENU_01_01_SECT_05_01, Me.lblSUBMENU_01_01_SECT_05_01_INF,
            Me.lblSUBMENU_01_01_SECT_05_02, Me.lblSUBMENU_01_01_SECT_05_02_INF,
            Me.lblSUBMENU_01_01_SECT_05_03, Me.lblSUBMENU_01_01_SECT_05_03_INF,
            Me.lblSUBMENU_01_01_SECT_05_04, Me.lblSUBMENU_01_01_SECT_05_04_INF,
            Me.lblSUBMENU_01_01_SECT_05_05, Me.lblSUBMENU_01_01_SECT_05_05_INF,
            Me.lblSUBMENU_01_01_SECT_05_06, Me.lblSUBMENU_01_01_SECT_05_06_INF,
            Me.lblSUBMENU_01_01_SECT_05_07, Me.lblSUBMENU_01_01_SECT_05_07_INF,
            Me.lblSUBMENU_01_01_SECT_05_08, Me.lblSUBMENU_01_01_SECT_05_08_INF,
            Me.lblSUBMENU_01_01_SECT_06, Me.lblSUBMENU_01_01_SECT_06_INF,
            Me.lblSUBMENU_01_01_SECT_06_01, Me.lblSUBMENU_01_01_SECT_06_01_INF,
            Me.lblSUBMENU_01_01_SECT_06_02, Me.lblSUBMENU_01_01_SECT_06_02_INF,
            Me.lblSUBMENU_01_01_SECT_06_03, Me.lblSUBMENU_01_01_SECT_06_03_INF})
        Me.panelSUBMENU_01_02.Controls.Add(Me.tblSUBMENU_01_02)
        Me.tblSUBMENU_01_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_01_02_PROT_01, Me.lblSUBMENU_01_02_PROT_01_CMD,
            Me.lblSUBMENU_01_02_PROT_02, Me.lblSUBMENU_01_02_PROT_02_CMD,
            Me.lblSUBMENU_01_02_PROT_03, Me.lblSUBMENU_01_02_PROT_03_CMD,
            Me.lblSUBMENU_01_02_PROT_04, Me.lblSUBMENU_01_02_PROT_04_CMD,
            Me.lblSUBMENU_01_02_PROT_05, Me.lblSUBMENU_01_02_PROT_05_CMD,
            Me.lblSUBMENU_01_02_PROT_06, Me.lblSUBMENU_01_02_PROT_06_CMD,
            Me.lblSUBMENU_01_02_PROT_07, Me.lblSUBMENU_01_02_PROT_07_CMD,
            Me.lblSUBMENU_01_02_PROT_08, Me.lblSUBMENU_01_02_PROT_08_CMD,
            Me.lblSUBMENU_01_02_PROT_09, Me.lblSUBMENU_01_02_PROT_09_CMD,
            Me.lblSUBMENU_01_02_PROT_10, Me.lblSUBMENU_01_02_PROT_10_CMD,
            Me.lblSUBMENU_01_02_PROT_11, Me.lblSUBMENU_01_02_PROT_11_CMD,
            Me.lblSUBMENU_01_02_PROT_12, Me.lblSUBMENU_01_02_PROT_12_CMD,
            Me.lblSUBMENU_01_02_PROT_13, Me.lblSUBMENU_01_02_PROT_13_CMD,
            Me.lblSUBMENU_01_02_PROT_14, Me.lblSUBMENU_01_02_PROT_14_CMD,
            Me.lblSUBMENU_01_02_PROT_15, Me.lblSUBMENU_01_02_PROT_15_CMD})
        Me.panelSUBMENU_01_03.Controls.Add(Me.tblSUBMENU_01_03)
        Me.tblSUBMENU_01_03.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_01_03_SECT_01, Me.lblSUBMENU_01_03_SECT_01_CMD,
            Me.lblSUBMENU_01_03_SECT_01_01,
            Me.lblSUBMENU_01_03_SECT_02, Me.lblSUBMENU_01_03_SECT_02_CMD,
            Me.lblSUBMENU_01_03_SECT_02_01,
            Me.lblSUBMENU_01_03_SECT_03, Me.lblSUBMENU_01_03_SECT_03_CMD,
            Me.lblSUBMENU_01_03_SECT_03_01,
            Me.lblSUBMENU_01_03_SECT_04, Me.lblSUBMENU_01_03_SECT_04_CMD,
            Me.lblSUBMENU_01_03_SECT_04_01,
            Me.lblSUBMENU_01_03_SECT_05, Me.lblSUBMENU_01_03_SECT_05_CMD,
            Me.lblSUBMENU_01_03_SECT_05_01,
            Me.lblSUBMENU_01_03_SECT_06, Me.lblSUBMENU_01_03_SECT_06_CMD,
            Me.lblSUBMENU_01_03_SECT_06_01})
        Me.panelSUBMENU_01_04.Controls.Add(Me.tblSUBMENU_01_04)
        Me.tblSUBMENU_01_04.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_01_04_SECT_01, Me.lblSUBMENU_01_04_SECT_01_01, Me.lblSUBMENU_01_04_SECT_01_02, Me.lblSUBMENU_01_04_SECT_01_03,
            Me.lblSUBMENU_01_04_SECT_02, Me.lblSUBMENU_01_04_SECT_02_01, Me.lblSUBMENU_01_04_SECT_02_02, Me.lblSUBMENU_01_04_SECT_03,
            Me.lblSUBMENU_01_04_SECT_03_01, Me.lblSUBMENU_01_04_SECT_03_02, Me.lblSUBMENU_01_04_SECT_03_03, Me.lblSUBMENU_01_04_SECT_03_04,
            Me.lblSUBMENU_01_04_SECT_04, Me.lblSUBMENU_01_04_SECT_04_01, Me.lblSUBMENU_01_04_SECT_04_02})
        Me.panelSUBMENU_02_01.Controls.Add(Me.tblSUBMENU_02_01)
        Me.tblSUBMENU_02_01.Controls.AddRange(New System.Windows.Forms.Control() {Me.grbSUBMENU_02_01_SECT_01, Me.grbSUBMENU_02_01_SECT_02})
        Me.grbSUBMENU_02_01_SECT_01.Controls.AddRange(New System.Windows.Forms.Control() {Me.tblSUBMENU_02_01_SECT_01, Me.listSUBMENU_02_01_SECT_01})
        Me.tblSUBMENU_02_01_SECT_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_02_01_SECT_01_01, Me.lblSUBMENU_02_01_SECT_01_02, Me.lblSUBMENU_02_01_SECT_01_03, Me.lblSUBMENU_02_01_SECT_01_04,
            Me.lblSUBMENU_02_01_SECT_01_05, Me.lblSUBMENU_02_01_SECT_01_06, Me.lblSUBMENU_02_01_SECT_01_07, Me.lblSUBMENU_02_01_SECT_01_08,
            Me.lblSUBMENU_02_01_SECT_01_09})
        Me.listSUBMENU_02_01_SECT_01.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {
            Me.listSUBMENU_02_01_SECT_01_COL1, Me.listSUBMENU_02_01_SECT_01_COL2, Me.listSUBMENU_02_01_SECT_01_COL3, Me.listSUBMENU_02_01_SECT_01_COL4,
            Me.listSUBMENU_02_01_SECT_01_COL5, Me.listSUBMENU_02_01_SECT_01_COL6, Me.listSUBMENU_02_01_SECT_01_COL7, Me.listSUBMENU_02_01_SECT_01_COL8,
            Me.listSUBMENU_02_01_SECT_01_COL9})
        Me.grbSUBMENU_02_01_SECT_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_02_01_SECT_02_01, Me.lblSUBMENU_02_01_SECT_02_02, Me.lblSUBMENU_02_01_SECT_02_03,
            Me.varSUBMENU_02_01_SECT_02_01, Me.varSUBMENU_02_01_SECT_02_02, Me.varSUBMENU_02_01_SECT_02_03, Me.varSUBMENU_02_01_SECT_02_04,
            Me.varSUBMENU_02_01_SECT_02_05, Me.varSUBMENU_02_01_SECT_02_06, Me.varSUBMENU_02_01_SECT_02_07})
        Me.panelSUBMENU_03_01.Controls.Add(Me.tblSUBMENU_03_01)
        Me.tblSUBMENU_03_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.grbSUBMENU_03_01_SECT_01, Me.grbSUBMENU_03_01_SECT_02, Me.grbSUBMENU_03_01_SECT_03})
        Me.grbSUBMENU_03_01_SECT_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_03_01_SECT_01_01, Me.txtSUBMENU_03_01_SECT_01_02, Me.txtSUBMENU_03_01_SECT_01_03, Me.txtSUBMENU_03_01_SECT_01_04,
            Me.txtSUBMENU_03_01_SECT_01_05, Me.txtSUBMENU_03_01_SECT_01_06})
        Me.grbSUBMENU_03_01_SECT_02.Controls.AddRange(New System.Windows.Forms.Control() {Me.tblSUBMENU_03_01_SECT_02, Me.listSUBMENU_03_01_SECT_02})
        Me.tblSUBMENU_03_01_SECT_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_03_01_SECT_02_01, Me.lblSUBMENU_03_01_SECT_02_02, Me.lblSUBMENU_03_01_SECT_02_03, Me.lblSUBMENU_03_01_SECT_02_04,
            Me.lblSUBMENU_03_01_SECT_02_05, Me.lblSUBMENU_03_01_SECT_02_06, Me.lblSUBMENU_03_01_SECT_02_07, Me.lblSUBMENU_03_01_SECT_02_08,
            Me.lblSUBMENU_03_01_SECT_02_09})
        Me.listSUBMENU_03_01_SECT_02.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {
            Me.listSUBMENU_03_01_SECT_02_COL1, Me.listSUBMENU_03_01_SECT_02_COL2, Me.listSUBMENU_03_01_SECT_02_COL3, Me.listSUBMENU_03_01_SECT_02_COL4,
            Me.listSUBMENU_03_01_SECT_02_COL5, Me.listSUBMENU_03_01_SECT_02_COL6, Me.listSUBMENU_03_01_SECT_02_COL7, Me.listSUBMENU_03_01_SECT_02_COL8,
            Me.listSUBMENU_03_01_SECT_02_COL9})
        Me.grbSUBMENU_03_01_SECT_03.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_03_01_SECT_03_01, Me.lblSUBMENU_03_01_SECT_03_02, Me.lblSUBMENU_03_01_SECT_03_03, Me.lblSUBMENU_03_01_SECT_03_04,
            Me.varSUBMENU_03_01_SECT_03_01, Me.varSUBMENU_03_01_SECT_03_02, Me.varSUBMENU_03_01_SECT_03_03, Me.varSUBMENU_03_01_SECT_03_04,
            Me.varSUBMENU_03_01_SECT_03_05, Me.varSUBMENU_03_01_SECT_03_06, Me.varSUBMENU_03_01_SECT_03_07, Me.varSUBMENU_03_01_SECT_03_08})
        Me.panelSUBMENU_04_01.Controls.Add(Me.splitSUBMENU_04_01_01)
        Me.splitSUBMENU_04_01_01.Panel1.Controls.Add(Me.splitSUBMENU_04_01_02)
        Me.splitSUBMENU_04_01_01.Panel2.Controls.Add(Me.splitSUBMENU_04_01_03)
        Me.splitSUBMENU_04_01_02.Panel1.Controls.Add(Me.grbSUBMENU_04_01_SECT_01)
        Me.splitSUBMENU_04_01_02.Panel2.Controls.Add(Me.grbSUBMENU_04_01_SECT_02)
        Me.grbSUBMENU_04_01_SECT_01.Controls.Add(Me.tblSUBMENU_04_01_SECT_01)
        Me.tblSUBMENU_04_01_SECT_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_04_01_SECT_01_01, Me.lblSUBMENU_04_01_SECT_01_01_VAL,
            Me.lblSUBMENU_04_01_SECT_01_02, Me.lblSUBMENU_04_01_SECT_01_02_VAL,
            Me.lblSUBMENU_04_01_SECT_01_03, Me.lblSUBMENU_04_01_SECT_01_03_VAL})
        Me.grbSUBMENU_04_01_SECT_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_04_01_SECT_02_01, Me.lblSUBMENU_04_01_SECT_02_02, Me.lblSUBMENU_04_01_SECT_02_03, Me.lblSUBMENU_04_01_SECT_02_04,
            Me.filterSUBMENU_04_01_SECT_02_01, Me.filterSUBMENU_04_01_SECT_02_02, Me.filterSUBMENU_04_01_SECT_02_03, Me.filterSUBMENU_04_01_SECT_02_04,
            Me.panelSUBMENU_04_01_SECT_02_01, Me.panelSUBMENU_04_01_SECT_02_02})
        Me.panelSUBMENU_04_01_SECT_02_01.Controls.Add(Me.lblSUBMENU_04_01_SECT_02_CMD_01)
        Me.panelSUBMENU_04_01_SECT_02_02.Controls.Add(Me.lblSUBMENU_04_01_SECT_02_CMD_02)
        Me.splitSUBMENU_04_01_03.Panel1.Controls.Add(Me.grbSUBMENU_04_01_SECT_03)
        Me.splitSUBMENU_04_01_03.Panel2.Controls.Add(Me.grbSUBMENU_04_01_SECT_04)
        Me.grbSUBMENU_04_01_SECT_03.Controls.Add(Me.listSUBMENU_04_01_SECT_03)
        Me.listSUBMENU_04_01_SECT_03.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {
            Me.listSUBMENU_04_01_SECT_03_COL1, Me.listSUBMENU_04_01_SECT_03_COL2, Me.listSUBMENU_04_01_SECT_03_COL3, Me.listSUBMENU_04_01_SECT_03_COL4,
            Me.listSUBMENU_04_01_SECT_03_COL5, Me.listSUBMENU_04_01_SECT_03_COL6, Me.listSUBMENU_04_01_SECT_03_COL7})
        Me.grbSUBMENU_04_01_SECT_04.Controls.Add(Me.listSUBMENU_04_01_SECT_04)
        Me.listSUBMENU_04_01_SECT_04.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {
            Me.listSUBMENU_04_01_SECT_04_COL1, Me.listSUBMENU_04_01_SECT_04_COL2, Me.listSUBMENU_04_01_SECT_04_COL3, Me.listSUBMENU_04_01_SECT_04_COL4,
            Me.listSUBMENU_04_01_SECT_04_COL5, Me.listSUBMENU_04_01_SECT_04_COL6, Me.listSUBMENU_04_01_SECT_04_COL7})
        Me.panelSUBMENU_04_02.Controls.Add(Me.tblSUBMENU_04_02)
        Me.tblSUBMENU_04_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_04_02_SECT_01, Me.lblSUBMENU_04_02_SECT_01_CMD,
            Me.lblSUBMENU_04_02_SECT_01_01,
            Me.lblSUBMENU_04_02_SECT_02, Me.lblSUBMENU_04_02_SECT_02_CMD,
            Me.lblSUBMENU_04_02_SECT_02_01,
            Me.lblSUBMENU_04_02_SECT_03,
            Me.lblSUBMENU_04_02_SECT_03_01,
            Me.lblSUBMENU_04_02_SECT_03_02})
        Me.panelSUBMENU_05_01.Controls.Add(Me.tblSUBMENU_05_01)
        Me.tblSUBMENU_05_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_01_SECT_01, Me.lblSUBMENU_05_01_SECT_01_CMD,
            Me.lblSUBMENU_05_01_SECT_01_INF,
            Me.lblSUBMENU_05_01_SECT_02, Me.lblSUBMENU_05_01_SECT_02_CMD,
            Me.lblSUBMENU_05_01_SECT_02_INF,
            Me.lblSUBMENU_05_01_SECT_03, Me.lblSUBMENU_05_01_SECT_03_CMD,
            Me.lblSUBMENU_05_01_SECT_03_INF,
            Me.lblSUBMENU_05_01_SECT_04, Me.lblSUBMENU_05_01_SECT_04_CMD,
            Me.lblSUBMENU_05_01_SECT_04_INF,
            Me.lblSUBMENU_05_01_SECT_05, Me.lblSUBMENU_05_01_SECT_05_CMD,
            Me.lblSUBMENU_05_01_SECT_05_INF})
        Me.panelSUBMENU_05_02.Controls.Add(Me.splitSUBMENU_05_02_01)
        Me.splitSUBMENU_05_02_01.Panel1.Controls.Add(Me.splitSUBMENU_05_02_02)
        Me.splitSUBMENU_05_02_01.Panel2.Controls.Add(Me.grbSUBMENU_05_02_SECT_03)
        Me.splitSUBMENU_05_02_02.Panel1.Controls.Add(Me.grbSUBMENU_05_02_SECT_01)
        Me.splitSUBMENU_05_02_02.Panel2.Controls.Add(Me.grbSUBMENU_05_02_SECT_02)
        Me.grbSUBMENU_05_02_SECT_01.Controls.Add(Me.listSUBMENU_05_02_SECT_01)
        Me.listSUBMENU_05_02_SECT_01.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {
            Me.listSUBMENU_05_02_SECT_01_COL1, Me.listSUBMENU_05_02_SECT_01_COL2, Me.listSUBMENU_05_02_SECT_01_COL3, Me.listSUBMENU_05_02_SECT_01_COL4})
        Me.grbSUBMENU_05_02_SECT_02.Controls.Add(Me.tblSUBMENU_05_02_SECT_02)
        Me.tblSUBMENU_05_02_SECT_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_02_SECT_02_01, Me.panelSUBMENU_05_02_SECT_02_01,
            Me.lblSUBMENU_05_02_SECT_02_02, Me.panelSUBMENU_05_02_SECT_02_02,
            Me.lblSUBMENU_05_02_SECT_02_03, Me.panelSUBMENU_05_02_SECT_02_03,
            Me.lblSUBMENU_05_02_SECT_02_04, Me.panelSUBMENU_05_02_SECT_02_04})
        Me.panelSUBMENU_05_02_SECT_02_01.Controls.Add(Me.cmbSUBMENU_05_02_SECT_02_01)
        Me.panelSUBMENU_05_02_SECT_02_02.Controls.Add(Me.cmbSUBMENU_05_02_SECT_02_02)
        Me.panelSUBMENU_05_02_SECT_02_03.Controls.Add(Me.cmbSUBMENU_05_02_SECT_02_03)
        Me.panelSUBMENU_05_02_SECT_02_04.Controls.Add(Me.cmbSUBMENU_05_02_SECT_02_04)
        Me.panelSUBMENU_05_03.Controls.Add(Me.splitSUBMENU_05_03_01)
        Me.splitSUBMENU_05_03_01.Panel1.Controls.Add(Me.splitSUBMENU_05_03_02)
        Me.splitSUBMENU_05_03_01.Panel2.Controls.Add(Me.grbSUBMENU_05_03_SECT_03)
        Me.splitSUBMENU_05_03_02.Panel1.Controls.Add(Me.grbSUBMENU_05_03_SECT_01)
        Me.splitSUBMENU_05_03_02.Panel2.Controls.Add(Me.grbSUBMENU_05_03_SECT_02)
        Me.grbSUBMENU_05_03_SECT_01.Controls.Add(Me.listSUBMENU_05_03_SECT_01)
        Me.listSUBMENU_05_03_SECT_01.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.listSUBMENU_05_03_SECT_01_COL1})
        Me.grbSUBMENU_05_03_SECT_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.grbSUBMENU_05_03_SECT_02_ALBA, Me.grbSUBMENU_05_03_SECT_02_TRAM, Me.grbSUBMENU_05_03_SECT_02_LOCA})
        Me.grbSUBMENU_05_03_SECT_02_ALBA.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_05_03_SECT_02_ALBA, Me.lblSUBMENU_05_03_SECT_02_ALBA_01, Me.cmbSUBMENU_05_03_SECT_02_ALBA, Me.numSUBMENU_05_03_SECT_02_ALBA,
            Me.lblSUBMENU_05_03_SECT_02_ALBA_02})
        Me.grbSUBMENU_05_03_SECT_02_TRAM.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_05_03_SECT_02_TRAM, Me.lblSUBMENU_05_03_SECT_02_TRAM_01, Me.cmbSUBMENU_05_03_SECT_02_TRAM, Me.numSUBMENU_05_03_SECT_02_TRAM,
            Me.lblSUBMENU_05_03_SECT_02_TRAM_02})
        Me.grbSUBMENU_05_03_SECT_02_LOCA.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.pictSUBMENU_05_03_SECT_02_LOCA_01, Me.lblSUBMENU_05_03_SECT_02_LOCA_01, Me.pictSUBMENU_05_03_SECT_02_LOCA_02, Me.lblSUBMENU_05_03_SECT_02_LOCA_02,
            Me.lblSUBMENU_05_03_SECT_02_LOCA_03, Me.numSUBMENU_05_03_SECT_02_LOCA_01, Me.lblSUBMENU_05_03_SECT_02_LOCA_04, Me.numSUBMENU_05_03_SECT_02_LOCA_02,
            Me.lblSUBMENU_05_03_SECT_02_LOCA_05})
        Me.grbSUBMENU_05_02_SECT_03.Controls.AddRange(New System.Windows.Forms.Control() {Me.tblSUBMENU_05_02_SETC_03_DAY, Me.tblSUBMENU_05_02_SETC_03_EVE})
        Me.tblSUBMENU_05_02_SETC_03_DAY.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_02_SECT_03_DAY_01, Me.lblSUBMENU_05_02_SECT_03_DAY_02, Me.lblSUBMENU_05_02_SECT_03_DAY_03, Me.lblSUBMENU_05_02_SECT_03_DAY_04,
            Me.lblSUBMENU_05_02_SECT_03_DAY_05, Me.lblSUBMENU_05_02_SECT_03_DAY_06, Me.lblSUBMENU_05_02_SECT_03_DAY_07, Me.lblSUBMENU_05_02_SECT_03_DAY_08})
        Me.tblSUBMENU_05_02_SETC_03_EVE.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_02_SECT_03_EVE_01, Me.panelSUBMENU_05_02_SECT_03_01, Me.panelSUBMENU_05_02_SECT_03_09, Me.lblSUBMENU_05_02_SECT_03_TMR_01,
            Me.lblSUBMENU_05_02_SECT_03_CMD_01,
            Me.lblSUBMENU_05_02_SECT_03_EVE_02, Me.panelSUBMENU_05_02_SECT_03_02, Me.panelSUBMENU_05_02_SECT_03_10, Me.lblSUBMENU_05_02_SECT_03_TMR_02,
            Me.lblSUBMENU_05_02_SECT_03_CMD_02,
            Me.lblSUBMENU_05_02_SECT_03_EVE_03, Me.panelSUBMENU_05_02_SECT_03_03, Me.panelSUBMENU_05_02_SECT_03_11, Me.lblSUBMENU_05_02_SECT_03_TMR_03,
            Me.lblSUBMENU_05_02_SECT_03_CMD_03,
            Me.lblSUBMENU_05_02_SECT_03_EVE_04, Me.panelSUBMENU_05_02_SECT_03_04, Me.panelSUBMENU_05_02_SECT_03_12, Me.lblSUBMENU_05_02_SECT_03_TMR_04,
            Me.lblSUBMENU_05_02_SECT_03_CMD_04,
            Me.lblSUBMENU_05_02_SECT_03_EVE_05, Me.panelSUBMENU_05_02_SECT_03_05, Me.panelSUBMENU_05_02_SECT_03_13, Me.lblSUBMENU_05_02_SECT_03_TMR_05,
            Me.lblSUBMENU_05_02_SECT_03_CMD_05,
            Me.lblSUBMENU_05_02_SECT_03_EVE_06, Me.panelSUBMENU_05_02_SECT_03_06, Me.panelSUBMENU_05_02_SECT_03_14, Me.lblSUBMENU_05_02_SECT_03_TMR_06,
            Me.lblSUBMENU_05_02_SECT_03_CMD_06,
            Me.lblSUBMENU_05_02_SECT_03_EVE_07, Me.panelSUBMENU_05_02_SECT_03_07, Me.panelSUBMENU_05_02_SECT_03_15, Me.lblSUBMENU_05_02_SECT_03_TMR_07,
            Me.lblSUBMENU_05_02_SECT_03_CMD_07,
            Me.lblSUBMENU_05_02_SECT_03_EVE_08, Me.panelSUBMENU_05_02_SECT_03_08, Me.panelSUBMENU_05_02_SECT_03_16, Me.lblSUBMENU_05_02_SECT_03_TMR_08,
            Me.lblSUBMENU_05_02_SECT_03_CMD_08})
        Me.panelSUBMENU_05_02_SECT_03_01.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_01)
        Me.panelSUBMENU_05_02_SECT_03_09.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_01)
        Me.panelSUBMENU_05_02_SECT_03_02.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_02)
        Me.panelSUBMENU_05_02_SECT_03_10.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_02)
        Me.panelSUBMENU_05_02_SECT_03_03.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_03)
        Me.panelSUBMENU_05_02_SECT_03_11.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_03)
        Me.panelSUBMENU_05_02_SECT_03_04.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_04)
        Me.panelSUBMENU_05_02_SECT_03_12.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_04)
        Me.panelSUBMENU_05_02_SECT_03_05.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_05)
        Me.panelSUBMENU_05_02_SECT_03_13.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_05)
        Me.panelSUBMENU_05_02_SECT_03_06.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_06)
        Me.panelSUBMENU_05_02_SECT_03_14.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_06)
        Me.panelSUBMENU_05_02_SECT_03_07.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_07)
        Me.panelSUBMENU_05_02_SECT_03_15.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_07)
        Me.panelSUBMENU_05_02_SECT_03_08.Controls.Add(Me.cmbSUBMENU_05_02_SECT_03_08)
        Me.panelSUBMENU_05_02_SECT_03_16.Controls.Add(Me.hsbSUBMENU_05_02_SECT_03_08)
        Me.grbSUBMENU_05_03_SECT_03.Controls.AddRange(New System.Windows.Forms.Control() {Me.tblSUBMENU_05_03_SETC_03_DAY, Me.tblSUBMENU_05_03_SETC_03_EVE})
        Me.tblSUBMENU_05_03_SETC_03_DAY.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_03_SECT_03_DAY_01, Me.lblSUBMENU_05_03_SECT_03_DAY_02, Me.lblSUBMENU_05_03_SECT_03_DAY_03, Me.lblSUBMENU_05_03_SECT_03_DAY_04,
            Me.lblSUBMENU_05_03_SECT_03_DAY_05, Me.lblSUBMENU_05_03_SECT_03_DAY_06, Me.lblSUBMENU_05_03_SECT_03_DAY_07, Me.lblSUBMENU_05_03_SECT_03_DAY_08})
        Me.tblSUBMENU_05_03_SETC_03_EVE.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_05_03_SECT_03_EVE_01, Me.panelSUBMENU_05_03_SECT_03_01, Me.panelSUBMENU_05_03_SECT_03_09, Me.lblSUBMENU_05_03_SECT_03_TMR_01,
            Me.lblSUBMENU_05_03_SECT_03_CMD_01,
            Me.lblSUBMENU_05_03_SECT_03_EVE_02, Me.panelSUBMENU_05_03_SECT_03_02, Me.panelSUBMENU_05_03_SECT_03_10, Me.lblSUBMENU_05_03_SECT_03_TMR_02,
            Me.lblSUBMENU_05_03_SECT_03_CMD_02,
            Me.lblSUBMENU_05_03_SECT_03_EVE_03, Me.panelSUBMENU_05_03_SECT_03_03, Me.panelSUBMENU_05_03_SECT_03_11, Me.lblSUBMENU_05_03_SECT_03_TMR_03,
            Me.lblSUBMENU_05_03_SECT_03_CMD_03,
            Me.lblSUBMENU_05_03_SECT_03_EVE_04, Me.panelSUBMENU_05_03_SECT_03_04, Me.panelSUBMENU_05_03_SECT_03_12, Me.lblSUBMENU_05_03_SECT_03_TMR_04,
            Me.lblSUBMENU_05_03_SECT_03_CMD_04,
            Me.lblSUBMENU_05_03_SECT_03_EVE_05, Me.panelSUBMENU_05_03_SECT_03_05, Me.panelSUBMENU_05_03_SECT_03_13, Me.lblSUBMENU_05_03_SECT_03_TMR_05,
            Me.lblSUBMENU_05_03_SECT_03_CMD_05,
            Me.lblSUBMENU_05_03_SECT_03_EVE_06, Me.panelSUBMENU_05_03_SECT_03_06, Me.panelSUBMENU_05_03_SECT_03_14, Me.lblSUBMENU_05_03_SECT_03_TMR_06,
            Me.lblSUBMENU_05_03_SECT_03_CMD_06,
            Me.lblSUBMENU_05_03_SECT_03_EVE_07, Me.panelSUBMENU_05_03_SECT_03_07, Me.panelSUBMENU_05_03_SECT_03_15, Me.lblSUBMENU_05_03_SECT_03_TMR_07,
            Me.lblSUBMENU_05_03_SECT_03_CMD_07,
            Me.lblSUBMENU_05_03_SECT_03_EVE_08, Me.panelSUBMENU_05_03_SECT_03_08, Me.panelSUBMENU_05_03_SECT_03_16, Me.lblSUBMENU_05_03_SECT_03_TMR_08,
            Me.lblSUBMENU_05_03_SECT_03_CMD_08})
        Me.panelSUBMENU_05_03_SECT_03_01.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_01)
        Me.panelSUBMENU_05_03_SECT_03_09.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_01)
        Me.panelSUBMENU_05_03_SECT_03_02.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_02)
        Me.panelSUBMENU_05_03_SECT_03_10.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_02)
        Me.panelSUBMENU_05_03_SECT_03_03.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_03)
        Me.panelSUBMENU_05_03_SECT_03_11.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_03)
        Me.panelSUBMENU_05_03_SECT_03_04.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_04)
        Me.panelSUBMENU_05_03_SECT_03_12.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_04)
        Me.panelSUBMENU_05_03_SECT_03_05.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_05)
        Me.panelSUBMENU_05_03_SECT_03_13.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_05)
        Me.panelSUBMENU_05_03_SECT_03_06.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_06)
        Me.panelSUBMENU_05_03_SECT_03_14.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_06)
        Me.panelSUBMENU_05_03_SECT_03_07.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_07)
        Me.panelSUBMENU_05_03_SECT_03_15.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_07)
        Me.panelSUBMENU_05_03_SECT_03_08.Controls.Add(Me.cmbSUBMENU_05_03_SECT_03_08)
        Me.panelSUBMENU_05_03_SECT_03_16.Controls.Add(Me.hsbSUBMENU_05_03_SECT_03_08)
        Me.panelSUBMENU_06_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_06_01_01, Me.lblSUBMENU_06_01_02, Me.lblSUBMENU_06_01_03, Me.lblSUBMENU_06_01_05, Me.lblSUBMENU_06_01_07,
            Me.lblSUBMENU_06_01_08_CMD, Me.lblSUBMENU_06_01_09_CMD, Me.pictSUBMENU_06_01, Me.pictSUBMENU_06_02, Me.pictSUBMENU_06_03})
        Me.panelSUBMENU_00.Controls.Add(Me.lblSUBMENU_00)
        Me.panelSUBMENU_EXP.Controls.Add(Me.lblSUBMENU_EXP)
        Me.panelSUBMENU_IMP.Controls.Add(Me.lblSUBMENU_IMP)
        Me.panelSUBMENU_XX_PININS.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PININS_TITLE, Me.lblSUBMENU_XX_PININS_CODE_01, Me.lblSUBMENU_XX_PININS_CODE_02, Me.lblSUBMENU_XX_PININS_CODE_03,
            Me.lblSUBMENU_XX_PININS_CODE_04,
            Me.lblSUBMENU_XX_PININS_REPORT, Me.tblSUBMENU_XX_PININS_CMD})
        Me.tblSUBMENU_XX_PININS_CMD.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_XX_PININS_CMD_01, Me.lblSUBMENU_XX_PININS_CMD_02})
        Me.panelSUBMENU_XX_PINFOR.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINFOR_TITLE, Me.lblSUBMENU_XX_PINFOR_SUBTITLE, Me.tblSUBMENU_XX_PINFOR_INFO, Me.tblSUBMENU_XX_PINFOR_CMD})
        Me.tblSUBMENU_XX_PINFOR_INFO.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINFOR_OPT1_TITLE, Me.lblSUBMENU_XX_PINFOR_OPT1_INFO, Me.lblSUBMENU_XX_PINFOR_OPT1_CMD,
            Me.lblSUBMENU_XX_PINFOR_OPT2_TITLE, Me.lblSUBMENU_XX_PINFOR_OPT2_INFO, Me.lblSUBMENU_XX_PINFOR_OPT2_CMD})
        Me.tblSUBMENU_XX_PINFOR_CMD.Controls.Add(Me.lblSUBMENU_XX_PINFOR_CANC_CMD)
        Me.panelSUBMENU_XX_PINSBL.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINSBL_TITLE, Me.tblSUBMENU_XX_PINSBL_INFO, Me.tblSUBMENU_XX_PINSBL_CMD})
        Me.tblSUBMENU_XX_PINSBL_INFO.Controls.AddRange(New System.Windows.Forms.Control() {Me.grbSUBMENU_XX_PINSBL_CTRL, Me.grbSUBMENU_XX_PINSBL_SBLK})
        Me.grbSUBMENU_XX_PINSBL_CTRL.Controls.Add(Me.tblSUBMENU_XX_PINSBL_CTRL)
        Me.tblSUBMENU_XX_PINSBL_CTRL.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINSBL_CTRL_01, Me.lblSUBMENU_XX_PINSBL_CTRL_02, Me.lblSUBMENU_XX_PINSBL_CTRL_03, Me.lblSUBMENU_XX_PINSBL_CTRL_04,
            Me.lblSUBMENU_XX_PINSBL_CTRL_05, Me.lblSUBMENU_XX_PINSBL_CTRL_06, Me.lblSUBMENU_XX_PINSBL_CTRL_07, Me.lblSUBMENU_XX_PINSBL_CTRL_08})
        Me.grbSUBMENU_XX_PINSBL_SBLK.Controls.Add(Me.tblSUBMENU_XX_PINSBL_SBLK)
        Me.tblSUBMENU_XX_PINSBL_SBLK.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINSBL_SBLK_01, Me.lblSUBMENU_XX_PINSBL_SBLK_02, Me.lblSUBMENU_XX_PINSBL_SBLK_03, Me.lblSUBMENU_XX_PINSBL_SBLK_04,
            Me.lblSUBMENU_XX_PINSBL_SBLK_05, Me.lblSUBMENU_XX_PINSBL_SBLK_06, Me.lblSUBMENU_XX_PINSBL_SBLK_07, Me.lblSUBMENU_XX_PINSBL_SBLK_08})
        Me.tblSUBMENU_XX_PINSBL_CMD.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_XX_PINSBL_CMD_01, Me.lblSUBMENU_XX_PINSBL_CMD_02})
        Me.panelSUBMENU_XX_PINMOD.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINMOD_TITLE, Me.lblSUBMENU_XX_PINMOD_SUBTITLE, Me.tblSUBMENU_XX_PINMOD_INFO, Me.tblSUBMENU_XX_PINMOD_CMD})
        Me.tblSUBMENU_XX_PINMOD_INFO.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.grbSUBMENU_XX_PINMOD_CTRL_01, Me.grbSUBMENU_XX_PINMOD_CTRL_02, Me.grbSUBMENU_XX_PINMOD_CTRL_03})
        Me.grbSUBMENU_XX_PINMOD_CTRL_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_XX_PINMOD_CTRL_01_01, Me.txtSUBMENU_XX_PINMOD_CTRL_01_02, Me.txtSUBMENU_XX_PINMOD_CTRL_01_03, Me.txtSUBMENU_XX_PINMOD_CTRL_01_04,
            Me.pictSUBMENU_XX_PINMOD_CTRL_01})
        Me.grbSUBMENU_XX_PINMOD_CTRL_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_XX_PINMOD_CTRL_02_01, Me.txtSUBMENU_XX_PINMOD_CTRL_02_02, Me.txtSUBMENU_XX_PINMOD_CTRL_02_03, Me.txtSUBMENU_XX_PINMOD_CTRL_02_04,
            Me.pictSUBMENU_XX_PINMOD_CTRL_02})
        Me.grbSUBMENU_XX_PINMOD_CTRL_03.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_XX_PINMOD_CTRL_03_01, Me.txtSUBMENU_XX_PINMOD_CTRL_03_02, Me.txtSUBMENU_XX_PINMOD_CTRL_03_03, Me.txtSUBMENU_XX_PINMOD_CTRL_03_04,
            Me.pictSUBMENU_XX_PINMOD_CTRL_03})
        Me.tblSUBMENU_XX_PINMOD_CMD.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_XX_PINMOD_CMD_01, Me.lblSUBMENU_XX_PINMOD_CMD_02})
        Me.panelSUBMENU_XX_PINENA.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINENA_TITLE, Me.lblSUBMENU_XX_PINENA_SUBTITLE, Me.tblSUBMENU_XX_PINENA_INFO, Me.tblSUBMENU_XX_PINENA_CMD})
        Me.tblSUBMENU_XX_PINENA_INFO.Controls.AddRange(New System.Windows.Forms.Control() {Me.grbSUBMENU_XX_PINENA_CTRL_01, Me.grbSUBMENU_XX_PINENA_CTRL_02})
        Me.grbSUBMENU_XX_PINENA_CTRL_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_XX_PINENA_CTRL_01_01, Me.txtSUBMENU_XX_PINENA_CTRL_01_02, Me.txtSUBMENU_XX_PINENA_CTRL_01_03, Me.txtSUBMENU_XX_PINENA_CTRL_01_04,
            Me.pictSUBMENU_XX_PINENA_CTRL_01})
        Me.grbSUBMENU_XX_PINENA_CTRL_02.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_XX_PINENA_CTRL_02_01, Me.txtSUBMENU_XX_PINENA_CTRL_02_02, Me.txtSUBMENU_XX_PINENA_CTRL_02_03, Me.txtSUBMENU_XX_PINENA_CTRL_02_04,
            Me.pictSUBMENU_XX_PINENA_CTRL_02})
        Me.tblSUBMENU_XX_PINENA_CMD.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_XX_PINENA_CMD_01, Me.lblSUBMENU_XX_PINENA_CMD_02})
        Me.panelSUBMENU_XX_PINDIS.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.lblSUBMENU_XX_PINDIS_TITLE, Me.lblSUBMENU_XX_PINDIS_SUBTITLE, Me.tblSUBMENU_XX_PINDIS_INFO, Me.tblSUBMENU_XX_PINDIS_CMD})
        Me.tblSUBMENU_XX_PINDIS_INFO.Controls.Add(Me.grbSUBMENU_XX_PINDIS_CTRL_01)
        Me.grbSUBMENU_XX_PINDIS_CTRL_01.Controls.AddRange(New System.Windows.Forms.Control() {
            Me.txtSUBMENU_XX_PINDIS_CTRL_01_01, Me.txtSUBMENU_XX_PINDIS_CTRL_01_02, Me.txtSUBMENU_XX_PINDIS_CTRL_01_03, Me.txtSUBMENU_XX_PINDIS_CTRL_01_04,
            Me.pictSUBMENU_XX_PINDIS_CTRL_01})
        Me.tblSUBMENU_XX_PINDIS_CMD.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSUBMENU_XX_PINDIS_CMD_01, Me.lblSUBMENU_XX_PINDIS_CMD_02})
        '
        'splitPrincipale
        '
        Me.splitPrincipale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPrincipale.Size = New System.Drawing.Size(1280, 756)
        Me.splitPrincipale.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splitPrincipale.SplitterDistance = 720
        Me.splitPrincipale.IsSplitterFixed = True
        '
        'tblINFO: stato, porta, versione, ora e bandiere delle lingue
        '
        Me.tblINFO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblINFO.ColumnCount = 10
        Me.lblINFO_Status.Size = New System.Drawing.Size(560, 26)
        Me.lblINFO_Port.Size = New System.Drawing.Size(150, 26)
        Me.lblINFO_Version.Size = New System.Drawing.Size(150, 26)
        Me.lblINFO_Time.Size = New System.Drawing.Size(150, 26)
        Me.pictFLAG_ITA.Size = New System.Drawing.Size(30, 20)
        Me.pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_60
        Me.pictFLAG_ITA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictFLAG_ENG.Size = New System.Drawing.Size(30, 20)
        Me.pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_60
        Me.pictFLAG_ENG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictFLAG_FRA.Size = New System.Drawing.Size(30, 20)
        Me.pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_60
        Me.pictFLAG_FRA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictFLAG_DEU.Size = New System.Drawing.Size(30, 20)
        Me.pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_60
        Me.pictFLAG_DEU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictFLAG_SPA.Size = New System.Drawing.Size(30, 20)
        Me.pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_60
        Me.pictFLAG_SPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictFLAG_OLA.Size = New System.Drawing.Size(30, 20)
        Me.pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_60
        Me.pictFLAG_OLA.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Pannelli sovrapposti: centrati su splitPrincipale.Panel1 a run time
        '
        Me.panelSUBMENU_00.Size = New System.Drawing.Size(420, 100)
        Me.panelSUBMENU_00.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_00.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSUBMENU_00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_EXP.Size = New System.Drawing.Size(420, 100)
        Me.panelSUBMENU_EXP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_EXP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSUBMENU_EXP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_IMP.Size = New System.Drawing.Size(420, 100)
        Me.panelSUBMENU_IMP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_IMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSUBMENU_IMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelMENU
        '
        Me.panelMENU.BackColor = System.Drawing.Color.Transparent
        Me.panelSUBMENU_01.BackColor = System.Drawing.Color.Transparent
        Me.panelSUBMENU_02.BackColor = System.Drawing.Color.Transparent
        Me.panelSUBMENU_03.BackColor = System.Drawing.Color.Transparent
        Me.panelSUBMENU_04.BackColor = System.Drawing.Color.Transparent
        Me.panelSUBMENU_05.BackColor = System.Drawing.Color.Transparent
        Me.panelSUBMENU_06.BackColor = System.Drawing.Color.Transparent
        Me.tblMENU.Bounds = New System.Drawing.Rectangle(172, 220, 936, 218)
        Me.tblMENU.ColumnCount = 6
        Me.tblMENU.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.pictMENU_01.Size = New System.Drawing.Size(150, 150)
        Me.pictMENU_02.Size = New System.Drawing.Size(150, 150)
        Me.pictMENU_03.Size = New System.Drawing.Size(150, 150)
        Me.pictMENU_04.Size = New System.Drawing.Size(150, 150)
        Me.pictMENU_05.Size = New System.Drawing.Size(150, 150)
        Me.pictMENU_06.Size = New System.Drawing.Size(150, 150)
        Me.lblMENU_01.Size = New System.Drawing.Size(150, 50)
        Me.lblMENU_01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMENU_02.Size = New System.Drawing.Size(150, 50)
        Me.lblMENU_02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMENU_03.Size = New System.Drawing.Size(150, 50)
        Me.lblMENU_03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMENU_04.Size = New System.Drawing.Size(150, 50)
        Me.lblMENU_04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMENU_05.Size = New System.Drawing.Size(150, 50)
        Me.lblMENU_05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMENU_06.Size = New System.Drawing.Size(150, 50)
        Me.lblMENU_06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SUBMENU_01: titolo, menu a sinistra, comandi in basso, pagine (posizione (520, 90) a run time)
        '
        Me.pictSUBMENU_01.Bounds = New System.Drawing.Rectangle(30, 29, 32, 32)
        Me.pictSUBMENU_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Arrow_SX
        Me.pictSUBMENU_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01.Bounds = New System.Drawing.Rectangle(80, 27, 1100, 40)
        Me.lblSUBMENU_01.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_01_MENU.Bounds = New System.Drawing.Rectangle(40, 90, 446, 224)
        Me.tblSUBMENU_01_MENU.ColumnCount = 1
        Me.tblSUBMENU_01_MENU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_01_MENU.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_01_MENU_01.Size = New System.Drawing.Size(440, 50)
        Me.lblSUBMENU_01_MENU_02.Size = New System.Drawing.Size(440, 50)
        Me.lblSUBMENU_01_MENU_03.Size = New System.Drawing.Size(440, 50)
        Me.lblSUBMENU_01_MENU_04.Size = New System.Drawing.Size(440, 50)
        Me.tblSUBMENU_01_COMANDI.Bounds = New System.Drawing.Rectangle(520, 640, 700, 40)
        Me.tblSUBMENU_01_COMANDI.ColumnCount = 2
        Me.tblSUBMENU_01_COMANDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_01_COMANDI.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_01_COMANDI.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_01_COMANDI_01.Size = New System.Drawing.Size(344, 40)
        Me.lblSUBMENU_01_COMANDI_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_01_COMANDI_02.Size = New System.Drawing.Size(344, 40)
        Me.lblSUBMENU_01_COMANDI_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_01_01.Size = New System.Drawing.Size(700, 520)
        Me.panelSUBMENU_01_02.Size = New System.Drawing.Size(700, 520)
        Me.panelSUBMENU_01_03.Size = New System.Drawing.Size(700, 520)
        Me.panelSUBMENU_01_04.Size = New System.Drawing.Size(700, 520)
        '
        'SUBMENU_01_01: 2 colonne (voce, stato)
        '
        Me.tblSUBMENU_01_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_01_01.ColumnCount = 2
        Me.lblSUBMENU_01_01_SECT_01.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_01_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_02.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_02_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_03.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_03_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_04.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_04_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05.Size = New System.Drawing.Size(694, 30)
        Me.tblSUBMENU_01_01.SetColumnSpan(Me.lblSUBMENU_01_01_SECT_05, 2)
        Me.lblSUBMENU_01_01_SECT_05_01.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_01_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_02.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_02_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_03.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_03_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_04.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_04_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_05.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_05_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_06.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_06_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_07.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_07_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_05_08.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_05_08_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_06.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_06_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_06_01.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_06_01_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_06_02.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_06_02_INF.Size = New System.Drawing.Size(208, 30)
        Me.lblSUBMENU_01_01_SECT_06_03.Size = New System.Drawing.Size(480, 30)
        Me.lblSUBMENU_01_01_SECT_06_03_INF.Size = New System.Drawing.Size(208, 30)
        '
        'SUBMENU_01_02: 2 colonne (protocollo, comando)
        '
        Me.tblSUBMENU_01_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_01_02.ColumnCount = 2
        Me.lblSUBMENU_01_02_PROT_01.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_01_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_01_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_02.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_02_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_02_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_03.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_03_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_03_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_04.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_04_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_04_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_05.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_05_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_05_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_06.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_06_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_06_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_07.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_07_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_07_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_08.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_08_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_08_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_09.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_09_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_09_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_10.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_10_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_10_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_11.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_11_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_11_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_12.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_12_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_12_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_13.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_13_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_13_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_14.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_14_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_14_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_02_PROT_15.Size = New System.Drawing.Size(540, 32)
        Me.lblSUBMENU_01_02_PROT_15_CMD.Size = New System.Drawing.Size(148, 32)
        Me.lblSUBMENU_01_02_PROT_15_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'SUBMENU_01_03: 2 colonne (funzione, comando) + descrizione su 2 colonne
        '
        Me.tblSUBMENU_01_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_01_03.ColumnCount = 2
        Me.lblSUBMENU_01_03_SECT_01.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_01_03_SECT_01_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_01_03_SECT_01_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_03_SECT_01_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_01_03.SetColumnSpan(Me.lblSUBMENU_01_03_SECT_01_01, 2)
        Me.lblSUBMENU_01_03_SECT_02.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_01_03_SECT_02_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_01_03_SECT_02_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_03_SECT_02_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_01_03.SetColumnSpan(Me.lblSUBMENU_01_03_SECT_02_01, 2)
        Me.lblSUBMENU_01_03_SECT_03.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_01_03_SECT_03_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_01_03_SECT_03_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_03_SECT_03_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_01_03.SetColumnSpan(Me.lblSUBMENU_01_03_SECT_03_01, 2)
        Me.lblSUBMENU_01_03_SECT_04.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_01_03_SECT_04_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_01_03_SECT_04_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_03_SECT_04_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_01_03.SetColumnSpan(Me.lblSUBMENU_01_03_SECT_04_01, 2)
        Me.lblSUBMENU_01_03_SECT_05.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_01_03_SECT_05_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_01_03_SECT_05_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_03_SECT_05_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_01_03.SetColumnSpan(Me.lblSUBMENU_01_03_SECT_05_01, 2)
        Me.lblSUBMENU_01_03_SECT_06.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_01_03_SECT_06_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_01_03_SECT_06_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_03_SECT_06_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_01_03.SetColumnSpan(Me.lblSUBMENU_01_03_SECT_06_01, 2)
        '
        'SUBMENU_01_04: 1 colonna (titoli e comandi)
        '
        Me.tblSUBMENU_01_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_01_04.ColumnCount = 1
        Me.lblSUBMENU_01_04_SECT_01.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_01_01.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_01_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_01_02.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_01_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_01_03.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_01_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_02.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_02_01.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_02_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_02_02.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_02_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_03.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_03_01.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_03_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_03_02.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_03_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_03_03.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_03_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_03_04.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_03_04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_04.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_04_01.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_04_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_01_04_SECT_04_02.Size = New System.Drawing.Size(694, 32)
        Me.lblSUBMENU_01_04_SECT_04_02.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'SUBMENU_02: titolo, menu a sinistra, comandi in basso, pagine (posizione (520, 90) a run time)
        '
        Me.pictSUBMENU_02.Bounds = New System.Drawing.Rectangle(30, 29, 32, 32)
        Me.pictSUBMENU_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Arrow_SX
        Me.pictSUBMENU_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_02.Bounds = New System.Drawing.Rectangle(80, 27, 1100, 40)
        Me.lblSUBMENU_02.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_02_MENU.Bounds = New System.Drawing.Rectangle(40, 90, 446, 56)
        Me.tblSUBMENU_02_MENU.ColumnCount = 1
        Me.tblSUBMENU_02_MENU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_02_MENU.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_02_MENU_01.Size = New System.Drawing.Size(440, 50)
        Me.tblSUBMENU_02_COMANDI.Bounds = New System.Drawing.Rectangle(520, 640, 700, 40)
        Me.tblSUBMENU_02_COMANDI.ColumnCount = 5
        Me.tblSUBMENU_02_COMANDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_02_COMANDI.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_02_COMANDI.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_02_COMANDI_01.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_02_COMANDI_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_02_COMANDI_02.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_02_COMANDI_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_02_COMANDI_03.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_02_COMANDI_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_02_COMANDI_04.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_02_COMANDI_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_02_COMANDI_05.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_02_COMANDI_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_02_01.Size = New System.Drawing.Size(700, 520)
        '
        'SUBMENU_02_01
        '
        Me.tblSUBMENU_02_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_02_01.ColumnCount = 1
        Me.grbSUBMENU_02_01_SECT_01.Size = New System.Drawing.Size(694, 394)
        Me.grbSUBMENU_02_01_SECT_02.Size = New System.Drawing.Size(694, 110)
        Me.tblSUBMENU_02_01_SECT_01.Bounds = New System.Drawing.Rectangle(10, 25, 600, 22)
        Me.tblSUBMENU_02_01_SECT_01.ColumnCount = 9
        Me.lblSUBMENU_02_01_SECT_01_01.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_02_01_SECT_01_02.Size = New System.Drawing.Size(44, 22)
        Me.lblSUBMENU_02_01_SECT_01_03.Size = New System.Drawing.Size(94, 22)
        Me.lblSUBMENU_02_01_SECT_01_04.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_02_01_SECT_01_05.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_02_01_SECT_01_06.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_02_01_SECT_01_07.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_02_01_SECT_01_08.Size = New System.Drawing.Size(114, 22)
        Me.lblSUBMENU_02_01_SECT_01_09.Size = New System.Drawing.Size(124, 22)
        Me.lblSUBMENU_02_01_SECT_01_01.Text = "#"
        Me.lblSUBMENU_02_01_SECT_01_04.Text = "CHA"
        Me.lblSUBMENU_02_01_SECT_01_05.Text = "CHB"
        Me.lblSUBMENU_02_01_SECT_01_06.Text = "CHC"
        Me.lblSUBMENU_02_01_SECT_01_07.Text = "CHD"
        Me.listSUBMENU_02_01_SECT_01.Bounds = New System.Drawing.Rectangle(10, 48, 674, 336)
        Me.listSUBMENU_02_01_SECT_01.FullRowSelect = True
        Me.listSUBMENU_02_01_SECT_01.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listSUBMENU_02_01_SECT_01.View = System.Windows.Forms.View.Details
        Me.lblSUBMENU_02_01_SECT_02_01.Bounds = New System.Drawing.Rectangle(10, 25, 150, 22)
        Me.varSUBMENU_02_01_SECT_02_01.Bounds = New System.Drawing.Rectangle(10, 50, 150, 26)
        Me.lblSUBMENU_02_01_SECT_02_02.Bounds = New System.Drawing.Rectangle(170, 25, 80, 22)
        Me.varSUBMENU_02_01_SECT_02_02.Bounds = New System.Drawing.Rectangle(170, 50, 80, 26)
        Me.lblSUBMENU_02_01_SECT_02_03.Bounds = New System.Drawing.Rectangle(260, 25, 200, 22)
        Me.varSUBMENU_02_01_SECT_02_03.Bounds = New System.Drawing.Rectangle(260, 50, 200, 26)
        Me.varSUBMENU_02_01_SECT_02_01.MaxLength = 10
        Me.varSUBMENU_02_01_SECT_02_02.MaxLength = 4
        Me.varSUBMENU_02_01_SECT_02_03.MaxLength = 16
        Me.varSUBMENU_02_01_SECT_02_04.Bounds = New System.Drawing.Rectangle(475, 50, 52, 26)
        Me.varSUBMENU_02_01_SECT_02_04.Text = "CHA"
        Me.varSUBMENU_02_01_SECT_02_05.Bounds = New System.Drawing.Rectangle(527, 50, 52, 26)
        Me.varSUBMENU_02_01_SECT_02_05.Text = "CHB"
        Me.varSUBMENU_02_01_SECT_02_06.Bounds = New System.Drawing.Rectangle(579, 50, 52, 26)
        Me.varSUBMENU_02_01_SECT_02_06.Text = "CHC"
        Me.varSUBMENU_02_01_SECT_02_07.Bounds = New System.Drawing.Rectangle(631, 50, 52, 26)
        Me.varSUBMENU_02_01_SECT_02_07.Text = "CHD"
        '
        'SUBMENU_03: titolo, menu a sinistra, comandi in basso, pagine (posizione (520, 90) a run time)
        '
        Me.pictSUBMENU_03.Bounds = New System.Drawing.Rectangle(30, 29, 32, 32)
        Me.pictSUBMENU_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Arrow_SX
        Me.pictSUBMENU_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_03.Bounds = New System.Drawing.Rectangle(80, 27, 1100, 40)
        Me.lblSUBMENU_03.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_03_MENU.Bounds = New System.Drawing.Rectangle(40, 90, 446, 56)
        Me.tblSUBMENU_03_MENU.ColumnCount = 1
        Me.tblSUBMENU_03_MENU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_03_MENU.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_03_MENU_01.Size = New System.Drawing.Size(440, 50)
        Me.tblSUBMENU_03_COMANDI.Bounds = New System.Drawing.Rectangle(520, 640, 700, 40)
        Me.tblSUBMENU_03_COMANDI.ColumnCount = 5
        Me.tblSUBMENU_03_COMANDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_03_COMANDI.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_03_COMANDI.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_03_COMANDI_01.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_03_COMANDI_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_03_COMANDI_02.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_03_COMANDI_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_03_COMANDI_03.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_03_COMANDI_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_03_COMANDI_04.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_03_COMANDI_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_03_COMANDI_05.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_03_COMANDI_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_03_01.Size = New System.Drawing.Size(700, 520)
        '
        'SUBMENU_03_01
        '
        Me.tblSUBMENU_03_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_03_01.ColumnCount = 1
        Me.grbSUBMENU_03_01_SECT_01.Size = New System.Drawing.Size(694, 62)
        Me.grbSUBMENU_03_01_SECT_02.Size = New System.Drawing.Size(694, 330)
        Me.grbSUBMENU_03_01_SECT_03.Size = New System.Drawing.Size(694, 110)
        Me.txtSUBMENU_03_01_SECT_01_01.Bounds = New System.Drawing.Rectangle(10, 25, 105, 26)
        Me.txtSUBMENU_03_01_SECT_01_01.MaxLength = 6
        Me.txtSUBMENU_03_01_SECT_01_01.Tag = 0
        Me.txtSUBMENU_03_01_SECT_01_02.Bounds = New System.Drawing.Rectangle(123, 25, 105, 26)
        Me.txtSUBMENU_03_01_SECT_01_02.MaxLength = 10
        Me.txtSUBMENU_03_01_SECT_01_02.Tag = 1
        Me.txtSUBMENU_03_01_SECT_01_03.Bounds = New System.Drawing.Rectangle(236, 25, 105, 26)
        Me.txtSUBMENU_03_01_SECT_01_03.MaxLength = 10
        Me.txtSUBMENU_03_01_SECT_01_03.Tag = 2
        Me.txtSUBMENU_03_01_SECT_01_04.Bounds = New System.Drawing.Rectangle(349, 25, 105, 26)
        Me.txtSUBMENU_03_01_SECT_01_04.MaxLength = 10
        Me.txtSUBMENU_03_01_SECT_01_04.Tag = 3
        Me.txtSUBMENU_03_01_SECT_01_05.Bounds = New System.Drawing.Rectangle(462, 25, 105, 26)
        Me.txtSUBMENU_03_01_SECT_01_05.MaxLength = 10
        Me.txtSUBMENU_03_01_SECT_01_05.Tag = 4
        Me.txtSUBMENU_03_01_SECT_01_06.Bounds = New System.Drawing.Rectangle(575, 25, 105, 26)
        Me.txtSUBMENU_03_01_SECT_01_06.MaxLength = 10
        Me.txtSUBMENU_03_01_SECT_01_06.Tag = 5
        Me.tblSUBMENU_03_01_SECT_02.Bounds = New System.Drawing.Rectangle(10, 25, 600, 22)
        Me.tblSUBMENU_03_01_SECT_02.ColumnCount = 9
        Me.lblSUBMENU_03_01_SECT_02_01.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_03_01_SECT_02_02.Size = New System.Drawing.Size(44, 22)
        Me.lblSUBMENU_03_01_SECT_02_03.Size = New System.Drawing.Size(94, 22)
        Me.lblSUBMENU_03_01_SECT_02_04.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_03_01_SECT_02_05.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_03_01_SECT_02_06.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_03_01_SECT_02_07.Size = New System.Drawing.Size(34, 22)
        Me.lblSUBMENU_03_01_SECT_02_08.Size = New System.Drawing.Size(114, 22)
        Me.lblSUBMENU_03_01_SECT_02_09.Size = New System.Drawing.Size(124, 22)
        Me.lblSUBMENU_03_01_SECT_02_01.Text = "#"
        Me.lblSUBMENU_03_01_SECT_02_04.Text = "CHA"
        Me.lblSUBMENU_03_01_SECT_02_05.Text = "CHB"
        Me.lblSUBMENU_03_01_SECT_02_06.Text = "CHC"
        Me.lblSUBMENU_03_01_SECT_02_07.Text = "CHD"
        Me.listSUBMENU_03_01_SECT_02.Bounds = New System.Drawing.Rectangle(10, 48, 674, 272)
        Me.listSUBMENU_03_01_SECT_02.FullRowSelect = True
        Me.listSUBMENU_03_01_SECT_02.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listSUBMENU_03_01_SECT_02.View = System.Windows.Forms.View.Details
        Me.lblSUBMENU_03_01_SECT_03_01.Bounds = New System.Drawing.Rectangle(10, 25, 90, 22)
        Me.varSUBMENU_03_01_SECT_03_01.Bounds = New System.Drawing.Rectangle(10, 50, 90, 26)
        Me.lblSUBMENU_03_01_SECT_03_02.Bounds = New System.Drawing.Rectangle(105, 25, 120, 22)
        Me.varSUBMENU_03_01_SECT_03_02.Bounds = New System.Drawing.Rectangle(105, 50, 120, 26)
        Me.lblSUBMENU_03_01_SECT_03_03.Bounds = New System.Drawing.Rectangle(230, 25, 60, 22)
        Me.varSUBMENU_03_01_SECT_03_03.Bounds = New System.Drawing.Rectangle(230, 50, 60, 26)
        Me.lblSUBMENU_03_01_SECT_03_04.Bounds = New System.Drawing.Rectangle(295, 25, 170, 22)
        Me.varSUBMENU_03_01_SECT_03_04.Bounds = New System.Drawing.Rectangle(295, 50, 170, 26)
        Me.varSUBMENU_03_01_SECT_03_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.varSUBMENU_03_01_SECT_03_01.Items.AddRange(New Object() {"KEY", "RFID"})
        Me.varSUBMENU_03_01_SECT_03_03.MaxLength = 4
        Me.varSUBMENU_03_01_SECT_03_04.MaxLength = 16
        Me.varSUBMENU_03_01_SECT_03_05.Bounds = New System.Drawing.Rectangle(475, 50, 52, 26)
        Me.varSUBMENU_03_01_SECT_03_05.Text = "CHA"
        Me.varSUBMENU_03_01_SECT_03_05.Tag = 0
        Me.varSUBMENU_03_01_SECT_03_06.Bounds = New System.Drawing.Rectangle(527, 50, 52, 26)
        Me.varSUBMENU_03_01_SECT_03_06.Text = "CHB"
        Me.varSUBMENU_03_01_SECT_03_06.Tag = 1
        Me.varSUBMENU_03_01_SECT_03_07.Bounds = New System.Drawing.Rectangle(579, 50, 52, 26)
        Me.varSUBMENU_03_01_SECT_03_07.Text = "CHC"
        Me.varSUBMENU_03_01_SECT_03_07.Tag = 2
        Me.varSUBMENU_03_01_SECT_03_08.Bounds = New System.Drawing.Rectangle(631, 50, 52, 26)
        Me.varSUBMENU_03_01_SECT_03_08.Text = "CHD"
        Me.varSUBMENU_03_01_SECT_03_08.Tag = 3
        '
        'SUBMENU_04: titolo, menu a sinistra, comandi in basso, pagine (posizione (520, 90) a run time)
        '
        Me.pictSUBMENU_04.Bounds = New System.Drawing.Rectangle(30, 29, 32, 32)
        Me.pictSUBMENU_04.BackgroundImage = My.Resources.QUANOTIX_MPI_Arrow_SX
        Me.pictSUBMENU_04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_04.Bounds = New System.Drawing.Rectangle(80, 27, 1100, 40)
        Me.lblSUBMENU_04.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_04_MENU.Bounds = New System.Drawing.Rectangle(40, 90, 446, 112)
        Me.tblSUBMENU_04_MENU.ColumnCount = 1
        Me.tblSUBMENU_04_MENU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_04_MENU.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_04_MENU_01.Size = New System.Drawing.Size(440, 50)
        Me.lblSUBMENU_04_MENU_02.Size = New System.Drawing.Size(440, 50)
        Me.tblSUBMENU_04_COMANDI.Bounds = New System.Drawing.Rectangle(520, 640, 700, 40)
        Me.tblSUBMENU_04_COMANDI.ColumnCount = 2
        Me.tblSUBMENU_04_COMANDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_04_COMANDI.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_04_COMANDI.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_04_COMANDI_01.Size = New System.Drawing.Size(344, 40)
        Me.lblSUBMENU_04_COMANDI_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_04_COMANDI_02.Size = New System.Drawing.Size(344, 40)
        Me.lblSUBMENU_04_COMANDI_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_04_01.Size = New System.Drawing.Size(700, 520)
        Me.panelSUBMENU_04_02.Size = New System.Drawing.Size(700, 520)
        '
        'SUBMENU_04_01: split orizzontali _01/_03, verticale _02 (distanze a run time, 13.vb:451)
        '
        Me.splitSUBMENU_04_01_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSUBMENU_04_01_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSUBMENU_04_01_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSUBMENU_04_01_01.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splitSUBMENU_04_01_03.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.grbSUBMENU_04_01_SECT_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_04_01_SECT_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_04_01_SECT_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_04_01_SECT_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_04_01_SECT_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_04_01_SECT_01.ColumnCount = 2
        Me.lblSUBMENU_04_01_SECT_01_01.Size = New System.Drawing.Size(160, 30)
        Me.lblSUBMENU_04_01_SECT_01_01_VAL.Size = New System.Drawing.Size(80, 30)
        Me.lblSUBMENU_04_01_SECT_01_02.Size = New System.Drawing.Size(160, 30)
        Me.lblSUBMENU_04_01_SECT_01_02_VAL.Size = New System.Drawing.Size(80, 30)
        Me.lblSUBMENU_04_01_SECT_01_03.Size = New System.Drawing.Size(160, 30)
        Me.lblSUBMENU_04_01_SECT_01_03_VAL.Size = New System.Drawing.Size(80, 30)
        Me.lblSUBMENU_04_01_SECT_02_01.Bounds = New System.Drawing.Rectangle(10, 28, 70, 22)
        Me.filterSUBMENU_04_01_SECT_02_01.Bounds = New System.Drawing.Rectangle(85, 25, 120, 26)
        Me.lblSUBMENU_04_01_SECT_02_02.Bounds = New System.Drawing.Rectangle(210, 28, 70, 22)
        Me.filterSUBMENU_04_01_SECT_02_02.Bounds = New System.Drawing.Rectangle(285, 25, 120, 26)
        Me.lblSUBMENU_04_01_SECT_02_03.Bounds = New System.Drawing.Rectangle(10, 61, 70, 22)
        Me.filterSUBMENU_04_01_SECT_02_03.Bounds = New System.Drawing.Rectangle(85, 58, 120, 26)
        Me.lblSUBMENU_04_01_SECT_02_04.Bounds = New System.Drawing.Rectangle(210, 61, 70, 22)
        Me.filterSUBMENU_04_01_SECT_02_04.Bounds = New System.Drawing.Rectangle(285, 58, 120, 26)
        Me.panelSUBMENU_04_01_SECT_02_01.Bounds = New System.Drawing.Rectangle(10, 92, 190, 30)
        Me.panelSUBMENU_04_01_SECT_02_02.Bounds = New System.Drawing.Rectangle(210, 92, 195, 30)
        Me.lblSUBMENU_04_01_SECT_02_CMD_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSUBMENU_04_01_SECT_02_CMD_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_04_01_SECT_02_CMD_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_04_01_SECT_02_CMD_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSUBMENU_04_01_SECT_02_CMD_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_04_01_SECT_02_CMD_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.listSUBMENU_04_01_SECT_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listSUBMENU_04_01_SECT_03.FullRowSelect = True
        Me.listSUBMENU_04_01_SECT_03.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listSUBMENU_04_01_SECT_03.View = System.Windows.Forms.View.Details
        Me.listSUBMENU_04_01_SECT_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listSUBMENU_04_01_SECT_04.FullRowSelect = True
        Me.listSUBMENU_04_01_SECT_04.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listSUBMENU_04_01_SECT_04.View = System.Windows.Forms.View.Details
        '
        'SUBMENU_04_02: 2 colonne (funzione, comando) + descrizioni
        '
        Me.tblSUBMENU_04_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_04_02.ColumnCount = 2
        Me.lblSUBMENU_04_02_SECT_01.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_04_02_SECT_01_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_04_02_SECT_01_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_04_02_SECT_01_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_04_02.SetColumnSpan(Me.lblSUBMENU_04_02_SECT_01_01, 2)
        Me.lblSUBMENU_04_02_SECT_02.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_04_02_SECT_02_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_04_02_SECT_02_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_04_02_SECT_02_01.Size = New System.Drawing.Size(694, 52)
        Me.tblSUBMENU_04_02.SetColumnSpan(Me.lblSUBMENU_04_02_SECT_02_01, 2)
        Me.lblSUBMENU_04_02_SECT_03.Size = New System.Drawing.Size(694, 32)
        Me.tblSUBMENU_04_02.SetColumnSpan(Me.lblSUBMENU_04_02_SECT_03, 2)
        Me.lblSUBMENU_04_02_SECT_03_01.Size = New System.Drawing.Size(694, 32)
        Me.tblSUBMENU_04_02.SetColumnSpan(Me.lblSUBMENU_04_02_SECT_03_01, 2)
        Me.lblSUBMENU_04_02_SECT_03_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_04_02_SECT_03_02.Size = New System.Drawing.Size(694, 32)
        Me.tblSUBMENU_04_02.SetColumnSpan(Me.lblSUBMENU_04_02_SECT_03_02, 2)
        Me.lblSUBMENU_04_02_SECT_03_02.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'SUBMENU_05: titolo, menu a sinistra, comandi in basso, pagine (posizione (520, 90) a run time)
        '
        Me.pictSUBMENU_05.Bounds = New System.Drawing.Rectangle(30, 29, 32, 32)
        Me.pictSUBMENU_05.BackgroundImage = My.Resources.QUANOTIX_MPI_Arrow_SX
        Me.pictSUBMENU_05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05.Bounds = New System.Drawing.Rectangle(80, 27, 1100, 40)
        Me.lblSUBMENU_05.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_05_MENU.Bounds = New System.Drawing.Rectangle(40, 90, 446, 168)
        Me.tblSUBMENU_05_MENU.ColumnCount = 1
        Me.tblSUBMENU_05_MENU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_05_MENU.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_05_MENU_01.Size = New System.Drawing.Size(440, 50)
        Me.lblSUBMENU_05_MENU_02.Size = New System.Drawing.Size(440, 50)
        Me.lblSUBMENU_05_MENU_03.Size = New System.Drawing.Size(440, 50)
        Me.tblSUBMENU_05_COMANDI.Bounds = New System.Drawing.Rectangle(520, 640, 700, 40)
        Me.tblSUBMENU_05_COMANDI.ColumnCount = 5
        Me.tblSUBMENU_05_COMANDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_05_COMANDI.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_05_COMANDI.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_05_COMANDI_01.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_05_COMANDI_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_COMANDI_02.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_05_COMANDI_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_COMANDI_03.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_05_COMANDI_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_COMANDI_04.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_05_COMANDI_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_COMANDI_05.Size = New System.Drawing.Size(134, 40)
        Me.lblSUBMENU_05_COMANDI_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panelSUBMENU_05_01.Size = New System.Drawing.Size(700, 520)
        Me.panelSUBMENU_05_02.Size = New System.Drawing.Size(700, 520)
        Me.panelSUBMENU_05_03.Size = New System.Drawing.Size(700, 520)
        '
        'SUBMENU_05_01: 2 colonne (modalita, comando) + descrizione su 2 colonne
        '
        Me.tblSUBMENU_05_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_05_01.ColumnCount = 2
        Me.lblSUBMENU_05_01_SECT_01.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_05_01_SECT_01_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_05_01_SECT_01_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_01_SECT_01_INF.Size = New System.Drawing.Size(694, 70)
        Me.tblSUBMENU_05_01.SetColumnSpan(Me.lblSUBMENU_05_01_SECT_01_INF, 2)
        Me.lblSUBMENU_05_01_SECT_02.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_05_01_SECT_02_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_05_01_SECT_02_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_01_SECT_02_INF.Size = New System.Drawing.Size(694, 70)
        Me.tblSUBMENU_05_01.SetColumnSpan(Me.lblSUBMENU_05_01_SECT_02_INF, 2)
        Me.lblSUBMENU_05_01_SECT_03.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_05_01_SECT_03_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_05_01_SECT_03_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_01_SECT_03_INF.Size = New System.Drawing.Size(694, 70)
        Me.tblSUBMENU_05_01.SetColumnSpan(Me.lblSUBMENU_05_01_SECT_03_INF, 2)
        Me.lblSUBMENU_05_01_SECT_04.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_05_01_SECT_04_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_05_01_SECT_04_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_01_SECT_04_INF.Size = New System.Drawing.Size(694, 70)
        Me.tblSUBMENU_05_01.SetColumnSpan(Me.lblSUBMENU_05_01_SECT_04_INF, 2)
        Me.lblSUBMENU_05_01_SECT_05.Size = New System.Drawing.Size(540, 30)
        Me.lblSUBMENU_05_01_SECT_05_CMD.Size = New System.Drawing.Size(148, 30)
        Me.lblSUBMENU_05_01_SECT_05_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_01_SECT_05_INF.Size = New System.Drawing.Size(694, 70)
        Me.tblSUBMENU_05_01.SetColumnSpan(Me.lblSUBMENU_05_01_SECT_05_INF, 2)
        '
        'SUBMENU_05_02: split _01 orizzontale, _02 verticale (distanze a run time)
        '
        Me.splitSUBMENU_05_02_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSUBMENU_05_02_01.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splitSUBMENU_05_02_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_05_02_SECT_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_05_02_SECT_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_05_02_SECT_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listSUBMENU_05_02_SECT_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listSUBMENU_05_02_SECT_01.FullRowSelect = True
        Me.listSUBMENU_05_02_SECT_01.MultiSelect = False
        Me.listSUBMENU_05_02_SECT_01.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listSUBMENU_05_02_SECT_01.View = System.Windows.Forms.View.Details
        Me.tblSUBMENU_05_02_SECT_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_05_02_SECT_02.ColumnCount = 2
        Me.lblSUBMENU_05_02_SECT_02_01.Size = New System.Drawing.Size(150, 28)
        Me.panelSUBMENU_05_02_SECT_02_01.Size = New System.Drawing.Size(160, 28)
        Me.cmbSUBMENU_05_02_SECT_02_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_02_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblSUBMENU_05_02_SECT_02_02.Size = New System.Drawing.Size(150, 28)
        Me.panelSUBMENU_05_02_SECT_02_02.Size = New System.Drawing.Size(160, 28)
        Me.cmbSUBMENU_05_02_SECT_02_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_02_02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblSUBMENU_05_02_SECT_02_03.Size = New System.Drawing.Size(150, 28)
        Me.panelSUBMENU_05_02_SECT_02_03.Size = New System.Drawing.Size(160, 28)
        Me.cmbSUBMENU_05_02_SECT_02_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_02_03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblSUBMENU_05_02_SECT_02_04.Size = New System.Drawing.Size(150, 28)
        Me.panelSUBMENU_05_02_SECT_02_04.Size = New System.Drawing.Size(160, 28)
        Me.cmbSUBMENU_05_02_SECT_02_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_02_04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tblSUBMENU_05_02_SETC_03_DAY.Bounds = New System.Drawing.Rectangle(10, 25, 674, 32)
        Me.tblSUBMENU_05_02_SETC_03_DAY.ColumnCount = 8
        Me.tblSUBMENU_05_02_SETC_03_DAY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_02_SECT_03_DAY_01.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_02.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_03.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_04.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_05.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_06.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_07.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_02_SECT_03_DAY_08.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_02_SECT_03_DAY_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_05_02_SETC_03_EVE.Bounds = New System.Drawing.Rectangle(10, 62, 674, 275)
        Me.tblSUBMENU_05_02_SETC_03_EVE.ColumnCount = 5
        Me.lblSUBMENU_05_02_SECT_03_EVE_01.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_01.Text = "01"
        Me.panelSUBMENU_05_02_SECT_03_01.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_01.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_09.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_01.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_01.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_01.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_02.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_02.Text = "02"
        Me.panelSUBMENU_05_02_SECT_03_02.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_02.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_10.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_02.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_02.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_02.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_03.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_03.Text = "03"
        Me.panelSUBMENU_05_02_SECT_03_03.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_03.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_11.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_03.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_03.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_03.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_04.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_04.Text = "04"
        Me.panelSUBMENU_05_02_SECT_03_04.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_04.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_12.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_04.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_04.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_04.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_05.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_05.Text = "05"
        Me.panelSUBMENU_05_02_SECT_03_05.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_05.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_05.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_13.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_05.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_05.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_05.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_05.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_06.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_06.Text = "06"
        Me.panelSUBMENU_05_02_SECT_03_06.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_06.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_06.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_14.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_06.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_06.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_06.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_06.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_07.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_07.Text = "07"
        Me.panelSUBMENU_05_02_SECT_03_07.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_07.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_07.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_15.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_07.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_07.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_07.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_07.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_08.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_02_SECT_03_EVE_08.Text = "08"
        Me.panelSUBMENU_05_02_SECT_03_08.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_02_SECT_03_08.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_02_SECT_03_08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_02_SECT_03_08.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_02_SECT_03_16.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_02_SECT_03_08.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_02_SECT_03_08.LargeChange = 1
        Me.lblSUBMENU_05_02_SECT_03_TMR_08.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_02_SECT_03_CMD_08.Size = New System.Drawing.Size(30, 28)
        '
        'SUBMENU_05_03: split _01 orizzontale, _02 verticale (distanze a run time)
        '
        Me.splitSUBMENU_05_03_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSUBMENU_05_03_01.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splitSUBMENU_05_03_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_05_03_SECT_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_05_03_SECT_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbSUBMENU_05_03_SECT_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listSUBMENU_05_03_SECT_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listSUBMENU_05_03_SECT_01.FullRowSelect = True
        Me.listSUBMENU_05_03_SECT_01.MultiSelect = False
        Me.listSUBMENU_05_03_SECT_01.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listSUBMENU_05_03_SECT_01.View = System.Windows.Forms.View.Details
        Me.grbSUBMENU_05_03_SECT_02_ALBA.Bounds = New System.Drawing.Rectangle(8, 22, 170, 135)
        Me.pictSUBMENU_05_03_SECT_02_ALBA.Bounds = New System.Drawing.Rectangle(14, 26, 32, 32)
        Me.pictSUBMENU_05_03_SECT_02_ALBA.BackgroundImage = My.Resources.QUANOTIX_MPI_Sunrise
        Me.lblSUBMENU_05_03_SECT_02_ALBA_01.Bounds = New System.Drawing.Rectangle(60, 31, 100, 22)
        Me.cmbSUBMENU_05_03_SECT_02_ALBA.Bounds = New System.Drawing.Rectangle(10, 68, 150, 26)
        Me.cmbSUBMENU_05_03_SECT_02_ALBA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_02_ALBA.Items.AddRange(New Object() {"ATTIVAZIONE", "DISATTIVAZIONE"})
        Me.cmbSUBMENU_05_03_SECT_02_ALBA.Tag = 0
        Me.numSUBMENU_05_03_SECT_02_ALBA.Bounds = New System.Drawing.Rectangle(10, 100, 70, 26)
        Me.numSUBMENU_05_03_SECT_02_ALBA.Minimum = -120
        Me.numSUBMENU_05_03_SECT_02_ALBA.Maximum = 120
        Me.numSUBMENU_05_03_SECT_02_ALBA.Tag = 0
        Me.lblSUBMENU_05_03_SECT_02_ALBA_02.Bounds = New System.Drawing.Rectangle(85, 103, 60, 22)
        Me.lblSUBMENU_05_03_SECT_02_ALBA_02.Text = "min"
        Me.grbSUBMENU_05_03_SECT_02_TRAM.Bounds = New System.Drawing.Rectangle(184, 22, 170, 135)
        Me.pictSUBMENU_05_03_SECT_02_TRAM.Bounds = New System.Drawing.Rectangle(14, 26, 32, 32)
        Me.pictSUBMENU_05_03_SECT_02_TRAM.BackgroundImage = My.Resources.QUANOTIX_MPI_Sunset
        Me.lblSUBMENU_05_03_SECT_02_TRAM_01.Bounds = New System.Drawing.Rectangle(60, 31, 100, 22)
        Me.cmbSUBMENU_05_03_SECT_02_TRAM.Bounds = New System.Drawing.Rectangle(10, 68, 150, 26)
        Me.cmbSUBMENU_05_03_SECT_02_TRAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_02_TRAM.Items.AddRange(New Object() {"ATTIVAZIONE", "DISATTIVAZIONE"})
        Me.cmbSUBMENU_05_03_SECT_02_TRAM.Tag = 1
        Me.numSUBMENU_05_03_SECT_02_TRAM.Bounds = New System.Drawing.Rectangle(10, 100, 70, 26)
        Me.numSUBMENU_05_03_SECT_02_TRAM.Minimum = -120
        Me.numSUBMENU_05_03_SECT_02_TRAM.Maximum = 120
        Me.numSUBMENU_05_03_SECT_02_TRAM.Tag = 1
        Me.lblSUBMENU_05_03_SECT_02_TRAM_02.Bounds = New System.Drawing.Rectangle(85, 103, 60, 22)
        Me.lblSUBMENU_05_03_SECT_02_TRAM_02.Text = "min"
        Me.grbSUBMENU_05_03_SECT_02_LOCA.Bounds = New System.Drawing.Rectangle(360, 22, 182, 135)
        Me.pictSUBMENU_05_03_SECT_02_LOCA_01.Bounds = New System.Drawing.Rectangle(10, 21, 32, 32)
        Me.pictSUBMENU_05_03_SECT_02_LOCA_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Sunrise
        Me.lblSUBMENU_05_03_SECT_02_LOCA_01.Bounds = New System.Drawing.Rectangle(45, 27, 50, 22)
        Me.pictSUBMENU_05_03_SECT_02_LOCA_02.Bounds = New System.Drawing.Rectangle(95, 21, 32, 32)
        Me.pictSUBMENU_05_03_SECT_02_LOCA_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Sunset
        Me.lblSUBMENU_05_03_SECT_02_LOCA_02.Bounds = New System.Drawing.Rectangle(130, 27, 50, 22)
        Me.lblSUBMENU_05_03_SECT_02_LOCA_03.Bounds = New System.Drawing.Rectangle(10, 60, 75, 22)
        Me.numSUBMENU_05_03_SECT_02_LOCA_01.Bounds = New System.Drawing.Rectangle(90, 57, 85, 26)
        Me.lblSUBMENU_05_03_SECT_02_LOCA_04.Bounds = New System.Drawing.Rectangle(10, 88, 75, 22)
        Me.numSUBMENU_05_03_SECT_02_LOCA_02.Bounds = New System.Drawing.Rectangle(90, 85, 85, 26)
        Me.numSUBMENU_05_03_SECT_02_LOCA_01.DecimalPlaces = 4
        Me.numSUBMENU_05_03_SECT_02_LOCA_01.Minimum = -90
        Me.numSUBMENU_05_03_SECT_02_LOCA_01.Maximum = 90
        Me.numSUBMENU_05_03_SECT_02_LOCA_02.DecimalPlaces = 4
        Me.numSUBMENU_05_03_SECT_02_LOCA_02.Minimum = -180
        Me.numSUBMENU_05_03_SECT_02_LOCA_02.Maximum = 180
        Me.lblSUBMENU_05_03_SECT_02_LOCA_05.Bounds = New System.Drawing.Rectangle(10, 112, 165, 20)
        Me.lblSUBMENU_05_03_SECT_02_LOCA_05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_05_03_SETC_03_DAY.Bounds = New System.Drawing.Rectangle(10, 25, 674, 32)
        Me.tblSUBMENU_05_03_SETC_03_DAY.ColumnCount = 8
        Me.tblSUBMENU_05_03_SETC_03_DAY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_05_03_SECT_03_DAY_01.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_02.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_03.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_04.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_05.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_06.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_07.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_05_03_SECT_03_DAY_08.Size = New System.Drawing.Size(78, 28)
        Me.lblSUBMENU_05_03_SECT_03_DAY_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_05_03_SETC_03_EVE.Bounds = New System.Drawing.Rectangle(10, 62, 674, 275)
        Me.tblSUBMENU_05_03_SETC_03_EVE.ColumnCount = 5
        Me.lblSUBMENU_05_03_SECT_03_EVE_01.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_01.Text = "01"
        Me.panelSUBMENU_05_03_SECT_03_01.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_01.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_09.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_01.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_01.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_01.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_02.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_02.Text = "02"
        Me.panelSUBMENU_05_03_SECT_03_02.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_02.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_10.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_02.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_02.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_02.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_03.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_03.Text = "03"
        Me.panelSUBMENU_05_03_SECT_03_03.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_03.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_11.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_03.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_03.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_03.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_04.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_04.Text = "04"
        Me.panelSUBMENU_05_03_SECT_03_04.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_04.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_12.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_04.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_04.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_04.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_05.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_05.Text = "05"
        Me.panelSUBMENU_05_03_SECT_03_05.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_05.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_05.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_13.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_05.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_05.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_05.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_05.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_06.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_06.Text = "06"
        Me.panelSUBMENU_05_03_SECT_03_06.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_06.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_06.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_14.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_06.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_06.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_06.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_06.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_07.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_07.Text = "07"
        Me.panelSUBMENU_05_03_SECT_03_07.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_07.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_07.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_15.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_07.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_07.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_07.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_07.Size = New System.Drawing.Size(30, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_08.Size = New System.Drawing.Size(80, 28)
        Me.lblSUBMENU_05_03_SECT_03_EVE_08.Text = "08"
        Me.panelSUBMENU_05_03_SECT_03_08.Size = New System.Drawing.Size(150, 28)
        Me.cmbSUBMENU_05_03_SECT_03_08.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSUBMENU_05_03_SECT_03_08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSUBMENU_05_03_SECT_03_08.Items.AddRange(New Object() {"ABILITATO", "DISABILITATO"})
        Me.panelSUBMENU_05_03_SECT_03_16.Size = New System.Drawing.Size(290, 28)
        Me.hsbSUBMENU_05_03_SECT_03_08.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hsbSUBMENU_05_03_SECT_03_08.LargeChange = 1
        Me.lblSUBMENU_05_03_SECT_03_TMR_08.Size = New System.Drawing.Size(90, 28)
        Me.lblSUBMENU_05_03_SECT_03_CMD_08.Size = New System.Drawing.Size(30, 28)
        '
        'SUBMENU_06: titolo, pagine (posizione (520, 90) a run time)
        '
        Me.pictSUBMENU_06.Bounds = New System.Drawing.Rectangle(30, 29, 32, 32)
        Me.pictSUBMENU_06.BackgroundImage = My.Resources.QUANOTIX_MPI_Arrow_SX
        Me.pictSUBMENU_06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_06.Bounds = New System.Drawing.Rectangle(80, 27, 1100, 40)
        Me.lblSUBMENU_06.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold)
        Me.panelSUBMENU_06_01.Size = New System.Drawing.Size(700, 520)
        '
        'SUBMENU_06_01: contatti e collegamenti
        '
        Me.lblSUBMENU_06_01_01.Bounds = New System.Drawing.Rectangle(0, 0, 700, 28)
        Me.lblSUBMENU_06_01_02.Bounds = New System.Drawing.Rectangle(0, 32, 700, 28)
        Me.lblSUBMENU_06_01_03.Bounds = New System.Drawing.Rectangle(0, 62, 700, 28)
        Me.lblSUBMENU_06_01_05.Bounds = New System.Drawing.Rectangle(0, 110, 700, 28)
        Me.lblSUBMENU_06_01_07.Bounds = New System.Drawing.Rectangle(0, 140, 700, 28)
        Me.lblSUBMENU_06_01_08_CMD.Bounds = New System.Drawing.Rectangle(0, 185, 700, 28)
        Me.lblSUBMENU_06_01_08_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_06_01_08_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_06_01_09_CMD.Bounds = New System.Drawing.Rectangle(0, 215, 700, 28)
        Me.lblSUBMENU_06_01_09_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_06_01_09_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.pictSUBMENU_06_01.Bounds = New System.Drawing.Rectangle(0, 270, 48, 48)
        Me.pictSUBMENU_06_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Link_FACEBOOK
        Me.pictSUBMENU_06_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictSUBMENU_06_02.Bounds = New System.Drawing.Rectangle(70, 270, 48, 48)
        Me.pictSUBMENU_06_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Link_LINKEDIN
        Me.pictSUBMENU_06_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictSUBMENU_06_03.Bounds = New System.Drawing.Rectangle(140, 270, 48, 48)
        Me.pictSUBMENU_06_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Link_RULES
        Me.pictSUBMENU_06_03.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'SUBMENU_XX_PININS: il PIN si digita sul form (KeyPreview)
        '
        Me.panelSUBMENU_XX_PININS.Size = New System.Drawing.Size(480, 250)
        Me.panelSUBMENU_XX_PININS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PININS_TITLE.Bounds = New System.Drawing.Rectangle(20, 15, 440, 35)
        Me.lblSUBMENU_XX_PININS_TITLE.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PININS_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PININS_CODE_01.Bounds = New System.Drawing.Rectangle(120, 60, 50, 50)
        Me.lblSUBMENU_XX_PININS_CODE_01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PININS_CODE_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PININS_CODE_02.Bounds = New System.Drawing.Rectangle(182, 60, 50, 50)
        Me.lblSUBMENU_XX_PININS_CODE_02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PININS_CODE_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PININS_CODE_03.Bounds = New System.Drawing.Rectangle(244, 60, 50, 50)
        Me.lblSUBMENU_XX_PININS_CODE_03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PININS_CODE_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PININS_CODE_04.Bounds = New System.Drawing.Rectangle(306, 60, 50, 50)
        Me.lblSUBMENU_XX_PININS_CODE_04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PININS_CODE_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PININS_REPORT.Bounds = New System.Drawing.Rectangle(20, 120, 440, 55)
        Me.lblSUBMENU_XX_PININS_REPORT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PININS_CMD.Bounds = New System.Drawing.Rectangle(20, 190, 440, 40)
        Me.tblSUBMENU_XX_PININS_CMD.ColumnCount = 2
        Me.tblSUBMENU_XX_PININS_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PININS_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_XX_PININS_CMD.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_XX_PININS_CMD_01.Size = New System.Drawing.Size(214, 40)
        Me.lblSUBMENU_XX_PININS_CMD_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PININS_CMD_02.Size = New System.Drawing.Size(214, 40)
        Me.lblSUBMENU_XX_PININS_CMD_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SUBMENU_XX_PINFOR
        '
        Me.panelSUBMENU_XX_PINFOR.Size = New System.Drawing.Size(600, 300)
        Me.panelSUBMENU_XX_PINFOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PINFOR_TITLE.Bounds = New System.Drawing.Rectangle(20, 15, 560, 35)
        Me.lblSUBMENU_XX_PINFOR_TITLE.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINFOR_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINFOR_SUBTITLE.Bounds = New System.Drawing.Rectangle(20, 55, 560, 25)
        Me.lblSUBMENU_XX_PINFOR_SUBTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINFOR_INFO.Bounds = New System.Drawing.Rectangle(20, 85, 560, 150)
        Me.tblSUBMENU_XX_PINFOR_INFO.ColumnCount = 3
        Me.lblSUBMENU_XX_PINFOR_OPT1_TITLE.Size = New System.Drawing.Size(100, 70)
        Me.lblSUBMENU_XX_PINFOR_OPT1_INFO.Size = New System.Drawing.Size(332, 70)
        Me.lblSUBMENU_XX_PINFOR_OPT1_CMD.Size = New System.Drawing.Size(110, 70)
        Me.lblSUBMENU_XX_PINFOR_OPT1_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_XX_PINFOR_OPT1_CMD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINFOR_OPT2_TITLE.Size = New System.Drawing.Size(100, 70)
        Me.lblSUBMENU_XX_PINFOR_OPT2_INFO.Size = New System.Drawing.Size(332, 70)
        Me.lblSUBMENU_XX_PINFOR_OPT2_CMD.Size = New System.Drawing.Size(110, 70)
        Me.lblSUBMENU_XX_PINFOR_OPT2_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSUBMENU_XX_PINFOR_OPT2_CMD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINFOR_CMD.Bounds = New System.Drawing.Rectangle(20, 245, 560, 40)
        Me.tblSUBMENU_XX_PINFOR_CMD.ColumnCount = 1
        Me.tblSUBMENU_XX_PINFOR_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINFOR_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_XX_PINFOR_CMD.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_XX_PINFOR_CANC_CMD.Size = New System.Drawing.Size(554, 40)
        Me.lblSUBMENU_XX_PINFOR_CANC_CMD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SUBMENU_XX_PINSBL: il codice di sblocco si digita sul form (KeyPreview)
        '
        Me.panelSUBMENU_XX_PINSBL.Size = New System.Drawing.Size(600, 300)
        Me.panelSUBMENU_XX_PINSBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PINSBL_TITLE.Bounds = New System.Drawing.Rectangle(20, 15, 560, 35)
        Me.lblSUBMENU_XX_PINSBL_TITLE.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINSBL_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINSBL_INFO.Bounds = New System.Drawing.Rectangle(20, 60, 560, 170)
        Me.tblSUBMENU_XX_PINSBL_INFO.ColumnCount = 1
        Me.grbSUBMENU_XX_PINSBL_CTRL.Size = New System.Drawing.Size(554, 78)
        Me.tblSUBMENU_XX_PINSBL_CTRL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_XX_PINSBL_CTRL.ColumnCount = 8
        Me.tblSUBMENU_XX_PINSBL_CTRL.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINSBL_CTRL_01.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_02.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_03.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_04.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_05.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_06.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_07.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CTRL_08.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_CTRL_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.grbSUBMENU_XX_PINSBL_SBLK.Size = New System.Drawing.Size(554, 78)
        Me.tblSUBMENU_XX_PINSBL_SBLK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblSUBMENU_XX_PINSBL_SBLK.ColumnCount = 8
        Me.tblSUBMENU_XX_PINSBL_SBLK.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINSBL_SBLK_01.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_02.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_03.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_04.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_05.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_06.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_07.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_SBLK_08.Size = New System.Drawing.Size(62, 40)
        Me.lblSUBMENU_XX_PINSBL_SBLK_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINSBL_CMD.Bounds = New System.Drawing.Rectangle(20, 245, 560, 40)
        Me.tblSUBMENU_XX_PINSBL_CMD.ColumnCount = 2
        Me.tblSUBMENU_XX_PINSBL_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINSBL_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_XX_PINSBL_CMD.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_XX_PINSBL_CMD_01.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINSBL_CMD_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINSBL_CMD_02.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINSBL_CMD_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SUBMENU_XX_PINMOD: Tag 0..3 = posizione della cifra
        '
        Me.panelSUBMENU_XX_PINMOD.Size = New System.Drawing.Size(600, 400)
        Me.panelSUBMENU_XX_PINMOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PINMOD_TITLE.Bounds = New System.Drawing.Rectangle(20, 15, 560, 35)
        Me.lblSUBMENU_XX_PINMOD_TITLE.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINMOD_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINMOD_SUBTITLE.Bounds = New System.Drawing.Rectangle(20, 55, 560, 25)
        Me.lblSUBMENU_XX_PINMOD_SUBTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINMOD_INFO.Bounds = New System.Drawing.Rectangle(20, 85, 560, 240)
        Me.tblSUBMENU_XX_PINMOD_INFO.ColumnCount = 1
        Me.grbSUBMENU_XX_PINMOD_CTRL_01.Size = New System.Drawing.Size(554, 74)
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_01.Bounds = New System.Drawing.Rectangle(180, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_01.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_01.Tag = 0
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_02.Bounds = New System.Drawing.Rectangle(230, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_02.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_02.Tag = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_03.Bounds = New System.Drawing.Rectangle(280, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_03.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_03.Tag = 2
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_04.Bounds = New System.Drawing.Rectangle(330, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_04.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_01_04.Tag = 3
        Me.pictSUBMENU_XX_PINMOD_CTRL_01.Bounds = New System.Drawing.Rectangle(390, 31, 24, 24)
        Me.pictSUBMENU_XX_PINMOD_CTRL_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grbSUBMENU_XX_PINMOD_CTRL_02.Size = New System.Drawing.Size(554, 74)
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_01.Bounds = New System.Drawing.Rectangle(180, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_01.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_01.Tag = 0
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_02.Bounds = New System.Drawing.Rectangle(230, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_02.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_02.Tag = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_03.Bounds = New System.Drawing.Rectangle(280, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_03.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_03.Tag = 2
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_04.Bounds = New System.Drawing.Rectangle(330, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_04.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_02_04.Tag = 3
        Me.pictSUBMENU_XX_PINMOD_CTRL_02.Bounds = New System.Drawing.Rectangle(390, 31, 24, 24)
        Me.pictSUBMENU_XX_PINMOD_CTRL_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grbSUBMENU_XX_PINMOD_CTRL_03.Size = New System.Drawing.Size(554, 74)
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_01.Bounds = New System.Drawing.Rectangle(180, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_01.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_01.Tag = 0
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_02.Bounds = New System.Drawing.Rectangle(230, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_02.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_02.Tag = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_03.Bounds = New System.Drawing.Rectangle(280, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_03.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_03.Tag = 2
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_04.Bounds = New System.Drawing.Rectangle(330, 30, 40, 26)
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_04.MaxLength = 1
        Me.txtSUBMENU_XX_PINMOD_CTRL_03_04.Tag = 3
        Me.pictSUBMENU_XX_PINMOD_CTRL_03.Bounds = New System.Drawing.Rectangle(390, 31, 24, 24)
        Me.pictSUBMENU_XX_PINMOD_CTRL_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINMOD_CMD.Bounds = New System.Drawing.Rectangle(20, 345, 560, 40)
        Me.tblSUBMENU_XX_PINMOD_CMD.ColumnCount = 2
        Me.tblSUBMENU_XX_PINMOD_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINMOD_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_XX_PINMOD_CMD.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_XX_PINMOD_CMD_01.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINMOD_CMD_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINMOD_CMD_02.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINMOD_CMD_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SUBMENU_XX_PINENA: Tag 0..3 = posizione della cifra
        '
        Me.panelSUBMENU_XX_PINENA.Size = New System.Drawing.Size(600, 320)
        Me.panelSUBMENU_XX_PINENA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PINENA_TITLE.Bounds = New System.Drawing.Rectangle(20, 15, 560, 35)
        Me.lblSUBMENU_XX_PINENA_TITLE.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINENA_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINENA_SUBTITLE.Bounds = New System.Drawing.Rectangle(20, 55, 560, 25)
        Me.lblSUBMENU_XX_PINENA_SUBTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINENA_INFO.Bounds = New System.Drawing.Rectangle(20, 85, 560, 160)
        Me.tblSUBMENU_XX_PINENA_INFO.ColumnCount = 1
        Me.grbSUBMENU_XX_PINENA_CTRL_01.Size = New System.Drawing.Size(554, 74)
        Me.txtSUBMENU_XX_PINENA_CTRL_01_01.Bounds = New System.Drawing.Rectangle(180, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_01_01.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_01_01.Tag = 0
        Me.txtSUBMENU_XX_PINENA_CTRL_01_02.Bounds = New System.Drawing.Rectangle(230, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_01_02.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_01_02.Tag = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_01_03.Bounds = New System.Drawing.Rectangle(280, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_01_03.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_01_03.Tag = 2
        Me.txtSUBMENU_XX_PINENA_CTRL_01_04.Bounds = New System.Drawing.Rectangle(330, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_01_04.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_01_04.Tag = 3
        Me.pictSUBMENU_XX_PINENA_CTRL_01.Bounds = New System.Drawing.Rectangle(390, 31, 24, 24)
        Me.pictSUBMENU_XX_PINENA_CTRL_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grbSUBMENU_XX_PINENA_CTRL_02.Size = New System.Drawing.Size(554, 74)
        Me.txtSUBMENU_XX_PINENA_CTRL_02_01.Bounds = New System.Drawing.Rectangle(180, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_02_01.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_02_01.Tag = 0
        Me.txtSUBMENU_XX_PINENA_CTRL_02_02.Bounds = New System.Drawing.Rectangle(230, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_02_02.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_02_02.Tag = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_02_03.Bounds = New System.Drawing.Rectangle(280, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_02_03.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_02_03.Tag = 2
        Me.txtSUBMENU_XX_PINENA_CTRL_02_04.Bounds = New System.Drawing.Rectangle(330, 30, 40, 26)
        Me.txtSUBMENU_XX_PINENA_CTRL_02_04.MaxLength = 1
        Me.txtSUBMENU_XX_PINENA_CTRL_02_04.Tag = 3
        Me.pictSUBMENU_XX_PINENA_CTRL_02.Bounds = New System.Drawing.Rectangle(390, 31, 24, 24)
        Me.pictSUBMENU_XX_PINENA_CTRL_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINENA_CMD.Bounds = New System.Drawing.Rectangle(20, 265, 560, 40)
        Me.tblSUBMENU_XX_PINENA_CMD.ColumnCount = 2
        Me.tblSUBMENU_XX_PINENA_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINENA_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_XX_PINENA_CMD.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_XX_PINENA_CMD_01.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINENA_CMD_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINENA_CMD_02.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINENA_CMD_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SUBMENU_XX_PINDIS: Tag 0..3 = posizione della cifra
        '
        Me.panelSUBMENU_XX_PINDIS.Size = New System.Drawing.Size(600, 240)
        Me.panelSUBMENU_XX_PINDIS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSUBMENU_XX_PINDIS_TITLE.Bounds = New System.Drawing.Rectangle(20, 15, 560, 35)
        Me.lblSUBMENU_XX_PINDIS_TITLE.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSUBMENU_XX_PINDIS_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINDIS_SUBTITLE.Bounds = New System.Drawing.Rectangle(20, 55, 560, 25)
        Me.lblSUBMENU_XX_PINDIS_SUBTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblSUBMENU_XX_PINDIS_INFO.Bounds = New System.Drawing.Rectangle(20, 85, 560, 80)
        Me.tblSUBMENU_XX_PINDIS_INFO.ColumnCount = 1
        Me.grbSUBMENU_XX_PINDIS_CTRL_01.Size = New System.Drawing.Size(554, 74)
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_01.Bounds = New System.Drawing.Rectangle(180, 30, 40, 26)
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_01.MaxLength = 1
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_01.Tag = 0
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_02.Bounds = New System.Drawing.Rectangle(230, 30, 40, 26)
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_02.MaxLength = 1
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_02.Tag = 1
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_03.Bounds = New System.Drawing.Rectangle(280, 30, 40, 26)
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_03.MaxLength = 1
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_03.Tag = 2
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_04.Bounds = New System.Drawing.Rectangle(330, 30, 40, 26)
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_04.MaxLength = 1
        Me.txtSUBMENU_XX_PINDIS_CTRL_01_04.Tag = 3
        Me.pictSUBMENU_XX_PINDIS_CTRL_01.Bounds = New System.Drawing.Rectangle(390, 31, 24, 24)
        Me.pictSUBMENU_XX_PINDIS_CTRL_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINDIS_CMD.Bounds = New System.Drawing.Rectangle(20, 185, 560, 40)
        Me.tblSUBMENU_XX_PINDIS_CMD.ColumnCount = 2
        Me.tblSUBMENU_XX_PINDIS_CMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tblSUBMENU_XX_PINDIS_CMD.Font = New System.Drawing.Font("Calibri", 12!, System.Drawing.FontStyle.Bold)
        Me.tblSUBMENU_XX_PINDIS_CMD.ForeColor = System.Drawing.Color.DarkGray
        Me.lblSUBMENU_XX_PINDIS_CMD_01.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINDIS_CMD_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSUBMENU_XX_PINDIS_CMD_02.Size = New System.Drawing.Size(274, 40)
        Me.lblSUBMENU_XX_PINDIS_CMD_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vbPrincipale: finestra di dimensione fissa
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 756)
        Me.Controls.Add(Me.splitPrincipale)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "vbPrincipale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen

    End Sub


    Friend WithEvents timerSERVICE As Timer
    Friend WithEvents timerFADE As Timer
    Friend WithEvents tblINFO As TableLayoutPanel
    Friend WithEvents lblINFO_Port As Label
    Friend WithEvents lblINFO_Time As Label
    Friend WithEvents lblINFO_Version As Label
    Friend WithEvents lblINFO_Status As Label
    Friend WithEvents timerCICLO As Timer
    Friend WithEvents pictFLAG_ITA As PictureBox
    Friend WithEvents pictFLAG_OLA As PictureBox
    Friend WithEvents pictFLAG_SPA As PictureBox
    Friend WithEvents pictFLAG_DEU As PictureBox
    Friend WithEvents pictFLAG_ENG As PictureBox
    Friend WithEvents pictFLAG_FRA As PictureBox
    Friend WithEvents tooltipPrincipale As ToolTip
    Friend WithEvents windowIMPORTA As OpenFileDialog
    Friend WithEvents windowESPORTA As SaveFileDialog
    Friend WithEvents timerREFRESH As Timer
    Friend WithEvents panelMENU As Panel_DblBuffered
    Friend WithEvents tblMENU As TableLayoutPanel_DblBuffered
    Friend WithEvents pictMENU_01 As PictureBox
    Friend WithEvents pictMENU_06 As PictureBox
    Friend WithEvents pictMENU_05 As PictureBox
    Friend WithEvents pictMENU_04 As PictureBox
    Friend WithEvents pictMENU_03 As PictureBox
    Friend WithEvents pictMENU_02 As PictureBox
    Friend WithEvents lblMENU_01 As Label_DblBuffered
    Friend WithEvents lblMENU_06 As Label_DblBuffered
    Friend WithEvents lblMENU_05 As Label_DblBuffered
    Friend WithEvents lblMENU_04 As Label_DblBuffered
    Friend WithEvents lblMENU_03 As Label_DblBuffered
    Friend WithEvents lblMENU_02 As Label_DblBuffered
    Friend WithEvents panelSUBMENU_02 As Panel_DblBuffered
    Friend WithEvents lblSUBMENU_02 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_02 As PictureBox
    Friend WithEvents panelSUBMENU_06 As Panel_DblBuffered
    Friend WithEvents lblSUBMENU_06 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_06 As PictureBox
    Friend WithEvents panelSUBMENU_05 As Panel_DblBuffered
    Friend WithEvents lblSUBMENU_05 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_05 As PictureBox
    Friend WithEvents panelSUBMENU_04 As Panel_DblBuffered
    Friend WithEvents lblSUBMENU_04 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_04 As PictureBox
    Friend WithEvents panelSUBMENU_03 As Panel_DblBuffered
    Friend WithEvents lblSUBMENU_03 As Label_DblBuffered
    Friend WithEvents pictSUBMENU_03 As PictureBox
    Friend WithEvents panelSUBMENU_01 As Panel_DblBuffered
    Friend WithEvents tblSUBMENU_01_COMANDI As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_01_COMANDI_02 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_COMANDI_01 As Label_DblBuffered
    Friend WithEvents tblSUBMENU_01_MENU As TableLayoutPanel_DblBuffered
    Friend WithEvents lblSUBMENU_01_MENU_04 As Label_DblBuffered
    Friend WithEvents lblSUBMENU_01_MENU_03 As Label_DblBuffered
End Class
