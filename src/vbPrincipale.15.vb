Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region "SUBMENU_05_02 - UTENTE"

    ' SUBMENU_05_02 > UTENTE > SECTION 02 [COMANDI] > [COMANDI] > MODIFICA
    ' MODIFICA - CONFERMA
    Private Sub lblSUBMENU_05_COMANDI_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_COMANDI_02.Click

        Dim POSIZIONE_CONTROL As Integer
        Dim UTENTE_INIZIALE As Integer
        Dim GIORNO_INIZIALE As Integer
        Dim POSIZIONE_GIORNO As Integer
        Dim index As Integer

        ' VERIFICO QUALE PAGINA È CARICATA
        If (panelSUBMENU_05_01.Visible = True) Then Exit Sub
        ' The first visible panel decides which page the action applies to. With none visible the
        ' handler does nothing.
        If (panelSUBMENU_05_02.Visible = True) Then GoTo MODIFICA_SUBMENU_05_02
        If (panelSUBMENU_05_03.Visible = True) Then GoTo MODIFICA_SUBMENU_05_03

        Exit Sub

MODIFICA_SUBMENU_05_02:

        ' CONTROLLO IL TIPO DI OPERAZIONE
        If (CInt(lblSUBMENU_05_COMANDI_02.Tag) = 127) Then
            ' CANCELLA
            MESSAGE_Testo = INTERFACE_CaricaStringa(137)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
            ' Any answer other than 2 goes ahead; 2 cancels.
            vbMessage.ShowDialog()
            ' SE DEFINITIVAMENTE SI CANCELLA
            If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                ' Timer and panel stay off from before write-enable until after write-disable, so
                ' neither the timer nor the user can start anything while the device is open for
                ' writing.
                timerCICLO.Enabled = False
                panelSUBMENU_05.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                ' VISUALIZZO IL WAIT
                panelSUBMENU_00.BringToFront()
                panelSUBMENU_00.Visible = True
                ' Refresh paints the wait panel now. The clear runs on the UI thread and would
                ' otherwise block painting until it returns.
                panelSUBMENU_00.Refresh()
                ' ENABLE WRITE
                RCQ500W00_SendCommand(95, 168, 0, 100)
                ' CANCELLAZIONE UTENTI
                RCQ500W00_Prog_UTENTE_CLEAR(True)
                ' DISABLE WRITE
                RCQ500W00_SendCommand(95, 169, 0, 100)
                ' DISABILITO IL WAIT
                panelSUBMENU_00.Visible = False
                panelSUBMENU_00.SendToBack()
                ' INIZIALIZZA LISTE
                INTERFACE_Inizializza_SUBMENU_05_02()
                ' PROGRESS BAR - HIDE
                progressPRINCIPALE.Hide()
                ' IMPOSTA CURSOR-WAIT
                Me.Cursor = Cursors.Default
                panelSUBMENU_05.Enabled = True
                timerCICLO.Enabled = True
            End If
        Else
            ' VERIFICO IL NUMERO UTENTI DA MODIFICARE
            If (listSUBMENU_05_02_SECT_01.SelectedIndices.Count > 1) Then
                ' A copy to several entries asks for confirmation first. With a single selection
                ' the day copy below runs instead.
                MESSAGE_Testo = INTERFACE_CaricaStringa(143)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' SE DEFINITIVAMENTE SI CONTINUA
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                    ' VISUALIZZO NELLA MEMORIA IL NUMERO UTENTE NEL DB
                    UTENTE_INIZIALE = listSUBMENU_05_02_SECT_01.SelectedIndices(0)
                    ' COPIA DATI DA UTENTE SELEZIONATO ALTRI UTENTI
                    For Each POSIZIONE_CONTROL In listSUBMENU_05_02_SECT_01.SelectedIndices
                        ' The source is the first index in SelectedIndices and is skipped so it is
                        ' not copied onto itself. The copy changes memory only; nothing is sent to
                        ' the device here.
                        If (POSIZIONE_CONTROL <> UTENTE_INIZIALE) Then
                            ' COPIA DATI DA QUANOTIX
                            Array.Copy(RCQ500W00_Utenti_QUANOTIX(UTENTE_INIZIALE), 0, RCQ500W00_Utenti_QUANOTIX(POSIZIONE_CONTROL), 0, 4)
                            ' COPIA DATI DA UTENTE
                            For POSIZIONE_GIORNO = 0 To 7
                                ' All 8 rows (0 to 7) of 32 values are copied, so each target gets
                                ' 256 values from the source, including the row the day copy
                                ' skips.
                                Array.Copy(RCQ500W00_Utenti_UTENTE(UTENTE_INIZIALE)(POSIZIONE_GIORNO), 0, RCQ500W00_Utenti_UTENTE(POSIZIONE_CONTROL)(POSIZIONE_GIORNO), 0, 32)
                            Next
                        End If
                    Next
                End If
            Else
                ' VISUALIZZO IL GIORNO SELEZIONATO
                If (listSUBMENU_05_02_SECT_01.SelectedIndices.Count = 0) Then Exit Sub
                UTENTE_INIZIALE = listSUBMENU_05_02_SECT_01.SelectedIndices(0)
                ' VERIFICO LA CONFERMA
                GIORNO_INIZIALE = 0
                ' The checks run in order, so when several labels are white the highest day wins.
                ' DAY_08 gives nothing to copy and the handler leaves.
                If (lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White) Then GIORNO_INIZIALE = 1
                If (lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.White) Then GIORNO_INIZIALE = 2
                If (lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.White) Then GIORNO_INIZIALE = 3
                If (lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.White) Then GIORNO_INIZIALE = 4
                If (lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.White) Then GIORNO_INIZIALE = 5
                If (lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.White) Then GIORNO_INIZIALE = 6
                If (lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.White) Then GIORNO_INIZIALE = 7
                If (lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then GIORNO_INIZIALE = 8
                If (GIORNO_INIZIALE = 8) Then Exit Sub
                ' SOVRASCRIVO
                MESSAGE_Testo = INTERFACE_CaricaStringa(150)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' SE DEFINITIVAMENTE SI CONTINUA
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                    ' ESEGUO LA SOVRASCRITURA
                    For POSIZIONE_GIORNO = 0 To 6
                        ' Only rows 0 to 6 are overwritten; row 7 is never touched by the day
                        ' copy. Example: with DAY_03 white the source is row 2, so rows 0, 1, 3,
                        ' 4, 5 and 6 receive its 32 values.
                        If (POSIZIONE_GIORNO <> (GIORNO_INIZIALE - 1)) Then
                            Array.Copy(RCQ500W00_Utenti_UTENTE(UTENTE_INIZIALE)(GIORNO_INIZIALE - 1), 0, RCQ500W00_Utenti_UTENTE(UTENTE_INIZIALE)(POSIZIONE_GIORNO), 0, 32)
                        End If
                    Next
                End If
            End If
        End If

        ' This ends the users page. The channel page below mirrors it with CANALE and ASTRO data.
        Exit Sub

MODIFICA_SUBMENU_05_03:

        ' CONTROLLO IL TIPO DI OPERAZIONE
        If (CInt(lblSUBMENU_05_COMANDI_02.Tag) = 127) Then
            ' CANCELLA
            MESSAGE_Testo = INTERFACE_CaricaStringa(165)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
            vbMessage.ShowDialog()
            ' SE DEFINITIVAMENTE SI CANCELLA
            If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                ' This is the same write window as on the users page.
                timerCICLO.Enabled = False
                panelSUBMENU_05.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                ' VISUALIZZO IL WAIT
                panelSUBMENU_00.BringToFront()
                panelSUBMENU_00.Visible = True
                panelSUBMENU_00.Refresh()
                ' ENABLE WRITE
                RCQ500W00_SendCommand(95, 168, 0, 100)
                ' CANCELLAZIONE UTENTI
                RCQ500W00_Prog_CANALE_CLEAR(True)
                ' DISABLE WRITE
                RCQ500W00_SendCommand(95, 169, 0, 100)
                ' DISABILITO IL WAIT
                panelSUBMENU_00.Visible = False
                panelSUBMENU_00.SendToBack()
                ' INIZIALIZZA LISTE
                INTERFACE_Inizializza_SUBMENU_05_03()
                ' PROGRESS BAR - HIDE
                progressPRINCIPALE.Hide()
                ' IMPOSTA CURSOR-WAIT
                Me.Cursor = Cursors.Default
                panelSUBMENU_05.Enabled = True
                timerCICLO.Enabled = True
            End If
        Else
            ' VERIFICO IL NUMERO UTENTI DA MODIFICARE
            If (listSUBMENU_05_03_SECT_01.SelectedIndices.Count > 1) Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(166)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' SE DEFINITIVAMENTE SI CONTINUA
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                    ' VISUALIZZO NELLA MEMORIA IL NUMERO UTENTE NEL DB
                    UTENTE_INIZIALE = listSUBMENU_05_03_SECT_01.SelectedIndices(0)
                    ' COPIA DATI DA UTENTE SELEZIONATO ALTRI UTENTI
                    For Each POSIZIONE_CONTROL In listSUBMENU_05_03_SECT_01.SelectedIndices
                        If (POSIZIONE_CONTROL <> UTENTE_INIZIALE) Then
                            ' COPIA DATI DA ASTRO
                            For index = 0 To 365
                                ' ASTRO holds 366 rows of 8 values per entry. It is copied row by
                                ' row because each row is its own array.
                                Array.Copy(RCQ500W00_Utenti_ASTRO(UTENTE_INIZIALE)(index), 0, RCQ500W00_Utenti_ASTRO(POSIZIONE_CONTROL)(index), 0, 8)
                            Next
                            ' COPIA DATI DA UTENTE
                            For POSIZIONE_GIORNO = 0 To 7
                                ' These are the same 8 rows of 32 values as on the users page, 256
                                ' values per entry.
                                Array.Copy(RCQ500W00_Utenti_CANALE(UTENTE_INIZIALE)(POSIZIONE_GIORNO), 0, RCQ500W00_Utenti_CANALE(POSIZIONE_CONTROL)(POSIZIONE_GIORNO), 0, 32)
                            Next
                        End If
                    Next
                End If
            Else
                ' VISUALIZZO IL GIORNO SELEZIONATO
                If (listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0) Then Exit Sub
                UTENTE_INIZIALE = listSUBMENU_05_03_SECT_01.SelectedIndices(0)
                ' VERIFICO LA CONFERMA
                GIORNO_INIZIALE = 0
                ' The highest white day wins; DAY_08 leaves without copying.
                If (lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White) Then GIORNO_INIZIALE = 1
                If (lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White) Then GIORNO_INIZIALE = 2
                If (lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White) Then GIORNO_INIZIALE = 3
                If (lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White) Then GIORNO_INIZIALE = 4
                If (lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White) Then GIORNO_INIZIALE = 5
                If (lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White) Then GIORNO_INIZIALE = 6
                If (lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White) Then GIORNO_INIZIALE = 7
                If (lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White) Then GIORNO_INIZIALE = 8
                If (GIORNO_INIZIALE = 8) Then Exit Sub
                ' SOVRASCRIVO
                MESSAGE_Testo = INTERFACE_CaricaStringa(150)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' SE DEFINITIVAMENTE SI CONTINUA
                If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                    ' ESEGUO LA SOVRASCRITURA
                    For POSIZIONE_GIORNO = 0 To 6
                        ' This is the same day copy as on the users page: rows 0 to 6 only, and
                        ' row 7 is left as it is.
                        If (POSIZIONE_GIORNO <> (GIORNO_INIZIALE - 1)) Then
                            Array.Copy(RCQ500W00_Utenti_CANALE(UTENTE_INIZIALE)(GIORNO_INIZIALE - 1), 0, RCQ500W00_Utenti_CANALE(UTENTE_INIZIALE)(POSIZIONE_GIORNO), 0, 32)
                        End If
                    Next
                End If
            End If
        End If

    End Sub

    ' SUBMENU_05 > UTENTE > SECTION 03 [COMANDI]  > [EXPORT]
    ' MODIFICA
    Private Sub lblSUBMENU_05_COMANDI_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_COMANDI_03.Click

        ' VERIFICO QUALE PAGINA È CARICATA
        If (panelSUBMENU_05_01.Visible = True) Then Exit Sub
        If (panelSUBMENU_05_02.Visible = True) Then GoTo MODIFICA_SUBMENU_05_02
        If (panelSUBMENU_05_03.Visible = True) Then GoTo MODIFICA_SUBMENU_05_03

        Exit Sub

MODIFICA_SUBMENU_05_02:

        ' ABILITO LA SELEZIONE MULTIPLA
        pictSUBMENU_05.Enabled = False
        ' MultiSelect is what lets the copy path see more than one selected index. It is turned
        ' off again only when edit mode is left.
        listSUBMENU_05_02_SECT_01.MultiSelect = True
        ' Items(0) requires the list to hold at least one entry; on an empty list it throws.
        listSUBMENU_05_02_SECT_01.Items(0).EnsureVisible()

        ' ABILITO SUBMENU_05_02_SECT_03
        INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03()

        ' BACKUP DELL'UTENTE
        RCQ500W00_Utente_QUANOTIX_BACKUP()

        ' INIZIALIZZO LA SEZIONE 001 CON I DATI NESSUNO UTENTE SELEZIONATO
        INTERFACE_Inizializza_SUBMENU_05_02_SECT_02(True, False)

        ' BACKUP DELLE FASCE
        RCQ500W00_Utente_UTENTE_BACKUP()

        ' INIZIALIZZA LA SEZIONE 003 CON I VALORI LIBERI
        INTERFACE_Modifica_SUBMENU_05_02_SECT_03()

        ' IMPOSTO I COMANDI
        lblSUBMENU_05_COMANDI_01.Text = INTERFACE_CaricaStringa(140)
        ' Tag holds the id of the string shown, and the handlers choose their action from it. 127
        ' on COMANDI_02 means clear and 116 on COMANDI_04 means import. The edit-mode values 141
        ' and 26 send them to the copy and to leaving edit mode.
        lblSUBMENU_05_COMANDI_01.Tag = 140
        lblSUBMENU_05_COMANDI_02.Text = INTERFACE_CaricaStringa(141)
        lblSUBMENU_05_COMANDI_02.Tag = 141
        lblSUBMENU_05_COMANDI_04.Text = INTERFACE_CaricaStringa(26)
        lblSUBMENU_05_COMANDI_04.Tag = 26
        lblSUBMENU_05_COMANDI_05.Text = INTERFACE_CaricaStringa(25)
        lblSUBMENU_05_COMANDI_05.Tag = 25

        ' VISIBILITA CONTROLLI 
        lblSUBMENU_05_COMANDI_01.Visible = True
        lblSUBMENU_05_COMANDI_02.Visible = True
        ' COMANDI_03 stays hidden for the whole edit session. This keeps edit mode from being
        ' entered again, which would retake the snapshots taken on entry.
        lblSUBMENU_05_COMANDI_03.Visible = False
        lblSUBMENU_05_COMANDI_04.Visible = True
        lblSUBMENU_05_COMANDI_05.Visible = True

        Exit Sub

MODIFICA_SUBMENU_05_03:

        ' ABILITO LA SELEZIONE MULTIPLA
        pictSUBMENU_05.Enabled = False
        listSUBMENU_05_03_SECT_01.MultiSelect = True
        listSUBMENU_05_03_SECT_01.Items(0).EnsureVisible()

        ' ABILITO SUBMENU_05_03_SECT_03
        INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03()

        ' BACKUP DELL'UTENTE
        RCQ500W00_Utente_ASTRO_BACKUP()

        ' INIZIALIZZO LA SEZIONE 001 CON I DATI NESSUNO UTENTE SELEZIONATO
        INTERFACE_Inizializza_SUBMENU_05_03_SECT_02(True, False)

        ' BACKUP DELLE FASCE
        RCQ500W00_Utente_CANALE_BACKUP()

        ' INIZIALIZZA LA SEZIONE 003 CON I VALORI LIBERI
        INTERFACE_Modifica_SUBMENU_05_03_SECT_03()

        ' IMPOSTO I COMANDI
        lblSUBMENU_05_COMANDI_01.Text = INTERFACE_CaricaStringa(140)
        lblSUBMENU_05_COMANDI_01.Tag = 140
        lblSUBMENU_05_COMANDI_02.Text = INTERFACE_CaricaStringa(141)
        lblSUBMENU_05_COMANDI_02.Tag = 141
        lblSUBMENU_05_COMANDI_04.Text = INTERFACE_CaricaStringa(26)
        lblSUBMENU_05_COMANDI_04.Tag = 26
        lblSUBMENU_05_COMANDI_05.Text = INTERFACE_CaricaStringa(25)
        lblSUBMENU_05_COMANDI_05.Tag = 25

        ' VISIBILITA CONTROLLI 
        lblSUBMENU_05_COMANDI_01.Visible = True
        lblSUBMENU_05_COMANDI_02.Visible = True
        lblSUBMENU_05_COMANDI_03.Visible = False
        lblSUBMENU_05_COMANDI_04.Visible = True
        lblSUBMENU_05_COMANDI_05.Visible = True


    End Sub

    ' SUBMENU_05_02 > UTENTE > SECTION 03 [COMANDI]  > [IMPORT]
    ' CONTROLLO IMPORT
    ' CONFERMA
    Private Sub lblSUBMENU_05_COMANDI_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_COMANDI_04.Click

        If (panelSUBMENU_05_01.Visible = True) Then Exit Sub
        If (panelSUBMENU_05_02.Visible = True) Then GoTo PROGRAMMA_SUBMENU_05_02
        If (panelSUBMENU_05_03.Visible = True) Then GoTo PROGRAMMA_SUBMENU_05_03

        Exit Sub

PROGRAMMA_SUBMENU_05_02:

        ' CONTROLLO IL TIPO DI OPERAZIONE
        If (CInt(lblSUBMENU_05_COMANDI_04.Tag) = 116) Then
            ' SELEZIONA FILE DA IMPORTARE
            If (RCQ500W00_IMPORTA_SelezionaFile()) Then
                ' SE FILE IMPORTATO CORRETTAMENTE
                ' ESEGUIRE BACKUP DATI PER FUTURI RIPRISTINI
                RCQ500W00_Utente_UTENTE_BACKUP()
                ' Snapshots are taken before the write so that a nonzero result from programming
                ' can put the previous data back in memory. After a successful import these same
                ' snapshots remain the restore point for the edit session that follows.
                RCQ500W00_Utente_QUANOTIX_BACKUP()
                ' ESEGUIRE PROGRAMMAZIONE DATI
                timerCICLO.Enabled = False
                panelSUBMENU_05.Enabled = False
                ' This is the same write window as the clear. The programming result is kept and
                ' is reported only after the UI is re-enabled.
                Me.Cursor = Cursors.WaitCursor
                ' VISUALIZZO IL WAIT
                panelSUBMENU_IMP.BringToFront()
                panelSUBMENU_IMP.Visible = True
                ' ENABLE WRITE
                RCQ500W00_SendCommand(95, 168, 0, 100)
                ' PROGRAMMAZIONE UTENTI
                Dim RESPONSE As Integer = RCQ500W00_IMPORTA_ProgrammazioneUTENTE(True)
                ' DISABLE WRITE
                RCQ500W00_SendCommand(95, 169, 0, 100)
                ' DISABILITO IL WAIT
                panelSUBMENU_IMP.Visible = False
                panelSUBMENU_IMP.SendToBack()
                ' PROGRESS BAR - HIDE
                progressPRINCIPALE.Hide()
                ' IMPOSTA CURSOR-WAIT
                Me.Cursor = Cursors.Default
                panelSUBMENU_05.Enabled = True
                ' The report is shown after the UI is restored and before any rollback of the
                ' data.
                timerCICLO.Enabled = True
                ' VISUALIZZO IL RAPPORTO DI PROGRAMMAZIONE
                RCQ500W00_IMPORTA_VisializzaEsito(RESPONSE, True)

                ' SE InErr <> 0 then ripristino i dati -- IMMAGINE ORIGINALE
                ' inizializzo le liste
                If (RESPONSE <> 0) Then
                    ' RIPRISTINO DATI
                    RCQ500W00_Utente_UTENTE_RESTORE()
                    ' A nonzero RESPONSE restores both snapshots taken before programming and
                    ' redraws the page from them.
                    RCQ500W00_Utente_QUANOTIX_RESTORE()
                    '' Visualizza la scheda partendo dal primo utente
                    INTERFACE_Inizializza_SUBMENU_05_02()
                Else
                    ' INSERISCO IL MODO MULTI SELEZIONE MULTIPLA
                    listSUBMENU_05_02_SECT_01.MultiSelect = True
                    ' The selection is cleared so the edit session starts with no entry selected,
                    ' matching section 02 being drawn for no selected entry.
                    listSUBMENU_05_02_SECT_01.SelectedIndices.Clear()
                    listSUBMENU_05_02_SECT_01.Items(0).EnsureVisible()
                    ' IMPOSTA LA MODIFICA DELLE FASCE
                    INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03()
                    ' INIZIALIZZO LA SEZIONE 001 CON I DATI NESSUNO UTENTE SELEZIONATO
                    INTERFACE_Inizializza_SUBMENU_05_02_SECT_02(True, False)
                    ' INIZIALIZZA LA SEZIONE 003 CON I VALORI DI NESSUN UTNTE DEL DB
                    INTERFACE_Modifica_SUBMENU_05_02_SECT_03()
                    '' IMPOSTO I COMANDI
                    lblSUBMENU_05_COMANDI_01.Text = INTERFACE_CaricaStringa(140)
                    lblSUBMENU_05_COMANDI_01.Tag = 140
                    lblSUBMENU_05_COMANDI_02.Text = INTERFACE_CaricaStringa(141)
                    lblSUBMENU_05_COMANDI_02.Tag = 141
                    lblSUBMENU_05_COMANDI_04.Text = INTERFACE_CaricaStringa(26)
                    lblSUBMENU_05_COMANDI_04.Tag = 26
                    lblSUBMENU_05_COMANDI_05.Text = INTERFACE_CaricaStringa(25)
                    lblSUBMENU_05_COMANDI_05.Tag = 25
                    ' VISIBILITA CONTROLLI 
                    lblSUBMENU_05_COMANDI_01.Visible = True
                    lblSUBMENU_05_COMANDI_02.Visible = True
                    lblSUBMENU_05_COMANDI_03.Visible = False
                    lblSUBMENU_05_COMANDI_04.Visible = True
                    lblSUBMENU_05_COMANDI_05.Visible = True
                End If
            End If
        Else
            ' ESCI SENZA SELEZIONARE UTENTE
            MESSAGE_Testo = INTERFACE_CaricaStringa(138)
            ' In edit mode COMANDI_04 leaves edit mode. After confirmation the snapshots taken on
            ' entry are restored, discarding any copies made in memory during the session.
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
            vbMessage.ShowDialog()
            If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                ' INSERISCI IL MODO DI VISUALIZZAZIONE NORMALE
                ' DISATTIVO LA SELEZIONE MULTIPLA
                pictSUBMENU_05.Enabled = True
                ' pictSUBMENU_05 is re-enabled only here, so it stays disabled from entering edit
                ' mode until the user leaves it.
                listSUBMENU_05_02_SECT_01.MultiSelect = False
                listSUBMENU_05_02_SECT_01.SelectedIndices.Clear()
                listSUBMENU_05_02_SECT_01.Items(0).EnsureVisible()
                ' IMPOSTO IL CRITERIO DI VISUALIZZAZIONE UTENTE/FASCIA UTENTE
                RCQ500W00_Utente_QUANOTIX_RESTORE()
                ' Each section is redrawn only after its own data is restored, so QUANOTIX must
                ' come back before section 02 and UTENTE before section 03.
                INTERFACE_Inizializza_SUBMENU_05_02_SECT_02(False, True)
                RCQ500W00_Utente_UTENTE_RESTORE()
                INTERFACE_Inizializza_SUBMENU_05_02_SECT_03()
                '' REIMPOSTO I COMANDI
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
                ' VISIBILITA CONTROLLI 
                lblSUBMENU_05_COMANDI_01.Visible = True
                lblSUBMENU_05_COMANDI_02.Visible = True
                lblSUBMENU_05_COMANDI_03.Visible = True
                lblSUBMENU_05_COMANDI_04.Visible = True
                lblSUBMENU_05_COMANDI_05.Visible = True
                ' SELECT
                lblSUBMENU_05_COMANDI_04.Select()
            End If
        End If

        Exit Sub

PROGRAMMA_SUBMENU_05_03:

        ' CONTROLLO IL TIPO DI OPERAZIONE
        If (CInt(lblSUBMENU_05_COMANDI_04.Tag) = 116) Then
            ' SELEZIONA FILE DA IMPORTARE
            If (RCQ500W00_IMPORTA_SelezionaFile()) Then
                ' SE FILE IMPORTATO CORRETTAMENTE
                ' ESEGUIRE BACKUP DATI PER FUTURI RIPRISTINI
                RCQ500W00_Utente_CANALE_BACKUP()
                RCQ500W00_Utente_ASTRO_BACKUP()
                ' ESEGUIRE PROGRAMMAZIONE DATI
                timerCICLO.Enabled = False
                panelSUBMENU_05.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                ' VISUALIZZO IL WAIT
                panelSUBMENU_IMP.BringToFront()
                panelSUBMENU_IMP.Visible = True
                ' ENABLE WRITE
                RCQ500W00_SendCommand(95, 168, 0, 100)
                ' PROGRAMMAZIONE CANALI
                Dim RESPONSE As Integer = RCQ500W00_IMPORTA_ProgrammazioneCANALE(True)
                ' DISABLE WRITE
                RCQ500W00_SendCommand(95, 169, 0, 100)
                ' DISABILITO IL WAIT
                panelSUBMENU_IMP.Visible = False
                panelSUBMENU_IMP.SendToBack()
                ' PROGRESS BAR - HIDE
                progressPRINCIPALE.Hide()
                ' IMPOSTA CURSOR-WAIT
                Me.Cursor = Cursors.Default
                panelSUBMENU_05.Enabled = True
                timerCICLO.Enabled = True
                ' VISUALIZZO IL RAPPORTO DI PROGRAMMAZIONE
                RCQ500W00_IMPORTA_VisializzaEsito(RESPONSE, True)

                ' SE InErr <> 0 then ripristino i dati -- IMMAGINE ORIGINALE
                ' inizializzo le liste
                If (RESPONSE <> 0) Then
                    ' RIPRISTINO DATI
                    RCQ500W00_Utente_CANALE_RESTORE()
                    RCQ500W00_Utente_ASTRO_RESTORE()
                    '' Visualizza la scheda partendo dal primo utente
                    INTERFACE_Inizializza_SUBMENU_05_03()
                Else
                    ' INSERISCO IL MODO MULTI SELEZIONE MULTIPLA
                    listSUBMENU_05_03_SECT_01.MultiSelect = True
                    listSUBMENU_05_03_SECT_01.SelectedIndices.Clear()
                    listSUBMENU_05_03_SECT_01.Items(0).EnsureVisible()
                    ' IMPOSTA LA MODIFICA DELLE FASCE
                    INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03()
                    ' INIZIALIZZO LA SEZIONE 001 CON I DATI NESSUNO UTENTE SELEZIONATO
                    INTERFACE_Inizializza_SUBMENU_05_03_SECT_02(True, False)
                    ' INIZIALIZZA LA SEZIONE 003 CON I VALORI DI NESSUN UTNTE DEL DB
                    INTERFACE_Modifica_SUBMENU_05_03_SECT_03()
                    '' IMPOSTO I COMANDI
                    lblSUBMENU_05_COMANDI_01.Text = INTERFACE_CaricaStringa(140)
                    lblSUBMENU_05_COMANDI_01.Tag = 140
                    lblSUBMENU_05_COMANDI_02.Text = INTERFACE_CaricaStringa(141)
                    lblSUBMENU_05_COMANDI_02.Tag = 141
                    lblSUBMENU_05_COMANDI_04.Text = INTERFACE_CaricaStringa(26)
                    lblSUBMENU_05_COMANDI_04.Tag = 26
                    lblSUBMENU_05_COMANDI_05.Text = INTERFACE_CaricaStringa(25)
                    lblSUBMENU_05_COMANDI_05.Tag = 25
                    ' VISIBILITA CONTROLLI 
                    lblSUBMENU_05_COMANDI_01.Visible = True
                    lblSUBMENU_05_COMANDI_02.Visible = True
                    lblSUBMENU_05_COMANDI_03.Visible = False
                    lblSUBMENU_05_COMANDI_04.Visible = True
                    lblSUBMENU_05_COMANDI_05.Visible = True
                End If
            End If
        Else
            ' ESCI SENZA SELEZIONARE UTENTE
            MESSAGE_Testo = INTERFACE_CaricaStringa(167)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(00)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
            vbMessage.ShowDialog()
            If (MESSAGE_Response <> MSG_RESP.MSG_RESP_NO) Then
                ' INSERISCI IL MODO DI VISUALIZZAZIONE NORMALE
                ' DISATTIVO LA SELEZIONE MULTIPLA
                pictSUBMENU_05.Enabled = True
                listSUBMENU_05_03_SECT_01.MultiSelect = False
                listSUBMENU_05_03_SECT_01.SelectedIndices.Clear()
                listSUBMENU_05_03_SECT_01.Items(0).EnsureVisible()
                ' IMPOSTO IL CRITERIO DI VISUALIZZAZIONE UTENTE/FASCIA UTENTE
                RCQ500W00_Utente_ASTRO_RESTORE()
                ' Same rule as the users page: ASTRO before section 02, CANALE before section 03.
                INTERFACE_Inizializza_SUBMENU_05_03_SECT_02(False, True)
                RCQ500W00_Utente_CANALE_RESTORE()
                INTERFACE_Inizializza_SUBMENU_05_03_SECT_03()
                '' REIMPOSTO I COMANDI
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
                ' VISIBILITA CONTROLLI 
                lblSUBMENU_05_COMANDI_01.Visible = True
                lblSUBMENU_05_COMANDI_02.Visible = True
                lblSUBMENU_05_COMANDI_03.Visible = True
                lblSUBMENU_05_COMANDI_04.Visible = True
                lblSUBMENU_05_COMANDI_05.Visible = True
                ' SELECT
                lblSUBMENU_05_COMANDI_04.Select()
            End If
        End If

    End Sub

#End Region

End Class
