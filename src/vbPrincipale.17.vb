' Clears, sizes and unlocks an eight-row editing grid inside grbSUBMENU_05_02_SECT_03, where each
' row pairs a combo box, a horizontal scroll bar, a TMR value label and a CMD label.
' INTERFACE_Cancellazione_SUBMENU_05_02_SECT_03 wipes and locks every row and sets the scroll bar
' range from Giorno. INTERFACE_Modifica_SUBMENU_05_02_SECT_03 then unlocks rows through
' INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03. Rows unlock in order, stopping at the first row
' whose combo box has no selection. The clearing step is the only one that turns controls off, so
' the grid returns to a fully locked state only when that step runs again. Both entry points wrap
' their work in SuspendLayout/ResumeLayout, so the group box is laid out once at the end.
Imports CyraTix.vbLabelControl

Imports System
Imports System.Resources
Imports System.IO.Ports
Imports System.IO.File
Imports System.Management

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    '*** SubMenù 5.2 : Dettaglio T.I.S.C. Giorni Martedì/Mercoledì/Giovedi/Venerdì/Sabato/Domenica/Festivo
    ''' <summary>
    ''' Resets all eight rows to empty and disabled, and picks the range each scroll bar will edit
    ''' from Giorno. Bit 6 of ctrlSYSTEM stays set for the whole reset, because setting
    ''' SelectedIndex and Value below raises the controls' change events. Any handler that checks
    ''' that bit will ignore these programmatic changes.
    ''' </summary>
    Public Sub INTERFACE_Cancellazione_SUBMENU_05_02_SECT_03(ByVal InModifica As Boolean, ByVal Giorno As Integer)

        ' Sospendo la gestione del Layout
        grbSUBMENU_05_02_SECT_03.SuspendLayout()

        ' Inibisco gestione degli eventi
        ctrlSYSTEM.Set(6, True)

        ' Pulisco gia' gli oggetti indicatori visuali della programmazione
        lblSUBMENU_05_02_SECT_03_EVE_01.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_02.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_03.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_04.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_05.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_06.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_07.ForeColor = Color.Silver
        lblSUBMENU_05_02_SECT_03_EVE_08.ForeColor = Color.Silver

        ' Disabilito tutti i controlli
        cmbSUBMENU_05_02_SECT_03_01.Enabled = False
        cmbSUBMENU_05_02_SECT_03_02.Enabled = False
        cmbSUBMENU_05_02_SECT_03_03.Enabled = False
        cmbSUBMENU_05_02_SECT_03_04.Enabled = False
        cmbSUBMENU_05_02_SECT_03_05.Enabled = False
        cmbSUBMENU_05_02_SECT_03_06.Enabled = False
        cmbSUBMENU_05_02_SECT_03_07.Enabled = False
        cmbSUBMENU_05_02_SECT_03_08.Enabled = False
        hsbSUBMENU_05_02_SECT_03_01.Enabled = False
        hsbSUBMENU_05_02_SECT_03_02.Enabled = False
        hsbSUBMENU_05_02_SECT_03_03.Enabled = False
        hsbSUBMENU_05_02_SECT_03_04.Enabled = False
        hsbSUBMENU_05_02_SECT_03_05.Enabled = False
        hsbSUBMENU_05_02_SECT_03_06.Enabled = False
        hsbSUBMENU_05_02_SECT_03_07.Enabled = False
        hsbSUBMENU_05_02_SECT_03_08.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_01.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_02.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_03.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_04.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_05.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_06.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_07.Enabled = False
        lblSUBMENU_05_02_SECT_03_TMR_08.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_01.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_02.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_03.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_04.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_05.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_06.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_07.Enabled = False
        lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = False
        ' The CMD labels are both disabled and hidden. The enabling routine in this file sets only
        ' Enabled and never Visible, so it does not bring them back into view.
        lblSUBMENU_05_02_SECT_03_CMD_01.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_02.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_03.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_04.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_05.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_06.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_07.Visible = False
        lblSUBMENU_05_02_SECT_03_CMD_08.Visible = False
        ' Pulisco gia' gli oggetti indicatori visuali della programmazione
        cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = -1
        ' With every combo back at -1, the enabling chain stops at row 1, so a later call to
        ' INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03 enables only CMD_01 until row 1 gets a
        ' selection.
        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = -1
        cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = -1
        cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = -1
        cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = -1
        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = -1
        cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = -1
        cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = -1
        ' Value is set to 0 before the branch below changes Maximum. Because 0 lies inside both
        ' ranges, lowering Maximum (for example from 1439 to 364) can never conflict with the
        ' scroll bar's current Value.
        hsbSUBMENU_05_02_SECT_03_01.Value = 0
        hsbSUBMENU_05_02_SECT_03_02.Value = 0
        hsbSUBMENU_05_02_SECT_03_03.Value = 0
        hsbSUBMENU_05_02_SECT_03_04.Value = 0
        hsbSUBMENU_05_02_SECT_03_05.Value = 0
        hsbSUBMENU_05_02_SECT_03_06.Value = 0
        hsbSUBMENU_05_02_SECT_03_07.Value = 0
        hsbSUBMENU_05_02_SECT_03_08.Value = 0

        ' Giorno picks the unit edited in every row: values below 8, including negatives, give
        ' minutes of the day, and 8 or more give days of the year. Each TMR label's Tag holds the
        ' number behind its Text.
        If Giorno < 8 Then
            lblSUBMENU_05_02_SECT_03_TMR_01.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_01.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_02.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_02.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_03.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_03.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_04.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_04.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_05.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_05.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_06.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_06.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_07.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_07.Tag = 0
            lblSUBMENU_05_02_SECT_03_TMR_08.Text = "00 : 00"
            lblSUBMENU_05_02_SECT_03_TMR_08.Tag = 0
            ' 1439 = 24 × 60 − 1, so Value 0..1439 gives one position per minute from 00:00 to
            ' 23:59, which matches the "00 : 00" start and Tag 0 above.
            hsbSUBMENU_05_02_SECT_03_01.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_02.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_03.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_04.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_05.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_06.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_07.Maximum = 1439
            hsbSUBMENU_05_02_SECT_03_08.Maximum = 1439
        Else
            ' INTERFACE_CaricaStringa(151) supplies the text shown after the day number. The "01 "
            ' prefix matches Tag = 1, while the scroll bar Value stays 0, so in this branch the
            ' label counts from 1 and the bar counts from 0.
            lblSUBMENU_05_02_SECT_03_TMR_01.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_01.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_02.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_02.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_03.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_03.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_04.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_04.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_05.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_05.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_06.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_06.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_07.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_07.Tag = 1
            lblSUBMENU_05_02_SECT_03_TMR_08.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_02_SECT_03_TMR_08.Tag = 1
            ' DayOfYear of 31 December is the length of My_Year, so Maximum is 365 − 1 = 364 in a
            ' common year and 366 − 1 = 365 in a leap year. That gives the 0-based bar one
            ' position per day. The same expression is recomputed for each of the eight bars and
            ' yields the same number each time.
            hsbSUBMENU_05_02_SECT_03_01.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_02.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_03.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_04.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_05.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_06.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_07.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
            hsbSUBMENU_05_02_SECT_03_08.Maximum = New Date(My_Year, 12, 31).DayOfYear - 1
        End If
        ' Command text is cleared after the Giorno branch in both cases, still while bit 6 of
        ' ctrlSYSTEM is set, so the whole reset completes before event handling is restored.
        lblSUBMENU_05_02_SECT_03_CMD_01.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_02.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_03.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_04.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_05.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_06.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_07.Text = ""
        lblSUBMENU_05_02_SECT_03_CMD_08.Text = ""
        ' Ripristino la gestione degli eventi
        ctrlSYSTEM.Set(6, False)

        ' Ripristino il Layout
        grbSUBMENU_05_02_SECT_03.ResumeLayout()

    End Sub
    ''' <summary>
    ''' Unlike the clearing routine, this does not set bit 6 of ctrlSYSTEM. The enabling step
    ''' changes only Enabled and never SelectedIndex or Value, so it raises none of the value-change
    ''' events that bit is used to mute.
    ''' </summary>
    Public Sub INTERFACE_Modifica_SUBMENU_05_02_SECT_03()

        ' Sospendo la gestione del Layout
        grbSUBMENU_05_02_SECT_03.SuspendLayout()

        '**************************************
        ' Riabilito controlli
        '**************************************
        INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03()

        ' Ripristino il Layout
        grbSUBMENU_05_02_SECT_03.ResumeLayout()

    End Sub
    ''' <summary>
    ''' Works as a chain: row n's combo, scroll bar and TMR label are enabled only when its combo
    ''' and every earlier row's combo have a selection, and each such row also enables the next
    ''' row's CMD label. For example, with rows 1–3 selected and row 4 empty, rows 1–3 become fully
    ''' enabled along with CMD_01 to CMD_04. Row 4's combo stays disabled, and any selection in row
    ''' 5 is ignored. Nothing here sets Enabled to False, so rows unlocked earlier stay unlocked
    ''' until the clearing routine runs.
    ''' </summary>
    Public Sub INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03()

        ' CMD_01 is enabled whatever the selections are, so even an empty grid offers its first
        ' command label.
        lblSUBMENU_05_02_SECT_03_CMD_01.Enabled = True
        If cmbSUBMENU_05_02_SECT_03_01.SelectedIndex <> -1 Then
            cmbSUBMENU_05_02_SECT_03_01.Enabled = True
            hsbSUBMENU_05_02_SECT_03_01.Enabled = True
            lblSUBMENU_05_02_SECT_03_TMR_01.Enabled = True
            lblSUBMENU_05_02_SECT_03_CMD_01.Enabled = True
            lblSUBMENU_05_02_SECT_03_CMD_02.Enabled = True
            ' Each nested level repeats the same pattern one row down. The nesting itself is what
            ' forces rows to be filled in order, since an inner check is reached only when every
            ' outer combo has a selection.
            If cmbSUBMENU_05_02_SECT_03_02.SelectedIndex <> -1 Then
                cmbSUBMENU_05_02_SECT_03_02.Enabled = True
                hsbSUBMENU_05_02_SECT_03_02.Enabled = True
                lblSUBMENU_05_02_SECT_03_TMR_02.Enabled = True
                lblSUBMENU_05_02_SECT_03_CMD_02.Enabled = True
                lblSUBMENU_05_02_SECT_03_CMD_03.Enabled = True
                If cmbSUBMENU_05_02_SECT_03_03.SelectedIndex <> -1 Then
                    cmbSUBMENU_05_02_SECT_03_03.Enabled = True
                    hsbSUBMENU_05_02_SECT_03_03.Enabled = True
                    lblSUBMENU_05_02_SECT_03_TMR_03.Enabled = True
                    lblSUBMENU_05_02_SECT_03_CMD_03.Enabled = True
                    lblSUBMENU_05_02_SECT_03_CMD_04.Enabled = True
                    If cmbSUBMENU_05_02_SECT_03_04.SelectedIndex <> -1 Then
                        cmbSUBMENU_05_02_SECT_03_04.Enabled = True
                        hsbSUBMENU_05_02_SECT_03_04.Enabled = True
                        lblSUBMENU_05_02_SECT_03_TMR_04.Enabled = True
                        lblSUBMENU_05_02_SECT_03_CMD_04.Enabled = True
                        lblSUBMENU_05_02_SECT_03_CMD_05.Enabled = True
                        If cmbSUBMENU_05_02_SECT_03_05.SelectedIndex <> -1 Then
                            cmbSUBMENU_05_02_SECT_03_05.Enabled = True
                            hsbSUBMENU_05_02_SECT_03_05.Enabled = True
                            lblSUBMENU_05_02_SECT_03_TMR_05.Enabled = True
                            lblSUBMENU_05_02_SECT_03_CMD_05.Enabled = True
                            lblSUBMENU_05_02_SECT_03_CMD_06.Enabled = True
                            If cmbSUBMENU_05_02_SECT_03_06.SelectedIndex <> -1 Then
                                cmbSUBMENU_05_02_SECT_03_06.Enabled = True
                                hsbSUBMENU_05_02_SECT_03_06.Enabled = True
                                lblSUBMENU_05_02_SECT_03_TMR_06.Enabled = True
                                lblSUBMENU_05_02_SECT_03_CMD_06.Enabled = True
                                lblSUBMENU_05_02_SECT_03_CMD_07.Enabled = True
                                If cmbSUBMENU_05_02_SECT_03_07.SelectedIndex <> -1 Then
                                    cmbSUBMENU_05_02_SECT_03_07.Enabled = True
                                    hsbSUBMENU_05_02_SECT_03_07.Enabled = True
                                    lblSUBMENU_05_02_SECT_03_TMR_07.Enabled = True
                                    lblSUBMENU_05_02_SECT_03_CMD_07.Enabled = True
                                    lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = True
                                    ' Row 8 is the last row and has no following CMD label to
                                    ' open, so its block enables only its own controls.
                                    If cmbSUBMENU_05_02_SECT_03_08.SelectedIndex <> -1 Then
                                        cmbSUBMENU_05_02_SECT_03_08.Enabled = True
                                        hsbSUBMENU_05_02_SECT_03_08.Enabled = True
                                        lblSUBMENU_05_02_SECT_03_TMR_08.Enabled = True
                                        lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

End Class
