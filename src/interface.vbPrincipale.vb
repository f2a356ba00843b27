' Runs the PIN-disable sub-panel of the main form and wraps the request/reply exchanges with the
' connected terminal. Each wrapper fills shared command fields, AFS_* for standard commands and
' AFM_MEMORIA_* for memory commands, and then calls a serial protocol routine. That routine leaves
' the reply in ATM_MEMORIA_Buffer or SERIALE_DATA_Buffer_RX, so a caller must use or copy the
' reply before the next exchange overwrites it. The PIN routines chain these steps: the stored PIN
' block is read, decrypted with XTEA and checked against the terminal serial number, and a save
' encrypts the PIN with the serial, writes it and reads it back to verify. The user-list routines
' run per-section reads or writes in sequence under one progress bar.
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the press on the eye icon ends, the icon is reset and every digit box that holds
    ''' something shows "*" again. Empty boxes stay empty, so the number of digits entered is still
    ''' visible.
    ''' </summary>
    Private Sub pictSUBMENU_XX_PINDIS_CTRL_01_MouseUp(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINDIS_CTRL_01.MouseUp
        pictSUBMENU_XX_PINDIS_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

        If txtSUBMENU_XX_PINDIS_CTRL_01_01.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_01.Text = "*"
        If txtSUBMENU_XX_PINDIS_CTRL_01_02.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_02.Text = "*"
        If txtSUBMENU_XX_PINDIS_CTRL_01_03.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_03.Text = "*"
        If txtSUBMENU_XX_PINDIS_CTRL_01_04.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_04.Text = "*"
    End Sub

    ''' <summary>
    ''' Repeats the masking on leave, so dragging the pointer off the icon while the button is held
    ''' down hides the digits as well.
    ''' </summary>
    Private Sub pictSUBMENU_XX_PINDIS_CTRL_01_MouseLeave(sender As Object, e As EventArgs) Handles pictSUBMENU_XX_PINDIS_CTRL_01.MouseLeave
        pictSUBMENU_XX_PINDIS_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

        If txtSUBMENU_XX_PINDIS_CTRL_01_01.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_01.Text = "*"
        If txtSUBMENU_XX_PINDIS_CTRL_01_02.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_02.Text = "*"
        If txtSUBMENU_XX_PINDIS_CTRL_01_03.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_03.Text = "*"
        If txtSUBMENU_XX_PINDIS_CTRL_01_04.Text <> "" Then txtSUBMENU_XX_PINDIS_CTRL_01_04.Text = "*"
    End Sub

    ''' <summary>
    ''' Shared hover highlight for both command labels. The sender is cast to Label, so only Label
    ''' controls may be wired to these handlers.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINDIS_CMD_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINDIS_CMD_02.MouseEnter, lblSUBMENU_XX_PINDIS_CMD_01.MouseEnter
        CType(sender, Label).ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_XX_PINDIS_CMD_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINDIS_CMD_02.MouseLeave, lblSUBMENU_XX_PINDIS_CMD_01.MouseLeave
        CType(sender, Label).ForeColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Cancel closes the sub-panel and re-enables panelSUBMENU_01. The confirm path repeats these
    ''' same three steps when it succeeds.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINDIS_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINDIS_CMD_01.Click
        panelSUBMENU_XX_PINDIS.SendToBack()
        panelSUBMENU_XX_PINDIS.Visible = False
        panelSUBMENU_01.Enabled = True
    End Sub

    Private Sub lblSUBMENU_XX_PINDIS_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINDIS_CMD_02.Click
        Dim Temp As String
        Dim WeCode As Integer

        ' Joins the four entered characters. An empty entry shortens the result, for example
        ' "1","2","","4" gives "124" with length 3, and that is caught by the length test below.
        Temp = RCQ500W00_PIN_Disable_01_STR(0) & RCQ500W00_PIN_Disable_01_STR(1) & RCQ500W00_PIN_Disable_01_STR(2) & RCQ500W00_PIN_Disable_01_STR(3)
        WeCode = Val(Temp)

        If Temp.Length < 4 Then
            ' The message dialog reads these shared fields, so all of them are set before
            ' ShowDialog. OK-only type with only the second command caption filled.
            MESSAGE_Testo = INTERFACE_CaricaStringa(281) : MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0) : MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            BringToFront()
            vbMessage.ShowDialog()
        ElseIf RCQ500W00_Pin_VERIFY(Temp) = False Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(282) : MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0) : MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            BringToFront()
            vbMessage.ShowDialog()

            INTERFACE_Inizializza_SUBMENU_XX_PINDIS()
        ElseIf RCQ500W00_Pin_SAVE("0000") = False Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(237) : MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0) : MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            BringToFront()
            vbMessage.ShowDialog()

            INTERFACE_Inizializza_SUBMENU_XX_PINDIS()
        Else
            ' Resets the attempt counter to 5, the highest value PinTent_READ allows, and writes
            ' it into the terminal configuration.
            RCQ500W00_PIN_Tentativi = 5
            RCQ500W00_PinTent_SAVE()

            MESSAGE_Testo = INTERFACE_CaricaStringa(291) : MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0) : MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            BringToFront()
            vbMessage.ShowDialog()

            panelSUBMENU_XX_PINDIS.SendToBack()
            panelSUBMENU_XX_PINDIS.Visible = False
            panelSUBMENU_01.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sends a standard command with all three codes at zero, as a presence or status probe. It
    ''' uses the same call shape as SendCommand, where the second argument is the timeout, here 100.
    ''' </summary>
    Public Function RCQ500W00_GetStatus() As Boolean
        AFS_Comando_STD = 0
        AFS_Comando_HWR = 0
        AFS_Comando_PIC = 0

        AFS_Exchange_TYPE = 0
        AFS_Exchange_CODE = 0
        AFS_Exchange_TYPE = 0

        ' Zeroes the 32-byte payload so no data left from an earlier exchange is sent.
        Array.Clear(AFS_Exchange_DATA, 0, 32)

        If SERIALE_GEST_Protocol_AFS_ATS(3, 100, False) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function RCQ500W00_GetFullAccess() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Runs in three stages: a start command (95,166,0) with a 20000 timeout, then one memory
    ''' command 108 for each of the 2000 blocks, then a full parameter reload through
    ''' Caricamento_DST. The first failing stage ends the sequence and returns False.
    ''' </summary>
    Public Function RCQ500W00_AllineamentoFLASH() As Boolean
        Dim WeBlock As Integer

        ' ---- START SEQUENZA ALLINEAMENTO MEMORIA FLASH ----
        If RCQ500W00_SendCommand(95, 166, 0, 20000) = False Then
            Return False
        End If

        ' ---- RIALLINEAMENTO MEMORIA FLASH ----
        For WeBlock = 0 To 1999
            AFM_MEMORIA_Comando = 108
            AFM_MEMORIA_NumByte = 0

            ' Splits the block index into little-endian address bytes. For example, 1999 = &H07CF
            ' gives Address(0)=207 and Address(1)=7.
            AFM_MEMORIA_Address(0) = WeBlock And 255
            AFM_MEMORIA_Address(1) = (WeBlock >> 8) And 255
            AFM_MEMORIA_Address(2) = 1
            AFM_MEMORIA_Address(3) = 0

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            ' Only the first four payload bytes carry data; bytes 4..31 stay zero from the Clear
            ' above.
            AFM_MEMORIA_Buffer(0) = 1
            AFM_MEMORIA_Buffer(1) = 2
            AFM_MEMORIA_Buffer(2) = 3
            AFM_MEMORIA_Buffer(3) = 4

            ' A failed block stops the loop there, so the blocks after it are left unprocessed.
            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then Return False
        Next

        ' ---- LETTURA E RICARICAMENTO PARAMETRI (FILE E DKS) ----
        If RCQ500W00_Caricamento_DST(True) = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Memory command 130 with a 1000 timeout. On success ATM_MEMORIA_Buffer holds the reply, and
    ''' callers read bytes 0..3 of it as the serial number. Criptazione is passed straight to the
    ''' protocol routine.
    ''' </summary>
    Public Function RCQ500W00_GetSerialNumber(Criptazione As Boolean) As Boolean
        AFM_MEMORIA_Comando = 130
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, Criptazione) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the stored block decrypts to this terminal's serial and its PIN
    ''' equals PIN_to_VERIFY. Any comms failure also returns False, so callers cannot tell a wrong
    ''' PIN from a lost link.
    ''' </summary>
    Public Function RCQ500W00_Pin_VERIFY(PIN_to_VERIFY As String) As Boolean
        Dim Temp_PIN_BYTE_DATA(7) As Byte
        Dim Temp_PIN_INTEGER_DATA As UInt32 = 0

        ' ---- LETTURA PIN DAL TERMINALE ----
        If RCQ500W00_Pin_READ() = False Then Return False

        ' ---- DECODIFICA DELLA INFORMAZIONE LETTA DAL TERMINALE ----
        Array.Copy(ATM_MEMORIA_Buffer, 0, Temp_PIN_BYTE_DATA, 0, 8)
        ' The reply is copied out first because the serial-number read below overwrites
        ' ATM_MEMORIA_Buffer. Decryption is in place and uses the same key argument as XTEA_Crypt
        ' in Pin_SAVE, so the two must change together.
        XTEA_Decrypt(Temp_PIN_BYTE_DATA, 67)

        ' ---- LEGGO IL SERIAL NUMBER ----
        If RCQ500W00_GetSerialNumber(True) = False Then Return False

        ' ---- CONTROLLO DEL SERIAL NUMBER ----
        If ATM_MEMORIA_Buffer(0) <> Temp_PIN_BYTE_DATA(4) Then Return False
        ' Bytes 4..7 of the decrypted block must equal the four serial bytes. A block written for
        ' a different terminal, or one that decrypts to garbage, fails here before the PIN is
        ' compared.
        If ATM_MEMORIA_Buffer(1) <> Temp_PIN_BYTE_DATA(5) Then Return False
        If ATM_MEMORIA_Buffer(2) <> Temp_PIN_BYTE_DATA(6) Then Return False
        If ATM_MEMORIA_Buffer(3) <> Temp_PIN_BYTE_DATA(7) Then Return False

        ' ---- HO DECODIFICATO CORRETTAMENTE IL PIN UTENTE ----
        Temp_PIN_INTEGER_DATA = Temp_PIN_INTEGER_DATA Or Temp_PIN_BYTE_DATA(0)
        ' The PIN is a 16-bit little-endian value in bytes 0..1. For example, bytes 210,4 give
        ' 1234 and the text "1234". PadLeft makes 42 compare as "0042" and 0 as "0000".
        Temp_PIN_INTEGER_DATA = Temp_PIN_INTEGER_DATA Or (CType(Temp_PIN_BYTE_DATA(1), UInt32) << 8)

        ' ---- CONTROLLO DEL PIN UTENTE ----
        If PIN_to_VERIFY <> Temp_PIN_INTEGER_DATA.ToString.PadLeft(4, "0"c) Then Return False

        ' ---- PIN UTENTE OK ----
        Return True
    End Function

    ''' <summary>
    ''' Memory command 132 with encryption on. The reply stays in ATM_MEMORIA_Buffer for Pin_VERIFY
    ''' to copy.
    ''' </summary>
    Public Function RCQ500W00_Pin_READ() As Boolean
        ' ---- PREDISPONGO COMANDO DI LETTURA ----
        AFM_MEMORIA_Comando = 132
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        ' ---- INVIO COMANDO ----
        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, True) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds an 8-byte block of PIN plus serial, encrypts it, writes it with command 131 and then
    ''' calls Pin_VERIFY with the same text. So True means the terminal now returns exactly this
    ''' PIN.
    ''' </summary>
    Public Function RCQ500W00_Pin_SAVE(PIN_to_SAVE As String) As Boolean
        Dim Temp_PIN_BYTE_DATA(7) As Byte
        Dim Temp_PIN_INTEGER_DATA As UInt32 = 0

        ' ---- LEGGO IL SERIAL NUMBER PER CREARE IL PIN DA VERIFICARE SUL PANNELLO ----
        If RCQ500W00_GetSerialNumber(True) = False Then Return False

        ' ---- PREPARO IL PIN UTENTE DA SALVARE ----
        Temp_PIN_INTEGER_DATA = Val(PIN_to_SAVE)

        ' Val turns "1234" into 1234 = &H04D2, so byte 0 gets 210 and byte 1 gets 4. Only the low
        ' 16 bits are kept, which is enough for any four-digit PIN. Text with no leading digits
        ' gives 0.
        Temp_PIN_BYTE_DATA(0) = Temp_PIN_INTEGER_DATA And &HFFUI
        Temp_PIN_BYTE_DATA(1) = (Temp_PIN_INTEGER_DATA >> 8) And &HFFUI
        Temp_PIN_BYTE_DATA(2) = 0
        Temp_PIN_BYTE_DATA(3) = 0
        ' The serial bytes come from the GetSerialNumber reply above. They tie the stored block to
        ' this terminal, and Pin_VERIFY checks them.
        Temp_PIN_BYTE_DATA(4) = ATM_MEMORIA_Buffer(0)
        Temp_PIN_BYTE_DATA(5) = ATM_MEMORIA_Buffer(1)
        Temp_PIN_BYTE_DATA(6) = ATM_MEMORIA_Buffer(2)
        Temp_PIN_BYTE_DATA(7) = ATM_MEMORIA_Buffer(3)

        ' ---- CODIFICA DEL PIN UTENTE ----
        XTEA_Crypt(Temp_PIN_BYTE_DATA, 67)

        ' ---- PREDISPONGO COMANDO DI SCRITTURA ----
        AFM_MEMORIA_Comando = 131
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        ' The buffer is cleared before the copy, so payload bytes 8..31 go out as zero.
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
        Array.Copy(Temp_PIN_BYTE_DATA, 0, AFM_MEMORIA_Buffer, 0, 8)

        ' ---- INVIO COMANDO ----
        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, True) = False Then
            Return False
        End If

        ' ---- VERIFICA DEL CORRETTO SALVATAGGIO DEL PIN UTENTE ----
        If RCQ500W00_Pin_VERIFY(PIN_to_SAVE) = False Then Return False

        ' ---- RESTITUISCO IL RISULTATO COMPLETO DELL'OPERAZIONE ----
        Return True
    End Function

    ''' <summary>
    ''' Reads the configuration record and takes byte 17 as the remaining PIN attempts.
    ''' </summary>
    Public Function RCQ500W00_PinTent_READ() As Boolean
        ' ---- LEGGO IL FILE DI CONFIGURAZIONE DEL TERMINALE ----
        If RCQ500W00_ParamCONFIG_READ(True) = False Then Return False

        ' ---- DISPONGO DELLE INFORMAZIONI "viste" E AGGIORNATE SUL TERMINALE ----
        RCQ500W00_PIN_Tentativi = ATM_MEMORIA_Buffer(17)
        ' Values above 5 are clamped, for example 9 becomes 5; values 0..5 are kept as read.
        If RCQ500W00_PIN_Tentativi > 5 Then RCQ500W00_PIN_Tentativi = 5

        ' ---- OPERAZIONE COMPLETATA CON SUCCESSO ----
        Return True
    End Function

    ''' <summary>
    ''' Read-modify-write: the whole 32-byte configuration is read and copied into the outgoing
    ''' buffer, so only byte 17 changes when it is saved back.
    ''' </summary>
    Public Function RCQ500W00_PinTent_SAVE() As Boolean
        ' ---- LEGGO IL FILE DI CONFIGURAZIONE DEL TERMINALE ----
        If RCQ500W00_ParamCONFIG_READ(True) = False Then Return False

        ' ---- COPIO IL FILE LETTO DAL TERMINALE NEL FILE DA SALVARE ----
        Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

        ' ---- AGGIORNO IL FILE DA SALVARE CON LA FACCENDA DEL PASSWORD ----
        AFM_MEMORIA_Buffer(17) = RCQ500W00_PIN_Tentativi

        ' ---- SALVO IL FILE  DI CONFIGURAZIONE DEL TERMINALE ----
        If RCQ500W00_ParamCONFIG_SAVE(True) = False Then Return False

        ' ---- OPERAZIONE COMPLETATA CON SUCCESSO ----
        Return True
    End Function

    ''' <summary>
    ''' Builds a control block in RCQ500W00_PIN_BYTE_Control that PinBlock_VERIFY checks later.
    ''' Bytes 0..3 are random, bytes 4..7 are the serial XORed with those random bytes, and the
    ''' whole block is then encrypted.
    ''' </summary>
    Public Function RCQ500W00_PinBlock_GENERATE() As Boolean
        Dim Rnd_Bytes(3) As Byte

        ' ---- GENERAZIONE DEL SERIAL NUMBER ----
        If RCQ500W00_GetSerialNumber(True) = False Then Return False

        Using Rnd_Generator As New System.Security.Cryptography.RNGCryptoServiceProvider
            Rnd_Generator.GetBytes(Rnd_Bytes)
        End Using

        ' ---- INIZIALIZZAZIONE DELLA VARIABILE DI GENERAZIONE ----
        Array.Clear(RCQ500W00_PIN_BYTE_Control, 0, 8)

        RCQ500W00_PIN_BYTE_Control(0) = Rnd_Bytes(0)
        RCQ500W00_PIN_BYTE_Control(1) = Rnd_Bytes(1)
        RCQ500W00_PIN_BYTE_Control(2) = Rnd_Bytes(2)
        RCQ500W00_PIN_BYTE_Control(3) = Rnd_Bytes(3)
        ' Masks the serial with the matching random byte. For example, a serial byte &H10 with a
        ' random byte &H3A gives &H2A, and a second XOR with &H3A restores &H10.
        RCQ500W00_PIN_BYTE_Control(4) = ATM_MEMORIA_Buffer(0) Xor RCQ500W00_PIN_BYTE_Control(0)
        RCQ500W00_PIN_BYTE_Control(5) = ATM_MEMORIA_Buffer(1) Xor RCQ500W00_PIN_BYTE_Control(1)
        RCQ500W00_PIN_BYTE_Control(6) = ATM_MEMORIA_Buffer(2) Xor RCQ500W00_PIN_BYTE_Control(2)
        RCQ500W00_PIN_BYTE_Control(7) = ATM_MEMORIA_Buffer(3) Xor RCQ500W00_PIN_BYTE_Control(3)

        ' Encryption is in place, so the shared field holds only the encrypted block until
        ' PinBlock_VERIFY decrypts it.
        XTEA_Crypt(RCQ500W00_PIN_BYTE_Control, 67)

        Return True
    End Function

    ''' <summary>
    ''' Decrypts the shared control block in place, so it expects the encrypted block left by
    ''' PinBlock_GENERATE. A second call without regenerating would decrypt already-plain data.
    ''' </summary>
    Public Function RCQ500W00_PinBlock_VERIFY() As Boolean
        XTEA_Decrypt(RCQ500W00_PIN_BYTE_Control, 67)

        ' ---- DECODIFICO LA PORZIONE PRIMARIA DEL BLOCCO PER CONTROLLARE IL SERIAL NUMBER ----
        RCQ500W00_PIN_BYTE_Control(4) = RCQ500W00_PIN_BYTE_Control(4) Xor RCQ500W00_PIN_BYTE_Control(0)
        ' Together with the XOR on the line above, this undoes the serial masking, so bytes 4..7
        ' go back to the plain serial bytes.
        RCQ500W00_PIN_BYTE_Control(5) = RCQ500W00_PIN_BYTE_Control(5) Xor RCQ500W00_PIN_BYTE_Control(1)
        RCQ500W00_PIN_BYTE_Control(6) = RCQ500W00_PIN_BYTE_Control(6) Xor RCQ500W00_PIN_BYTE_Control(2)
        RCQ500W00_PIN_BYTE_Control(7) = RCQ500W00_PIN_BYTE_Control(7) Xor RCQ500W00_PIN_BYTE_Control(3)

        ' ---- DECODIFICO LA PORZIONE SECONDARIA DEL BLOCCO PER CONTROLLARE IL TOKEN ----
        Array.Clear(RCQ500W00_PIN_BYTE_Sblock, 0, 8)

        ' Parses RCQ500W00_PIN_STRING_Sblock as 16 hex characters, two per byte. A shorter string
        ' makes Substring throw, and non-hex text makes Convert.ToByte throw; neither is caught
        ' here.
        For WeIndex As Integer = 0 To 7
            RCQ500W00_PIN_BYTE_Sblock(WeIndex) = Convert.ToByte(RCQ500W00_PIN_STRING_Sblock.Substring(WeIndex * 2, 2), 16)
        Next

        ' Uses the same key argument as every other XTEA call in this class.
        XTEA_Decrypt(RCQ500W00_PIN_BYTE_Sblock, 67)

        ' Unmasks bytes 4..7 with bytes 0..3 while those still hold their decrypted values. The
        ' reverse order matters, because bytes 0..3 are changed only after this step.
        RCQ500W00_PIN_BYTE_Sblock(7) = RCQ500W00_PIN_BYTE_Sblock(7) Xor RCQ500W00_PIN_BYTE_Sblock(3)
        RCQ500W00_PIN_BYTE_Sblock(6) = RCQ500W00_PIN_BYTE_Sblock(6) Xor RCQ500W00_PIN_BYTE_Sblock(2)
        RCQ500W00_PIN_BYTE_Sblock(5) = RCQ500W00_PIN_BYTE_Sblock(5) Xor RCQ500W00_PIN_BYTE_Sblock(1)
        RCQ500W00_PIN_BYTE_Sblock(4) = RCQ500W00_PIN_BYTE_Sblock(4) Xor RCQ500W00_PIN_BYTE_Sblock(0)
        ' Bytes 0..3 are XORed with four fixed ASCII letters. To pass, the external block must
        ' therefore carry the random bytes XORed with these letters.
        RCQ500W00_PIN_BYTE_Sblock(3) = (RCQ500W00_PIN_BYTE_Sblock(3) Xor Asc("D"))
        RCQ500W00_PIN_BYTE_Sblock(2) = (RCQ500W00_PIN_BYTE_Sblock(2) Xor Asc("N"))
        RCQ500W00_PIN_BYTE_Sblock(1) = (RCQ500W00_PIN_BYTE_Sblock(1) Xor Asc("G"))
        RCQ500W00_PIN_BYTE_Sblock(0) = (RCQ500W00_PIN_BYTE_Sblock(0) Xor Asc("W"))

        For WeIndex As Integer = 0 To 7
            ' All eight bytes must match: the random bytes from 0..3 and the serial from 4..7. The
            ' first difference returns False.
            If RCQ500W00_PIN_BYTE_Control(WeIndex) <> RCQ500W00_PIN_BYTE_Sblock(WeIndex) Then Return False
        Next

        Return True
    End Function

    ''' <summary>
    ''' Asks for one info item through exchange type 15 with the item number as the code. The reply
    ''' is accepted only if byte 27 is 240 and byte 28 echoes Info. Byte 29 gives the text length
    ''' and the ASCII text starts at byte 30, so a length of 5 reads bytes 30..34. Any failure
    ''' returns "-".
    ''' </summary>
    Public Function RCQ500W00_Bluetooth_GETINFO(Info As Byte) As String
        AFS_Comando_STD = 0
        AFS_Comando_HWR = 0
        AFS_Comando_PIC = 0

        AFS_Exchange_TYPE = 15
        AFS_Exchange_CODE = Info
        AFS_Exchange_LEN = 0

        Array.Clear(AFS_Exchange_DATA, 0, 32)

        If SERIALE_GEST_Protocol_AFS_ATS(3, 100, False) = False Then Return "-"
        If SERIALE_DATA_Buffer_RX(27) <> 240 Then Return "-"
        If SERIALE_DATA_Buffer_RX(28) <> Info Then Return "-"

        Return System.Text.Encoding.ASCII.GetString(SERIALE_DATA_Buffer_RX, 30, SERIALE_DATA_Buffer_RX(29))
    End Function

    ''' <summary>
    ''' Generic standard-command sender: three command bytes, an empty exchange payload, and a
    ''' timeout chosen by the caller.
    ''' </summary>
    Public Function RCQ500W00_SendCommand(Comando_STD As Byte, Comando_HWR As Byte, Comando_PIC As Byte, Timeout As Integer) As Boolean
        AFS_Comando_STD = Comando_STD
        AFS_Comando_HWR = Comando_HWR
        AFS_Comando_PIC = Comando_PIC

        AFS_Exchange_TYPE = 0
        AFS_Exchange_CODE = 0
        AFS_Exchange_TYPE = 0

        Array.Clear(AFS_Exchange_DATA, 0, 32)

        If SERIALE_GEST_Protocol_AFS_ATS(3, Timeout, False) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Memory command 38 reads the configuration record. The reply lands in ATM_MEMORIA_Buffer, and
    ''' PinTent_READ takes byte 17 from it.
    ''' </summary>
    Public Function RCQ500W00_ParamCONFIG_READ(Criptazione As Boolean) As Boolean
        AFM_MEMORIA_Comando = 38
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, Criptazione) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Command 39 writes the configuration record. It does not clear AFM_MEMORIA_Buffer, so the
    ''' caller must fill the buffer first, as PinTent_SAVE does.
    ''' </summary>
    Public Function RCQ500W00_ParamCONFIG_SAVE(Criptazione As Boolean) As Boolean
        AFM_MEMORIA_Comando = 39
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, Criptazione) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Command 40 reads the DKS parameter record without encryption.
    ''' </summary>
    Public Function RCQ500W00_ParamDKS_READ() As Boolean
        AFM_MEMORIA_Comando = 40
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, False) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Command 41 writes the DKS parameter record. As with ParamCONFIG_SAVE, the buffer is sent as
    ''' the caller left it.
    ''' </summary>
    Public Function RCQ500W00_ParamDKS_SAVE() As Boolean
        AFM_MEMORIA_Comando = 41
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0

        If SERIALE_GEST_Protocol_AFM_ATM(3, 1000, False) = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads all user sections in a fixed order. The progress bar is started with 1751, which
    ''' equals 1000 plus the 751 used for DKS, and the sections are assumed to advance it. With
    ''' Progress False no bar is started, but FINISCI is still called on success.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_FULL_READ(Progress As Boolean) As Boolean
        If Progress = True Then PROGRESSBAR_Controllo_INIZIA(1751)

        ' ---- LETTURA UTENTI S500 ----
        If RCQ500W00_Utenti_S500_READ(Progress) = False Then Return False

        ' ---- LETTURA UTENTI DKS ----
        If RCQ500W00_Utenti_DKS_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI AUTENTICAZIONE UTENTE SERIE S500 ----
        If RCQ500W00_Utenti_INFO_S500_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI AUTENTICAZIONE UTENTE DKS ----
        If RCQ500W00_Utenti_INFO_DKS_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI COMPLEMENTARI ----
        If RCQ500W00_Utenti_QUANOTIX_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI COMPLEMENTARI DKS ----
        If RCQ500W00_Utenti_DKS_SERVICE_READ(Progress) = False Then Return False

        PROGRESSBAR_Controllo_FINISCI()
        Return True
    End Function

    Public Function RCQ500W00_Lista_UTENTI_FULL_SAVE(Progress As Boolean) As Boolean
        Return True
    End Function

    Public Function RCQ500W00_Lista_UTENTI_FULL_CLEAR(Progress As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' DKS-only read: user list, service data, then authentication info, with a progress bar total
    ''' of 751.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_DKS_READ(Progress As Boolean) As Boolean
        If Progress = True Then PROGRESSBAR_Controllo_INIZIA(751)

        ' ---- LETTURA UTENTI DKS ----
        If RCQ500W00_Utenti_DKS_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI COMPLEMENTARI DKS ----
        If RCQ500W00_Utenti_DKS_SERVICE_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI AUTENTICAZIONE UTENTE DKS ----
        If RCQ500W00_Utenti_INFO_DKS_READ(Progress) = False Then Return False

        PROGRESSBAR_Controllo_FINISCI()
        Return True
    End Function

    ''' <summary>
    ''' Writes the three DKS sections and then runs the DKS refresh step, which by its own comment
    ''' marks the list for update on the terminal. Any step that fails stops the sequence.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_DKS_SAVE(Progress As Boolean) As Boolean
        If Progress = True Then PROGRESSBAR_Controllo_INIZIA(751)

        ' ---- SCRITTURA UTENTI DKS ----
        If RCQ500W00_Utenti_DKS_WRITE(Progress) = False Then Return False

        ' ---- SCRITTURA INFORMAZIONI COMPLEMENTARI DKS ----
        If RCQ500W00_Utenti_DKS_SERVICE_WRITE(Progress) = False Then Return False

        ' ---- SCRITTURA INFORMAZIONI AUTENTICAZIONE UTENTE DKS ----
        If RCQ500W00_Utenti_INFO_DKS_WRITE(Progress) = False Then Return False

        ' ---- MARCARE VARIABILI DI ESTENSIONE DELLA LISTA DKS "DIRTY" CHE VA AGGIORNATA NEL TERMINALE ----
        If RCQ500W00_Utente_DKS_REFRESH() = False Then Return False

        PROGRESSBAR_Controllo_FINISCI()
        Return True
    End Function

    ''' <summary>
    ''' Sends command 99 with a zero payload to blocks 476..479, then command (95,164,0) with a
    ''' 10000 timeout. It then rereads the DKS list so the local copy matches the cleared terminal.
    ''' Block 476 = &amp;H01DC gives address bytes 220 and 1.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_DKS_CLEAR(Progress As Boolean) As Boolean
        Dim WeBlock As Integer

        For WeBlock = 476 To 479
            AFM_MEMORIA_Comando = 99

            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = WeBlock And 255
            AFM_MEMORIA_Address(1) = (WeBlock >> 8) And 255
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        RCQ500W00_SendCommand(95, 164, 0, 10000)
        If RCQ500W00_Lista_UTENTI_DKS_READ(Progress) = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' S500-only read: user list, then authentication info, with a progress bar total of 750.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_S500_READ(Progress As Boolean) As Boolean
        If Progress = True Then PROGRESSBAR_Controllo_INIZIA(750)

        ' ---- LETTURA UTENTI S500 ----
        If RCQ500W00_Utenti_S500_READ(Progress) = False Then Return False

        ' ---- LETTURA INFORMAZIONI AUTENTICAZIONE UTENTE SERIE S500 ----
        If RCQ500W00_Utenti_INFO_S500_READ(Progress) = False Then Return False

        PROGRESSBAR_Controllo_FINISCI()
        Return True
    End Function

    ''' <summary>
    ''' Writes the S500 users and their authentication info, then runs the S500 refresh step. The
    ''' first failure stops the sequence.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_S500_SAVE(Progress As Boolean) As Boolean
        If Progress = True Then PROGRESSBAR_Controllo_INIZIA(750)

        ' ---- SCRITTURA UTENTI S500 ----
        If RCQ500W00_Utenti_S500_WRITE(Progress) = False Then Return False

        ' ---- SCRITTURA INFORMAZIONI AUTENTICAZIONE UTENTE SERIE S500 ----
        If RCQ500W00_Utenti_INFO_S500_WRITE(Progress) = False Then Return False

        ' ---- MARCARE VARIABILI DI ESTENSIONE DELLA LISTA S500 "DIRTY" CHE VA AGGIORNATA NEL TERMINALE ----
        If RCQ500W00_Utente_S500_REFRESH() = False Then Return False

        PROGRESSBAR_Controllo_FINISCI()
        Return True
    End Function

    ''' <summary>
    ''' Same pattern as the DKS clear, but on blocks 472..475 with command (95,165,0) and an S500
    ''' reread. Block 472 = &amp;H01D8 gives address bytes 216 and 1.
    ''' </summary>
    Public Function RCQ500W00_Lista_UTENTI_S500_CLEAR(Progress As Boolean) As Boolean
        Dim WeBlock As Integer

        For WeBlock = 472 To 475
            AFM_MEMORIA_Comando = 99

            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = WeBlock And 255
            AFM_MEMORIA_Address(1) = (WeBlock >> 8) And 255
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        RCQ500W00_SendCommand(95, 165, 0, 10000)
        If RCQ500W00_Lista_UTENTI_S500_READ(Progress) = False Then Return False

        Return True
    End Function
End Class
