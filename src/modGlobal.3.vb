' Drives a fixed 64-byte request/reply exchange with a device over the commRCQ serial port, while
' a background worker keeps commNAME set to the DeviceID of a matching USB device. Each public
' SERIALE_GEST_Protocol_* function has a SERIALE_CreaPacket_* routine fill the shared TX buffer: a
' header, a random subfix, the payload, optional block encryption of bytes 6-61, then a two-byte
' sum. It sends that buffer through SERIALE_AvviaTrasmissione with retries. The reply lands in the
' shared RX buffer and is accepted only if its header, reply code, echoed subfix and sum all
' match; it is then decrypted and its fields are copied into module state. Every exchange reuses
' the same two buffers, so a second exchange started before one finishes would overwrite them.
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports System.ComponentModel

Partial Module modGlobal

#Region " OGGETTI "

#Region " SERIALE "
#End Region


#End Region

#Region " VARIABILI "

#Region " PROTOCOLLO DI COMUNICAZIONE SERIALE "

    '   +=======+==============+============+=============================+
    '   | Dato  | Testo        | Codice Hex | Descrizione                 |
    '   +=======+==============+============+=============================+
    '   | AFS * | 43 A1        | C?         | Analisi Firmware Secondario |
    '   | ATS * | 43 A2        | C?         | Analisi Firmware Secondario |
    '   | AFE   | 43 A3        | C?         | Analisi Firmware Eprom      |
    '   | ATE   | 43 A4        | C?         | Analisi Firmware Eprom      |
    '   | AFI   | 43 A5        | C?         | Analisi Firmware Intrafoglio|
    '   | ATI   | 43 A6        | C?         | Analisi Firmware Intrafoglio|
    '   | AFM   | 43 A7        | C?         | Analisi Firmware Media      |
    '   | ATM   | 43 A8        | C?         | Analisi Firmware Media      |
    '   +=======+==============+============+=============================+

#Region " Variabili per il funzionamento del protocollo "

    ''' <summary>
    ''' Every request and reply has this length. Bytes 0-5 are a clear header, 6-61 are the payload
    ''' that encryption covers, and 62-63 hold the checksum; the GEST functions pass this value both
    ''' as the count to write and as the count to wait for.
    ''' </summary>
    Public Const SERIALE_PACKET_NUM_BYTE As Integer = 64


#End Region

#Region " Variabili per il funzionamento GESTIONE PARTICOLARE AFM/ATM + "

    '       STRUCTURE = MEMORIA 

#End Region

#End Region

#End Region

#Region " FUNZIONI "

    ''' <summary>
    ''' Reports through commNAME whether a device whose PNPDeviceID contains the given USB
    ''' identifier is present: it holds that device's DeviceID, or an empty string when the last
    ''' scan found no match. The loop runs until cancellation is requested on commWORKER, checked
    ''' once per pass.
    ''' </summary>
    Private Sub commWORKER_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles commWORKER.DoWork

        While commWORKER.CancellationPending = False

            ' Limits the WMI query to about once a second. commSTOPWATCH must be running, or its
            ' elapsed time never reaches 1000 and no scan happens; between scans the loop spins
            ' without sleeping.
            If commSTOPWATCH.ElapsedMilliseconds < 1000 Then Continue While
            commSTOPWATCH.Restart()

            ' VERSIONE ANTICA 
            Using risultati As System.Management.ManagementObjectCollection = commSEARCH.Get()
                ' Each returned object is disposed by the inner Using. The first match sets
                ' commNAME, and Continue While leaves both Using blocks, skipping the reset below.
                For Each obj As System.Management.ManagementObject In risultati
                    Using obj
                        If obj("PNPDeviceID").ToString.Contains("USB\VID_26BC&PID_000F") Then
                            commNAME = obj("DeviceID").ToString
                            Continue While
                        End If
                    End Using
                Next
            End Using
            ' Reached only when no object matched, so a device that disappears clears commNAME at
            ' the next scan.
            commNAME = ""

        End While

    End Sub

#Region " PROCEDURE "

#Region " TRASMISSIONE SERIALE : COMANDI DI TRASMISSIONE "


    ''' <summary>CALCOLA CHECKSUM PER IL PACKET . IL CHECKSUM E' CALCOLATO SUL BUFFER DI TRASMISSIONE.</summary>
    Private Sub SERIALE_CalcolaChecksum()
        Dim sum As Integer
        Dim i As Integer

        ' Adds bytes 0-61 as integers. The largest possible sum, 62 x 255 = 15810, fits in 16
        ' bits, so the low and high bytes hold it exactly; for example, a sum of 1000 (0x03E8)
        ' gives LOW = 232 and HIGH = 3. Callers run this after encryption, so the sum covers the
        ' bytes as sent.
        sum = 0
        For i = 0 To 61
            sum = sum + SERIALE_DATA_Buffer_TX(i)

        Next i
        SERIALE_Checksum_LOW = (sum And 255)
        SERIALE_Checksum_HIGH = ((sum >> 8) And 255)
    End Sub

#End Region

#Region " GESTIONE RICEZIONE PACKET SERIALE "

    ''' <summary>VERIFICA IL CHECKSUM DEL PACKET . IL CHECKSUM E' VERIFICATO SUL BUFFER DI RICEZIONE.</summary>
    Private Function SERIALE_VerificaChecksum() As Boolean
        Dim i As Integer
        Dim sum As Integer


        sum = 0
        For i = 0 To 61
            sum = sum + SERIALE_DATA_Buffer_RX(i)
        Next i
        ' Same sum as SERIALE_CalcolaChecksum, compared with the reply's byte 62 (low) and byte 63
        ' (high). It runs on the still-encrypted reply, before SERIALE_Packet_DECRYPT.
        If (sum And 255) = SERIALE_DATA_Buffer_RX(62) AndAlso ((sum >> 8) And 255) = SERIALE_DATA_Buffer_RX(63) Then
            SERIALE_VerificaChecksum = True
        Else
            SERIALE_VerificaChecksum = False
        End If
    End Function


#End Region

#End Region

#Region " CRIPTAZIONE "

    ''' <summary>
    ''' Encrypts the TX payload in place as seven 8-byte blocks at offsets 6, 14, ... 54, covering
    ''' bytes 6-61. Header and checksum bytes stay clear, so the command, subfix and flag remain
    ''' readable; the ID passed is the packet's random subfix byte.
    ''' </summary>
    Private Sub SERIALE_Packet_CRYPT(ID As Byte)
        Dim i As Integer
        Dim blocco(7) As Byte
        For i = 0 To 6
            Array.Copy(SERIALE_DATA_Buffer_TX, 6 + i * 8, blocco, 0, 8)
            XTEA_Crypt(blocco, ID)
            Array.Copy(blocco, 0, SERIALE_DATA_Buffer_TX, 6 + i * 8, 8)
        Next
    End Sub

    ''' <summary>
    ''' Mirrors SERIALE_Packet_CRYPT on the RX buffer with the same block layout. Callers pass the
    ''' reply's echoed subfix, which has already been checked equal to the one sent.
    ''' </summary>
    Private Sub SERIALE_Packet_DECRYPT(ID As Byte)
        Dim i As Integer
        Dim blocco(7) As Byte
        For i = 0 To 6
            Array.Copy(SERIALE_DATA_Buffer_RX, 6 + i * 8, blocco, 0, 8)
            XTEA_Decrypt(blocco, ID)
            Array.Copy(blocco, 0, SERIALE_DATA_Buffer_RX, 6 + i * 8, 8)
        Next
    End Sub

#End Region

#Region " ANALIZZA FIRMWARE SECONDARIO AFS "

    ''' <summary>INVIA COMANDO DI INIZIO TRASMISSIONE PER IL BUFFER TRASMISSIONE</summary>
    Private Function SERIALE_AvviaTrasmissione(To_Write As Byte, To_Read As Byte, Tentativi_MAX As Byte, Timeout As Integer) As Boolean
        Dim chrono As New Diagnostics.Stopwatch

        Try
            ' Counts attempts down from Tentativi_MAX; with 0 the body never runs and False is
            ' returned without writing. Each attempt resends the same first To_Write bytes of the
            ' TX buffer.
            For i As Integer = Tentativi_MAX To 1 Step -1


                ' Discards buffered input so bytes left from an earlier reply are not taken as
                ' part of this one.
                If commRCQ.BytesToRead > 0 Then commRCQ.ReadExisting()

                commRCQ.Write(SERIALE_DATA_Buffer_TX, 0, To_Write)

                ' The wait below polls BytesToRead without sleeping until To_Read bytes are
                ' buffered or Timeout milliseconds pass.
                chrono.Restart()

                ' NON COMPLETARE L'INVIO MA PASSARE ALLA ATTESA DEL MESSAGGIO DI CONFERMA .  PASSATO IL TIMEOUT, PASSO CON NUOVO TENTATIVO.
                Do : Loop Until (commRCQ.BytesToRead >= To_Read) Or (chrono.ElapsedMilliseconds >= Timeout)
                ' After the wait, an attempt succeeds only if exactly To_Read bytes are buffered.
                ' Fewer bytes (a timeout) or more bytes move on to the next attempt, which sends
                ' the packet again.
                chrono.Stop()

                ' ---------------------------------------------------------------------------------------------------

                If (commRCQ.BytesToRead = To_Read) Then

                    ' Clearing first leaves RX holding only this reply's bytes.
                    Array.Clear(SERIALE_DATA_Buffer_RX, 0, SERIALE_DATA_Buffer_RX.Length)
                    commRCQ.Read(SERIALE_DATA_Buffer_RX, 0, To_Read) ' con byte da ricevere, va in errore                    

                    Return True
                End If

            Next
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function


#Region " GESTIONE PROTOCOLLO DI TRASMISSIONE "

    ''' <summary>GESTISCE E AVVIA IL PROTOCOLLO AFS-ATS PER LA DURATA DI SEGUITO PRESTABILITA.</summary>
    Public Function SERIALE_GEST_Protocol_AFS_ATS(Tentativi As Byte, Timeout As Integer, Criptazione As Boolean) As Boolean

        ' AFS request. The reply must carry header 0x43, reply code 0xA2 and the same subfix in
        ' byte 2; the subfix check ties the reply to this particular request.
        SERIALE_CreaPacket_AFS(Criptazione)

        If SERIALE_AvviaTrasmissione(SERIALE_PACKET_NUM_BYTE, SERIALE_PACKET_NUM_BYTE, Tentativi, Timeout) = False Then Return False
        If SERIALE_DATA_Buffer_RX(0) <> &H43 Then Return False
        If SERIALE_DATA_Buffer_RX(1) <> &HA2 Then Return False
        If SERIALE_DATA_Buffer_RX(2) <> SERIALE_DATA_Buffer_TX(2) Then Return False
        If SERIALE_VerificaChecksum() = False Then Return False

        ' Decryption comes only after the checksum passes, because the sum was taken over the
        ' encrypted bytes. The decrypted reply stays in SERIALE_DATA_Buffer_RX for the caller.
        If Criptazione Then SERIALE_Packet_DECRYPT(SERIALE_DATA_Buffer_RX(2))

        ' NUMERO BYTE OK !
        Return True

    End Function

#End Region

#Region " GESTIONE PACKET PER COMANDI "

    ''' <summary>PREPARA PACKET PER PROTOCOLLO AFS-ATS</summary>
    Private Sub SERIALE_CreaPacket_AFS(Criptazione As Boolean)
        ' Read once, so every time field below comes from the same instant.
        Dim adesso As DateTime = Now

        Dim myRandom As Random = New Random() ' inizializzo generatore random

        ' Clearing the whole buffer leaves unused bytes, here 18-26, at zero.
        Array.Clear(SERIALE_DATA_Buffer_TX, 0, SERIALE_DATA_Buffer_TX.Length)

        SERIALE_DATA_Buffer_TX(0) = &H43                             ' HEADER
        SERIALE_DATA_Buffer_TX(1) = &HA1                             ' AFS
        ' A value from 0 to 254, since the upper bound of Next is exclusive. It serves as the
        ' encryption ID and must be echoed in the reply.
        SERIALE_DATA_Buffer_TX(2) = myRandom.Next(&H0, &HFF)    ' SUBFIX (A CASO)
        SERIALE_DATA_Buffer_TX(3) = &H15                             ' NUM BYTES
        SERIALE_DATA_Buffer_TX(4) = &H0                              ' FLAG CIFRATURA
        ' 0x05 in byte 4 marks the payload as encrypted; without encryption it stays 0.
        If Criptazione Then SERIALE_DATA_Buffer_TX(4) = &H5
        SERIALE_DATA_Buffer_TX(5) = &H0                              ' Tipo Memoria ContaFestivita'
        SERIALE_DATA_Buffer_TX(6) = AFS_Comando_STD
        SERIALE_DATA_Buffer_TX(7) = AFS_Comando_HWR
        SERIALE_DATA_Buffer_TX(8) = AFS_Comando_PIC

        SERIALE_DATA_Buffer_TX(9) = adesso.Second
        SERIALE_DATA_Buffer_TX(10) = adesso.Minute
        SERIALE_DATA_Buffer_TX(11) = adesso.Hour
        ' Converts .NET numbering (Sunday = 0) to Monday = 0 ... Sunday = 6. Monday (1) becomes 0,
        ' Saturday (6) becomes 5, and Sunday takes 6, the value of DayOfWeek.Saturday.
        If (adesso.DayOfWeek = DayOfWeek.Sunday) Then
            SERIALE_DATA_Buffer_TX(12) = DayOfWeek.Saturday
        Else
            SERIALE_DATA_Buffer_TX(12) = adesso.DayOfWeek - 1
        End If
        SERIALE_DATA_Buffer_TX(13) = adesso.Day
        SERIALE_DATA_Buffer_TX(14) = adesso.Month
        ' The year is sent in one byte as its offset from 2000.
        SERIALE_DATA_Buffer_TX(15) = adesso.Year - 2000

        ' Byte 16 is 1 from one hour after the local daylight-saving start, up to but not
        ' including the end reported for the current year, and 0 otherwise.
        If (adesso < TimeZone.CurrentTimeZone.GetDaylightChanges(adesso.Year).Start.AddHours(1)) Then
            SERIALE_DATA_Buffer_TX(16) = 0
        Else
            If (adesso >= TimeZone.CurrentTimeZone.GetDaylightChanges(adesso.Year).End) Then
                SERIALE_DATA_Buffer_TX(16) = 0
            Else
                SERIALE_DATA_Buffer_TX(16) = 1
            End If
        End If

        SERIALE_DATA_Buffer_TX(17) = &H0


        ' Exchange DATA
        SERIALE_DATA_Buffer_TX(27) = AFS_Exchange_TYPE
        ' Exchange block: type, code and length at 27-29, then 32 data bytes at 30-61, ending
        ' exactly where the checksum begins. AFS_Exchange_DATA must hold at least 32 bytes or
        ' Array.Copy throws.
        SERIALE_DATA_Buffer_TX(28) = AFS_Exchange_CODE
        SERIALE_DATA_Buffer_TX(29) = AFS_Exchange_LEN
        Array.Copy(AFS_Exchange_DATA, 0, SERIALE_DATA_Buffer_TX, 30, 32)


        ' Encrypt before summing, so the checksum in bytes 62-63 covers the bytes actually sent.
        If Criptazione Then SERIALE_Packet_CRYPT(SERIALE_DATA_Buffer_TX(2))

        SERIALE_CalcolaChecksum()
        SERIALE_DATA_Buffer_TX(62) = SERIALE_Checksum_LOW
        SERIALE_DATA_Buffer_TX(63) = SERIALE_Checksum_HIGH

    End Sub

#End Region

#End Region

#Region " TRASFERIMENTO PACKET DI CONFIGURAZIONE "

    ''' <summary>GESTISCE E AVVIA IL PROTOCOLLO AFE-ATE PER LA DURATA DI SEGUITO PRESTABILITA.</summary>
    Public Function SERIALE_GEST_Protocol_AFE_ATE(Tentativi As Byte, Timeout As Integer, Criptazione As Boolean) As Boolean

        ' Requests a block by number. The device must reply with code 0xA4 and, in bytes 6-7 of
        ' the decrypted reply, the number of the block it is sending.
        SERIALE_CreaPacket_AFE(Criptazione)

        'CONTROLLO DI RISPOSTA (se c"e" la cifratura, viene usato DATA_Buffer_RX clear )
        If SERIALE_AvviaTrasmissione(SERIALE_PACKET_NUM_BYTE, SERIALE_PACKET_NUM_BYTE, Tentativi, Timeout) = False Then Return False
        If SERIALE_DATA_Buffer_RX(0) <> &H43 Then Return False
        If SERIALE_DATA_Buffer_RX(1) <> &HA4 Then Return False
        If SERIALE_DATA_Buffer_RX(2) <> SERIALE_DATA_Buffer_TX(2) Then Return False
        If SERIALE_VerificaChecksum() = False Then Return False
        If Criptazione Then SERIALE_Packet_DECRYPT(SERIALE_DATA_Buffer_RX(2))

        ' CONVALIDA 
        ATE_Block_SEND = (CInt(SERIALE_DATA_Buffer_RX(7)) << 8) Or (SERIALE_DATA_Buffer_RX(6) And 255)
        ' Bytes 6 (low) and 7 (high) rebuild the block number; for example, 0x34 and 0x12 give
        ' 0x1234 = 4660. A reply for any block other than AFE_Block_WANT returns False, while
        ' ATE_Block_SEND keeps the received value.
        If AFE_Block_WANT <> ATE_Block_SEND Then Return False

        ' NUMERO BLOCCO OK !
        Return True

    End Function

    ''' <summary>PREPARA PACKET PER PROTOCOLLO AFE-ATE</summary>
    Private Sub SERIALE_CreaPacket_AFE(Criptazione As Boolean)

        Dim myRandom As Random = New Random()

        Array.Clear(SERIALE_DATA_Buffer_TX, 0, SERIALE_DATA_Buffer_TX.Length)
        SERIALE_DATA_Buffer_TX(0) = &H43                             ' HEADER
        SERIALE_DATA_Buffer_TX(1) = &HA3                             ' AFE
        SERIALE_DATA_Buffer_TX(2) = myRandom.Next(&H0, &HFF)         ' SUBFIX (A CASO)
        SERIALE_DATA_Buffer_TX(3) = &H15                             ' NUM BYTES
        SERIALE_DATA_Buffer_TX(4) = &H0                              ' FLAG CIFRATURA
        If Criptazione Then SERIALE_DATA_Buffer_TX(4) = &H5
        SERIALE_DATA_Buffer_TX(5) = &H0                              ' Tipo Memoria
        ' Requested block number, low byte first, the same order in which the reply is decoded.
        SERIALE_DATA_Buffer_TX(6) = (AFE_Block_WANT And &HFF)
        SERIALE_DATA_Buffer_TX(7) = ((AFE_Block_WANT >> 8) And &HFF)

        If Criptazione Then SERIALE_Packet_CRYPT(SERIALE_DATA_Buffer_TX(2))

        SERIALE_CalcolaChecksum()
        SERIALE_DATA_Buffer_TX(62) = SERIALE_Checksum_LOW
        SERIALE_DATA_Buffer_TX(63) = SERIALE_Checksum_HIGH

    End Sub

#End Region

#Region " TRASMISSIONE BLOCCO BINARIO AFI-ATI "

    ''' <summary>GESTISCE E AVVIA IL PROTOCOLLO AFI-ATI PER LA DURATA DI SEGUITO PRESTABILITA.</summary>
    Public Function SERIALE_GEST_Protocol_AFI_ATI(Tentativi As Byte, Timeout As Integer, Criptazione As Boolean) As Boolean

        ' Sends one 8-byte block of the imported file and expects reply code 0xA6 echoing the
        ' number of the block written.
        SERIALE_CreaPacket_AFI(Criptazione)

        'CONTROLLO DI RISPOSTA (se c"e" la cifratura, viene usato DATA_Buffer_RX clear )
        If SERIALE_AvviaTrasmissione(SERIALE_PACKET_NUM_BYTE, SERIALE_PACKET_NUM_BYTE, Tentativi, Timeout) = False Then Return False
        If SERIALE_DATA_Buffer_RX(0) <> &H43 Then Return False
        If SERIALE_DATA_Buffer_RX(1) <> &HA6 Then Return False
        If SERIALE_DATA_Buffer_RX(2) <> SERIALE_DATA_Buffer_TX(2) Then Return False
        If SERIALE_VerificaChecksum() = False Then Return False
        If Criptazione Then SERIALE_Packet_DECRYPT(SERIALE_DATA_Buffer_RX(2))

        ' CONVALIDA 
        ATI_Block_WRITE = (CInt(SERIALE_DATA_Buffer_RX(7)) << 8) Or (SERIALE_DATA_Buffer_RX(6) And 255)
        ' Reply bytes 6-7 are decoded low byte first, as in AFE, and must equal AFI_Block_SEND,
        ' the block just sent. Otherwise the function returns False, with ATI_Block_WRITE left at
        ' the reply's value.
        If AFI_Block_SEND <> ATI_Block_WRITE Then Return False

        ' NUMERO BLOCCO OK !
        Return True

    End Function

    ''' <summary>PREPARA PACKET PER PROTOCOLLO AFI-ATI</summary>
    Private Sub SERIALE_CreaPacket_AFI(Criptazione As Boolean)

        Dim myRandom As Random = New Random()

        Array.Clear(SERIALE_DATA_Buffer_TX, 0, SERIALE_DATA_Buffer_TX.Length)
        SERIALE_DATA_Buffer_TX(0) = &H43                             ' HEADER
        SERIALE_DATA_Buffer_TX(1) = &HA5                             ' AFI
        SERIALE_DATA_Buffer_TX(2) = myRandom.Next(&H0, &HFF)    ' SUBFIX (A CASO)
        SERIALE_DATA_Buffer_TX(3) = &H15                             ' NUM BYTES
        SERIALE_DATA_Buffer_TX(4) = &H0                              ' FLAG CIFRATURA
        If Criptazione Then SERIALE_DATA_Buffer_TX(4) = &H5
        SERIALE_DATA_Buffer_TX(5) = &H0                              ' Tipo Memoria
        ' Block number, low byte first.
        SERIALE_DATA_Buffer_TX(6) = (AFI_Block_SEND And &HFF)
        SERIALE_DATA_Buffer_TX(7) = ((AFI_Block_SEND >> 8) And &HFF)

        ' LEGGI IL FILE BLOCCO BINARIO
        If ((AFI_Block_SEND * 8) < PC_Importa_BinaryReader.BaseStream.Length) Then
            ' Reads from the reader's current position, not from AFI_Block_SEND * 8, so the reader
            ' position and the block number must advance together for the data to match the
            ' number. Near the end, ReadBytes may return fewer than 8 bytes; only those are copied
            ' and the rest of bytes 8-15 stay zero. A block past the stream length adds no data.
            Dim binrd() As Byte = PC_Importa_BinaryReader.ReadBytes(8)
            Array.Copy(binrd, 0, SERIALE_DATA_Buffer_TX, 8, binrd.Length)
        End If


        If Criptazione Then SERIALE_Packet_CRYPT(SERIALE_DATA_Buffer_TX(2))

        SERIALE_CalcolaChecksum()
        SERIALE_DATA_Buffer_TX(62) = SERIALE_Checksum_LOW
        SERIALE_DATA_Buffer_TX(63) = SERIALE_Checksum_HIGH

    End Sub

#End Region

#Region " GESTIONE PARTICOLARE AFM/ATM + "

    ''' <summary>GESTISCE E AVVIA IL PROTOCOLLO AFM-ATM PER LA DURATA DI SEGUITO PRESTABILITA.</summary>
    Public Function SERIALE_GEST_Protocol_AFM_ATM(Tentativi As Byte, Timeout As Integer, Criptazione As Boolean) As Boolean
        ' AZZERO BUFFER RISCONTRO ATM
        ATM_MEMORIA_Comando = &H0
        ' Results are zeroed first, so any early return leaves them at zero. Only a command
        ' mismatch at the end returns False with them already filled from the reply.
        ATM_MEMORIA_Errore = &H0
        ATM_MEMORIA_NumByte = &H0
        Array.Clear(ATM_MEMORIA_Buffer, 0, 32)


        ' Validation runs before the packet is built because it may clamp AFM_MEMORIA_NumByte, and
        ' the clamped value is the one sent. A False here means nothing is transmitted.
        If SERIALE_ConvalidaPacket_AFM() = False Then Return False

        SERIALE_CreaPacket_AFM(Criptazione)

        'CONTROLLO DI RISPOSTA (se c"e" la cifratura, viene usato DATA_Buffer_RX clear )
        If SERIALE_AvviaTrasmissione(SERIALE_PACKET_NUM_BYTE, SERIALE_PACKET_NUM_BYTE, Tentativi, Timeout) = False Then Return False
        If SERIALE_DATA_Buffer_RX(0) <> &H43 Then Return False
        If SERIALE_DATA_Buffer_RX(1) <> &HA8 Then Return False
        If SERIALE_DATA_Buffer_RX(2) <> SERIALE_DATA_Buffer_TX(2) Then Return False
        If SERIALE_VerificaChecksum() = False Then Return False
        If Criptazione Then SERIALE_Packet_DECRYPT(SERIALE_DATA_Buffer_RX(2))

        ' Decrypted reply layout: command echo in byte 6, error code in byte 7, byte count in byte
        ' 8, and a 32-byte data area at 30-61 copied into ATM_MEMORIA_Buffer.
        ATM_MEMORIA_Comando = SERIALE_DATA_Buffer_RX(6)
        ATM_MEMORIA_Errore = SERIALE_DATA_Buffer_RX(7)
        ATM_MEMORIA_NumByte = SERIALE_DATA_Buffer_RX(8)
        Array.Copy(SERIALE_DATA_Buffer_RX, 30, ATM_MEMORIA_Buffer, 0, 32)

        ' The reply must name the same command that was sent.
        If ATM_MEMORIA_Comando <> AFM_MEMORIA_Comando Then Return False

        ' NUMERO BLOCCO OK !
        Return True

    End Function

    ''' <summary>PREPARA PACKET PER PROTOCOLLO AFM-ATM</summary>
    Private Sub SERIALE_CreaPacket_AFM(Criptazione As Boolean)

        Dim myRandom As Random = New Random()

        Array.Clear(SERIALE_DATA_Buffer_TX, 0, SERIALE_DATA_Buffer_TX.Length)
        SERIALE_DATA_Buffer_TX(0) = &H43                             ' HEADER
        SERIALE_DATA_Buffer_TX(1) = &HA7                             ' AFM
        SERIALE_DATA_Buffer_TX(2) = myRandom.Next(&H0, &HFF)    ' SUBFIX (A CASO)
        SERIALE_DATA_Buffer_TX(3) = &H15                             ' NUM BYTES
        SERIALE_DATA_Buffer_TX(4) = &H0                              ' FLAG CIFRATURA
        If Criptazione Then SERIALE_DATA_Buffer_TX(4) = &H5
        SERIALE_DATA_Buffer_TX(5) = &H0                              ' Tipo Memoria
        ' Byte 6 holds the command, byte 7 the byte count and bytes 8-11 the four address bytes.
        ' The 32-byte AFM_MEMORIA_Buffer goes to 30-61, as in AFS.
        SERIALE_DATA_Buffer_TX(6) = AFM_MEMORIA_Comando
        SERIALE_DATA_Buffer_TX(7) = AFM_MEMORIA_NumByte
        SERIALE_DATA_Buffer_TX(8) = AFM_MEMORIA_Address(0)
        SERIALE_DATA_Buffer_TX(9) = AFM_MEMORIA_Address(1)
        SERIALE_DATA_Buffer_TX(10) = AFM_MEMORIA_Address(2)
        SERIALE_DATA_Buffer_TX(11) = AFM_MEMORIA_Address(3)

        Array.Copy(AFM_MEMORIA_Buffer, 0, SERIALE_DATA_Buffer_TX, 30, 32)

        If Criptazione Then SERIALE_Packet_CRYPT(SERIALE_DATA_Buffer_TX(2))

        SERIALE_CalcolaChecksum()
        SERIALE_DATA_Buffer_TX(62) = SERIALE_Checksum_LOW
        SERIALE_DATA_Buffer_TX(63) = SERIALE_Checksum_HIGH

    End Sub

    ''' <summary>CONTROLLA IL COMANDO DEL PACKET DELLA SERIALE AFM-ATM, CHE RIENTRI NEI LIMITI POSSIBILI. SE FUORI LIMITI, OPERA DELLE CORREZIONI E RITORNA FALSO( NON INVIABILE)</summary>
    Private Function SERIALE_ConvalidaPacket_AFM() As Boolean

        ' Address bytes are little-endian, with Address(0) the lowest. Commands not listed fall to
        ' Case Else and pass unchanged. Clamping NumByte never makes the function return False by
        ' itself.
        Select Case AFM_MEMORIA_Comando
            Case &H21
                ' Two-byte RAM address: Address(0)=0x00 with Address(1)=0x20 gives 8192, which is
                ' rejected, while 0xFF with 0x1F gives 8191, which passes. A NumByte above 32 is
                ' cut to 32.
                Dim indirizzo As UInteger = (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8))

                If (AFM_MEMORIA_NumByte > 32) Then AFM_MEMORIA_NumByte = 32 ' fino a 32byte           ' CARICAMENTO PARZIALE BUFFER DI LETTURA RAM
                If (indirizzo > 8191) Then Return False '  FINO A 8192byte         ' indirizzo RAM
            Case &H22
                ' Two-byte value up to and including 256.
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 256 Then Return False
            Case &H23
                Dim indirizzo As UInteger = (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8))

                If (AFM_MEMORIA_NumByte > 32) Then AFM_MEMORIA_NumByte = 32 ' fino a 32byte           ' CARICAMENTO PARZIALE BUFFER DI LETTURA RAM
                If (indirizzo > 8191) Then Return False '  FINO A 8192byte         ' indirizzo RAM
            Case &H24
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 256 Then Return False
            Case &H25
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 256 Then Return False
            Case &H2B
                ' Passes without any address check.
                Return True
            Case &H2C
                Return True
            Case &H2E
                ' Position 0-1000 from bytes 0-1 and bit index 0-4 from byte 2.
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Bit As Byte = AFM_MEMORIA_Address(2)

                If Posizione > 1000 Then Return False
                If Bit > 4 Then Return False

            Case &H2F
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Bit As Byte = AFM_MEMORIA_Address(2)

                If Posizione > 1000 Then Return False
                If Bit > 4 Then Return False

            Case &H30
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Bit As Byte = AFM_MEMORIA_Address(2)

                If Posizione > 1000 Then Return False
                If Bit > 4 Then Return False


            Case &H41
                Dim indirizzo As UInteger = (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8))

                If (AFM_MEMORIA_NumByte > 32) Then AFM_MEMORIA_NumByte = 32 ' fino a 32byte           ' RICEZIONE DI BYTE CHE VANNO A SOVRASCRIVERE IL BUFFER
                If (indirizzo > 8191) Then Return False '  FINO A 8192byte         ' indirizzo RAM
            Case &H42
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 256 Then Return False
            Case &H43
                Dim indirizzo As UInteger = (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8))

                If (AFM_MEMORIA_NumByte > 32) Then AFM_MEMORIA_NumByte = 32 ' fino a 32byte           ' CARICAMENTO PARZIALE BUFFER DI LETTURA RAM
                If (indirizzo > 8191) Then Return False '  FINO A 8192byte         ' indirizzo RAM
            Case &H44
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 256 Then Return False
            Case &H46
                Return True
            Case &H47
                Return True


            Case &H49
                ' Two-byte value up to and including 1000.
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 1000 Then Return False
            Case &H4A
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 1000 Then Return False
            Case &H4B
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) > 1000 Then Return False

            Case &H61
                ' Four-byte address, bytes 0 to 3 from low to high. The limit 2097151 is 2^21 - 1,
                ' so any non-zero byte 3, or byte 2 above 0x1F, is rejected. Here NumByte is
                ' capped at 8, not 32.
                Dim indirizzo As UInteger = (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8) Or (CUInt(AFM_MEMORIA_Address(2)) << 16) Or (CUInt(AFM_MEMORIA_Address(3)) << 24))

                If (AFM_MEMORIA_NumByte > 8) Then AFM_MEMORIA_NumByte = 8 ' fino a 8byte                        ' SOVRASCRIVI SINGOLO BYTE IN EEPROM
                If (indirizzo > 2097151) Then Return False '  FINO A 2MByte         ' indirizzo EEPROM
            Case &H62
                Dim indirizzo As UInteger = (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8) Or (CUInt(AFM_MEMORIA_Address(2)) << 16) Or (CUInt(AFM_MEMORIA_Address(3)) << 24))

                If (AFM_MEMORIA_NumByte > 32) Then AFM_MEMORIA_NumByte = 32 ' fino a 32byte                        ' CARICAMENTO PARZIALE BUFFER DI LETTURA RAM
                If (indirizzo > 2097151) Then Return False '  FINO A 2MByte         ' indirizzo EEPROM

            Case &H64
                ' MAX 86016
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8) Or (CUInt(AFM_MEMORIA_Address(2)) << 16)) > 86016 Then Return False ' 86016
            Case &H65
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Bit As Byte = AFM_MEMORIA_Address(2)

                ' Exclusive limits here: position 0-1999 and bit 0-7.
                If Posizione >= 2000 Then Return False
                If Bit >= 8 Then Return False

            Case &H66
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Bit As Byte = AFM_MEMORIA_Address(2)

                If Posizione >= 2000 Then Return False
                If Bit >= 8 Then Return False
            Case &H67
                ' Single-byte position 0-3 from byte 0 and bit 0-7 from byte 1.
                Dim Posizione As Byte = AFM_MEMORIA_Address(0)
                Dim Bit As Byte = AFM_MEMORIA_Address(1)

                If Posizione >= 4 Then Return False
                If Bit >= 8 Then Return False
            Case &H68
                Dim Posizione As Byte = AFM_MEMORIA_Address(0)
                Dim Bit As Byte = AFM_MEMORIA_Address(1)

                If Posizione >= 4 Then Return False
                If Bit >= 8 Then Return False

            Case &H69
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Byte0 As Byte = AFM_MEMORIA_Address(2)

                ' Position 0-365 from bytes 0-1 and byte index 0-3 from byte 2.
                If Posizione >= 366 Then Return False
                If Byte0 >= 4 Then Return False

            Case &H6A
                Dim Posizione As UInteger = CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)
                Dim Byte0 As Byte = AFM_MEMORIA_Address(2)

                If Posizione >= 366 Then Return False
                If Byte0 >= 4 Then Return False
            Case &H6D
                ' Exclusive limit: values 0-1999 pass.
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) >= 2000 Then Return False
            Case &H6E
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) >= 2000 Then Return False
            Case &H6F
                ' Values 0-100 pass.
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) >= 101 Then Return False
            Case &H70
                If (CUInt(AFM_MEMORIA_Address(0)) Or (CUInt(AFM_MEMORIA_Address(1)) << 8)) >= 101 Then Return False
            Case Else
                'tutti gli altri comandi
                Return True
        End Select

        ' Reached by every listed case whose checks pass.
        Return True

    End Function

#End Region

#End Region

End Module
