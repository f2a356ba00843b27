' Reads and writes the RCQ500W00 memory areas (DKS entries, QUANOTIX cards, UTENTE records, CANALE
' blocks, ASTRO day tables) over the serial protocol, and keeps in-memory copies of them. Each
' single-item method fills the shared request fields AFM_MEMORIA_Comando, AFM_MEMORIA_Address
' (four bytes) and AFM_MEMORIA_Buffer, then calls SERIALE_GEST_Protocol_AFM_ATM(3, 100, False);
' read methods then copy the reply from ATM_MEMORIA_Buffer into jagged arrays. Bulk "Utenti"
' methods walk the whole range, stop at the first failure and can advance the progress bar, and
' most bulk writers first send command 99 to fixed addresses. Backup and restore copy between the
' live arrays and their tmp-prefixed twins and send nothing. Every request goes through the same
' shared fields, so two transfers run at the same time would overwrite each other's request.
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ' *********************************************** COMANDI RCQ500W00 ***********************************************
    ' ************* SCRITTURA PAROLE CHIAVE (DATI CRITTOGRAFATI) DEL SOFTWARE DEL LETTORE DI PROGRAMMAZIONE
    Public Function RCQ500W00_Utente_INFO_DKS_WRITE(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean

        ' Utente - 1 + Numero is the last index written, and it must stay below 1000. Example:
        ' Utente 998 with Numero 2 reaches 999 and passes, while Utente 999 with Numero 2 reaches
        ' 1000 and is rejected.
        If (Utente - 1 + Numero) >= 1000 Then Return False ' UTENTE FUORI SCALA

        ' Every entry in the batch is checked before any shared field is touched, so a missing
        ' entry means nothing is sent.
        For i As Integer = 0 To (Numero - 1)
            If RCQ500W00_Utenti_INFO_DKS(Utente + i) Is Nothing Then
                Return False ' QUESTO UTENTE NON ESISTE
            End If
        Next

        ' PULIZIA DELL'AREA DATA
        AFM_MEMORIA_Comando = 110
        AFM_MEMORIA_NumByte = 0

        ' Bytes 0-1 carry the first index, low byte first. For example, 300 (&H12C) becomes &H2C,
        ' &H01.
        AFM_MEMORIA_Address(0) = CByte(Utente And &HFF) ' LSB
        AFM_MEMORIA_Address(1) = CByte((Utente >> 8) And &HFF) ' MSB
        ' Byte 2 is the number of entries in the batch. Byte 3 is 1 here, while every other
        ' request in this class sends 0.
        AFM_MEMORIA_Address(2) = CByte(Numero)
        AFM_MEMORIA_Address(3) = CByte(1)

        ' The 32 cleared bytes hold exactly two 16-byte entries, which is the batch size the bulk
        ' writer uses.
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        For i As Integer = 0 To (Numero - 1)
            ' Entry i lands at offset i * 16 (0, 16, ...). Array.Copy throws if a stored entry is
            ' shorter than 16 bytes.
            Array.Copy(RCQ500W00_Utenti_INFO_DKS(Utente + i), 0, AFM_MEMORIA_Buffer, i << 4, 16)
        Next

        ' The transfer result becomes the method's result. On True, nothing is read back.
        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
            Return (False)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Sends command 99 to addresses 476 to 479 first, then writes entries 0 to 999 in 500 pairs,
    ''' advancing the progress bar by one per pair.
    ''' </summary>
    Public Function RCQ500W00_Utenti_INFO_DKS_WRITE(ByVal ProgressBar As Boolean) As Boolean

        ' PULIZIA DELL'AREA DATA
        For i As Integer = 476 To 479
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(i And &HFF) ' LSB
            AFM_MEMORIA_Address(1) = CByte((i >> 8) And &HFF) ' MSB
            AFM_MEMORIA_Address(2) = CByte(0)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            ' The result of the command 99 call is ignored, so a failed send here does not stop
            ' the writes that follow.
            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        For i As Integer = 0 To 499
            ' i << 1 gives the even start indexes 0, 2, ..., 998. The last pair, at i = 499,
            ' covers 998 and 999, just inside the 1000 limit.
            If RCQ500W00_Utente_INFO_DKS_WRITE(i << 1, 2) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(1)
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Copies each live DKS entry into the tmp array. The tmp outer array must be at least as long
    ''' as the live one, and every live entry must exist, or .Length throws.
    ''' </summary>
    Public Function RCQ500W00_Utente_INFO_DKS_BACKUP() As Boolean

        ' PULSANTE - BACKUP DELLE IMPOSTAZIONI

        For i As Integer = 0 To (RCQ500W00_Utenti_INFO_DKS.Length - 1)
            ' ReDim Preserve gives the tmp entry indexes 0 to 15 and creates it when it is
            ' Nothing. The following clear wipes old contents, so a shorter source leaves zeros in
            ' the tail.
            ReDim Preserve tmpRCQ500W00_Utenti_INFO_DKS(i)(15)

            Array.Clear(tmpRCQ500W00_Utenti_INFO_DKS(i), 0, 16)
            Array.Copy(RCQ500W00_Utenti_INFO_DKS(i), 0, tmpRCQ500W00_Utenti_INFO_DKS(i), 0, RCQ500W00_Utenti_INFO_DKS(i).Length)
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Mirrors the backup in the other direction. It loops over the tmp array's length, so live
    ''' entries beyond it are left as they are.
    ''' </summary>
    Public Function RCQ500W00_Utente_INFO_DKS_RESTORE() As Boolean

        ' PULSANTE - RESTORE DELLE IMPOSTAZIONI

        For i As Integer = 0 To (tmpRCQ500W00_Utenti_INFO_DKS.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_INFO_DKS(i)(15)

            Array.Clear(RCQ500W00_Utenti_INFO_DKS(i), 0, 16)
            Array.Copy(tmpRCQ500W00_Utenti_INFO_DKS(i), 0, RCQ500W00_Utenti_INFO_DKS(i), 0, tmpRCQ500W00_Utenti_INFO_DKS(i).Length)
        Next

        Return (True)
    End Function
    ' ************* LETTURA TESSERE RCQ500W00
    Public Function RCQ500W00_Utente_QUANOTIX_READ(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean

        ' PULSANTE - LETTURA TESSERE RCQ500W00

        If (Utente - 1 + Numero) >= 2000 Then Return False ' UTENTE FUORI SCALA

        ' ReDim without Preserve replaces each target entry with a fresh 4-byte array before the
        ' request. If the transfer fails, those cards stay zeroed rather than keeping their old
        ' values.
        For i As Integer = 0 To (Numero - 1)
            ReDim RCQ500W00_Utenti_QUANOTIX(Utente + i)(3)

            Array.Clear(RCQ500W00_Utenti_QUANOTIX(Utente + i), 0, 4)
        Next

        ' Command 107 is a read. The address bytes carry the first card, low byte first, and the
        ' card count.
        AFM_MEMORIA_Comando = 107
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = CByte(Utente And &HFF) ' LSB
        AFM_MEMORIA_Address(1) = CByte((Utente >> 8) And &HFF) ' MSB
        AFM_MEMORIA_Address(2) = CByte(Numero)
        AFM_MEMORIA_Address(3) = CByte(0)

        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
            Return (False)
        End If

        For i As Integer = 0 To (Numero - 1)
            ' Card i is taken from reply offset i * 4. A batch of 8 cards uses the first 32 reply
            ' bytes.
            Array.Copy(ATM_MEMORIA_Buffer, i << 2, RCQ500W00_Utenti_QUANOTIX(Utente + i), 0, 4)
        Next

        Return True
    End Function
    ''' <summary>
    ''' Reads 250 batches of 8 cards, covering indexes 0 to 1999. At i = 249 the batch starts at
    ''' 1992 and ends at 1999, the last index the range check accepts.
    ''' </summary>
    Public Function RCQ500W00_Utenti_QUANOTIX_READ(ByVal ProgressBar As Boolean) As Boolean

        For i As Integer = 0 To 249
            If RCQ500W00_Utente_QUANOTIX_READ(i << 3, 8) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(1)
            End If
        Next

        Return (True)
    End Function
    ' ************* SCRITTURA TESSERE RCQ500W00
    Public Function RCQ500W00_Utente_QUANOTIX_WRITE(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean

        ' This uses the same 2000-card limit as the read. The last index touched, Utente - 1 +
        ' Numero, must be below 2000.
        If (Utente - 1 + Numero) >= 2000 Then Return False ' UTENTE FUORI SCALA

        For i As Integer = 0 To (Numero - 1)
            If RCQ500W00_Utenti_QUANOTIX(Utente + i) Is Nothing Then
                Return (False) ' QUESTO UTENTE NON ESISTE
            End If
        Next

        ' Command 108 writes the cards packed in AFM_MEMORIA_Buffer, with byte 3 left at 0.
        AFM_MEMORIA_Comando = 108
        AFM_MEMORIA_NumByte = 0

        AFM_MEMORIA_Address(0) = CByte(Utente And &HFF) ' LSB
        AFM_MEMORIA_Address(1) = CByte((Utente >> 8) And &HFF) ' MSB
        AFM_MEMORIA_Address(2) = CByte(Numero)
        AFM_MEMORIA_Address(3) = CByte(0)

        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        For i As Integer = 0 To (Numero - 1)
            ' Cards are packed 4 bytes apart, so the batch of 8 used by the bulk writer fills the
            ' 32 cleared bytes exactly.
            Array.Copy(RCQ500W00_Utenti_QUANOTIX(Utente + i), 0, AFM_MEMORIA_Buffer, i << 2, 4)
        Next

        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
            Return (False)
        End If

        Return (True)
    End Function
    ''' <summary>
    ''' Sends command 99 to addresses 133 and 134, ignoring the results, then writes all 2000 cards
    ''' in 250 batches of 8, stopping at the first failure.
    ''' </summary>
    Public Function RCQ500W00_Utenti_QUANOTIX_WRITE(ByVal ProgressBar As Boolean) As Boolean

        ' PULSANTE - MANDA IL COMANDO SERIALE PER LA SCRITTURA DEL UTENTE AL MODULO PROGRAMMATORE

        ' PULIZIA DELL'AREA DATA
        For i As Integer = 133 To 134
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(i And &HFF) ' LSB
            AFM_MEMORIA_Address(1) = CByte((i >> 8) And &HFF) ' MSB
            AFM_MEMORIA_Address(2) = CByte(0)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        For i As Integer = 0 To 249
            If RCQ500W00_Utente_QUANOTIX_WRITE(i << 3, 8) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(1)
            End If
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Sizes each tmp card to 4 bytes and copies the live card into it. Every live card must
    ''' already exist.
    ''' </summary>
    Public Function RCQ500W00_Utente_QUANOTIX_BACKUP() As Boolean

        ' PULSANTE - BACKUP DELLE IMPOSTAZIONI

        For i As Integer = 0 To (RCQ500W00_Utenti_QUANOTIX.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_QUANOTIX(i)(3)

            Array.Clear(tmpRCQ500W00_Utenti_QUANOTIX(i), 0, 4)
            Array.Copy(RCQ500W00_Utenti_QUANOTIX(i), 0, tmpRCQ500W00_Utenti_QUANOTIX(i), 0, RCQ500W00_Utenti_QUANOTIX(i).Length)
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Copies each tmp card back into a 4-byte live card, over the tmp array's length.
    ''' </summary>
    Public Function RCQ500W00_Utente_QUANOTIX_RESTORE() As Boolean

        ' PULSANTE - RESTORE DELLE IMPOSTAZIONI

        For i As Integer = 0 To (tmpRCQ500W00_Utenti_QUANOTIX.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_QUANOTIX(i)(3)

            Array.Clear(RCQ500W00_Utenti_QUANOTIX(i), 0, 4)
            Array.Copy(tmpRCQ500W00_Utenti_QUANOTIX(i), 0, RCQ500W00_Utenti_QUANOTIX(i), 0, tmpRCQ500W00_Utenti_QUANOTIX(i).Length)
        Next

        Return (True)
    End Function
    ' ************* LETTURA UTENTE RCQ500W00
    Public Function RCQ500W00_Utente_UTENTE_READ(ByVal Utente As Integer) As Boolean

        ' A record is 8 blocks of 32 bytes, and each block is fetched with its own request, so one
        ' record costs 8 round trips.
        If Utente >= 2000 Then Return (False) ' USCITA FUORI SCALA

        ' ReDim Preserve keeps any blocks already present. Each block is then resized and cleared
        ' only when its turn comes in the loop.
        ReDim Preserve RCQ500W00_Utenti_UTENTE(Utente)(7)

        For i As Integer = 0 To 7
            ' If the transfer fails partway, blocks already read hold new data, the current block
            ' is zeroed, and later blocks keep their previous contents.
            ReDim Preserve RCQ500W00_Utenti_UTENTE(Utente)(i)(32 - 1)
            Array.Clear(RCQ500W00_Utenti_UTENTE(Utente)(i), 0, 32)

            AFM_MEMORIA_Comando = 101
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(Utente And &HFF) ' LSB
            AFM_MEMORIA_Address(1) = CByte((Utente >> 8) And &HFF) ' MSB
            ' In this request byte 2 carries the block index (0 to 7), not a count.
            AFM_MEMORIA_Address(2) = CByte(i)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
                Return (False)
            End If

            ' The whole 32-byte reply is taken as the block's contents.
            Array.Copy(ATM_MEMORIA_Buffer, 0, RCQ500W00_Utenti_UTENTE(Utente)(i), 0, 32)
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Reads records 0 to 1999 and adds 8 to the progress bar per record, one per block, for 16000
    ''' units in all.
    ''' </summary>
    Public Function RCQ500W00_Utenti_UTENTE_READ(ByVal ProgressBar As Boolean) As Boolean

        For i As Integer = 0 To 1999
            If RCQ500W00_Utente_UTENTE_READ(i) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(8)
            End If
        Next

        Return (True)
    End Function
    ' ************* SCRITTURA CONFIGURAZIONE LETTORE DI PROGRAMMAZIONE
    Public Function RCQ500W00_Utente_UTENTE_WRITE(ByVal Utente As Integer) As Boolean

        ' PULSANTE - MANDA IL COMANDO SERIALE PER LA SCRITTURA DEL UTENTE AL MODULO PROGRAMMATORE

        If Utente >= 2000 Then Return (False) ' USCITA FUORI SCALA
        ' The record must have been loaded (read or restored) first, or the write is refused.
        If RCQ500W00_Utenti_UTENTE(Utente) Is Nothing Then Return (False) ' LE IMPOSTAZIONI NON SONO LOADATE

        For i As Integer = 0 To 7
            ' A missing block aborts the write, but blocks before it have already been sent.
            If RCQ500W00_Utenti_UTENTE(Utente)(i) Is Nothing Then Return (False) ' UTENTE INESISTENTE

            AFM_MEMORIA_Comando = 102
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(Utente And &HFF) ' LSB
            AFM_MEMORIA_Address(1) = CByte((Utente >> 8) And &HFF) ' MSB
            AFM_MEMORIA_Address(2) = CByte(i)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            ' Array.Copy throws if a stored block is shorter than 32 bytes.
            Array.Copy(RCQ500W00_Utenti_UTENTE(Utente)(i), 0, AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
                Return (False)
            End If
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Sends command 99 to addresses 0 to 127, ignoring the results, then writes every record and
    ''' stops at the first failure.
    ''' </summary>
    Public Function RCQ500W00_Utenti_UTENTE_WRITE(ByVal ProgressBar As Boolean) As Boolean

        ' PULSANTE - MANDA IL COMANDO SERIALE PER LA SCRITTURA DEL UTENTE AL MODULO PROGRAMMATORE

        ' PULIZIA DELL'AREA DATA
        For i As Integer = 0 To 127
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(i And &HFF) ' LSB
            AFM_MEMORIA_Address(1) = CByte((i >> 8) And &HFF) ' MSB
            AFM_MEMORIA_Address(2) = CByte(0)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        For i As Integer = 0 To 1999
            If RCQ500W00_Utente_UTENTE_WRITE(i) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(8)
            End If
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Copies every live record block by block into tmp blocks sized to 32 bytes. Each live record
    ''' needs all 8 blocks, or .Length throws.
    ''' </summary>
    Public Function RCQ500W00_Utente_UTENTE_BACKUP() As Boolean

        ' PULSANTE - BACKUP DELLE IMPOSTAZIONI
        For i As Integer = 0 To (RCQ500W00_Utenti_UTENTE.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_UTENTE(i)(7)

            For j As Integer = 0 To 7
                ReDim Preserve tmpRCQ500W00_Utenti_UTENTE(i)(j)(31)

                Array.Clear(tmpRCQ500W00_Utenti_UTENTE(i)(j), 0, 32)
                Array.Copy(RCQ500W00_Utenti_UTENTE(i)(j), 0, tmpRCQ500W00_Utenti_UTENTE(i)(j), 0, RCQ500W00_Utenti_UTENTE(i)(j).Length)
            Next
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Restores every record from the tmp copies. Each live block is resized to 32 bytes and
    ''' cleared before the copy.
    ''' </summary>
    Public Function RCQ500W00_Utente_UTENTE_RESTORE() As Boolean

        ' PULSANTE - RESTORE DELLE IMPOSTAZIONI

        For i As Integer = 0 To (tmpRCQ500W00_Utenti_UTENTE.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_UTENTE(i)(7)

            For j As Integer = 0 To 7
                ReDim Preserve RCQ500W00_Utenti_UTENTE(i)(j)(31)

                Array.Clear(RCQ500W00_Utenti_UTENTE(i)(j), 0, 32)
                Array.Copy(tmpRCQ500W00_Utenti_UTENTE(i)(j), 0, RCQ500W00_Utenti_UTENTE(i)(j), 0, tmpRCQ500W00_Utenti_UTENTE(i)(j).Length)
            Next
        Next

        Return (True)
    End Function
    ' ************* LETTURA CONFIGURAZIONE LETTORE DI PROGRAMMAZIONE
    Public Function RCQ500W00_Utente_CANALE_READ(ByVal Canale As Integer) As Boolean

        ' Only channels 0 to 3 exist.
        If Canale >= 4 Then Return (False) ' USCITA FUORI SCALA

        ReDim Preserve RCQ500W00_Utenti_CANALE(Canale)(7)

        For i As Integer = 0 To 7
            ReDim Preserve RCQ500W00_Utenti_CANALE(Canale)(i)(32 - 1)
            Array.Clear(RCQ500W00_Utenti_CANALE(Canale)(i), 0, 32)

            AFM_MEMORIA_Comando = 103
            AFM_MEMORIA_NumByte = 0

            ' The layout differs from UTENTE: byte 0 is the channel and byte 1 is the block index,
            ' each a single byte.
            AFM_MEMORIA_Address(0) = CByte(Canale)
            AFM_MEMORIA_Address(1) = CByte(i)
            AFM_MEMORIA_Address(2) = CByte(0)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
                Return (False)
            End If

            ' Each reply fills one 32-byte channel block.
            Array.Copy(ATM_MEMORIA_Buffer, 0, RCQ500W00_Utenti_CANALE(Canale)(i), 0, 32)
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Reads all 4 channels, adding 8 to the progress bar per channel, one per block.
    ''' </summary>
    Public Function RCQ500W00_Utenti_CANALE_READ(ByVal ProgressBar As Boolean) As Boolean

        For i As Integer = 0 To 3
            If RCQ500W00_Utente_CANALE_READ(i) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(8)
            End If
        Next

        Return (True)
    End Function
    ' ************* SCRITTURA CONFIGURAZIONE LETTORE DI PROGRAMMAZIONE
    Public Function RCQ500W00_Utente_CANALE_WRITE(ByVal Canale As Integer) As Boolean

        ' The channel must be 0 to 3 and already loaded, or nothing is sent.
        If Canale >= 4 Then Return (False) ' USCITA FUORI SCALA
        If RCQ500W00_Utenti_CANALE(Canale) Is Nothing Then Return (False) ' LE IMPOSTAZIONI NON SONO LOADATE

        For i As Integer = 0 To 7
            ' A missing block aborts the write after the earlier blocks have already been sent.
            If RCQ500W00_Utenti_CANALE(Canale)(i) Is Nothing Then Return (False)

            AFM_MEMORIA_Comando = 104
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(Canale)
            AFM_MEMORIA_Address(1) = CByte(i)
            AFM_MEMORIA_Address(2) = CByte(0)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            ' The whole 32-byte block is sent as the payload.
            Array.Copy(RCQ500W00_Utenti_CANALE(Canale)(i), 0, AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
                Return (False)
            End If
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' The loop runs once, sending command 99 to address 128 alone, and its result is ignored.
    ''' </summary>
    Public Function RCQ500W00_Utenti_CANALE_WRITE(ByVal ProgressBar As Boolean) As Boolean

        ' PULIZIA DELL'AREA DATA
        For i As Integer = 128 To 128
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(i And &HFF) ' LSB
            AFM_MEMORIA_Address(1) = CByte((i >> 8) And &HFF) ' MSB
            AFM_MEMORIA_Address(2) = CByte(0)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        ' Writes the 4 channels in order and stops at the first one that fails.
        For i As Integer = 0 To 3
            If RCQ500W00_Utente_CANALE_WRITE(i) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(8)
            End If
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Copies each live channel block by block into 32-byte tmp blocks. Every live channel needs
    ''' all 8 blocks.
    ''' </summary>
    Public Function RCQ500W00_Utente_CANALE_BACKUP() As Boolean

        ' PULSANTE - BACKUP DELLE IMPOSTAZIONI
        For i As Integer = 0 To (RCQ500W00_Utenti_CANALE.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_CANALE(i)(7)

            For j As Integer = 0 To 7
                ReDim Preserve tmpRCQ500W00_Utenti_CANALE(i)(j)(31)

                Array.Clear(tmpRCQ500W00_Utenti_CANALE(i)(j), 0, 32)
                Array.Copy(RCQ500W00_Utenti_CANALE(i)(j), 0, tmpRCQ500W00_Utenti_CANALE(i)(j), 0, RCQ500W00_Utenti_CANALE(i)(j).Length)
            Next
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Restores every channel block from the tmp copies over the tmp array's length.
    ''' </summary>
    Public Function RCQ500W00_Utente_CANALE_RESTORE() As Boolean

        ' PULSANTE - RESTORE DELLE IMPOSTAZIONI

        For i As Integer = 0 To (tmpRCQ500W00_Utenti_CANALE.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_CANALE(i)(7)

            For j As Integer = 0 To 7
                ReDim Preserve RCQ500W00_Utenti_CANALE(i)(j)(31)

                Array.Clear(RCQ500W00_Utenti_CANALE(i)(j), 0, 32)
                Array.Copy(tmpRCQ500W00_Utenti_CANALE(i)(j), 0, RCQ500W00_Utenti_CANALE(i)(j), 0, tmpRCQ500W00_Utenti_CANALE(i)(j).Length)
            Next
        Next

        Return (True)
    End Function
    ' ************* LETTURA CONFIGURAZIONE LETTORE DI PROGRAMMAZIONE
    Public Function RCQ500W00_Utente_ASTRO_READ(ByVal Canale As Integer) As Boolean

        If Canale >= 4 Then Return (False) ' USCITA FUORI SCALA

        ' Each channel holds 366 day entries, indexes 0 to 365, of 8 bytes each. One request is
        ' made per day.
        ReDim Preserve RCQ500W00_Utenti_ASTRO(Canale)(365)

        For i As Integer = 0 To 365
            ReDim Preserve RCQ500W00_Utenti_ASTRO(Canale)(i)(8 - 1)
            Array.Clear(RCQ500W00_Utenti_ASTRO(Canale)(i), 0, 8)

            AFM_MEMORIA_Comando = 105
            AFM_MEMORIA_NumByte = 0

            ' Bytes 0-1 carry the day index, low byte first, and byte 2 the channel. For example,
            ' day 300 on channel 2 is sent as &H2C, &H01, &H02.
            AFM_MEMORIA_Address(0) = CByte(i And &HFF)
            AFM_MEMORIA_Address(1) = CByte((i >> 8) And &HFF)
            AFM_MEMORIA_Address(2) = CByte(Canale)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
                Return (False)
            End If

            ' Only the first 8 bytes of the 32-byte reply are kept.
            Array.Copy(ATM_MEMORIA_Buffer, 0, RCQ500W00_Utenti_ASTRO(Canale)(i), 0, 8)
        Next

        Return (True)
    End Function
    ''' <summary>
    ''' Adds 366 to the progress bar per channel, one per day, for 1464 units over 4 channels.
    ''' </summary>
    Public Function RCQ500W00_Utenti_ASTRO_READ(ByVal ProgressBar As Boolean) As Boolean

        For i As Integer = 0 To 3
            If RCQ500W00_Utente_ASTRO_READ(i) = False Then
                Return (False)
            End If

            If ProgressBar = True Then
                PROGRESSBAR_Controllo_AGGIORNA(366)
            End If
        Next

        Return (True)
    End Function
    ' ************* SCRITTURA CONFIGURAZIONE LETTORE DI PROGRAMMAZIONE
    Public Function RCQ500W00_Utente_ASTRO_WRITE(ByVal Canale As Integer) As Boolean

        If Canale >= 4 Then Return (False) ' USCITA FUORI SCALA
        ' Refuses to write when the channel's day table was never read or restored.
        If RCQ500W00_Utenti_ASTRO(Canale) Is Nothing Then Return (False) ' LE IMPOSTAZIONI NON SONO LOADATE

        For i As Integer = 0 To 365
            ' A missing day stops the write, but earlier days have already been sent.
            If RCQ500W00_Utenti_ASTRO(Canale)(i) Is Nothing Then Return (False)

            AFM_MEMORIA_Comando = 106
            AFM_MEMORIA_NumByte = 0

            AFM_MEMORIA_Address(0) = CByte(i And &HFF)
            AFM_MEMORIA_Address(1) = CByte((i >> 8) And &HFF)
            AFM_MEMORIA_Address(2) = CByte(Canale)
            AFM_MEMORIA_Address(3) = CByte(0)

            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            ' Only 8 bytes of payload are filled, and the rest of the 32-byte buffer stays zero.
            Array.Copy(RCQ500W00_Utenti_ASTRO(Canale)(i), 0, AFM_MEMORIA_Buffer, 0, 8)

            ' Each day is a separate transfer, so a failure leaves the device with the days before
            ' it already updated.
            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) <> True Then
                Return (False)
            End If
        Next

        Return (True)
    End Function
End Class
