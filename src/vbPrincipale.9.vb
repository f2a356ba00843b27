Imports System
Imports System.IO
Imports System.Drawing

Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Management
Imports System.Runtime.InteropServices

Imports System.Threading
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region "SUBMENU_02 - COMANDI (TIPO: READER TYPE)"

    ''' <summary>
    ''' Hiding the panel resets the menu label colour through VisibleChanged. This button is
    ''' disabled while editing.
    ''' </summary>
    Private Sub pictSUBMENU_02_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_02.Click

        panelSUBMENU_02_01.Visible = False
        panelSUBMENU_02.Visible = False
        panelMENU.Visible = True

    End Sub

    ''' <summary>
    ''' A transparent background means the submenu is closed. Clicking while it is already open does
    ''' nothing, which keeps a reinitialisation from discarding edits or loaded events.
    ''' </summary>
    Private Sub lblSUBMENU_02_MENU_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_02_MENU_01.Click

        'Controllo il colore dello sfondo della label.
        If (lblSUBMENU_02_MENU_01.BackColor = Color.Transparent) Then

            'Carico il sotto-menù.
            INTERFACE_Inizializza_SUBMENU_02_01()

            'Rendo visibile il pannello.
            panelSUBMENU_02_01.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' The handler branches on the label Tag. Tag 115 reads from the device, and any other Tag,
    ''' which is 210 in edit mode, adds a code to the list.
    ''' </summary>
    Private Sub lblSUBMENU_02_COMANDI_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_01.Click

        'Controllo la visibilità del pannello.
        If (panelSUBMENU_02_01.Visible = True) Then

            'Controllo il tipo di operazione da eseguire.
            If (CInt(lblSUBMENU_02_COMANDI_01.Tag) = 115) Then

                'Invio mediante seriale RS-232 il comando.
                MESSAGE_Testo = INTERFACE_CaricaStringa(223)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                Call vbMessage.ShowDialog()

                'Controllo se l'utente ha selezionato il bottone "Annulla".
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then

                    'Disabilito la gestione del seriale.
                    timerCICLO.Enabled = False
                    panelSUBMENU_02.Enabled = False
                    Me.Cursor = Cursors.WaitCursor

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_00.BringToFront()
                    panelSUBMENU_00.Visible = True

                    'Invio mediante seriale RS-232 i comandi.
                    Call RCQ500W00_SendCommand(95, 168, 0, 100)
                    Call RCQ500W00_Lista_UTENTI_S500_READ(True)
                    Call RCQ500W00_SendCommand(95, 169, 0, 100)

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_00.Visible = False
                    panelSUBMENU_00.SendToBack()

                    'Ricarico le informazioni sul sotto-menù e la progress bar principale.
                    Call INTERFACE_Inizializza_SUBMENU_02_01()
                    ' Each operation hides the main progress bar once it ends, whatever the
                    ' outcome.
                    progressPRINCIPALE.Hide()

                    'Abilito la gestione del seriale.
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_02.Enabled = True
                    timerCICLO.Enabled = True

                    'Effettuo domanda all'operatore se vuole INVIARE i Parametri Funzionali e i Contatori all'ATS ...
                    MESSAGE_Testo = INTERFACE_CaricaStringa(227)
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                    Call vbMessage.ShowDialog()

                    'Controllo se l'utente ha selezionato il bottone "Annulla".
                    If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then

                        'Disabilito la gestione del seriale.
                        timerCICLO.Enabled = False
                        panelSUBMENU_02.Enabled = False
                        Me.Cursor = Cursors.WaitCursor

                        'Imposto la visualizzazione del pannello.
                        panelSUBMENU_00.BringToFront()
                        panelSUBMENU_00.Visible = True

                        'Setto la Variabile degli EVENTI.
                        Call RCQ500W00_SendCommand(95, 168, 0, 100)

                        'Leggo lo stato del dispositivo e assegno il contatore degli eventi alla variabile globale.
                        Call RCQ500W00_GetStatus()
                        ' The total is rebuilt from bytes 14 to 17 of the receive buffer, least
                        ' significant first, right after the status request. For example, 10, 1,
                        ' 0, 0 gives 10 + 256 = 266. It is assigned before the full event read is
                        ' called.
                        ATS_Eventi_TOTALI = 0
                        ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or CULng(SERIALE_DATA_Buffer_RX(14))
                        ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or (CULng(SERIALE_DATA_Buffer_RX(15)) << 8)
                        ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or (CULng(SERIALE_DATA_Buffer_RX(16)) << 16)
                        ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or (CULng(SERIALE_DATA_Buffer_RX(17)) << 24)
                        Call RCQ500W00_Eventi_FULL_READ(True)

                        'Setto la Variabile degli EVENTI.
                        Call RCQ500W00_SendCommand(95, 169, 0, 100)

                        'Aggiorno la lista eventi.
                        Call INTERFACE_CaricaUltimoEvento_SUBMENU_02_01_SECT_01()

                        'Imposto la visualizzazione del pannello.
                        panelSUBMENU_00.Visible = False
                        panelSUBMENU_00.SendToBack()

                        'Abilito la gestione del seriale.
                        progressPRINCIPALE.Hide()
                        Me.Cursor = Cursors.Default
                        panelSUBMENU_02.Enabled = True
                        timerCICLO.Enabled = True

                    End If
                End If

                'Aggiungo un ulteriore codice alla lista.
            Else
                Call INTERFACE_AggiungiCodici_SUBMENU_02_01_SECT_01()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Tag 127 clears the list on the device. Any other Tag, which is 213 in edit mode, removes
    ''' codes from the list.
    ''' </summary>
    Private Sub lblSUBMENU_02_COMANDI_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_02.Click

        'Controllo la visibilità del pannello.
        If (panelSUBMENU_02_01.Visible = True) Then

            'Controllo il tipo di operazione da eseguire.
            If (CInt(lblSUBMENU_02_COMANDI_02.Tag) = 127) Then

                'Invio mediante seriale RS-232 il comando.
                MESSAGE_Testo = INTERFACE_CaricaStringa(224)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                Call vbMessage.ShowDialog()

                'Controllo se l'utente ha selezionato il bottone "Annulla".
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then

                    'Disabilito la gestione del seriale.
                    timerCICLO.Enabled = False
                    panelSUBMENU_02.Enabled = False
                    Me.Cursor = Cursors.WaitCursor

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_00.BringToFront()
                    panelSUBMENU_00.Visible = True
                    ' This forces the panel to paint now, because the blocking serial calls that
                    ' follow keep the message loop from painting it.
                    panelSUBMENU_00.Refresh()

                    'Invio mediante seriale RS-232 i comandi.
                    Call RCQ500W00_SendCommand(95, 168, 0, 100)
                    Call RCQ500W00_Lista_UTENTI_S500_CLEAR(True)
                    Call RCQ500W00_SendCommand(95, 169, 0, 100)

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_00.Visible = False
                    panelSUBMENU_00.SendToBack()

                    'Ricarico le informazioni sul sotto-menù e la progress bar principale.
                    Call INTERFACE_Inizializza_SUBMENU_02_01()
                    progressPRINCIPALE.Hide()

                    'Abilito la gestione del seriale.
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_02.Enabled = True
                    timerCICLO.Enabled = True

                End If
                'Rimuovo un codice dalla lista.
            Else
                Call INTERFACE_TogliCodici_SUBMENU_02_01_SECT_01()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enters edit mode. The back button is disabled so the screen cannot be left while editing; it
    ''' is enabled again only by cancel or save. The tables are backed up first so that cancel can
    ''' restore them.
    ''' </summary>
    Private Sub lblSUBMENU_02_COMANDI_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_03.Click

        'Controllo la visibilità del pannello.
        If (panelSUBMENU_02_01.Visible = True) Then

            'Disabilito il bottone principale.
            pictSUBMENU_02.Enabled = False

            'Abilito la selezione multipla degli utenti.
            listSUBMENU_02_01_SECT_01.MultiSelect = True

            'Imposto la tabella in modo che sia visibile la prima cella.
            listSUBMENU_02_01_SECT_01.Items(0).EnsureVisible()

            'Abilito le funzione nella sezione 02.
            INTERFACE_Abilitazione_SUBMENU_02_01_SECT_02(True)

            'Salvo la tabella considerata.
            Call RCQ500W00_Utente_S500_BACKUP()
            Call RCQ500W00_Utente_INFO_S500_BACKUP()

            'Imposto il primo comando.
            lblSUBMENU_02_COMANDI_01.Text = INTERFACE_CaricaStringa(210)
            lblSUBMENU_02_COMANDI_01.Tag = 210

            'Imposto il secondo comando.
            lblSUBMENU_02_COMANDI_02.Text = INTERFACE_CaricaStringa(213)
            lblSUBMENU_02_COMANDI_02.Tag = 213

            'Imposto il quarto comando.
            lblSUBMENU_02_COMANDI_04.Text = INTERFACE_CaricaStringa(26)
            lblSUBMENU_02_COMANDI_04.Tag = 26

            'Imposto il quinto comando.
            lblSUBMENU_02_COMANDI_05.Text = INTERFACE_CaricaStringa(25)
            lblSUBMENU_02_COMANDI_05.Tag = 25

            'Mostro i nuovi comandi (primo, secondo, quarto e quinto).
            lblSUBMENU_02_COMANDI_01.Visible = True
            lblSUBMENU_02_COMANDI_02.Visible = True
            lblSUBMENU_02_COMANDI_03.Visible = False
            lblSUBMENU_02_COMANDI_04.Visible = True
            lblSUBMENU_02_COMANDI_05.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Tag 116 imports. Any other Tag, which is 26 in edit mode, cancels editing after
    ''' confirmation.
    ''' </summary>
    Private Sub lblSUBMENU_02_COMANDI_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_04.Click

        'Controllo la visibilità del pannello.
        If (panelSUBMENU_02_01.Visible = True) Then

            'Controllo il tipo di operazione da eseguire.
            If (CInt(lblSUBMENU_02_COMANDI_04.Tag) = 116) Then

                'Controllo la scelta dell'operatore che deve inserire i codici da leggere....
                If (RCQ500W00_IMPORTA_SelezionaFile()) Then

                    'Salvo la tabella considerata.
                    Call RCQ500W00_Utente_S500_BACKUP()
                    Call RCQ500W00_Utente_INFO_S500_BACKUP()

                    'Disabilito la gestione del seriale.
                    timerCICLO.Enabled = False
                    panelSUBMENU_02.Enabled = False
                    Me.Cursor = Cursors.WaitCursor

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_IMP.BringToFront()
                    panelSUBMENU_IMP.Visible = True

                    'Invio mediante seriale RS-232 i comandi ed eseguo l'importazione.
                    Call RCQ500W00_SendCommand(95, 168, 0, 100)
                    Dim code As Integer = RCQ500W00_IMPORTA_CodiciS500(True)
                    Call RCQ500W00_SendCommand(95, 169, 0, 100)

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_IMP.Visible = False
                    panelSUBMENU_IMP.SendToBack()

                    'Ricarico la progress bar principale.
                    progressPRINCIPALE.Hide()
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_02.Enabled = True
                    timerCICLO.Enabled = True

                    'Visualizzo l'esito.
                    Call RCQ500W00_IMPORTA_VisializzaEsito(code, True)

                    'Controllo il risultato dell'operazione.
                    If (code <> 0) Then

                        'Recupero la tabella originaria.
                        Call RCQ500W00_Utente_S500_RESTORE()
                        Call RCQ500W00_Utente_INFO_S500_RESTORE()

                        'Ricarico le informazioni sul sotto-menù.
                        INTERFACE_Inizializza_SUBMENU_02_01()

                        'Se è andata a buon fine ....
                    Else

                        'Disabilito il bottone principale.
                        pictSUBMENU_02.Enabled = False

                        'Abilito la selezione multipla degli utenti.
                        listSUBMENU_02_01_SECT_01.MultiSelect = True

                        'Imposto la tabella in modo che sia visibile la prima cella.
                        listSUBMENU_02_01_SECT_01.Items(0).EnsureVisible()

                        'Abilito le funzione nella sezione 02.
                        INTERFACE_Abilitazione_SUBMENU_02_01_SECT_02(True)

                        'Imposto il primo comando.
                        lblSUBMENU_02_COMANDI_01.Text = INTERFACE_CaricaStringa(210)
                        lblSUBMENU_02_COMANDI_01.Tag = 210

                        'Imposto il secondo comando.
                        lblSUBMENU_02_COMANDI_02.Text = INTERFACE_CaricaStringa(213)
                        lblSUBMENU_02_COMANDI_02.Tag = 213

                        'Imposto il quarto comando.
                        lblSUBMENU_02_COMANDI_04.Text = INTERFACE_CaricaStringa(26)
                        lblSUBMENU_02_COMANDI_04.Tag = 26

                        'Imposto il quinto comando.
                        lblSUBMENU_02_COMANDI_05.Text = INTERFACE_CaricaStringa(25)
                        lblSUBMENU_02_COMANDI_05.Tag = 25

                        'Mostro i nuovi comandi (primo, secondo, quarto e quinto).
                        lblSUBMENU_02_COMANDI_01.Visible = True
                        lblSUBMENU_02_COMANDI_02.Visible = True
                        lblSUBMENU_02_COMANDI_03.Visible = False
                        lblSUBMENU_02_COMANDI_04.Visible = True
                        lblSUBMENU_02_COMANDI_05.Visible = True

                    End If

                End If

                'Annullo l'operazione e ricarico tutto quanto.
            Else

                'Invio mediante seriale RS-232 il comando.
                MESSAGE_Testo = INTERFACE_CaricaStringa(225)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                Call vbMessage.ShowDialog()

                'Controllo se l'utente ha selezionato il bottone "Annulla".
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then

                    'Abilito il bottone principale.
                    pictSUBMENU_02.Enabled = True

                    'Disabilito la selezione multipla degli utenti.
                    listSUBMENU_02_01_SECT_01.MultiSelect = False
                    listSUBMENU_02_01_SECT_01.SelectedIndices.Clear()

                    'Imposto la tabella in modo che sia visibile la prima cella.
                    listSUBMENU_02_01_SECT_01.Items(0).EnsureVisible()

                    'Recupero la tabella originaria.
                    Call RCQ500W00_Utente_S500_RESTORE()
                    Call RCQ500W00_Utente_INFO_S500_RESTORE()

                    'Ricarico le informazioni sul sotto-menù.
                    INTERFACE_Inizializza_SUBMENU_02_01()

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Tag 117 exports. Any other Tag, which is 25 in edit mode, saves the edited list to the
    ''' device.
    ''' </summary>
    Private Sub lblSUBMENU_02_COMANDI_05_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_05.Click

        'Controllo la visibilità del pannello.
        If (panelSUBMENU_02_01.Visible = True) Then

            'Controllo il tipo di operazione da eseguire.
            If (CInt(lblSUBMENU_02_COMANDI_05.Tag) = 117) Then

                'Effettuo domanda all'operatore come vuole esportare ....
                MESSAGE_Testo = INTERFACE_CaricaStringa(295)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(296)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(297)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNOCANCEL
                Call vbMessage.ShowDialog()

                'Controllo se l'utente ha selezionato il bottone "Annulla".
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then

                    'Controllo quanto selezionato.
                    If (MESSAGE_Response = MSG_RESP.MSG_RESP_YES) Then

                        'Controllo la scelta dell'operatore che deve inserire il file in cui esportare i codici telecomando....
                        If (RCQ500W00_ESPORTA_SelezionaFile_CRD()) Then

                            'Disabilito la gestione del seriale.
                            timerCICLO.Enabled = False
                            panelSUBMENU_02.Enabled = False
                            Me.Cursor = Cursors.WaitCursor

                            'Imposto la visualizzazione del pannello.
                            panelSUBMENU_EXP.BringToFront()
                            panelSUBMENU_EXP.Visible = True

                            'Invio mediante seriale RS-232 i comandi ed eseguo l'esportazione.
                            Call RCQ500W00_SendCommand(95, 168, 0, 100)
                            Dim code As Integer = RCQ500W00_ESPORTA_CRD_CodiciS500(True)
                            Call RCQ500W00_SendCommand(95, 169, 0, 100)

                            'Imposto la visualizzazione del pannello.
                            panelSUBMENU_EXP.Visible = False
                            panelSUBMENU_EXP.SendToBack()

                            'Ricarico la progress bar principale.
                            progressPRINCIPALE.Hide()
                            Me.Cursor = Cursors.Default
                            panelSUBMENU_02.Enabled = True
                            timerCICLO.Enabled = True

                            'Visualizzo l'esito.
                            Call RCQ500W00_ESPORTA_VisializzaEsito(code)

                        End If

                        'Altrimenti esporto in formato CSV.
                    Else

                        'Controllo la scelta dell'operatore che deve inserire il file in cui esportare i codici telecomando....
                        If (RCQ500W00_ESPORTA_SelezionaFile_CSV()) Then

                            'Disabilito la gestione del seriale.
                            timerCICLO.Enabled = False
                            panelSUBMENU_02.Enabled = False
                            Me.Cursor = Cursors.WaitCursor

                            'Imposto la visualizzazione del pannello.
                            panelSUBMENU_EXP.BringToFront()
                            panelSUBMENU_EXP.Visible = True

                            'Invio mediante seriale RS-232 i comandi ed eseguo l'esportazione.
                            Call RCQ500W00_SendCommand(95, 168, 0, 100)
                            Dim code As Integer = RCQ500W00_ESPORTA_CSV_CodiciS500(True)
                            Call RCQ500W00_SendCommand(95, 169, 0, 100)

                            'Imposto la visualizzazione del pannello.
                            panelSUBMENU_EXP.Visible = False
                            panelSUBMENU_EXP.SendToBack()

                            'Ricarico la progress bar principale.
                            progressPRINCIPALE.Hide()
                            Me.Cursor = Cursors.Default
                            panelSUBMENU_02.Enabled = True
                            timerCICLO.Enabled = True

                            'Visualizzo l'esito.
                            Call RCQ500W00_ESPORTA_VisializzaEsito(code)

                        End If
                    End If
                End If

                'Annullo l'operazione e ricarico tutto quanto.
            Else

                'Invio mediante seriale RS-232 il comando.
                MESSAGE_Testo = INTERFACE_CaricaStringa(226)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                Call vbMessage.ShowDialog()

                'Controllo se l'utente ha selezionato il bottone "Annulla".
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then

                    'Abilito il bottone principale.
                    pictSUBMENU_02.Enabled = True

                    'Disabilito la gestione del seriale.
                    timerCICLO.Enabled = False
                    panelSUBMENU_02.Enabled = False
                    Me.Cursor = Cursors.WaitCursor

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_00.BringToFront()
                    panelSUBMENU_00.Visible = True

                    'Invio mediante seriale RS-232 i comandi.
                    Call RCQ500W00_SendCommand(95, 168, 0, 100)
                    Call RCQ500W00_Lista_UTENTI_S500_SAVE(True)
                    Call RCQ500W00_SendCommand(95, 169, 0, 100)

                    'Imposto la visualizzazione del pannello.
                    panelSUBMENU_00.Visible = False
                    panelSUBMENU_00.SendToBack()

                    'Ricarico le informazioni sul sotto-menù e la progress bar principale.
                    Call INTERFACE_Inizializza_SUBMENU_02_01()
                    progressPRINCIPALE.Hide()

                    'Abilito la gestione del seriale.
                    Me.Cursor = Cursors.Default
                    panelSUBMENU_02.Enabled = True
                    timerCICLO.Enabled = True

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' These handlers are attached only to the five command labels, so the sender is always one of
    ''' them.
    ''' </summary>
    Private Sub lblSUBMENU_02_COMANDI_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_01.MouseEnter, _
                                                                                              lblSUBMENU_02_COMANDI_02.MouseEnter, _
                                                                                              lblSUBMENU_02_COMANDI_03.MouseEnter, _
                                                                                              lblSUBMENU_02_COMANDI_04.MouseEnter, _
                                                                                              lblSUBMENU_02_COMANDI_05.MouseEnter

        'Recupero l'oggetto che ha scatenato l'evento.
        Dim COMANDO As Label = sender

        'Evidenzio il comando.
        COMANDO.ForeColor = Color.DimGray

    End Sub

    Private Sub lblSUBMENU_02_COMANDI_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_02_COMANDI_01.MouseLeave, _
                                                                                              lblSUBMENU_02_COMANDI_02.MouseLeave, _
                                                                                              lblSUBMENU_02_COMANDI_03.MouseLeave, _
                                                                                              lblSUBMENU_02_COMANDI_04.MouseLeave, _
                                                                                              lblSUBMENU_02_COMANDI_05.MouseLeave

        'Recupero l'oggetto che ha scatenato l'evento.
        Dim COMANDO As Label = sender

        'Ripristino il colore del comando.
        COMANDO.ForeColor = Color.DarkGray

    End Sub

    ''' <summary>
    ''' Restores the normal command set. Label Tags 115, 127, 118, 116 and 117 select read, clear,
    ''' edit, import and export in the click handlers. Edit mode replaces them with 210, 213, 26 and
    ''' 25, so the same labels then mean add, remove, cancel and save. It also resets the event
    ''' bytes and sets the list back to single selection.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_02_01()

        'Blocco il pannello.
        panelSUBMENU_02_01.SuspendLayout()

        'CARICAMENTO ETICHETTE COMANDI - SUBMENU:

        'Imposto il primo comando.
        lblSUBMENU_02_COMANDI_01.Text = INTERFACE_CaricaStringa(115)
        lblSUBMENU_02_COMANDI_01.Tag = 115

        'Imposto il secondo comando.
        lblSUBMENU_02_COMANDI_02.Text = INTERFACE_CaricaStringa(127)
        lblSUBMENU_02_COMANDI_02.Tag = 127

        'Imposto il terzo comando.
        lblSUBMENU_02_COMANDI_03.Text = INTERFACE_CaricaStringa(118)
        lblSUBMENU_02_COMANDI_03.Tag = 118

        'Imposto il quarto comando.
        lblSUBMENU_02_COMANDI_04.Text = INTERFACE_CaricaStringa(116)
        lblSUBMENU_02_COMANDI_04.Tag = 116

        'Imposto il quinto comando.
        lblSUBMENU_02_COMANDI_05.Text = INTERFACE_CaricaStringa(117)
        lblSUBMENU_02_COMANDI_05.Tag = 117

        'Mostro tutti i nuovi comandi.
        lblSUBMENU_02_COMANDI_01.Visible = True
        lblSUBMENU_02_COMANDI_02.Visible = True
        lblSUBMENU_02_COMANDI_03.Visible = True
        lblSUBMENU_02_COMANDI_04.Visible = True
        lblSUBMENU_02_COMANDI_05.Visible = True

        'CARICAMENTO SEZIONE 01:
        grbSUBMENU_02_01_SECT_01.Text = INTERFACE_CaricaStringa(222)
        grbSUBMENU_02_01_SECT_01.Tag = 222

        'Carico la grafica della sezione.
        Call INTERFACE_Inizializza_SUBMENU_02_01_SECT_01()

        'Carico le informazioni della sezione.
        Call INTERFACE_Caricamento_SUBMENU_02_01_SECT_01()

        'Disabilito le funzioni della sezione.
        Call INTERFACE_Abilitazione_SUBMENU_02_01_SECT_01(False)

        'CARICAMENTO SEZIONE 02:
        grbSUBMENU_02_01_SECT_02.Text = INTERFACE_CaricaStringa(228)
        grbSUBMENU_02_01_SECT_02.Tag = 228

        'Carico la grafica della sezione.
        Call INTERFACE_Inizializza_SUBMENU_02_01_SECT_02()

        'Carico le informazioni della sezione.
        Call INTERFACE_Caricamento_SUBMENU_02_01_SECT_02()

        'Disabilito le funzioni della sezione.
        Call INTERFACE_Abilitazione_SUBMENU_02_01_SECT_02(False)

        'Sblocco il pannello.
        panelSUBMENU_02_01.ResumeLayout()

        'Sposto il focus sul primo comando.
        lblSUBMENU_02_COMANDI_01.Select()

    End Sub


    ''' <summary>
    ''' The background colour set here is the open flag tested in lblSUBMENU_02_MENU_01_Click.
    ''' Changing these colours changes that check.
    ''' </summary>
    Private Sub panelSUBMENU_02_01_VisibleChanged(sender As Object, e As EventArgs) Handles panelSUBMENU_02_01.VisibleChanged

        'Attivo il colore di sfondo.
        If (panelSUBMENU_02_01.Visible = True) Then
            lblSUBMENU_02_MENU_01.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_02_MENU_01.ForeColor = Color.White
        Else
            lblSUBMENU_02_MENU_01.BackColor = Color.Transparent
            lblSUBMENU_02_MENU_01.ForeColor = Color.DimGray
        End If

    End Sub

    Public Sub INTERFACE_Inizializza_SUBMENU_02_01_SECT_01()

        'Blocco il pannello.
        grbSUBMENU_02_01_SECT_01.SuspendLayout()

        'Imposto i parametri di ogni colonna.
        listSUBMENU_02_01_SECT_01.Columns(0).Width = 40
        listSUBMENU_02_01_SECT_01.Columns(1).Width = 50
        listSUBMENU_02_01_SECT_01.Columns(2).Width = 100
        listSUBMENU_02_01_SECT_01.Columns(3).Width = 40
        listSUBMENU_02_01_SECT_01.Columns(4).Width = 40
        listSUBMENU_02_01_SECT_01.Columns(5).Width = 40
        listSUBMENU_02_01_SECT_01.Columns(6).Width = 40
        listSUBMENU_02_01_SECT_01.Columns(7).Width = 120
        listSUBMENU_02_01_SECT_01.Columns(8).Width = 130

        'Richiamo la formattazione iniziale degli EVENTI di tutti i driver.
        For i = 0 To 999
            ' This wipes every user's 16 event bytes back to &HFF, so any event read done before
            ' this call is lost. In the read flow, events are read only after the submenu has been
            ' reinitialised, for this reason.
            RCQ500W00_Utenti_S500_EVENTI(i) = New Byte(15) {}
            For l = 0 To 15
                RCQ500W00_Utenti_S500_EVENTI(i)(l) = &HFF
            Next
        Next

        'Abilito la modalità virtuale.
        listSUBMENU_02_01_SECT_01.VirtualMode = True

        'Imposto la selezione singola della tabella.
        listSUBMENU_02_01_SECT_01.SelectedIndices.Clear()
        listSUBMENU_02_01_SECT_01.VirtualListSize = 0

        'Disabilito la selezione multipla degli utenti.
        listSUBMENU_02_01_SECT_01.MultiSelect = False

        'Sblocco il pannello.
        grbSUBMENU_02_01_SECT_01.ResumeLayout()

    End Sub

    Public Sub INTERFACE_Caricamento_SUBMENU_02_01_SECT_01()

        'CARICAMENTO ETICHETTE ELEMENTI:

        'Imposto la seconda etichetta.
        lblSUBMENU_02_01_SECT_01_02.Text = INTERFACE_CaricaStringa(207)
        lblSUBMENU_02_01_SECT_01_02.Tag = 207

        'Imposto la terza etichetta.
        lblSUBMENU_02_01_SECT_01_03.Text = INTERFACE_CaricaStringa(208)
        lblSUBMENU_02_01_SECT_01_03.Tag = 208

        'Imposto l'ottava etichetta.
        lblSUBMENU_02_01_SECT_01_08.Text = INTERFACE_CaricaStringa(211)
        lblSUBMENU_02_01_SECT_01_08.Tag = 211

        'Imposto la nona etichetta.
        lblSUBMENU_02_01_SECT_01_09.Text = INTERFACE_CaricaStringa(212)
        lblSUBMENU_02_01_SECT_01_09.Tag = 212

        'CARICAMENTO LISTA:

        'Imposto la dimensione della lista virtuale.
        listSUBMENU_02_01_SECT_01.VirtualListSize = 1000

        'Imposto la tabella in modo che sia visibile la prima cella.
        listSUBMENU_02_01_SECT_01.Items(0).EnsureVisible()

    End Sub

    ''' <summary>
    ''' Multi-select is the only thing this switches. The section is disabled, meaning single
    ''' selection, whenever the submenu is initialised.
    ''' </summary>
    Public Sub INTERFACE_Abilitazione_SUBMENU_02_01_SECT_01(ByVal Abilitato As Boolean)

        'Abilito (Abilitato = true) o disabilito la lista multipla (Abilitato = false).
        listSUBMENU_02_01_SECT_01.MultiSelect = Abilitato

    End Sub

    ''' <summary>
    ''' Builds each row on demand, because the list runs in virtual mode. The index runs from 0 to
    ''' 999 and reads the user, name and event arrays directly, so every array must hold at least as
    ''' many rows as VirtualListSize. The row shows the slot number, then type, code, four radio
    ''' channels, name and events, which is nine columns in all.
    ''' </summary>
    Private Sub listSUBMENU_02_01_SECT_01_RetrieveVirtualItem(sender As Object, e As RetrieveVirtualItemEventArgs) Handles listSUBMENU_02_01_SECT_01.RetrieveVirtualItem

        Dim CODICE_NUMERO As UInt32
        Dim App_0, App_1, App_2, App_3, App_4, App_5, App_6, App_7, App_8 As String
        Dim item As New ListViewItem

        'Recupero l'indice della cella.
        Dim i As Integer = e.ItemIndex

        'Lettura dei parametri.

        '   NUMERO CODICE:
        CODICE_NUMERO = 0
        ' The code is a 32-bit value stored least significant byte first in bytes 0 to 3 of the
        ' user row. For example, bytes 57, 48, 0, 0 give 48 + 57 = 12345 after shifting: 57 + 48 *
        ' 256 = 12345.
        CODICE_NUMERO = CODICE_NUMERO Or CULng(RCQ500W00_Utenti_S500(i)(&H0))
        CODICE_NUMERO = CODICE_NUMERO Or (CULng(RCQ500W00_Utenti_S500(i)(&H1)) << 8)
        CODICE_NUMERO = CODICE_NUMERO Or (CULng(RCQ500W00_Utenti_S500(i)(&H2)) << 16)
        CODICE_NUMERO = CODICE_NUMERO Or (CULng(RCQ500W00_Utenti_S500(i)(&H3)) << 24)

        '   ------------------------------------------------------------------------
        '   | BYTE | BIT | DESCRIZIONE
        '   ------------------------------------------------------------------------
        '   | #04  | D00 | Comando radio 01
        '   | #04  | D01 | Comando radio 02
        '   | #04  | D02 | Comando radio 03
        '   | #04  | D03 | Comando radio 04
        '   | #04  | D04 | Non utilizzato
        '   | #04  | D05 | Non utilizzato
        '   | #04  | D06 | Non utilizzato
        '   | #04  | D07 | Non utilizzato
        '   | #05  | -   | Non utilizzato
        '   | #06  | -   | Non utilizzato
        '   | #07  | -   | Non utilizzato
        '   ------------------------------------------------------------------------

        '   ------------------------------------------------------------------------
        '   | BYTE | DESCRIZIONE
        '   ------------------------------------------------------------------------
        '   | #08  | Nome utente
        '   | ...  | ...
        '   | #23  | ...
        '   ------------------------------------------------------------------------

        '   ------------------------------------------------------------------------
        '   | BYTE | DESCRIZIONE
        '   ------------------------------------------------------------------------
        '   | #24  | Evento accesso n.01
        '   | ...  | ...
        '   | #39  | Evento accesso n.16
        '   ------------------------------------------------------------------------

        'LETTURA ELEMENTI:
        '--> NUMERO
        App_0 = (i + 1).ToString

        'Controllo se c'è un codice associato alla cella corrente.
        If (CODICE_NUMERO <> 4294967295 And CODICE_NUMERO <> 0) Then

            '--> TIPO
            App_1 = "S500"

            '--> IDENTIFICATIVO
            App_2 = CODICE_NUMERO.ToString

            '--> COMANDO RADIO 01
            If ((RCQ500W00_Utenti_S500(i)(&H4) And &B1) = &B1) Then
                App_3 = "x"
            Else
                App_3 = "-"
            End If

            '--> COMANDO RADIO 02
            If ((RCQ500W00_Utenti_S500(i)(&H4) And &B10) = &B10) Then
                App_4 = "x"
            Else
                App_4 = "-"
            End If

            '--> COMANDO RADIO 03
            If ((RCQ500W00_Utenti_S500(i)(&H4) And &B100) = &B100) Then
                App_5 = "x"
            Else
                App_5 = "-"
            End If

            '--> COMANDO RADIO 04
            If ((RCQ500W00_Utenti_S500(i)(&H4) And &B1000) = &B1000) Then
                App_6 = "x"
            Else
                App_6 = "-"
            End If

            '--> NOME UTENTE
            If (RCQ500W00_Utenti_INFO_S500(i)(0) = &HFF) Then
                App_7 = "-"
            Else
                'Recupero il valore inserito nella cella.
                App_7 = System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_S500(i), 0, 16).TrimEnd(" "c)
                'Controllo se il valore è vuoto.
                If (App_7 = "") Then
                    App_7 = "-"
                End If
            End If

            '--> EVENTI UTENTE
            If (RCQ500W00_Utenti_S500_EVENTI(i)(0) = &HFF) Then
                App_8 = "-"
            Else
                'Recupero il valore inserito nella cella.
                App_8 = System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_S500_EVENTI(i)).TrimEnd(" "c)
                'Controllo se il valore è vuoto.
                If (App_8 = "") Then
                    App_8 = "-"
                End If
            End If

            'Se il codice non è stato programmato ....
        Else
            '--> TIPO
            App_1 = "-"

            '--> IDENTIFICATIVO
            App_2 = "-"

            '--> COMANDO RADIO 01
            App_3 = "-"

            '--> COMANDO RADIO 02
            App_4 = "-"

            '--> COMANDO RADIO 03
            App_5 = "-"

            '--> COMANDO RADIO 04
            App_6 = "-"

            '--> NOME UTENTE
            App_7 = "-"

            '--> EVENTI UTENTE
            App_8 = "-"
        End If

        'Inizializzo la proprietà della nuova riga.
        item.Text = App_0
        ' Without this, the per-column ForeColor set below is ignored and the whole row takes the
        ' item's style.
        item.UseItemStyleForSubItems = False

        'Aggiungo le propriertà.
        item.SubItems.Add(App_1)
        ' SubItems(0) is the item text itself, so SubItems(1) is the type column. Its colour
        ' follows the code column because both are "-" together.
        If (App_2 = "-") Then
            item.SubItems(1).ForeColor = Color.DimGray
        Else
            item.SubItems(1).ForeColor = Color.FromArgb(238, 118, 22)
        End If

        item.SubItems.Add(App_2)

        item.SubItems.Add(App_3)
        If (App_3 = "-") Then
            item.SubItems(3).ForeColor = Color.DimGray
        Else
            item.SubItems(3).ForeColor = Color.FromArgb(238, 118, 22)
        End If

        item.SubItems.Add(App_4)
        If (App_4 = "-") Then
            item.SubItems(4).ForeColor = Color.DimGray
        Else
            item.SubItems(4).ForeColor = Color.FromArgb(238, 118, 22)
        End If

        item.SubItems.Add(App_5)
        If (App_5 = "-") Then
            item.SubItems(5).ForeColor = Color.DimGray
        Else
            item.SubItems(5).ForeColor = Color.FromArgb(238, 118, 22)
        End If

        item.SubItems.Add(App_6)
        If (App_6 = "-") Then
            item.SubItems(6).ForeColor = Color.DimGray
        Else
            item.SubItems(6).ForeColor = Color.FromArgb(238, 118, 22)
        End If

        item.SubItems.Add(App_7)
        item.SubItems.Add(App_8)

        'Restituisco il valore della cella considerata.
        e.Item = item

    End Sub

#End Region

End Class
