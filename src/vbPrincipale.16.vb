' Drives the fifth submenu of the main form, which has two pages. The configuration page keeps
' five options in the low four bits of byte 4 of the configuration buffer. The user programming
' page has a virtual list of user records, four output channel combos and a day selector. Option
' clicks read the configuration, copy it from ATM_MEMORIA_Buffer into AFM_MEMORIA_Buffer, change
' the bits there and save; on success they rebuild the page and send command &HA2. On the user
' page, selecting users loads their QUANOTIX bytes into the combos and the highlighted day's
' table, and a combo change writes back into the records of every selected user; flag 5 of
' ctrlSYSTEM guards these write-backs, and label Tags hold the string index that the hover and
' command handlers test. The fifth command label exports or saves the programming between &HA8 and
' &HA9 commands, with the timer and the submenu disabled throughout.
Partial Public Class vbPrincipale
    Inherits Form

#Region "SUBMENU_05"

    ''' <summary>
    ''' Acts only while panelSUBMENU_05_01 is hidden, and then on whichever of panelSUBMENU_05_02 or
    ''' panelSUBMENU_05_03 is visible, testing 05_02 first. The label's Tag picks the action: 117,
    ''' the string index INTERFACE_Inizializza_SUBMENU_05_02 stores there, runs the export path. Any
    ''' other Tag asks for confirmation and then runs the FIX and SAVE routines. With both panels
    ''' hidden the click does nothing.
    ''' </summary>
    Private Sub lblSUBMENU_05_COMANDI_05_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_COMANDI_05.Click
        If panelSUBMENU_05_01.Visible = False Then
            If panelSUBMENU_05_02.Visible = True Then
                If CInt(lblSUBMENU_05_COMANDI_05.Tag) = 117 Then
                    ' The export stops here if RCQ500W00_ESPORTA_SelezionaFile_CRD returns
                    ' anything but True, before any command is sent or any control is changed.
                    If RCQ500W00_ESPORTA_SelezionaFile_CRD() = True Then
                        Dim pESITO As Integer
                        ' The timer, the submenu and the cursor are changed before the transfer
                        ' and restored in reverse after it; an early exit added before the restore
                        ' would leave timerCICLO stopped and panelSUBMENU_05 disabled.
                        timerCICLO.Enabled = False
                        panelSUBMENU_05.Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        panelSUBMENU_EXP.BringToFront()
                        panelSUBMENU_EXP.Visible = True
                        ' The export call sits between a SendCommand with &HA8 and one with &HA9,
                        ' both with &H0 and 100 as the last two arguments; the closing &HA9 is
                        ' sent whatever value pESITO holds.
                        RCQ500W00_SendCommand(&H5F, &HA8, &H0, 100)
                        pESITO = RCQ500W00_ESPORTA_ProgrammazioneUTENTE(True)
                        RCQ500W00_SendCommand(&H5F, &HA9, &H0, 100)
                        panelSUBMENU_EXP.Visible = False
                        panelSUBMENU_EXP.SendToBack()
                        progressPRINCIPALE.Hide()
                        Me.Cursor = Cursors.Default
                        panelSUBMENU_05.Enabled = True
                        timerCICLO.Enabled = True
                        ' The outcome is shown only after the cursor, panel and timer have been
                        ' restored, so the result dialog opens over a form that is enabled again.
                        RCQ500W00_ESPORTA_VisializzaEsito(pESITO)
                    End If
                Else
                    ' The confirm dialog is set up through the shared MESSAGE_ fields before
                    ' vbMessage.ShowDialog runs: string 139 is the question for the user page,
                    ' strings 133 and 134 fill the first and third captions, and string 0 fills
                    ' the second.
                    MESSAGE_Testo = INTERFACE_CaricaStringa(139)
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                    vbMessage.ShowDialog()
                    ' Any response other than MSG_RESP_NO goes ahead, so the save is skipped only
                    ' when the dialog returns MSG_RESP_NO.
                    If MESSAGE_Response <> MSG_RESP.MSG_RESP_NO Then
                        pictSUBMENU_05.Enabled = True
                        timerCICLO.Enabled = False
                        panelSUBMENU_05.Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        panelSUBMENU_00.BringToFront()
                        panelSUBMENU_00.Visible = True
                        ' FIX and SAVE run in that order between the same &HA8 and &HA9 commands
                        ' as the export, with panelSUBMENU_00 shown in place of panelSUBMENU_EXP.
                        RCQ500W00_SendCommand(&H5F, &HA8, &H0, 100)
                        RCQ500W00_Prog_UTENTE_FIX()
                        RCQ500W00_Prog_UTENTE_SAVE(True)
                        RCQ500W00_SendCommand(&H5F, &HA9, &H0, 100)
                        panelSUBMENU_00.Visible = False
                        panelSUBMENU_00.SendToBack()
                        ' Rebuilding the page after the save reloads the command labels and the
                        ' list, clears the list selection and leaves the channel combos disabled
                        ' and empty.
                        INTERFACE_Inizializza_SUBMENU_05_02()
                        progressPRINCIPALE.Hide()
                        Me.Cursor = Cursors.Default
                        panelSUBMENU_05.Enabled = True
                        timerCICLO.Enabled = True
                    End If

                End If
            ElseIf panelSUBMENU_05_03.Visible = True Then
                ' Same flow as the user page, but the export calls
                ' RCQ500W00_ESPORTA_ProgrammazioneCANALE, and the Tag is read from the same label,
                ' so its value decides the branch on this page too.
                If CInt(lblSUBMENU_05_COMANDI_05.Tag) = 117 Then
                    If RCQ500W00_ESPORTA_SelezionaFile_CRD() = True Then
                        Dim pESITO As Integer
                        timerCICLO.Enabled = False
                        panelSUBMENU_05.Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        panelSUBMENU_EXP.BringToFront()
                        panelSUBMENU_EXP.Visible = True
                        RCQ500W00_SendCommand(&H5F, &HA8, &H0, 100)
                        pESITO = RCQ500W00_ESPORTA_ProgrammazioneCANALE(True)
                        RCQ500W00_SendCommand(&H5F, &HA9, &H0, 100)
                        panelSUBMENU_EXP.Visible = False
                        panelSUBMENU_EXP.SendToBack()
                        progressPRINCIPALE.Hide()
                        Me.Cursor = Cursors.Default
                        panelSUBMENU_05.Enabled = True
                        timerCICLO.Enabled = True
                        RCQ500W00_ESPORTA_VisializzaEsito(pESITO)
                    End If
                Else
                    ' Only the question changes, to string 168; the captions and the dialog type
                    ' are the same as on the user page.
                    MESSAGE_Testo = INTERFACE_CaricaStringa(168)
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                    vbMessage.ShowDialog()
                    If MESSAGE_Response <> MSG_RESP.MSG_RESP_NO Then
                        pictSUBMENU_05.Enabled = True
                        timerCICLO.Enabled = False
                        panelSUBMENU_05.Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        panelSUBMENU_00.BringToFront()
                        panelSUBMENU_00.Visible = True
                        RCQ500W00_SendCommand(&H5F, &HA8, &H0, 100)
                        ' CANALE counterpart of the FIX and SAVE pair, followed by a rebuild of
                        ' panelSUBMENU_05_03 rather than 05_02.
                        RCQ500W00_Prog_CANALE_FIX()
                        RCQ500W00_Prog_CANALE_SAVE(True)
                        RCQ500W00_SendCommand(&H5F, &HA9, &H0, 100)
                        panelSUBMENU_00.Visible = False
                        panelSUBMENU_00.SendToBack()
                        INTERFACE_Inizializza_SUBMENU_05_03()
                        progressPRINCIPALE.Hide()
                        Me.Cursor = Cursors.Default
                        panelSUBMENU_05.Enabled = True
                        timerCICLO.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover feedback for the five command labels: DimGray while the pointer is over a label,
    ''' DarkGray once it leaves. Assigning sender to a Label relies on an implicit conversion, so
    ''' these handlers must only be wired to Label controls.
    ''' </summary>
    Private Sub lblSUBMENU_05_COMANDI_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_COMANDI_01.MouseEnter, lblSUBMENU_05_COMANDI_02.MouseEnter, lblSUBMENU_05_COMANDI_03.MouseEnter, lblSUBMENU_05_COMANDI_04.MouseEnter, lblSUBMENU_05_COMANDI_05.MouseEnter
        Dim lblSELECTED As Label
        lblSELECTED = sender
        lblSELECTED.ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_05_COMANDI_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_05_COMANDI_01.MouseLeave, lblSUBMENU_05_COMANDI_02.MouseLeave, lblSUBMENU_05_COMANDI_03.MouseLeave, lblSUBMENU_05_COMANDI_04.MouseLeave, lblSUBMENU_05_COMANDI_05.MouseLeave
        Dim lblSELECTED As Label
        lblSELECTED = sender
        lblSELECTED.ForeColor = Color.DarkGray
    End Sub

#Region "SUBMENU_05_01"

    ''' <summary>
    ''' Rebuilds the configuration page from byte 4 of ATM_MEMORIA_Buffer and hides the five command
    ''' labels that INTERFACE_Inizializza_SUBMENU_05_02 shows. Each section's CMD label gets Tag 46,
    ''' right aligned in Gray, when its option is on, or Tag 47, left aligned in DarkGray, when it
    ''' is off. The hover handlers below depend on this pairing of Tag and colour.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_01()
        panelSUBMENU_05_01.SuspendLayout()
        lblSUBMENU_05_COMANDI_01.Visible = False
        lblSUBMENU_05_COMANDI_02.Visible = False
        lblSUBMENU_05_COMANDI_03.Visible = False
        lblSUBMENU_05_COMANDI_04.Visible = False
        lblSUBMENU_05_COMANDI_05.Visible = False
        ' The return value is not tested, so the labels reflect whatever ATM_MEMORIA_Buffer holds
        ' after the call.
        RCQ500W00_ParamCONFIG_READ(False)
        lblSUBMENU_05_01_SECT_01.Text = INTERFACE_CaricaStringa(100)
        lblSUBMENU_05_01_SECT_01.Tag = 100
        lblSUBMENU_05_01_SECT_01_INF.Text = INTERFACE_CaricaStringa(101)
        lblSUBMENU_05_01_SECT_01_INF.Tag = 101
        ' Bits 0 and 1 form one pair: section 1 is on only for bit 0 alone, section 2 only for bit
        ' 1 alone, and section 3 only when both are set. For example 0x01 turns section 1 on, 0x02
        ' section 2, and 0x03 section 3, with sections 1 and 2 then shown off.
        If (ATM_MEMORIA_Buffer(4 + &H0 + &H0) And &H1) = &H1 Then
            If (ATM_MEMORIA_Buffer(4 + &H0 + &H0) And &H2) = &H2 Then
                lblSUBMENU_05_01_SECT_01_CMD.Text = INTERFACE_CaricaStringa(47)
                lblSUBMENU_05_01_SECT_01_CMD.Tag = 47
                lblSUBMENU_05_01_SECT_01_CMD.TextAlign = ContentAlignment.MiddleLeft
                lblSUBMENU_05_01_SECT_01_CMD.ForeColor = Color.DarkGray
            Else
                lblSUBMENU_05_01_SECT_01_CMD.Text = INTERFACE_CaricaStringa(46)
                lblSUBMENU_05_01_SECT_01_CMD.Tag = 46
                lblSUBMENU_05_01_SECT_01_CMD.TextAlign = ContentAlignment.MiddleRight
                lblSUBMENU_05_01_SECT_01_CMD.ForeColor = Color.Gray
            End If
        Else
            lblSUBMENU_05_01_SECT_01_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_05_01_SECT_01_CMD.Tag = 47
            lblSUBMENU_05_01_SECT_01_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_05_01_SECT_01_CMD.ForeColor = Color.DarkGray
        End If
        lblSUBMENU_05_01_SECT_02.Text = INTERFACE_CaricaStringa(102)
        lblSUBMENU_05_01_SECT_02.Tag = 102
        lblSUBMENU_05_01_SECT_02_INF.Text = INTERFACE_CaricaStringa(103)
        lblSUBMENU_05_01_SECT_02_INF.Tag = 103
        If (ATM_MEMORIA_Buffer(4 + &H0 + &H0) And &H2) = &H2 Then
            If (ATM_MEMORIA_Buffer(4 + &H0 + &H0) And &H1) = &H1 Then
                lblSUBMENU_05_01_SECT_02_CMD.Text = INTERFACE_CaricaStringa(47)
                lblSUBMENU_05_01_SECT_02_CMD.Tag = 47
                lblSUBMENU_05_01_SECT_02_CMD.TextAlign = ContentAlignment.MiddleLeft
                lblSUBMENU_05_01_SECT_02_CMD.ForeColor = Color.DarkGray
            Else
                lblSUBMENU_05_01_SECT_02_CMD.Text = INTERFACE_CaricaStringa(46)
                lblSUBMENU_05_01_SECT_02_CMD.Tag = 46
                lblSUBMENU_05_01_SECT_02_CMD.TextAlign = ContentAlignment.MiddleRight
                lblSUBMENU_05_01_SECT_02_CMD.ForeColor = Color.Gray
            End If
        Else
            lblSUBMENU_05_01_SECT_02_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_05_01_SECT_02_CMD.Tag = 47
            lblSUBMENU_05_01_SECT_02_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_05_01_SECT_02_CMD.ForeColor = Color.DarkGray
        End If
        lblSUBMENU_05_01_SECT_03.Text = INTERFACE_CaricaStringa(130)
        lblSUBMENU_05_01_SECT_03.Tag = 130
        lblSUBMENU_05_01_SECT_03_INF.Text = INTERFACE_CaricaStringa(131)
        lblSUBMENU_05_01_SECT_03_INF.Tag = 131
        If (ATM_MEMORIA_Buffer(4 + &H0 + &H0) And &H3) = &H3 Then
            lblSUBMENU_05_01_SECT_03_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_05_01_SECT_03_CMD.Tag = 46
            lblSUBMENU_05_01_SECT_03_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_05_01_SECT_03_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_05_01_SECT_03_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_05_01_SECT_03_CMD.Tag = 47
            lblSUBMENU_05_01_SECT_03_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_05_01_SECT_03_CMD.ForeColor = Color.DarkGray
        End If
        lblSUBMENU_05_01_SECT_04.Text = INTERFACE_CaricaStringa(104)
        lblSUBMENU_05_01_SECT_04.Tag = 104
        lblSUBMENU_05_01_SECT_04_INF.Text = INTERFACE_CaricaStringa(105)
        lblSUBMENU_05_01_SECT_04_INF.Tag = 105
        ' Bits 2 (&H2 * 2 = 4) and 3 (&H2 * 4 = 8) form the second pair: section 4 is on for bit 2
        ' without bit 3, and section 5 when both are set. A byte of 0x0C shows section 5 on and
        ' section 4 off, and bit 3 alone (0x08) turns neither on.
        If ((ATM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 2)) = (&H2 * 2)) And ((ATM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 4)) = 0) Then
            lblSUBMENU_05_01_SECT_04_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_05_01_SECT_04_CMD.Tag = 46
            lblSUBMENU_05_01_SECT_04_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_05_01_SECT_04_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_05_01_SECT_04_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_05_01_SECT_04_CMD.Tag = 47
            lblSUBMENU_05_01_SECT_04_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_05_01_SECT_04_CMD.ForeColor = Color.DarkGray
        End If
        lblSUBMENU_05_01_SECT_05.Text = INTERFACE_CaricaStringa(106)
        lblSUBMENU_05_01_SECT_05.Tag = 106
        lblSUBMENU_05_01_SECT_05_INF.Text = INTERFACE_CaricaStringa(107)
        lblSUBMENU_05_01_SECT_05_INF.Tag = 107
        If ((ATM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 2)) = (&H2 * 2)) And ((ATM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 4)) = (&H2 * 4)) Then
            lblSUBMENU_05_01_SECT_05_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_05_01_SECT_05_CMD.Tag = 46
            lblSUBMENU_05_01_SECT_05_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_05_01_SECT_05_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_05_01_SECT_05_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_05_01_SECT_05_CMD.Tag = 47
            lblSUBMENU_05_01_SECT_05_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_05_01_SECT_05_CMD.ForeColor = Color.DarkGray
        End If
        panelSUBMENU_05_01.ResumeLayout()
    End Sub

    ''' <summary>
    ''' While the panel is shown, the first tab label is orange with white text; when the panel is
    ''' hidden it goes back to transparent and DimGray. The tab colour therefore follows the panel's
    ''' visibility without other code setting it.
    ''' </summary>
    Private Sub panelSUBMENU_05_01_VisibleChanged(sender As Object, e As EventArgs) Handles panelSUBMENU_05_01.VisibleChanged
        If panelSUBMENU_05_01.Visible = True Then
            lblSUBMENU_05_MENU_01.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_05_MENU_01.ForeColor = Color.White
        Else
            lblSUBMENU_05_MENU_01.BackColor = Color.Transparent
            lblSUBMENU_05_MENU_01.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Tag 46 marks an option that is on: its Gray text darkens to DimGray on hover, while an off
    ''' option (Tag 47, DarkGray) lightens to Gray.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_xx_CMD_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_01_CMD.MouseEnter, lblSUBMENU_05_01_SECT_02_CMD.MouseEnter, lblSUBMENU_05_01_SECT_03_CMD.MouseEnter, lblSUBMENU_05_01_SECT_04_CMD.MouseEnter, lblSUBMENU_05_01_SECT_05_CMD.MouseEnter
        Dim lblSELECTED As Label
        lblSELECTED = sender
        If CInt(lblSELECTED.Tag) = 46 Then
            lblSELECTED.ForeColor = Color.DimGray
        Else
            lblSELECTED.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Restores the same colours INTERFACE_Inizializza_SUBMENU_05_01 assigns, so the two must
    ''' change together, or a label keeps the wrong shade once the pointer leaves.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_xx_CMD_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_01_CMD.MouseLeave, lblSUBMENU_05_01_SECT_02_CMD.MouseLeave, lblSUBMENU_05_01_SECT_03_CMD.MouseLeave, lblSUBMENU_05_01_SECT_04_CMD.MouseLeave, lblSUBMENU_05_01_SECT_05_CMD.MouseLeave
        Dim lblSELECTED As Label
        lblSELECTED = sender
        If CInt(lblSELECTED.Tag) = 46 Then
            lblSELECTED.ForeColor = Color.Gray
        Else
            lblSELECTED.ForeColor = Color.DarkGray
        End If
    End Sub

    ''' <summary>
    ''' Toggles section 1 and saves it. A fresh read comes first, then the first 32 (&amp;H20) bytes
    ''' of ATM_MEMORIA_Buffer are copied into AFM_MEMORIA_Buffer, and only that copy is changed.
    ''' Nothing happens if the read fails; if the save fails, the page is not redrawn and &amp;HA2
    ''' is not sent.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_01_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_01_CMD.Click
        If RCQ500W00_ParamCONFIG_READ(False) = True Then
            Array.Copy(ATM_MEMORIA_Buffer, 0 + &H0, AFM_MEMORIA_Buffer, 0 + &H0, &H20)
            ' Masking with &HF0 clears all four low bits, so turning section 1 on also turns
            ' sections 2 to 5 off: 0x0C becomes 0x00 and then 0x01. Only bit 0 alone counts as on,
            ' so 0x01 is cleared to 0x00, while 0x03 (section 3) becomes 0x01.
            If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &H1) = &H1 Then
                If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &H2) = &H2 Then
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or &H1
                Else
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                End If
            Else
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or &H1
            End If
            ' The page is redrawn through INTERFACE_Inizializza_SUBMENU_05_01, which reads the
            ' configuration again, and only then is the &HA2 command sent.
            If RCQ500W00_ParamCONFIG_SAVE(False) = True Then
                INTERFACE_Inizializza_SUBMENU_05_01()
                RCQ500W00_SendCommand(&H5F, &HA2, &H0, 100)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the section 1 handler for bit 1. A nibble of 0x02 is turned off to 0x00, while
    ''' 0x03 or any nibble without bit 1, such as 0x01 or 0x0C, becomes exactly 0x02.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_02_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_02_CMD.Click
        If RCQ500W00_ParamCONFIG_READ(False) = True Then
            Array.Copy(ATM_MEMORIA_Buffer, 0 + &H0, AFM_MEMORIA_Buffer, 0 + &H0, &H20)
            If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &H2) = &H2 Then
                If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &H1) = &H1 Then
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or &H2
                Else
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                End If
            Else
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or &H2
            End If
            If RCQ500W00_ParamCONFIG_SAVE(False) = True Then
                INTERFACE_Inizializza_SUBMENU_05_01()
                RCQ500W00_SendCommand(&H5F, &HA2, &H0, 100)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Section 3 is on only when both low bits are set, and a click then clears the nibble. Any
    ''' other nibble becomes exactly 0x03, so 0x01 and 0x0C both give 0x03.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_03_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_03_CMD.Click
        If RCQ500W00_ParamCONFIG_READ(False) = True Then
            Array.Copy(ATM_MEMORIA_Buffer, 0 + &H0, AFM_MEMORIA_Buffer, 0 + &H0, &H20)
            If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &H3) = &H3 Then
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
            Else
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or &H3
            End If
            If RCQ500W00_ParamCONFIG_SAVE(False) = True Then
                INTERFACE_Inizializza_SUBMENU_05_01()
                RCQ500W00_SendCommand(&H5F, &HA2, &H0, 100)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Section 4 is bit 2 without bit 3. From 0x04 the click clears the nibble; from 0x0C, or any
    ''' nibble without bit 2, it leaves exactly 0x04. Byte 2 of the buffer is set to 7 only when the
    ''' option is turned on, and turning it off leaves byte 2 as read.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_04_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_04_CMD.Click
        If RCQ500W00_ParamCONFIG_READ(False) = True Then
            Array.Copy(ATM_MEMORIA_Buffer, 0 + &H0, AFM_MEMORIA_Buffer, 0 + &H0, &H20)
            If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 2)) = (&H2 * 2) Then
                If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 4)) = (&H2 * 4) Then
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or (&H2 * 2)
                    AFM_MEMORIA_Buffer(2) = 7
                Else
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                End If
            Else
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or (&H2 * 2)
                AFM_MEMORIA_Buffer(2) = 7
            End If
            If RCQ500W00_ParamCONFIG_SAVE(False) = True Then
                INTERFACE_Inizializza_SUBMENU_05_01()
                RCQ500W00_SendCommand(&H5F, &HA2, &H0, 100)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Section 5 needs both bits 2 and 3, and with both set the click clears the nibble. Otherwise
    ''' the nibble becomes &amp;H2 * 2 + &amp;H2 * 4 = 12 (0x0C) and byte 2 is set to 7, as when
    ''' section 4 is turned on. So 0x01 or 0x08 becomes 0x0C, and 0x0C becomes 0x00.
    ''' </summary>
    Private Sub lblSUBMENU_05_01_SECT_05_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_01_SECT_05_CMD.Click
        If RCQ500W00_ParamCONFIG_READ(False) = True Then
            Array.Copy(ATM_MEMORIA_Buffer, 0 + &H0, AFM_MEMORIA_Buffer, 0 + &H0, &H20)
            If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 4)) = (&H2 * 4) Then
                If (AFM_MEMORIA_Buffer(4 + &H0 + &H0) And (&H2 * 2)) = (&H2 * 2) Then
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                Else
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                    AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or (&H2 * 2 + &H2 * 4)
                    AFM_MEMORIA_Buffer(2) = 7
                End If
            Else
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) And &HF0
                AFM_MEMORIA_Buffer(4 + &H0 + 0) = AFM_MEMORIA_Buffer(4 + &H0 + &H0) Or (&H2 * 2 + &H2 * 4)
                AFM_MEMORIA_Buffer(2) = 7
            End If
            If RCQ500W00_ParamCONFIG_SAVE(False) = True Then
                INTERFACE_Inizializza_SUBMENU_05_01()
                RCQ500W00_SendCommand(&H5F, &HA2, &H0, 100)
            End If
        End If
    End Sub

#End Region

#Region "SUBMENU_05_02"

    ''' <summary>
    ''' Builds the user programming page: command labels, splitters, the virtual user list, four
    ''' channel combos and the day selector. Each command label's Tag is its string index, and
    ''' lblSUBMENU_05_COMANDI_05 gets 117, the value its click handler tests to run the export. The
    ''' page ends with no list selection, disabled and empty combos, and day 1 highlighted.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_02()
        panelSUBMENU_05_02.SuspendLayout()
        lblSUBMENU_05_COMANDI_01.Text = INTERFACE_CaricaStringa(115)
        lblSUBMENU_05_COMANDI_01.Tag = 115
        lblSUBMENU_05_COMANDI_02.Text = INTERFACE_CaricaStringa(127)
        lblSUBMENU_05_COMANDI_02.Tag = 127
        lblSUBMENU_05_COMANDI_03.Text = INTERFACE_CaricaStringa(118)
        lblSUBMENU_05_COMANDI_03.Tag = 118
        lblSUBMENU_05_COMANDI_04.Text = INTERFACE_CaricaStringa(116)
        lblSUBMENU_05_COMANDI_04.Tag = 116
        lblSUBMENU_05_COMANDI_05.Text = INTERFACE_CaricaStringa(117)
        lblSUBMENU_05_COMANDI_05.Tag = 117
        lblSUBMENU_05_COMANDI_01.Visible = True
        lblSUBMENU_05_COMANDI_02.Visible = True
        lblSUBMENU_05_COMANDI_03.Visible = True
        lblSUBMENU_05_COMANDI_04.Visible = True
        lblSUBMENU_05_COMANDI_05.Visible = True
        splitSUBMENU_05_02_01.SplitterDistance = 165
        splitSUBMENU_05_02_02.SplitterDistance = 350
        splitSUBMENU_05_02_02.SplitterWidth = 20
        splitSUBMENU_05_02_02.IsSplitterFixed = True
        grbSUBMENU_05_02_SECT_01.Text = INTERFACE_CaricaStringa(108)
        grbSUBMENU_05_02_SECT_01.Tag = 108
        INTERFACE_Caricamento_SUBMENU_05_02_SECT_01()
        ' Puts the list back into single selection mode, so range selections are ignored until
        ' MultiSelect is turned on again.
        INTERFACE_Inizializza_SUBMENU_05_02_SECT_01()
        grbSUBMENU_05_02_SECT_02.Text = INTERFACE_CaricaStringa(109)
        grbSUBMENU_05_02_SECT_02.Tag = 109
        lblSUBMENU_05_02_SECT_02_01.Text = INTERFACE_CaricaStringa(111)
        lblSUBMENU_05_02_SECT_02_01.Tag = 111
        lblSUBMENU_05_02_SECT_02_02.Text = INTERFACE_CaricaStringa(112)
        lblSUBMENU_05_02_SECT_02_02.Tag = 112
        lblSUBMENU_05_02_SECT_02_03.Text = INTERFACE_CaricaStringa(113)
        lblSUBMENU_05_02_SECT_02_03.Tag = 113
        lblSUBMENU_05_02_SECT_02_04.Text = INTERFACE_CaricaStringa(114)
        lblSUBMENU_05_02_SECT_02_04.Tag = 114
        ' The four output channels of the CHANNEL page, language-neutral: item k is the stored
        ' value k + 1 (see INTERFACE_Caricamento_SUBMENU_05_02_SECT_02).
        Dim Canali() As String = {"CHA - TA - OUT1", "CHB - TC - OUT2", "CHC - TD - OUT3", "CHD - TL - OUT4"}
        ' All four combos get the same four items, so item k means stored value k + 1 whichever CH
        ' byte the combo edits.
        cmbSUBMENU_05_02_SECT_02_01.Items.Clear()
        cmbSUBMENU_05_02_SECT_02_01.Items.AddRange(Canali)
        cmbSUBMENU_05_02_SECT_02_02.Items.Clear()
        cmbSUBMENU_05_02_SECT_02_02.Items.AddRange(Canali)
        cmbSUBMENU_05_02_SECT_02_03.Items.Clear()
        cmbSUBMENU_05_02_SECT_02_03.Items.AddRange(Canali)
        cmbSUBMENU_05_02_SECT_02_04.Items.Clear()
        cmbSUBMENU_05_02_SECT_02_04.Items.AddRange(Canali)
        ' Called after the items are added; Enable False leaves the combos and their labels
        ' disabled, and Full True clears any selection.
        INTERFACE_Inizializza_SUBMENU_05_02_SECT_02(False, True)
        grbSUBMENU_05_02_SECT_03.Text = INTERFACE_CaricaStringa(110)
        grbSUBMENU_05_02_SECT_03.Tag = 110
        lblSUBMENU_05_02_SECT_03_DAY_01.Text = INTERFACE_CaricaStringa(119)
        lblSUBMENU_05_02_SECT_03_DAY_01.Tag = 119
        lblSUBMENU_05_02_SECT_03_DAY_02.Text = INTERFACE_CaricaStringa(120)
        lblSUBMENU_05_02_SECT_03_DAY_02.Tag = 120
        lblSUBMENU_05_02_SECT_03_DAY_03.Text = INTERFACE_CaricaStringa(121)
        lblSUBMENU_05_02_SECT_03_DAY_03.Tag = 121
        lblSUBMENU_05_02_SECT_03_DAY_04.Text = INTERFACE_CaricaStringa(122)
        lblSUBMENU_05_02_SECT_03_DAY_04.Tag = 122
        lblSUBMENU_05_02_SECT_03_DAY_05.Text = INTERFACE_CaricaStringa(123)
        lblSUBMENU_05_02_SECT_03_DAY_05.Tag = 123
        lblSUBMENU_05_02_SECT_03_DAY_06.Text = INTERFACE_CaricaStringa(124)
        lblSUBMENU_05_02_SECT_03_DAY_06.Tag = 124
        lblSUBMENU_05_02_SECT_03_DAY_07.Text = INTERFACE_CaricaStringa(125)
        lblSUBMENU_05_02_SECT_03_DAY_07.Tag = 125
        lblSUBMENU_05_02_SECT_03_DAY_08.Text = INTERFACE_CaricaStringa(126)
        lblSUBMENU_05_02_SECT_03_DAY_08.Tag = 126
        ' Resets the day selector to day 1; the selection handlers find the shown day by its White
        ' text.
        INTERFACE_Inizializza_SUBMENU_05_02_SECT_03()
        panelSUBMENU_05_02.ResumeLayout()
        lblSUBMENU_05_COMANDI_01.Select()
    End Sub

    ''' <summary>
    ''' Same tab highlight as the configuration panel, for the second tab label.
    ''' </summary>
    Private Sub panelSUBMENU_05_02_VisibleChanged(sender As Object, e As EventArgs) Handles panelSUBMENU_05_02.VisibleChanged
        If panelSUBMENU_05_02.Visible = True Then
            lblSUBMENU_05_MENU_02.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_05_MENU_02.ForeColor = Color.White
        Else
            lblSUBMENU_05_MENU_02.BackColor = Color.Transparent
            lblSUBMENU_05_MENU_02.ForeColor = Color.DimGray
        End If
    End Sub

#Region "SECT_01"

    ''' <summary>
    ''' Prepares the user list with four fixed column widths and 2000 virtual rows built by the
    ''' RetrieveVirtualItem handler. The list ends with no selection, scrolled to the top, in single
    ''' selection mode.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_02_SECT_01()
        grbSUBMENU_05_02_SECT_01.SuspendLayout()
        listSUBMENU_05_02_SECT_01.Columns(0).Width = 45
        listSUBMENU_05_02_SECT_01.Columns(1).Width = 45
        listSUBMENU_05_02_SECT_01.Columns(2).Width = 85
        listSUBMENU_05_02_SECT_01.Columns(3).Width = 135
        ' Virtual mode is set before Items(0) is used, because in virtual mode Items(0) asks
        ' RetrieveVirtualItem for row 0, while a non-virtual list with no items has no item 0.
        listSUBMENU_05_02_SECT_01.VirtualMode = True
        listSUBMENU_05_02_SECT_01.VirtualListSize = 2000
        listSUBMENU_05_02_SECT_01.SelectedIndices.Clear()
        listSUBMENU_05_02_SECT_01.Items(0).EnsureVisible()
        listSUBMENU_05_02_SECT_01.MultiSelect = False
        grbSUBMENU_05_02_SECT_01.ResumeLayout()
    End Sub

    Public Sub INTERFACE_Caricamento_SUBMENU_05_02_SECT_01()
    End Sub

    ''' <summary>
    ''' Builds each of the 2000 rows on demand, because the list runs in virtual mode. Row i is the
    ''' programming record i of RCQ500W00_Utenti_QUANOTIX and RCQ500W00_Utenti_UTENTE: rows 0 to 999
    ''' show S500 user i, rows 1000 to 1999 show DKS user i - 1000 (FLASH_PROG_UTE_MAX is twice
    ''' I2C_DKS_NUM_UTE_MAX). The four columns are number, type, code and description, decoded as
    ''' in the S500 and DKS lists.
    ''' </summary>
    Private Sub listSUBMENU_05_02_SECT_01_RetrieveVirtualItem(sender As Object, e As RetrieveVirtualItemEventArgs) Handles listSUBMENU_05_02_SECT_01.RetrieveVirtualItem

        ' Every column defaults to "-", which is what an empty or erased slot shows.
        Dim CODICE_NUMERO As UInt32
        Dim lista_TIPO As String = "-"
        Dim lista_KEY As String = "-"
        Dim lista_INFO As String = "-"
        Dim INFO() As Byte = Nothing

        Dim i As Integer = e.ItemIndex

        ' Rows below I2C_RAD_NUM_UTE_MAX index the S500 arrays directly; higher rows subtract that
        ' count to index the DKS arrays.
        If i < I2C_RAD_NUM_UTE_MAX Then

            '--> UTENTE S500
            If RCQ500W00_Utenti_S500(i) IsNot Nothing Then
                ' Bytes 0 to 3 form the code in little-endian order: bytes 0x39, 0x30, 0x00, 0x00
                ' give 0x3039 = 12345.
                CODICE_NUMERO = CUInt(RCQ500W00_Utenti_S500(i)(0)) Or (CUInt(RCQ500W00_Utenti_S500(i)(1)) << 8) Or (CUInt(RCQ500W00_Utenti_S500(i)(2)) << 16) Or (CUInt(RCQ500W00_Utenti_S500(i)(3)) << 24)
                ' Both 0 and 0xFFFFFFFF mean an unused slot, so such a row keeps "-" in every
                ' column except the number, including the description.
                If (CODICE_NUMERO <> &HFFFFFFFFUI And CODICE_NUMERO <> 0) Then
                    lista_TIPO = "S500"
                    lista_KEY = CODICE_NUMERO.ToString
                    INFO = RCQ500W00_Utenti_INFO_S500(i)
                End If
            End If

        Else

            '--> UTENTE DKS
            Dim indx As Integer = i - I2C_RAD_NUM_UTE_MAX
            If RCQ500W00_Utenti_DKS(indx) IsNot Nothing Then
                ' A DKS record holds a 24-bit key code in bytes 0 to 2 and a 32-bit RFID number,
                ' also little-endian, in bytes 3 to 6.
                Dim DKS_CODE_KEY As UInt32 = (CUInt(RCQ500W00_Utenti_DKS(indx)(0)) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(1)) << 8) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(2)) << 16))
                CODICE_NUMERO = CUInt(RCQ500W00_Utenti_DKS(indx)(3)) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(4)) << 8) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(5)) << 16) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(6)) << 24)
                ' Same order as the DKS list: a KEY row first, then a valid RFID code wins.
                If DKS_CODE_KEY <> 0 Then
                    lista_TIPO = "KEY"
                    ' Each key byte gives two characters, low nibble first, each being the nibble
                    ' plus 48: 0 to 9 become '0' to '9', 10 becomes ':' and 14 becomes '>'.
                    lista_KEY = ChrW((RCQ500W00_Utenti_DKS(indx)(0) And 15) + 48) & ChrW(((RCQ500W00_Utenti_DKS(indx)(0) >> 4) And 15) + 48) & ChrW((RCQ500W00_Utenti_DKS(indx)(1) And 15) + 48) & ChrW(((RCQ500W00_Utenti_DKS(indx)(1) >> 4) And 15) + 48) & ChrW((RCQ500W00_Utenti_DKS(indx)(2) And 15) + 48) & ChrW(((RCQ500W00_Utenti_DKS(indx)(2) >> 4) And 15) + 48)
                    ' Trailing '>' characters are dropped and ':' becomes '0': bytes 0x21, 0x43,
                    ' 0xEE give "1234>>" and then "1234", and a byte 0xA5 gives "5:", shown as
                    ' "50".
                    lista_KEY = lista_KEY.TrimEnd(">").Replace(":", ChrW(48))
                    INFO = RCQ500W00_Utenti_INFO_DKS(indx)
                End If
                If CODICE_NUMERO <> &HFFFFFFFFUI AndAlso CODICE_NUMERO <> 0 Then
                    lista_TIPO = "RFID"
                    lista_KEY = CODICE_NUMERO.ToString
                    ' Both the KEY and the RFID branch take the description from
                    ' RCQ500W00_Utenti_INFO_DKS, so the description does not depend on which one
                    ' wins.
                    INFO = RCQ500W00_Utenti_INFO_DKS(indx)
                End If
            End If

        End If

        '--> DESCRIZIONE
        If INFO IsNot Nothing AndAlso INFO(0) <> 255 Then
            ' A first byte of 255 marks an erased description. Otherwise the first 16 bytes are
            ' read as ASCII, so INFO must hold at least 16 bytes, and trailing spaces are trimmed.
            ' A description of only spaces is shown as "-".
            lista_INFO = System.Text.Encoding.ASCII.GetString(INFO, 0, 16).TrimEnd(" "c)
            If lista_INFO = "" Then lista_INFO = "-"
        End If

        ' The number column is 1-based: row 0 shows "1", and the first DKS row shows
        ' I2C_RAD_NUM_UTE_MAX + 1.
        e.Item = New ListViewItem(New String() {(i + 1).ToString, lista_TIPO, lista_KEY, lista_INFO})

    End Sub

    ''' <summary>
    ''' Nothing happens when the selection becomes empty, so the previous user's values stay shown.
    ''' </summary>
    Private Sub listSUBMENU_05_02_SECT_01_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listSUBMENU_05_02_SECT_01.SelectedIndexChanged

        ' Loads the first selected user into all four channel combos and into the table of the
        ' highlighted day, the one whose label text is White; the other days are not reloaded.
        If listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0 Then

            ' Flag 5 stops the loaded values from firing the write-back handlers of the combos and
            ' timer controls.
            ctrlSYSTEM.Set(5, True)

            Dim IndexUtente As Integer = listSUBMENU_05_02_SECT_01.SelectedIndices(0)

            INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 1)
            INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 2)
            INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 3)
            INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 4)
            If lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 1, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 2, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 3, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 4, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 5, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 6, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 7, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 8, listSUBMENU_05_02_SECT_01.MultiSelect)
            End If

            ' The flag is set back to False, not to a saved value as the channel loader does, so a
            ' caller that held flag 5 finds it cleared after a selection change.
            ctrlSYSTEM.Set(5, False)

        End If

    End Sub

    Private Sub listSUBMENU_05_02_SECT_01_VirtualItemsSelectionRangeChanged(sender As Object, e As ListViewVirtualItemsSelectionRangeChangedEventArgs) Handles listSUBMENU_05_02_SECT_01.VirtualItemsSelectionRangeChanged

        ' Same loading as SelectedIndexChanged, but only in edit mode, and the day loader always
        ' gets True here, since only the MultiSelect branch reaches that call.
        If listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0 Then

            ' A shift-range selection in virtual mode raises this event instead of
            ' SelectedIndexChanged, which only happens in edit mode (MultiSelect on).
            If listSUBMENU_05_02_SECT_01.MultiSelect Then

                ctrlSYSTEM.Set(5, True)

                ' With several users selected, the controls show the first one, while edits apply
                ' to all of them.
                Dim IndexUtente As Integer = listSUBMENU_05_02_SECT_01.SelectedIndices(0)

                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 1)
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 2)
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 3)
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(IndexUtente, 4)
                If lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 1, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 2, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 3, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 4, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 5, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 6, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 7, True)
                End If
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(IndexUtente, 8, True)
                End If

                ctrlSYSTEM.Set(5, False)

            End If

        End If

    End Sub

#End Region

#Region "SECT_02"

    ''' <summary>
    ''' Enable switches the four combos and their labels on or off together, and Full also clears
    ''' their selections. Flag 5 is set to False at the end whatever its value before the call.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_02_SECT_02(ByVal Enable As Boolean, ByVal Full As Boolean)

        grbSUBMENU_05_02_SECT_02.SuspendLayout()
        ' Flag 5 is held so that clearing the combos below does not write to any user's data.
        ctrlSYSTEM.Set(5, True)

        cmbSUBMENU_05_02_SECT_02_01.Enabled = Enable
        cmbSUBMENU_05_02_SECT_02_02.Enabled = Enable
        cmbSUBMENU_05_02_SECT_02_03.Enabled = Enable
        cmbSUBMENU_05_02_SECT_02_04.Enabled = Enable
        lblSUBMENU_05_02_SECT_02_01.Enabled = Enable
        lblSUBMENU_05_02_SECT_02_02.Enabled = Enable
        lblSUBMENU_05_02_SECT_02_03.Enabled = Enable
        lblSUBMENU_05_02_SECT_02_04.Enabled = Enable

        If Full = True Then

            cmbSUBMENU_05_02_SECT_02_01.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_02_02.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_02_03.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_02_04.SelectedIndex = -1

        End If

        ctrlSYSTEM.Set(5, False)
        grbSUBMENU_05_02_SECT_02.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Shows byte Canale - 1 of the user's QUANOTIX record in combo Canale (1 = CH A ... 4 = CH D).
    ''' The stored value 1 to 4 is the output channel, item 0 to 3 (the board default is 1, 2, 3, 4);
    ''' 255 (erased) or any other value shows no selection. Flag 5 is held here, because the clear
    ''' command calls this loader without it.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(ByVal Utente As Integer, ByVal Canale As Integer)
        Dim Valore As Integer, Sender_Comb As ComboBox
        ' The caller's flag 5 state is saved and put back at the end, so a caller that already
        ' holds the flag still holds it after this returns.
        Dim Stato As Boolean = ctrlSYSTEM.Get(5)

        Valore = 255
        If RCQ500W00_Utenti_QUANOTIX(Utente) IsNot Nothing Then
            ' The loader indexes the record by Canale - 1, while the write handler uses the
            ' RCQ500W00_QUANOTIX_OFFSET values, so a combo shows what it wrote only if CHA to CHD
            ' equal 0 to 3. A missing record leaves Valore at 255, which shows no selection.
            Valore = RCQ500W00_Utenti_QUANOTIX(Utente)(Canale - 1)
        End If

        ' Any Canale other than 1, 2 or 3 selects the fourth combo.
        If Canale = 1 Then
            Sender_Comb = cmbSUBMENU_05_02_SECT_02_01
        ElseIf Canale = 2 Then
            Sender_Comb = cmbSUBMENU_05_02_SECT_02_02
        ElseIf Canale = 3 Then
            Sender_Comb = cmbSUBMENU_05_02_SECT_02_03
        Else
            Sender_Comb = cmbSUBMENU_05_02_SECT_02_04
        End If

        ctrlSYSTEM.Set(5, True)

        ' Bounded by the item count: with four items only 1 to 4 select. For example 3 selects
        ' index 2, "CHC - TD - OUT3", while 0, 5 or 255 clear the combo.
        If Valore >= 1 AndAlso Valore <= Sender_Comb.Items.Count Then
            Sender_Comb.SelectedIndex = Valore - 1
        Else
            Sender_Comb.SelectedIndex = -1
        End If

        ctrlSYSTEM.Set(5, Stato)

    End Sub

    ''' <summary>
    ''' Writes a combo change into the QUANOTIX record of every selected user. It returns at once
    ''' while flag 5 is set, so selection changes made by the loaders and initializers, which hold
    ''' the flag, are not written back.
    ''' </summary>
    Private Sub cmbSUBMENU_05_02_SECT_02_xx_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_02_01.SelectedIndexChanged, cmbSUBMENU_05_02_SECT_02_02.SelectedIndexChanged, cmbSUBMENU_05_02_SECT_02_03.SelectedIndexChanged, cmbSUBMENU_05_02_SECT_02_04.SelectedIndexChanged
        Dim Valore As Byte, Canale As Integer, Sender_Comb As ComboBox

        If ctrlSYSTEM.Get(5) = False Then

            Sender_Comb = CType(sender, ComboBox)

            ' With no user selected there is nothing to write, so the four combos are cleared
            ' instead.
            If listSUBMENU_05_02_SECT_01.SelectedIndices.Count = 0 Then
                cmbSUBMENU_05_02_SECT_02_01.SelectedIndex = -1
                cmbSUBMENU_05_02_SECT_02_02.SelectedIndex = -1
                cmbSUBMENU_05_02_SECT_02_03.SelectedIndex = -1
                cmbSUBMENU_05_02_SECT_02_04.SelectedIndex = -1
                lblSUBMENU_05_COMANDI_02.Select()
                Exit Sub
            End If

            ' The combo gives the byte of the QUANOTIX record: CH A to CH D.
            If Sender_Comb Is cmbSUBMENU_05_02_SECT_02_01 Then
                Canale = RCQ500W00_QUANOTIX_OFFSET.RCQ500W00_QUANOTIX_CHA
            ElseIf Sender_Comb Is cmbSUBMENU_05_02_SECT_02_02 Then
                Canale = RCQ500W00_QUANOTIX_OFFSET.RCQ500W00_QUANOTIX_CHB
            ElseIf Sender_Comb Is cmbSUBMENU_05_02_SECT_02_03 Then
                Canale = RCQ500W00_QUANOTIX_OFFSET.RCQ500W00_QUANOTIX_CHC
            Else
                Canale = RCQ500W00_QUANOTIX_OFFSET.RCQ500W00_QUANOTIX_CHD
            End If

            ' This is the inverse of the loader's mapping: no selection gives 255, item 0 to 3
            ' gives 1 to 4.
            If Sender_Comb.SelectedIndex = -1 Then
                Valore = 255
            Else
                Valore = Sender_Comb.SelectedIndex + 1
            End If

            ' Every selected user gets the same byte, so in edit mode one change reaches the whole
            ' range. Each of those records must exist, since this write does not test for Nothing
            ' as the loader does. For example, picking index 1 in the third combo writes 2 into
            ' the CHC byte of each selected record.
            For Each IndexUtente As Integer In listSUBMENU_05_02_SECT_01.SelectedIndices
                RCQ500W00_Utenti_QUANOTIX(IndexUtente)(Canale) = Valore
            Next

            ' Focus goes to the second command label after each write, as it does when the combos
            ' are cleared.
            lblSUBMENU_05_COMANDI_02.Select()

        End If

    End Sub

#End Region

#Region "SECT_03"

    ''' <summary>
    ''' Resets the day selector: day 1 gets the orange background and White text, and the other
    ''' seven get transparent and DimGray. White text is the marker both selection handlers test, so
    ''' after this reset a selection change reloads only day 1.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_02_SECT_03()
        grbSUBMENU_05_02_SECT_03.SuspendLayout()
        lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White
        lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
        lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
        lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
        lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
        lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
        lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
        lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
        lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray
        INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
        INTERFACE_Cancellazione_SUBMENU_05_02_SECT_03(False, 1)
        grbSUBMENU_05_02_SECT_03.ResumeLayout()
    End Sub

#End Region

#End Region

#End Region

End Class
