' Drives the user-data page of the devices submenu, where five command labels change meaning
' according to the number held in their Tag. INTERFACE_Inizializza_SUBMENU_03_01 puts the labels
' in browse mode (Tags 115, 127, 118, 116, 117). Entering edit, by the modify command or a
' successful import, backs up the user data and retags the labels 210, 213, 26 and 25; abort
' restores that backup and apply saves to the device. Each load, clear, import, export and save
' runs between RCQ500W00_SendCommand(&H5F, &HA8, ...) and RCQ500W00_SendCommand(&H5F, &HA9, ...),
' with timerCICLO stopped and the submenu disabled. Code text boxes map to byte rows of
' RCQ500W00_Utenti_DKS_SERVICE, and ctrlSYSTEM flag 5 stops write-back while code fills them.
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    'PANNELLO             :   "SUBMENU_03 - DISPOSITIVI" 
    '*******************************************************************************
    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_01_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSUBMENU_03_COMANDI_01.Click

        '------------------------------------------------------------------------
        ' 
        '  Pannello : "SUBMENU_03_01" > Selezione "DATI_UTENTI"
        ' 
        '    но AGGIUNGI SELEZIONATI;
        '    [X] CARICA FILE ATS;
        ' 
        '------------------------------------------------------------------------
        If (panelSUBMENU_03_01.Visible = True) Then

            ' Tag 115 is the browse-mode value set by INTERFACE_Inizializza_SUBMENU_03_01; in edit
            ' mode this label carries Tag 210 and falls to the Else branch.
            If (CInt(lblSUBMENU_03_COMANDI_01.Tag) = 115) Then

                '- Pannello : "SUBMENU_03_01 - DATI_UTENTI" ------------------------
                MESSAGE_Testo = INTERFACE_CaricaStringa(201)
                ' The dialog is given its text, captions and type through the shared MESSAGE_
                ' fields, so each one is set before ShowDialog, and the answer is read back from
                ' MESSAGE_Response.
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' Any answer other than NO goes ahead.
                If (Not (MESSAGE_Response = MSG_RESP.MSG_RESP_NO)) Then
                    ' Busy state: the cycle timer is stopped, the submenu is disabled against
                    ' further clicks, and the wait cursor and overlay are shown. The steps after
                    ' the transfer undo these, and the timer is switched back on only after the
                    ' closing &HA9 command.
                    timerCICLO.Enabled = False
                    panelSUBMENU_03.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    panelSUBMENU_00.BringToFront()
                    panelSUBMENU_00.Visible = True
                    '⌐----------------	
                    RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                    RCQ500W00_Lista_UTENTI_DKS_READ(True)
                    RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                    panelSUBMENU_00.Visible = False
                    panelSUBMENU_00.SendToBack()
                    ' Rebuilds all three sections and resets the labels to their browse Tags, so
                    ' the page shows the list that was just read.
                    INTERFACE_Inizializza_SUBMENU_03_01()
                    ' The progress bar is hidden here, whatever state the read left it in.
                    progressPRINCIPALE.Hide()
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_03.Enabled = True
                    timerCICLO.Enabled = True
                    '- Pannello : "SUBMENU_03_01 - SYSTEM"	----------------------
                    MESSAGE_Testo = INTERFACE_CaricaStringa(221)
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                    vbMessage.ShowDialog()
                    If (Not (MESSAGE_Response = MSG_RESP.MSG_RESP_NO)) Then
                        timerCICLO.Enabled = False
                        panelSUBMENU_03.Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        panelSUBMENU_00.BringToFront()
                        panelSUBMENU_00.Visible = True
                        '⌐----------------	
                        RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                        ' GetStatus fills SERIALE_DATA_Buffer_RX, and bytes 14 to 17 hold the
                        ' event total low byte first: for 10h, 27h, 00h, 00h the OR of the shifted
                        ' bytes gives 2710h = 10000.
                        RCQ500W00_GetStatus()
                        ' Cleared first because the following lines only OR bits into it.
                        ATS_Eventi_TOTALI = 0
                        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or (SERIALE_DATA_Buffer_RX(14) And &HFFFFFFFF))		   'LSB
                        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or ((CUInt(SERIALE_DATA_Buffer_RX(15)) << 8) And &HFFFFFF00))
                        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or ((CUInt(SERIALE_DATA_Buffer_RX(16)) << 16) And &HFFFF0000))
                        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or ((CUInt(SERIALE_DATA_Buffer_RX(17)) << 24) And &HFF000000))	   'MSB
                        ' ATS_Eventi_TOTALI is assembled before this read is started.
                        RCQ500W00_Eventi_FULL_READ(True)
                        RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                        ' The last event is shown in the list section before the overlay is
                        ' removed.
                        INTERFACE_CaricaUltimoEvento_SUBMENU_03_01_SECT_02()
                        panelSUBMENU_00.Visible = False
                        panelSUBMENU_00.SendToBack()
                        progressPRINCIPALE.Hide()
                        Me.Cursor = Cursors.Default
                        panelSUBMENU_03.Enabled = True
                        timerCICLO.Enabled = True
                    End If

                End If

            Else

                ' Any Tag other than 115 (210 in edit mode) adds codes through
                ' INTERFACE_AggiungiCodici_SUBMENU_03_01_SECT_02, and no device command is sent.
                INTERFACE_AggiungiCodici_SUBMENU_03_01_SECT_02()

            End If

        End If

    End Sub

    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_02_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSUBMENU_03_COMANDI_02.Click

        '------------------------------------------------------------------------
        ' 
        '  Pannello : "SUBMENU_03_01" > Selezione "DATI_UTENTE" o "DATI_SYSTEM"
        ' 
        '    [X] RIMUOVI SELEZIONATI;
        '    [X] CARICA FILE ATS;    
        ' 
        '------------------------------------------------------------------------
        If (panelSUBMENU_03_01.Visible = True) Then

            ' Tag 127 is the browse-mode value; in edit mode the label carries 213 and takes the
            ' Else branch.
            If (CInt(lblSUBMENU_03_COMANDI_02.Tag) = 127) Then

                '- Pannello : "SUBMENU_03_01 - DATI_UTENTI" ------------------------
                MESSAGE_Testo = INTERFACE_CaricaStringa(202)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                If (Not (MESSAGE_Response = MSG_RESP.MSG_RESP_NO)) Then
                    timerCICLO.Enabled = False
                    panelSUBMENU_03.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    panelSUBMENU_00.BringToFront()
                    panelSUBMENU_00.Visible = True
                    ' Refresh paints the overlay at once, before the blocking device calls below
                    ' keep the UI thread busy; the other handlers in this class do not force this
                    ' paint.
                    panelSUBMENU_00.Refresh()
                    '⌐----------------	
                    RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                    ' Clearing runs between the opening and closing commands, and
                    ' INTERFACE_Inizializza_SUBMENU_03_01 then rebuilds the page.
                    RCQ500W00_Lista_UTENTI_DKS_CLEAR(True)
                    RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                    panelSUBMENU_00.Visible = False
                    panelSUBMENU_00.SendToBack()
                    INTERFACE_Inizializza_SUBMENU_03_01()
                    progressPRINCIPALE.Hide()
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_03.Enabled = True
                    timerCICLO.Enabled = True
                End If

            Else

                ' Outside browse mode (Tag 213) the button removes codes locally through
                ' INTERFACE_TogliCodici_SUBMENU_03_01_SECT_02, with no device exchange.
                INTERFACE_TogliCodici_SUBMENU_03_01_SECT_02()

            End If

        End If

    End Sub

    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_03_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSUBMENU_03_COMANDI_03.Click

        '------------------------------------------------------------------------
        ' 
        '  Pannello : SUBMENU_03_01 > Selezione "DATI_UTENTE"
        ' 
        '    [X] MODIFICA DATI SELEZIONATI;
        '    > Applica;
        '    > Visualizza (se sola 1 selezione); 
        ' 
        '------------------------------------------------------------------------
        If (panelSUBMENU_03_01.Visible = True) Then

            ' Entering edit mode: pictSUBMENU_03 stays disabled until the abort or apply path
            ' enables it again, and the list allows several rows to be chosen at once.
            pictSUBMENU_03.Enabled = False
            listSUBMENU_03_01_SECT_02.MultiSelect = True
            ' Items.Item(0) needs the list to hold at least one row at this point.
            listSUBMENU_03_01_SECT_02.Items.Item(0).EnsureVisible()
            INTERFACE_Abilitazione_SUBMENU_03_01_SECT_01(True)
            INTERFACE_Abilitazione_SUBMENU_03_01_SECT_03(True)
            ' These backups are what the abort path of COMANDI_04 restores, so they are taken
            ' before any edit is made.
            RCQ500W00_Utente_DKS_BACKUP()
            RCQ500W00_Utente_INFO_DKS_BACKUP()
            ' Retagging changes what the other handlers do: 210 and 213 send COMANDI_01 and 02 to
            ' their Else branches, 26 sends COMANDI_04 to abort and 25 sends COMANDI_05 to apply.
            ' Hiding label 03 means this handler can't run again while editing.
            lblSUBMENU_03_COMANDI_01.Text = INTERFACE_CaricaStringa(210) '- NUOVO
            lblSUBMENU_03_COMANDI_01.Tag = 210
            lblSUBMENU_03_COMANDI_02.Text = INTERFACE_CaricaStringa(213) '- CANCELLA
            lblSUBMENU_03_COMANDI_02.Tag = 213
            lblSUBMENU_03_COMANDI_04.Text = INTERFACE_CaricaStringa(26) '- ANNULLA
            lblSUBMENU_03_COMANDI_04.Tag = 26
            lblSUBMENU_03_COMANDI_05.Text = INTERFACE_CaricaStringa(25) '- APPLICA
            lblSUBMENU_03_COMANDI_05.Tag = 25
            lblSUBMENU_03_COMANDI_01.Visible = True
            lblSUBMENU_03_COMANDI_02.Visible = True
            lblSUBMENU_03_COMANDI_03.Visible = False
            lblSUBMENU_03_COMANDI_04.Visible = True
            lblSUBMENU_03_COMANDI_05.Visible = True

        End If

    End Sub

    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_04_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSUBMENU_03_COMANDI_04.Click

        '------------------------------------------------------------------------
        ' 
        '  Pannello : "SUBMENU_03_01" > Selezione "DATI_UTENTI"
        ' 
        '    [X] IMPORTA DA "USER.MDB";
        '    [V] ABORT EDIT;
        '    [V] RESTORE;
        ' 
        '------------------------------------------------------------------------
        If (panelSUBMENU_03_01.Visible = True) Then

            ' Tag 116 is browse mode (import); in edit mode the label carries 26 and takes the
            ' abort path below.
            If (CInt(lblSUBMENU_03_COMANDI_04.Tag) = 116) Then

                ' Nothing happens unless a file is chosen.
                If (RCQ500W00_IMPORTA_SelezionaFile() = True) Then

                    ' The backup is taken before importing, so both a failed import and a later
                    ' abort return to the data held before the import.
                    RCQ500W00_Utente_DKS_BACKUP()
                    RCQ500W00_Utente_INFO_DKS_BACKUP()
                    timerCICLO.Enabled = False
                    panelSUBMENU_03.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    ' The import shows its own overlay, panelSUBMENU_IMP, in place of
                    ' panelSUBMENU_00.
                    panelSUBMENU_IMP.BringToFront()
                    panelSUBMENU_IMP.Visible = True
                    '⌐----------------	
                    RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                    ' ESITO 0 leads to edit mode below; any other value restores the backup.
                    Dim ESITO As Integer = RCQ500W00_IMPORTA_UtentiDKS(True)
                    RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                    panelSUBMENU_IMP.Visible = False
                    panelSUBMENU_IMP.SendToBack()
                    progressPRINCIPALE.Hide()
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_03.Enabled = True
                    timerCICLO.Enabled = True
                    '----

                    RCQ500W00_IMPORTA_VisializzaEsito(ESITO, True)
                    If (Not (ESITO = 0)) Then
                        ' Restore comes before the rebuild, so the page returns to browse mode
                        ' with the pre-import data.
                        RCQ500W00_Utente_DKS_RESTORE()
                        RCQ500W00_Utente_INFO_DKS_RESTORE()
                        INTERFACE_Inizializza_SUBMENU_03_01()
                    Else

                        ' A successful import enters edit mode the same way COMANDI_03 does,
                        ' except that the backups were already taken before the import and are not
                        ' repeated here.
                        pictSUBMENU_03.Enabled = False
                        listSUBMENU_03_01_SECT_02.MultiSelect = True
                        listSUBMENU_03_01_SECT_02.Items.Item(0).EnsureVisible()
                        INTERFACE_Abilitazione_SUBMENU_03_01_SECT_01(True)
                        INTERFACE_Abilitazione_SUBMENU_03_01_SECT_03(True)
                        lblSUBMENU_03_COMANDI_01.Text = INTERFACE_CaricaStringa(210) '- NUOVO
                        lblSUBMENU_03_COMANDI_01.Tag = 210
                        lblSUBMENU_03_COMANDI_02.Text = INTERFACE_CaricaStringa(213) '- CANCELLA
                        lblSUBMENU_03_COMANDI_02.Tag = 213
                        lblSUBMENU_03_COMANDI_04.Text = INTERFACE_CaricaStringa(26) '- ANNULLA
                        lblSUBMENU_03_COMANDI_04.Tag = 26
                        lblSUBMENU_03_COMANDI_05.Text = INTERFACE_CaricaStringa(25) '- APPLICA
                        lblSUBMENU_03_COMANDI_05.Tag = 25
                        lblSUBMENU_03_COMANDI_01.Visible = True
                        lblSUBMENU_03_COMANDI_02.Visible = True
                        lblSUBMENU_03_COMANDI_03.Visible = False
                        lblSUBMENU_03_COMANDI_04.Visible = True
                        lblSUBMENU_03_COMANDI_05.Visible = True

                    End If

                End If

            Else

                '- Pannello : "SUBMENU_03_01 - DATI_UTENTI" ------------------------
                MESSAGE_Testo = INTERFACE_CaricaStringa(203)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' Abort path (Tag 26): once confirmed, the editing controls return to browse state
                ' and the data backed up on entering edit mode is restored.
                If (Not (MESSAGE_Response = MSG_RESP.MSG_RESP_NO)) Then
                    pictSUBMENU_03.Enabled = True
                    ' Turning MultiSelect off and clearing the selection leaves no rows picked
                    ' from the edit session.
                    listSUBMENU_03_01_SECT_02.MultiSelect = False
                    listSUBMENU_03_01_SECT_02.SelectedIndices.Clear()
                    listSUBMENU_03_01_SECT_02.Items.Item(0).EnsureVisible()
                    ' Restore comes before INTERFACE_Inizializza_SUBMENU_03_01, so the rebuild
                    ' loads the boxes and list from whatever the restore put back.
                    RCQ500W00_Utente_DKS_RESTORE()
                    RCQ500W00_Utente_INFO_DKS_RESTORE()
                    INTERFACE_Inizializza_SUBMENU_03_01()
                End If

            End If

        End If

    End Sub

    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_05_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSUBMENU_03_COMANDI_05.Click

        '------------------------------------------------------------------------
        ' 
        '  Pannello : "SUBMENU_03_01" > Selezione "DATI_UTENTI"
        ' 
        '    [X] ESPORTA CSV >  TIPO = BUFFER
        '    [X] ESPORTA CSV >  TIPO = PIASTRA
        '    [X] ESPORTA .CRD;
        ' 
        '------------------------------------------------------------------------
        If (panelSUBMENU_03_01.Visible = True) Then

            ' Tag 117 is browse mode (export); in edit mode this label carries 25 and the Else
            ' branch applies the edits.
            If (CInt(lblSUBMENU_03_COMANDI_05.Tag) = 117) Then

                '- Pannello : "SUBMENU_03_01 - DATI_UTENTI" ------------------------
                MESSAGE_Testo = INTERFACE_CaricaStringa(295)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(296)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(297)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                ' A three-way dialog: NO cancels, YES exports .CRD, and any other answer exports
                ' .CSV.
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNOCANCEL
                vbMessage.ShowDialog()
                If (Not (MESSAGE_Response = MSG_RESP.MSG_RESP_NO)) Then

                    If (MESSAGE_Response = MSG_RESP.MSG_RESP_YES) Then

                        '- ESPORTA IN FORMATO : ".CRD"
                        If (RCQ500W00_ESPORTA_SelezionaFile_CRD() = True) Then

                            timerCICLO.Enabled = False
                            panelSUBMENU_03.Enabled = False
                            Me.Cursor = Cursors.WaitCursor
                            ' Exports show panelSUBMENU_EXP while they run.
                            panelSUBMENU_EXP.BringToFront()
                            panelSUBMENU_EXP.Visible = True
                            '⌐----------------	
                            RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                            ' ESITO is passed unchanged to RCQ500W00_ESPORTA_VisializzaEsito once
                            ' the busy state is cleared.
                            Dim ESITO As Integer = RCQ500W00_ESPORTA_CRD_UtentiDKS(True)
                            RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                            panelSUBMENU_EXP.Visible = False
                            panelSUBMENU_EXP.SendToBack()
                            progressPRINCIPALE.Hide()
                            Me.Cursor = Cursors.Default
                            panelSUBMENU_03.Enabled = True
                            timerCICLO.Enabled = True
                            '----

                            RCQ500W00_ESPORTA_VisializzaEsito(ESITO)

                        End If

                    Else

                        '- ESPORTA IN FORMATO : ".CSV"
                        If (RCQ500W00_ESPORTA_SelezionaFile_CSV() = True) Then

                            timerCICLO.Enabled = False
                            panelSUBMENU_03.Enabled = False
                            Me.Cursor = Cursors.WaitCursor
                            panelSUBMENU_EXP.BringToFront()
                            panelSUBMENU_EXP.Visible = True
                            '⌐----------------	
                            RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                            ' The same sequence as the .CRD export, with the CSV writer between
                            ' the two commands.
                            Dim ESITO As Integer = RCQ500W00_ESPORTA_CSV_UtentiDKS(True)
                            RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                            panelSUBMENU_EXP.Visible = False
                            panelSUBMENU_EXP.SendToBack()
                            progressPRINCIPALE.Hide()
                            Me.Cursor = Cursors.Default
                            panelSUBMENU_03.Enabled = True
                            timerCICLO.Enabled = True
                            '----

                            RCQ500W00_ESPORTA_VisializzaEsito(ESITO)

                        End If

                    End If

                End If

            Else

                '- Pannello : "SUBMENU_03_01 - DATI_UTENTI" ------------------------
                MESSAGE_Testo = INTERFACE_CaricaStringa(204)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' Apply path (Tag 25): after confirmation the edited list is saved to the device.
                ' The rebuild then resets the labels to their browse Tags and, through the list
                ' init, sets MultiSelect back to False.
                If (Not (MESSAGE_Response = MSG_RESP.MSG_RESP_NO)) Then

                    ' Re-enabling pictSUBMENU_03 undoes the edit-mode lock.
                    pictSUBMENU_03.Enabled = True
                    timerCICLO.Enabled = False
                    panelSUBMENU_03.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    panelSUBMENU_00.BringToFront()
                    panelSUBMENU_00.Visible = True
                    '⌐----------------
                    RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                    ' Saving runs between the opening and closing commands, like every other
                    ' device operation here.
                    RCQ500W00_Lista_UTENTI_DKS_SAVE(True)
                    RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                    panelSUBMENU_00.Visible = False
                    panelSUBMENU_00.SendToBack()
                    INTERFACE_Inizializza_SUBMENU_03_01()
                    progressPRINCIPALE.Hide()
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_03.Enabled = True
                    timerCICLO.Enabled = True
                    '----

                End If

            End If

        End If

    End Sub

    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_xx_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles _
                    lblSUBMENU_03_COMANDI_01.MouseEnter, lblSUBMENU_03_COMANDI_02.MouseEnter, lblSUBMENU_03_COMANDI_03.MouseEnter,
                    lblSUBMENU_03_COMANDI_04.MouseEnter, lblSUBMENU_03_COMANDI_05.MouseEnter

        ' A hover handler shared by the five command labels. Sender is cast to Label, so it may
        ' only be wired to Label controls.
        DirectCast(sender, System.Windows.Forms.Label).ForeColor = System.Drawing.Color.DimGray

    End Sub

    '*******************************************************************************
    Private Sub lblSUBMENU_03_COMANDI_xx_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles _
                    lblSUBMENU_03_COMANDI_01.MouseLeave, lblSUBMENU_03_COMANDI_02.MouseLeave, lblSUBMENU_03_COMANDI_03.MouseLeave,
                    lblSUBMENU_03_COMANDI_04.MouseLeave, lblSUBMENU_03_COMANDI_05.MouseLeave

        ' Puts back the resting color when the pointer leaves.
        DirectCast(sender, System.Windows.Forms.Label).ForeColor = System.Drawing.Color.DarkGray

    End Sub

    '*******************************************************************************
    Public Sub INTERFACE_Inizializza_SUBMENU_03_01()

        ' Layout is suspended while captions, Tags and section contents change, and resumed at the
        ' end.
        panelSUBMENU_03_01.SuspendLayout()

        '- INIZIALIZZA BOTTONI	-------------------------------------------------------
        lblSUBMENU_03_COMANDI_01.Text = INTERFACE_CaricaStringa(115) '- CARICA FILE ATS
        ' Each Tag equals the string number used for its caption, and the click handlers compare
        ' against these numbers to choose their action.
        lblSUBMENU_03_COMANDI_01.Tag = 115
        lblSUBMENU_03_COMANDI_02.Text = INTERFACE_CaricaStringa(127) '- ELIMINA UTENTI
        lblSUBMENU_03_COMANDI_02.Tag = 127
        lblSUBMENU_03_COMANDI_03.Text = INTERFACE_CaricaStringa(118) '- DATI_UTENTI - MODIFICA
        lblSUBMENU_03_COMANDI_03.Tag = 118
        lblSUBMENU_03_COMANDI_04.Text = INTERFACE_CaricaStringa(116) '- IMPORTA TUTTI
        lblSUBMENU_03_COMANDI_04.Tag = 116
        lblSUBMENU_03_COMANDI_05.Text = INTERFACE_CaricaStringa(117) '- ESPORTA  TUTTI
        lblSUBMENU_03_COMANDI_05.Tag = 117
        lblSUBMENU_03_COMANDI_01.Visible = True
        lblSUBMENU_03_COMANDI_02.Visible = True
        lblSUBMENU_03_COMANDI_03.Visible = True
        lblSUBMENU_03_COMANDI_04.Visible = True
        lblSUBMENU_03_COMANDI_05.Visible = True

        '- INIZIALIZZA SEZIONE_01	-------------------------------------------------------
        grbSUBMENU_03_01_SECT_01.Text = INTERFACE_CaricaStringa(205) '- CODICI UTENTI SELEZIONATI
        grbSUBMENU_03_01_SECT_01.Tag = 205
        ' Each section is cleared, loaded and then disabled in that order, so the page is
        ' read-only until edit mode enables sections 1 and 3.
        INTERFACE_Inizializza_SUBMENU_03_01_SECT_01()
        ' The CU02 to CU06 boxes are filled without the flag raised, so TextChanged runs and
        ' stores each shown value back into its code.
        INTERFACE_Caricamento_SUBMENU_03_01_SECT_01()
        INTERFACE_Abilitazione_SUBMENU_03_01_SECT_01(False)

        '- INIZIALIZZA SEZIONE_02	-------------------------------------------------------
        grbSUBMENU_03_01_SECT_02.Text = INTERFACE_CaricaStringa(108) '- LISTA UTENTI CARICATI
        grbSUBMENU_03_01_SECT_02.Tag = 108
        INTERFACE_Inizializza_SUBMENU_03_01_SECT_02()
        INTERFACE_Caricamento_SUBMENU_03_01_SECT_02()
        INTERFACE_Abilitazione_SUBMENU_03_01_SECT_02(False)

        '- INIZIALIZZA SEZIONE_03	-------------------------------------------------------
        grbSUBMENU_03_01_SECT_03.Text = INTERFACE_CaricaStringa(206) '- DATI UTENTI
        grbSUBMENU_03_01_SECT_03.Tag = 206
        INTERFACE_Inizializza_SUBMENU_03_01_SECT_03()
        INTERFACE_Caricamento_SUBMENU_03_01_SECT_03()
        INTERFACE_Abilitazione_SUBMENU_03_01_SECT_03(False)

        panelSUBMENU_03_01.ResumeLayout()
        ' Focus goes to the first command label.
        lblSUBMENU_03_COMANDI_01.Select()

    End Sub

    '*******************************************************************************
    Private Sub panelSUBMENU_03_01_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles panelSUBMENU_03_01.VisibleChanged

        ' The menu label for this panel is highlighted with the accent color while the panel is
        ' shown, and goes back to transparent with gray text when it is hidden.
        If (panelSUBMENU_03_01.Visible = True) Then

            lblSUBMENU_03_MENU_01.BackColor = Color.FromArgb(&HEE, &H76, &H16)
            lblSUBMENU_03_MENU_01.ForeColor = Color.White

        Else

            lblSUBMENU_03_MENU_01.BackColor = Color.Transparent
            lblSUBMENU_03_MENU_01.ForeColor = Color.DimGray

        End If

    End Sub

#Region "SECTION_01 - Codici Utenti Selezionati"

    '*******************************************************************************
    Public Sub INTERFACE_Inizializza_SUBMENU_03_01_SECT_01()

        grbSUBMENU_03_01_SECT_01.SuspendLayout()
        ' Flag 5 is raised around the clearing so TextChanged does not store the empty boxes. With
        ' the flag down, the hex-digit row would become 0 and the other rows FFFFFFFFh.
        ctrlSYSTEM.Set(5, True)
        txtSUBMENU_03_01_SECT_01_01.Text = ""
        txtSUBMENU_03_01_SECT_01_02.Text = ""
        txtSUBMENU_03_01_SECT_01_03.Text = ""
        txtSUBMENU_03_01_SECT_01_04.Text = ""
        txtSUBMENU_03_01_SECT_01_05.Text = ""
        txtSUBMENU_03_01_SECT_01_06.Text = ""
        ctrlSYSTEM.Set(5, False)
        grbSUBMENU_03_01_SECT_01.ResumeLayout()

    End Sub

    '*******************************************************************************
    Public Sub INTERFACE_Caricamento_SUBMENU_03_01_SECT_01()

        ' Row 0 of RCQ500W00_Utenti_DKS_SERVICE is shown as decimal digits packed one per nibble,
        ' lowest nibble first, using only its first three bytes.
        Dim dato_App As UInteger = 0

        '- Codice  - "CU01"	4 Bytes	----------------------------------------------------------------------
        dato_App = (dato_App Or (RCQ500W00_Utenti_DKS_SERVICE(0)(0) And &HFFFFFFFF)) 'LSB
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(0)(1)) << 8) And &HFFFFFF00))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(0)(2)) << 16) And &HFFFF0000)) 'MSB
        ' Hex drops leading zeros, and the reversal puts the lowest nibble first. For example,
        ' bytes 21h, 43h, 05h give 054321h, hex text 54321, which is shown as 12345.
        Dim ValoreHex() As Char = Hex(dato_App).ToString.ToCharArray
        Array.Reverse(ValoreHex)
        ctrlSYSTEM.Set(5, True)
        ' Trimming all decimal digits leaves an empty string only when every nibble is 0-9. Any
        ' A-F nibble, as in FFh bytes, blanks the box instead.
        If (New String(ValoreHex).Trim("0123456789".ToCharArray) = "") Then
            txtSUBMENU_03_01_SECT_01_01.Text = New String(ValoreHex)
        Else
            txtSUBMENU_03_01_SECT_01_01.Text = ""
        End If
        ctrlSYSTEM.Set(5, False)

        '- Codice  - "CU02"	4 Bytes	----------------------------------------------------------------------
        dato_App = 0
        ' Rows 1 to 5 are four bytes, low byte first, shown as unsigned decimal: 39h, 30h, 00h,
        ' 00h give 3039h = 12345.
        dato_App = (dato_App Or (RCQ500W00_Utenti_DKS_SERVICE(1)(0) And &HFFFFFFFF)) 'LSB
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(1)(1)) << 8) And &HFFFFFF00))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(1)(2)) << 16) And &HFFFF0000))
        ' The shift by 24 already puts byte 3 in the top eight bits, so this mask keeps all of it.
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(1)(3)) << 24) And &HFFFF0000)) 'MSB
        ' All-FF bytes mean no code and show as an empty box; TextChanged maps an empty box back
        ' to FFFFFFFFh.
        If (dato_App = &HFFFFFFFFUI) Then
            txtSUBMENU_03_01_SECT_01_02.Text = ""
        Else
            txtSUBMENU_03_01_SECT_01_02.Text = dato_App.ToString
        End If

        '- Codice  - "CU03"	4 Bytes	----------------------------------------------------------------------
        dato_App = 0
        dato_App = (dato_App Or (RCQ500W00_Utenti_DKS_SERVICE(2)(0) And &HFFFFFFFF)) 'LSB
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(2)(1)) << 8) And &HFFFFFF00))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(2)(2)) << 16) And &HFFFF0000))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(2)(3)) << 24) And &HFFFF0000)) 'MSB
        If (dato_App = &HFFFFFFFFUI) Then
            txtSUBMENU_03_01_SECT_01_03.Text = ""
        Else
            txtSUBMENU_03_01_SECT_01_03.Text = dato_App.ToString
        End If

        '- Codice  - "CU04"	4 Bytes	----------------------------------------------------------------------
        dato_App = 0
        dato_App = (dato_App Or (RCQ500W00_Utenti_DKS_SERVICE(3)(0) And &HFFFFFFFF)) 'LSB
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(3)(1)) << 8) And &HFFFFFF00))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(3)(2)) << 16) And &HFFFF0000))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(3)(3)) << 24) And &HFFFF0000)) 'MSB
        If (dato_App = &HFFFFFFFFUI) Then
            txtSUBMENU_03_01_SECT_01_04.Text = ""
        Else
            txtSUBMENU_03_01_SECT_01_04.Text = dato_App.ToString
        End If

        '- Codice  - "CU05"	4 Bytes	----------------------------------------------------------------------
        dato_App = 0
        dato_App = (dato_App Or (RCQ500W00_Utenti_DKS_SERVICE(4)(0) And &HFFFFFFFF)) 'LSB
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(4)(1)) << 8) And &HFFFFFF00))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(4)(2)) << 16) And &HFFFF0000))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(4)(3)) << 24) And &HFFFF0000)) 'MSB
        If (dato_App = &HFFFFFFFFUI) Then
            txtSUBMENU_03_01_SECT_01_05.Text = ""
        Else
            txtSUBMENU_03_01_SECT_01_05.Text = dato_App.ToString
        End If

        '- Codice  - "CU06"	4 Bytes	----------------------------------------------------------------------
        dato_App = 0
        dato_App = (dato_App Or (RCQ500W00_Utenti_DKS_SERVICE(5)(0) And &HFFFFFFFF)) 'LSB
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(5)(1)) << 8) And &HFFFFFF00))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(5)(2)) << 16) And &HFFFF0000))
        dato_App = (dato_App Or ((CUInt(RCQ500W00_Utenti_DKS_SERVICE(5)(3)) << 24) And &HFFFF0000)) 'MSB
        If (dato_App = &HFFFFFFFFUI) Then
            txtSUBMENU_03_01_SECT_01_06.Text = ""
        Else
            txtSUBMENU_03_01_SECT_01_06.Text = dato_App.ToString
        End If

    End Sub

    '*******************************************************************************
    Public Sub INTERFACE_Abilitazione_SUBMENU_03_01_SECT_01(ByVal Abilitato As Boolean)

        ' Enables or disables the six code boxes together. Edit mode and a successful import pass
        ' True, and the page rebuild passes False.
        txtSUBMENU_03_01_SECT_01_01.Enabled = Abilitato
        txtSUBMENU_03_01_SECT_01_02.Enabled = Abilitato
        txtSUBMENU_03_01_SECT_01_03.Enabled = Abilitato
        txtSUBMENU_03_01_SECT_01_04.Enabled = Abilitato
        txtSUBMENU_03_01_SECT_01_05.Enabled = Abilitato
        txtSUBMENU_03_01_SECT_01_06.Enabled = Abilitato

    End Sub

    '*******************************************************************************
    Private Sub txtSUBMENU_03_01_SECT_01_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
                    txtSUBMENU_03_01_SECT_01_01.KeyPress, txtSUBMENU_03_01_SECT_01_02.KeyPress, txtSUBMENU_03_01_SECT_01_03.KeyPress,
                    txtSUBMENU_03_01_SECT_01_04.KeyPress, txtSUBMENU_03_01_SECT_01_05.KeyPress, txtSUBMENU_03_01_SECT_01_06.KeyPress

        '- CHECK INPUT VALUE	-----------------------------------------------------
        If (InStr("1234567890", e.KeyChar) = 0 And (Not (Asc(e.KeyChar) = 8))) Then
            ' Only the digits 0-9 and backspace (code 8) get through; any other key is replaced by
            ' Chr(0) and marked handled, so the box ignores it.
            e.KeyChar = Chr(0)
            e.Handled = True
        End If

    End Sub

    '*******************************************************************************
    Private Sub txtSUBMENU_03_01_SECT_01_xx_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
                    txtSUBMENU_03_01_SECT_01_01.TextChanged, txtSUBMENU_03_01_SECT_01_02.TextChanged, txtSUBMENU_03_01_SECT_01_03.TextChanged,
                    txtSUBMENU_03_01_SECT_01_04.TextChanged, txtSUBMENU_03_01_SECT_01_05.TextChanged, txtSUBMENU_03_01_SECT_01_06.TextChanged

        '-	CONTROLLO GESTIONALE IN CARICAMENTO CODICI DA INTERFACCIA	-----------------------------
        If (Not (ctrlSYSTEM.Get(5))) Then

            ' Flag 5 of ctrlSYSTEM is raised while the boxes are filled from code. Changes made
            ' then are not written back into the service bytes.
            Dim dato_App As UInteger
            ' The box's Tag is the row of RCQ500W00_Utenti_DKS_SERVICE that it edits.
            Dim dato_BOX As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
            Dim index As Integer = CInt(dato_BOX.Tag)

            ' Row 0 holds digits packed one per nibble, with each character's Val placed at nibble
            ' i. Text 12345 gives 54321h, stored as 21h, 43h, 05h, 00h, which is the reverse of
            ' the loader's display.
            If (index = 0) Then

                dato_App = 0
                For i As Integer = 0 To dato_BOX.Text.ToCharArray.Length - 1
                    Dim dato_tmp As Byte = Val(dato_BOX.Text.ToCharArray()(i))
                    dato_App = (dato_App Or (CUInt(dato_tmp) << (4 * i)))
                Next

            Else

                ' For rows 1 to 5, empty text is stored as FFFFFFFFh, the value the loader shows
                ' as an empty box.
                If (dato_BOX.Text = "") Then
                    dato_App = &HFFFFFFFFUI
                ElseIf (dato_BOX.Text = "0") Then
                    ' A lone 0 is treated like empty. Setting Text raises TextChanged again with
                    ' an empty box, and that call also stores FFFFFFFFh.
                    dato_BOX.Text = ""
                    dato_App = &HFFFFFFFFUI
                Else
                    ' Values above 4294967294 are clamped to that number, which keeps FFFFFFFFh
                    ' for the empty code. Writing the clamped text re-enters this handler, and
                    ' that call stores FFFFFFFEh.
                    If (Val(dato_BOX.Text) > 4294967294) Then dato_BOX.Text = "4294967294"
                    dato_App = CUInt(Val(dato_BOX.Text))
                End If

                ' Bytes are stored low byte first, matching how the loader assembles them.
                RCQ500W00_Utenti_DKS_SERVICE(index)(0) = (dato_App And &HFF) 'LSB
                RCQ500W00_Utenti_DKS_SERVICE(index)(1) = ((dato_App >> 8) And &HFF)
                RCQ500W00_Utenti_DKS_SERVICE(index)(2) = ((dato_App >> 16) And &HFF)
                RCQ500W00_Utenti_DKS_SERVICE(index)(3) = ((dato_App >> 24) And &HFF) 'MSB

            End If

            ' Every path, row 0 included, ends by writing dato_App low byte first into bytes 0 to
            ' 3 of the row.
            RCQ500W00_Utenti_DKS_SERVICE(index)(0) = (dato_App And &HFF) 'LSB
            RCQ500W00_Utenti_DKS_SERVICE(index)(1) = ((dato_App >> 8) And &HFF)
            RCQ500W00_Utenti_DKS_SERVICE(index)(2) = ((dato_App >> 16) And &HFF)
            RCQ500W00_Utenti_DKS_SERVICE(index)(3) = ((dato_App >> 24) And &HFF) 'MSB

        End If

    End Sub

#End Region

#Region "SECTION_02 - Lista Utenti Caricati"

    '*******************************************************************************
    Public Sub INTERFACE_Inizializza_SUBMENU_03_01_SECT_02()

        grbSUBMENU_03_01_SECT_02.SuspendLayout()

        '- Versione con : "Virtual ListView"	---------------------------------------
        listSUBMENU_03_01_SECT_02.Columns(0).Width = 40
        listSUBMENU_03_01_SECT_02.Columns(1).Width = 50
        listSUBMENU_03_01_SECT_02.Columns(2).Width = 100
        listSUBMENU_03_01_SECT_02.Columns(3).Width = 40
        listSUBMENU_03_01_SECT_02.Columns(4).Width = 40
        listSUBMENU_03_01_SECT_02.Columns(5).Width = 40
        listSUBMENU_03_01_SECT_02.Columns(6).Width = 40
        listSUBMENU_03_01_SECT_02.Columns(7).Width = 120
        listSUBMENU_03_01_SECT_02.Columns(8).Width = 130
        '-----------------------------------------------------------------------------
        For i As Integer = 0 To 999
            ReDim RCQ500W00_Utenti_DKS_EVENTI(i)(15)
            For t As Integer = 0 To 15
                RCQ500W00_Utenti_DKS_EVENTI(i)(t) = &HFF
            Next
        Next
        '- Versione con : "Virtual ListView"	---------------------------------------
        listSUBMENU_03_01_SECT_02.VirtualMode = True
        ' The selection is cleared before the size drops to zero, so no selected index lies past
        ' the new end.
        listSUBMENU_03_01_SECT_02.SelectedIndices.Clear()
        listSUBMENU_03_01_SECT_02.VirtualListSize = 0
        ' Resetting MultiSelect here is what returns the list to single selection when the apply
        ' or import-failure paths rebuild the page.
        listSUBMENU_03_01_SECT_02.MultiSelect = False
        '-----------------------------------------------------------------------------

        grbSUBMENU_03_01_SECT_02.ResumeLayout()

    End Sub

#End Region

End Class
