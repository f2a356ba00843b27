' Moves a 64 KB firmware image between the PC and the connected unit in both directions, and
' prepares the main window's panels, dialogs and language flags. On export, GEST_Download_START
' asks for confirmation and sends the start command. GEST_Task_DOWNLOAD then pulls 8192 blocks of
' 8 bytes into the export writer and sums them against a checksum taken from block 0, and
' GEST_Download_ESITO keeps or discards the file. On import, GEST_Upload_START opens a chosen file
' or the built-in image and GEST_Upload_VERIFICA checks its checksum; CICLO_TASK_Upload and
' GEST_Task_UPLOAD then step through 8192 blocks and finish in GEST_Update_ESITO. Both directions
' share the status-bar labels, the vbMessage fields, and the ctrlCICLO flag 0 with
' CICLO_Task_CODE, and keep their progress in block-counter fields so the task functions can
' return and be called again.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.IO

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the export one 8-byte block at a time, with AFE_Block_WANT as the resume point, and
    ''' always returns True whether it finished, gave up or is waiting to retry.
    ''' </summary>
    Private Function GEST_Task_DOWNLOAD() As Boolean
        ' 8192 blocks of 8 bytes give 65536 bytes, the same 64 KB size that GEST_Upload_START
        ' requires of an import image.
        While AFE_Block_WANT < 8192
            ' On failure AFE_Block_WANT is not advanced, so the next call asks for the same block
            ' again.
            If SERIALE_GEST_Protocol_AFE_ATE(3, 500, False) = False Then
                PC_Esporta_Error = PC_Esporta_Error + 1
                ' PC_Esporta_Error is reset after every good block, so it counts consecutive
                ' failures; only when the count reaches 10 is the export ended as failed.
                If PC_Esporta_Error < 10 Then Return True
                GEST_Download_ESITO(False)
                Return True
            End If
            PC_Esporta_Error = 0
            ' Block 0 carries the expected checksum and is where the status bar is switched to its
            ' red in-progress state.
            If AFE_Block_WANT = 0 Then
                ' The first four data bytes are overwritten with fixed values before the block is
                ' written, so the saved file holds these values and not the received ones.
                SERIALE_DATA_Buffer_RX(9 + 0) = 71
                SERIALE_DATA_Buffer_RX(9 + 1) = 79
                SERIALE_DATA_Buffer_RX(9 + 2) = 82
                SERIALE_DATA_Buffer_RX(9 + 3) = 80
                ' Data bytes 4 to 7 form a little-endian 32-bit value, as in GEST_Upload_VERIFICA;
                ' for example bytes 10 20 00 00 give 0x00002010.
                ATE_Checksum_CALC = CUInt(SERIALE_DATA_Buffer_RX(9 + 4))
                ATE_Checksum_CALC = ATE_Checksum_CALC Or (CUInt(SERIALE_DATA_Buffer_RX(9 + 5)) << 8)
                ATE_Checksum_CALC = ATE_Checksum_CALC Or (CUInt(SERIALE_DATA_Buffer_RX(9 + 6)) << 16)
                ATE_Checksum_CALC = ATE_Checksum_CALC Or (CUInt(SERIALE_DATA_Buffer_RX(9 + 7)) << 24)
                lblINFO_Status.ForeColor = Color.Red
                lblINFO_Status.Text = INTERFACE_CaricaStringa(004)
                lblINFO_Status.Tag = 004
                lblINFO_Status.Refresh()
                lblINFO_Version.ForeColor = Color.Red
                lblINFO_Version.Text = "-"
                lblINFO_Version.Refresh()
                lblINFO_Time.ForeColor = Color.Red
                lblINFO_Time.Refresh()
            End If
            ' Only blocks whose byte 8 equals 3 add to the running sum; the bytes are still
            ' written to the file either way.
            If SERIALE_DATA_Buffer_RX(8) = 3 Then
                For ind = 0 To 7
                    AFE_Checksum_CALC = AFE_Checksum_CALC + SERIALE_DATA_Buffer_RX(9 + ind)
                Next
            End If
            ' The 8 payload bytes start at index 9 of the receive buffer, after the header bytes,
            ' and are flushed after every block.
            PC_Esporta_BinaryWriter.BaseStream.Write(SERIALE_DATA_Buffer_RX, 9, 8)
            PC_Esporta_BinaryWriter.Flush()
            ' The percentage is computed before the counter is advanced: block 4096 gives
            ' 4096*100/8192 = 50, so "50%", and block 8191 gives 99.99, which CInt rounds to
            ' "100%".
            lblINFO_Time.Text = (CInt((AFE_Block_WANT * 100) / 8192)).ToString() + "%"
            lblINFO_Time.Refresh()
            AFE_Block_WANT = AFE_Block_WANT + 1
        End While
        'CONFRONTA LE CHECKSUM
        If AFE_Checksum_CALC = ATE_Checksum_CALC Then
            GEST_Download_ESITO(True)
        Else
            GEST_Download_ESITO(False)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Ends an export: it releases the file, clears the status bar, reports the outcome, sends the
    ''' closing command and puts the cycle back to code 1.
    ''' </summary>
    Public Sub GEST_Download_ESITO(ByVal Esito As Boolean)
        ' CHIUDE I CANALI
        If PC_Esporta_BinaryWriter IsNot Nothing Then
            PC_Esporta_BinaryWriter.Close()
            PC_Esporta_Stream.Close()
            PC_Esporta_Stream.Dispose()
            PC_Esporta_BinaryWriter = Nothing
        End If
        ' AZZERA STATUS BAR
        lblINFO_Port.Text = ""
        lblINFO_Status.Text = ""
        lblINFO_Status.Tag = 0
        lblINFO_Status.ForeColor = Color.DimGray
        lblINFO_Status.Refresh()
        lblINFO_Version.Text = ""
        lblINFO_Version.ForeColor = Color.DimGray
        lblINFO_Version.Refresh()
        lblINFO_Time.Text = ""
        lblINFO_Time.ForeColor = Color.DimGray
        lblINFO_Time.Refresh()
        ' On failure the partial EXPORT.tmp is deleted, so FileToDownload is never touched.
        If Esito = False Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(005)       '"Attenzione: non è stato possibile eseguire l'operazione!"
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)  'OK
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            Me.BringToFront()
            vbMessage.ShowDialog()
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
        End If
        ' On success the temporary file overwrites FileToDownload (the True argument allows
        ' replacement) and is then removed.
        If Esito = True Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(006)       '"L'operazione è stata completata con successo!"
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)  'OK
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            Me.BringToFront()
            vbMessage.ShowDialog()
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Copy(DirectoryLavoro + "\EXPORT.tmp", FileToDownload, True)
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
        End If
        ' Invio comando di chiusura update AFE_UPDATE = OFF (SU RCQ500W00)
        RCQ500W00_SendCommand(95, 175, 100, 100)
        ' Ritorna al menù principale
        ctrlCICLO.Set(000, True)
        ' Setting flag 0 together with a new task code is the same hand-off that GEST_Upload_START
        ' uses to start code 5.
        CICLO_Task_CODE = 1
    End Sub

    ''' <summary>
    ''' Only a YES answer sends the start command; any other answer leaves the unit and the cycle
    ''' state unchanged.
    ''' </summary>
    Public Sub GEST_Download_START()
        MESSAGE_Testo = INTERFACE_CaricaStringa(007)        '"Attenzione: Sei sicuro di voler iniziare l'esportazione del firmware dalla centrale?"
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)   'NO
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(000)   '""
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)   'SI
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()
        If MESSAGE_Response = MSG_RESP.MSG_RESP_YES Then
            ' Differs from the closing commands in GEST_Download_ESITO and GEST_Update_ESITO only
            ' in the third argument (98 here, 100 and 99 there).
            RCQ500W00_SendCommand(95, 175, 98, 100)
        End If
    End Sub

    ''' <summary>
    ''' Flag 0 marks the first call after GEST_Upload_START or an ESITO method set it. That call
    ''' clears it and resets the error count and block counters, so later calls resume where the
    ''' last one stopped.
    ''' </summary>
    Private Function CICLO_TASK_Upload() As Boolean
        If ctrlCICLO.Get(000) Then
            ctrlCICLO.Set(000, False)
            CICLO_Task_ERROR = 0
            CICLO_Task_RATE = 1
            PC_Importa_Error = 0
            ' Inizializza le variabili di update (su AFI)
            AFI_Block_SEND = 0
            ATI_Block_WRITE = 0
            ' GEST_Upload_VERIFICA leaves the stream at offset 65536; this puts it back to the
            ' start before any block is sent.
            PC_Importa_BinaryReader.BaseStream.Position = 0
        End If
        Return GEST_Task_UPLOAD()
    End Function

    ''' <summary>
    ''' Mirrors GEST_Task_DOWNLOAD for import: AFI_Block_SEND advances only after a successful
    ''' exchange, and ten consecutive failures end the update as failed.
    ''' </summary>
    Private Function GEST_Task_UPLOAD() As Boolean
        While AFI_Block_SEND < 8192
            If SERIALE_GEST_Protocol_AFI_ATI(3, 500, False) = False Then
                PC_Importa_Error = PC_Importa_Error + 1
                If PC_Importa_Error < 10 Then Return True
                GEST_Update_ESITO(False)
                Return True
            End If
            PC_Importa_Error = 0
            ' Block 0 switches the status bar to red with the write status text.
            If AFI_Block_SEND = 0 Then
                lblINFO_Status.ForeColor = Color.Red
                lblINFO_Status.Text = INTERFACE_CaricaStringa(011) ' Scrittura
                lblINFO_Status.Tag = 011
                lblINFO_Status.Refresh()
                lblINFO_Version.ForeColor = Color.Red
                lblINFO_Version.Text = "-"
                lblINFO_Version.Refresh()
                lblINFO_Time.ForeColor = Color.Red
            End If
            ' Same progress formula as the export, for example block 2048 gives 2048*100/8192 =
            ' 25, so "25%".
            lblINFO_Time.Text = (CInt((AFI_Block_SEND * 100) / 8192)).ToString() + "%"
            lblINFO_Time.Refresh()
            AFI_Block_SEND = AFI_Block_SEND + 1
        End While
        ' There is no checksum comparison at this end; success is declared once all 8192 exchanges
        ' have passed.
        GEST_Update_ESITO(True)
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when an image of exactly 65536 bytes passes GEST_Upload_VERIFICA and, for
    ''' an external file, the user confirms. Every False path closes the reader and stream it
    ''' opened.
    ''' </summary>
    Public Function GEST_Upload_START(ByVal External As Boolean) As Boolean
        ' Se il file esiste gia' aperto (Es: ripetizione per fw errato) chiude prima il reader ed il file
        If PC_Importa_BinaryReader IsNot Nothing Then
            PC_Importa_BinaryReader.Close()
            PC_Importa_BinaryReader = Nothing
            PC_Importa_Stream.Close()
        End If
        ' Selezione del firmware repository
        If (External = True) Then
            windowIMPORTA.Title = INTERFACE_CaricaStringa(9) ' "Importa Firmware Esterno"
            windowIMPORTA.DefaultExt = "crd"
            windowIMPORTA.Filter = "File Quanotix Firmware|*.crd"
            windowIMPORTA.FileName = ""
            Dim Directory_Firmware As String = DirectoryLavoro + "\Firmware"
            ' Makes sure the Firmware folder exists before it is used as the dialog's starting
            ' directory.
            If My.Computer.FileSystem.DirectoryExists(Directory_Firmware) = False Then
                My.Computer.FileSystem.CreateDirectory(Directory_Firmware)
            End If
            windowIMPORTA.InitialDirectory = Directory_Firmware
            ' System flag 3 is set only while the file dialog is open.
            ctrlSYSTEM.Set(3, True)
            windowIMPORTA.ShowDialog()
            ctrlSYSTEM.Set(3, False)
            ' An empty name means the dialog was cancelled; nothing has been opened yet, so
            ' returning needs no cleanup and shows no message.
            If windowIMPORTA.FileName = "" Then Return False
            FileToUpload = windowIMPORTA.FileName
            ' COPIA IL FILE IN UNA CARTELLA TEMPORANEA
            System.IO.File.Copy(FileToUpload, DirectoryLavoro + "\IMPORT.tmp", True)
            FileToUpload = DirectoryLavoro + "\IMPORT.tmp"
            ' APRO IL FILE PER LETTURA!
            If System.IO.File.Exists(FileToUpload) = False Then GoTo DISCARD_CONFIGFILE
            PC_Importa_Stream = System.IO.File.Open(FileToUpload, FileMode.Open, FileAccess.Read)
            PC_Importa_BinaryReader = New BinaryReader(PC_Importa_Stream)
        Else
            ' COSTRUSCE LO STREAM IN MEMORIA E LO PASSA IN INPUT ALLO STREAMREADER
            PC_Importa_Stream = New MemoryStream(My.Resources.Firmware_MIN)
            PC_Importa_BinaryReader = New BinaryReader(PC_Importa_Stream)
        End If
        'Controllo condizioni generali sul file da caricare. Se ok esegue l'aggiornamento
        If (PC_Importa_BinaryReader.BaseStream.Length = (64 * 1024)) AndAlso (GEST_Upload_VERIFICA() = True) Then
            If (External = True) Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(008)        '"ATTENZIONE: Sei sicuro di voler iniziare l'importazione del firmware nella centrale?"
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)   'NO
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(000)   '""
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)   'SI
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                ' Only an explicit NO cancels; any other response goes on to start the upload.
                If (MESSAGE_Response = MSG_RESP.MSG_RESP_NO) Then
                    PC_Importa_BinaryReader.Close()
                    PC_Importa_BinaryReader = Nothing
                    PC_Importa_Stream.Close()
                    Return False
                End If
            End If
            ' Flag 0 tells CICLO_TASK_Upload to reset its counters on its first call.
            ctrlCICLO.Set(000, True)
            CICLO_Task_CODE = 5
            Return True
        End If
        ' CHIUDE I CANALI E DESELEZIONA IL FILE DI CONFIGURAZIONE
DISCARD_CONFIGFILE:
        If PC_Importa_BinaryReader IsNot Nothing Then
            PC_Importa_BinaryReader.Close()
            PC_Importa_BinaryReader = Nothing
            PC_Importa_Stream.Close()
        End If
        MESSAGE_Testo = INTERFACE_CaricaStringa(010)       '"ATTENZIONE: Il file selezionato non è un firmware valido per la centrale!"
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(000)  '""
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)  'OK
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(000)  '""
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
        vbMessage.ShowDialog()
        Return False
    End Function

    ''' <summary>
    ''' Compares the 32-bit little-endian value at offsets 4 to 7 with the plain byte sum of offsets
    ''' 8192 to 65535. The first 8 KB are not summed.
    ''' </summary>
    Public Function GEST_Upload_VERIFICA() As Boolean
        Dim ChecksumRead As UInteger = 000
        Dim ChecksumCalc As UInteger = 000
        Dim Buffer() As Byte
        ' Legge il CHECKSUM del FW da trasferire nel FLASH
        PC_Importa_BinaryReader.BaseStream.Position = 4
        Buffer = PC_Importa_BinaryReader.ReadBytes(4)
        ChecksumRead = CUInt(Buffer(0))
        ChecksumRead = ChecksumRead Or (CUInt(Buffer(1)) << 8)
        ChecksumRead = ChecksumRead Or (CUInt(Buffer(2)) << 16)
        ChecksumRead = ChecksumRead Or (CUInt(Buffer(3)) << 24)
        ChecksumCalc = 000
        PC_Importa_BinaryReader.BaseStream.Position = 8 * 1024
        ' 57344 bytes are read as 7168 chunks of 8. The largest possible sum, 57344*255 =
        ' 14622720, fits easily in a UInteger.
        While PC_Importa_BinaryReader.BaseStream.Position < 64 * 1024
            Buffer = PC_Importa_BinaryReader.ReadBytes(8)
            ChecksumCalc = ChecksumCalc + Buffer(0)
            ChecksumCalc = ChecksumCalc + Buffer(1)
            ChecksumCalc = ChecksumCalc + Buffer(2)
            ChecksumCalc = ChecksumCalc + Buffer(3)
            ChecksumCalc = ChecksumCalc + Buffer(4)
            ChecksumCalc = ChecksumCalc + Buffer(5)
            ChecksumCalc = ChecksumCalc + Buffer(6)
            ChecksumCalc = ChecksumCalc + Buffer(7)
        End While
        Return (ChecksumCalc = ChecksumRead)
    End Function

    ''' <summary>
    ''' Counterpart of GEST_Download_ESITO for import: it closes the reader, clears the status bar,
    ''' sends the closing command that matches the outcome, shows the message and hands the cycle
    ''' back to code 1. It always returns True.
    ''' </summary>
    Public Function GEST_Update_ESITO(ByVal Esito As Boolean) As Boolean
        ' CHIUDE I CANALI
        If PC_Importa_BinaryReader IsNot Nothing Then
            PC_Importa_BinaryReader.Close()
            PC_Importa_Stream.Close()
            PC_Importa_Stream.Dispose()
            PC_Importa_BinaryReader = Nothing
        End If
        ' AZZERA STATUS BAR
        lblINFO_Port.Text = ""
        lblINFO_Status.Text = ""
        lblINFO_Status.Tag = 0
        lblINFO_Status.ForeColor = Color.DimGray
        lblINFO_Status.Refresh()
        lblINFO_Version.Text = ""
        lblINFO_Version.ForeColor = Color.DimGray
        lblINFO_Version.Refresh()
        lblINFO_Time.Text = ""
        lblINFO_Time.ForeColor = Color.DimGray
        lblINFO_Time.Refresh()
        ' Failure sends the closing command with 100, the same value the export sends; success
        ' sends 99.
        If Esito = False Then
            ' Invio comando di chiusura update AFE_UPDATE = OFF (SU RCQ500W00)
            RCQ500W00_SendCommand(95, 175, 100, 100)
            ' Messaggio utente di operazione fallita
            MESSAGE_Testo = INTERFACE_CaricaStringa(005)       '"Attenzione: non è stato possibile eseguire l'operazione!"
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)  'OK
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            vbMessage.ShowDialog()
        End If
        If Esito = True Then
            ' Invio comando di chiusura update AFE_UPDATE = ON (SU RCQ500W00)
            RCQ500W00_SendCommand(95, 175, 99, 100)
            ' Messaggio utente di operazione OK!
            MESSAGE_Testo = INTERFACE_CaricaStringa(012)       '"Attenzione per rendere operativo il TERMINALE, SPEGNERLO PER QUALCHE SECONDO, e poi RIACCENDERLO"
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)  '"OK"
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(000)  '""
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            vbMessage.ShowDialog()
        End If
        ' Ritorna al menù principale
        ctrlCICLO.Set(000, True)
        CICLO_Task_CODE = 1
        Return True
    End Function

    ''' <summary>
    ''' Called before the window is used: it clears the status bar, places and hides the overlays,
    ''' and leaves panelMENU as the only visible full-size panel.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_GENERALE()
        Me.Cursor = Cursors.Default
        lblINFO_Status.Text = ""
        lblINFO_Status.Tag = 0
        lblINFO_Port.Text = ""
        lblINFO_Version.Text = ""
        lblINFO_Time.Text = ""
        lblINFO_Version.ForeColor = Color.DimGray
        ' ProgressBAR
        progressPRINCIPALE.Parent = lblINFO_Status
        progressPRINCIPALE.ForeColor = Color.FromArgb(238, 118, 22)
        progressPRINCIPALE.Style = ProgressBarStyle.Continuous
        progressPRINCIPALE.Margin = New Padding(0)
        progressPRINCIPALE.Dock = DockStyle.Fill
        progressPRINCIPALE.Hide()
        INTERFACE_Aggiornamento_TOOLTIP()
        'LISTA MENU INFINITO
        panelSUBMENU_00.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_00.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_00.Height) / 2)))
        panelSUBMENU_00.Visible = False
        lblSUBMENU_00.Text = INTERFACE_CaricaStringa(099)
        ' Each label's Tag holds the same index passed to INTERFACE_CaricaStringa for its text.
        lblSUBMENU_00.Tag = 099
        'LISTA MENU FIRMWARE
        panelSUBMENU_EXP.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_EXP.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_EXP.Height) / 2)))
        panelSUBMENU_EXP.Visible = False
        lblSUBMENU_EXP.Text = INTERFACE_CaricaStringa(230)
        lblSUBMENU_EXP.Tag = 230
        panelSUBMENU_IMP.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_IMP.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_IMP.Height) / 2)))
        panelSUBMENU_IMP.Visible = False
        lblSUBMENU_IMP.Text = INTERFACE_CaricaStringa(231)
        lblSUBMENU_IMP.Tag = 231

        ' The menu contents are set up before panelMENU is docked and shown.
        INTERFACE_Inizializza_MENU()
        panelMENU.Dock = DockStyle.Fill
        panelMENU.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_07
        panelMENU.Visible = True
        panelMENU.Enabled = True
        ' The numbered sub-panels each fill the window with their own background and start hidden
        ' but enabled, so making one visible is enough to show it.
        panelSUBMENU_01.Dock = DockStyle.Fill
        panelSUBMENU_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_05
        panelSUBMENU_01.Visible = False
        panelSUBMENU_01.Enabled = True
        panelSUBMENU_02.Dock = DockStyle.Fill
        panelSUBMENU_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_04
        panelSUBMENU_02.Visible = False
        panelSUBMENU_02.Enabled = True
        ' In the group box, not in the list: under Mono the list's item area covers the list's own children.
        listSUBMENU_02_01_SECT_01_TextEdit.Parent = grbSUBMENU_02_01_SECT_01
        listSUBMENU_02_01_SECT_01_TextEdit.BringToFront()
        listSUBMENU_02_01_SECT_01_TextEdit.ForeColor = Color.FromArgb(238, 118, 22)
        listSUBMENU_02_01_SECT_01_TextEdit.Margin = New Padding(0)
        listSUBMENU_02_01_SECT_01_TextEdit.Hide()
        panelSUBMENU_03.Dock = DockStyle.Fill
        panelSUBMENU_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_02
        panelSUBMENU_03.Visible = False
        panelSUBMENU_03.Enabled = True
        ' In the group box, as the screen 02 editor above.
        listSUBMENU_03_01_SECT_02_TextEdit.Parent = grbSUBMENU_03_01_SECT_02
        listSUBMENU_03_01_SECT_02_TextEdit.BringToFront()
        listSUBMENU_03_01_SECT_02_TextEdit.ForeColor = Color.FromArgb(238, 118, 22)
        listSUBMENU_03_01_SECT_02_TextEdit.Margin = New Padding(0)
        listSUBMENU_03_01_SECT_02_TextEdit.Hide()
        panelSUBMENU_04.Dock = DockStyle.Fill
        panelSUBMENU_04.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_06
        panelSUBMENU_04.Visible = False
        panelSUBMENU_04.Enabled = True
        panelSUBMENU_05.Dock = DockStyle.Fill
        panelSUBMENU_05.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_01
        panelSUBMENU_05.Visible = False
        panelSUBMENU_05.Enabled = True
        panelSUBMENU_06.Dock = DockStyle.Fill
        panelSUBMENU_06.BackgroundImage = My.Resources.QUANOTIX_MPI_Sfondo_TIPO_03
        panelSUBMENU_06.Visible = False
        panelSUBMENU_06.Enabled = True
        ' SUBMENU MESSAGGIO DIALOGO PIN CONFERMATO
        panelSUBMENU_XX_PININS.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_XX_PININS.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_XX_PININS.Height) / 2)))
        panelSUBMENU_XX_PININS.Visible = False
        panelSUBMENU_XX_PININS.Enabled = True
        ' SUBMENU MESSAGGIO DIALOGO PIN ERRATO
        panelSUBMENU_XX_PINFOR.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_XX_PINFOR.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_XX_PINFOR.Height) / 2)))
        panelSUBMENU_XX_PINFOR.Visible = False
        panelSUBMENU_XX_PINFOR.Enabled = True
        ' SUBMENU SBLOCCO PIN COMMAND HORIZ
        panelSUBMENU_XX_PINSBL.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_XX_PINSBL.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_XX_PINSBL.Height) / 2)))
        panelSUBMENU_XX_PINSBL.Visible = False
        panelSUBMENU_XX_PINSBL.Enabled = True
        ' SUBMENU MODIFICA PIN COMMAND HORIZ
        panelSUBMENU_XX_PINMOD.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_XX_PINMOD.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_XX_PINMOD.Height) / 2)))
        panelSUBMENU_XX_PINMOD.Visible = False
        panelSUBMENU_XX_PINMOD.Enabled = True
        ' SUBMENU ABILITAZIONE PIN
        panelSUBMENU_XX_PINENA.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_XX_PINENA.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_XX_PINENA.Height) / 2)))
        panelSUBMENU_XX_PINENA.Visible = False
        panelSUBMENU_XX_PINENA.Enabled = True
        ' SUBMENU DISABILITAZIONE PIN
        panelSUBMENU_XX_PINDIS.Location = New Point(CInt(((splitPrincipale.Panel1.Size.Width - panelSUBMENU_XX_PINDIS.Width) / 2)), CInt(((splitPrincipale.Panel1.Size.Height - panelSUBMENU_XX_PINDIS.Height) / 2)))
        panelSUBMENU_XX_PINDIS.Visible = False
        panelSUBMENU_XX_PINDIS.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows any text as an OK-only dialog, filling the same shared MESSAGE fields used by the
    ''' transfer messages.
    ''' </summary>
    Public Sub INTERFACE_Visualizza_ERRORE(ByVal Messaggio As String)
        MESSAGE_Testo = Messaggio
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(000)  '""
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)  'OK
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(000)  '""
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
        vbMessage.ShowDialog()
    End Sub

    Public Sub INTERFACE_Inizializza_FONT()

    End Sub

    ''' <summary>
    ''' Each flag handler shows the chosen flag with the _100 image and the others with _60, stores
    ''' the language code, and reloads the interface strings.
    ''' </summary>
    Private Sub pictFLAG_ITA_Click(sender As Object, e As EventArgs) Handles pictFLAG_ITA.Click
        pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_100
        pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_60
        pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_60
        pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_60
        pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_60
        pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_60
        ' The language code is stored before INTERFACE_Aggiorna_Stringhe is called, so the strings
        ' are reloaded in the newly chosen language.
        STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_ITA
        INTERFACE_Aggiorna_Stringhe()
    End Sub

    Private Sub pictFLAG_ENG_Click(sender As Object, e As EventArgs) Handles pictFLAG_ENG.Click
        pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_60
        pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_100
        pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_60
        pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_60
        pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_60
        pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_60
        STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_ENG
        INTERFACE_Aggiorna_Stringhe()
    End Sub

    Private Sub pictFLAG_FRA_Click(sender As Object, e As EventArgs) Handles pictFLAG_FRA.Click
        pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_60
        pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_60
        pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_100
        pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_60
        pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_60
        pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_60
        STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_FRA
        INTERFACE_Aggiorna_Stringhe()
    End Sub

    Private Sub pictFLAG_DEU_Click(sender As Object, e As EventArgs) Handles pictFLAG_DEU.Click
        pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_60
        pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_60
        pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_60
        pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_100
        pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_60
        pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_60
        STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_DEU
        INTERFACE_Aggiorna_Stringhe()
    End Sub

End Class
