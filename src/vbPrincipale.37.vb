Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns 0 on success, 1 on an unexpected error, 2 if the file is missing, 3 on a wrong
    ''' length, 4 on a checksum mismatch, 5 for the wrong customer, 6 for the wrong protocol and 7
    ''' for the wrong code type. Progress only starts the bar; the update and finish calls run
    ''' either way.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_ProgrammazioneCANALE(Progress As Boolean) As Integer

        Try
            If Progress = True Then Call PROGRESSBAR_Controllo_INIZIA(1468)

            ' This releases a reader still open from an earlier call before the shared stream
            ' fields are reused.
            If PC_Importa_BinaryReader IsNot Nothing Then
                Call PC_Importa_BinaryReader.Close()
                PC_Importa_BinaryReader = Nothing
                Call PC_Importa_Stream.Close()
            End If

            If Not System.IO.File.Exists(FileToUpload) Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 2 '-- File non trovato
                Exit Function
            End If

            ' The file is read from a copy in the working folder, so the source file is not held
            ' open. The copy overwrites any IMPORT.tmp left from an earlier import.
            Call System.IO.File.Copy(FileToUpload, DirectoryLavoro & "\IMPORT.tmp", True)
            FileToUpload = DirectoryLavoro & "\IMPORT.tmp"

            PC_Importa_Stream = System.IO.File.Open(FileToUpload, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PC_Importa_BinaryReader = New System.IO.BinaryReader(PC_Importa_Stream)

            '-- Verifica lunghezza minima file
            If PC_Importa_BinaryReader.BaseStream.Length < 16 Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 3 '-- File non compatibile
                Exit Function
            End If

            '-- Leggi il blocco di controllo
            PC_Importa_BinaryReader.BaseStream.Position = 0
            RCQ500W00_FILE_Buffer_CTRL = PC_Importa_BinaryReader.ReadBytes(8)

            Call XTEA_Decrypt(RCQ500W00_FILE_Buffer_CTRL, 67)

            RCQ500W00_FILE_Control_CHECK_HEAD = 0
            ' The decrypted control block holds two 32-bit values, low byte first. Bytes 0 to 3
            ' are the header checksum and bytes 4 to 7 are the data checksum.
            RCQ500W00_FILE_Control_CHECK_HEAD = RCQ500W00_FILE_Control_CHECK_HEAD Or CUInt(RCQ500W00_FILE_Buffer_CTRL(0))
            RCQ500W00_FILE_Control_CHECK_HEAD = RCQ500W00_FILE_Control_CHECK_HEAD Or (CUInt(RCQ500W00_FILE_Buffer_CTRL(1)) << 8)
            RCQ500W00_FILE_Control_CHECK_HEAD = RCQ500W00_FILE_Control_CHECK_HEAD Or (CUInt(RCQ500W00_FILE_Buffer_CTRL(2)) << 16)
            RCQ500W00_FILE_Control_CHECK_HEAD = RCQ500W00_FILE_Control_CHECK_HEAD Or (CUInt(RCQ500W00_FILE_Buffer_CTRL(3)) << 24)

            RCQ500W00_FILE_Control_CHECK_DATA = 0
            RCQ500W00_FILE_Control_CHECK_DATA = RCQ500W00_FILE_Control_CHECK_DATA Or CUInt(RCQ500W00_FILE_Buffer_CTRL(4))
            RCQ500W00_FILE_Control_CHECK_DATA = RCQ500W00_FILE_Control_CHECK_DATA Or (CUInt(RCQ500W00_FILE_Buffer_CTRL(5)) << 8)
            RCQ500W00_FILE_Control_CHECK_DATA = RCQ500W00_FILE_Control_CHECK_DATA Or (CUInt(RCQ500W00_FILE_Buffer_CTRL(6)) << 16)
            RCQ500W00_FILE_Control_CHECK_DATA = RCQ500W00_FILE_Control_CHECK_DATA Or (CUInt(RCQ500W00_FILE_Buffer_CTRL(7)) << 24)

            '-- Leggi il blocco di header
            PC_Importa_BinaryReader.BaseStream.Position = 8
            RCQ500W00_FILE_Buffer_HEAD = PC_Importa_BinaryReader.ReadBytes(8)

            Call XTEA_Decrypt(RCQ500W00_FILE_Buffer_HEAD, 67)

            RCQ500W00_FILE_Checksum_HEAD = 0

            ' The header checksum is the plain sum of all 8 decrypted header bytes, including the
            ' two size bytes.
            For i As Integer = 0 To 7
                RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(i)
            Next

            '-- Verifica il checksum dell'header
            If RCQ500W00_FILE_Checksum_HEAD <> RCQ500W00_FILE_Control_CHECK_HEAD Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 4 '-- Errore di integrità
                Exit Function
            End If

            '-- Verifichiamo il codice del CLIENTE
            If RCQ500W00_FILE_Buffer_HEAD(0) <> Asc("5") Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 5 '-- File non compatibile
                Exit Function
            End If

            ' The customer code takes two bytes and both must match.
            If RCQ500W00_FILE_Buffer_HEAD(1) <> Asc("F") Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 5 '-- File non compatibile
                Exit Function
            End If

            '-- Verifichiamo il codice del PROTOCOLLO
            If RCQ500W00_FILE_Buffer_HEAD(2) <> Asc("1") Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 6 '-- File non compatibile
                Exit Function
            End If

            If RCQ500W00_FILE_Buffer_HEAD(3) <> Asc("E") Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 6 '-- File non compatibile
                Exit Function
            End If

            '-- Verifichiamo il tipo di CODICE
            If RCQ500W00_FILE_Buffer_HEAD(4) <> 1 Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 7 '-- File non compatibile
                Exit Function
            End If

            If RCQ500W00_FILE_Buffer_HEAD(5) <> 0 Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 7 '-- File non compatibile
                Exit Function
            End If

            '-- Determina la lunghezza del DATA BLOCK
            RCQ500W00_FILE_Header_SIZE = 0
            ' Bytes 6 and 7 give the data block count, low byte first. The file must then be
            ' exactly count*1024+16 bytes long. For example, 13 blocks give 13312+16 = 13328
            ' bytes.
            RCQ500W00_FILE_Header_SIZE = RCQ500W00_FILE_Header_SIZE Or CUShort(RCQ500W00_FILE_Buffer_HEAD(6))
            RCQ500W00_FILE_Header_SIZE = RCQ500W00_FILE_Header_SIZE Or (CUShort(RCQ500W00_FILE_Buffer_HEAD(7)) << 8)

            '-- Verifica la lunghezza totale del file
            If PC_Importa_BinaryReader.BaseStream.Length <> RCQ500W00_FILE_Header_SIZE * 1024 + 16 Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 3 '-- File non compatibile
                Exit Function
            End If

            '-- Verifica checksum DATA
            PC_Importa_BinaryReader.BaseStream.Position = 16

            RCQ500W00_FILE_Checksum_DATA = 0

            ' The data checksum adds up every byte of every 1024-byte block as stored, without
            ' decrypting them. Only the two 8-byte header blocks are decrypted.
            For i As Integer = 0 To RCQ500W00_FILE_Header_SIZE - 1

                PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_FILE_Buffer_DATA, 0, 1024)

                For k As Integer = 0 To 1023
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(k)
                Next

            Next

            '-- Verifica il checksum del data block
            If RCQ500W00_FILE_Checksum_DATA <> RCQ500W00_FILE_Control_CHECK_DATA Then
                RCQ500W00_IMPORTA_ProgrammazioneCANALE = 4 '-- Errore di integrità
                Exit Function
            End If

            Call Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            PC_Importa_BinaryReader.BaseStream.Position = 16

            ' The first 1024 data bytes are 4 channels of 256 bytes. Each channel is split into
            ' eight 32-byte user records.
            For i As Integer = 0 To 3

                PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_FILE_Buffer_DATA, 0, 256)

                For m As Integer = 0 To 7

                    Array.Copy(RCQ500W00_FILE_Buffer_DATA, m * 32, RCQ500W00_Utenti_CANALE(i)(m), 0, 32)

                Next

                Call Threading.Thread.Sleep(1)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            ' Then come 4 channels of 366 daily entries of 8 bytes each, which is 11712 bytes. The
            ' 4 user steps plus the 1464 daily steps make the 1468 progress steps set at the
            ' start.
            For i As Integer = 0 To 3
                For m As Integer = 0 To 365
                    PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_FILE_Buffer_DATA, 0, 8)
                    Array.Copy(RCQ500W00_FILE_Buffer_DATA, 0, RCQ500W00_Utenti_ASTRO(i)(m), 0, 8)
                    Call Threading.Thread.Sleep(1)
                    Call PROGRESSBAR_Controllo_AGGIORNA(1)
                Next
            Next

            If PC_Importa_BinaryReader IsNot Nothing Then
                Call PC_Importa_BinaryReader.Close()
                Call PC_Importa_Stream.Close()
                Call PC_Importa_Stream.Dispose()
                PC_Importa_BinaryReader = Nothing
            End If

            If System.IO.File.Exists(DirectoryLavoro & "\IMPORT.tmp") Then
                Call System.IO.File.Delete(DirectoryLavoro & "\IMPORT.tmp")
            End If

            Call PROGRESSBAR_Controllo_FINISCI()

            RCQ500W00_IMPORTA_ProgrammazioneCANALE = 0

        Catch ex As Exception

            ' On any exception the copy is closed and deleted before returning 1.
            If PC_Importa_BinaryReader IsNot Nothing Then
                Call PC_Importa_BinaryReader.Close()
                Call PC_Importa_Stream.Close()
                Call PC_Importa_Stream.Dispose()
                PC_Importa_BinaryReader = Nothing
            End If

            If System.IO.File.Exists(DirectoryLavoro & "\IMPORT.tmp") Then
                Call System.IO.File.Delete(DirectoryLavoro & "\IMPORT.tmp")
            End If

            RCQ500W00_IMPORTA_ProgrammazioneCANALE = 1 '-- Errore inatteso

        End Try

    End Function

    ''' <summary>
    ''' Same return codes as RCQ500W00_IMPORTA_ProgrammazioneCANALE. Only after every check has
    ''' passed is the configuration read from the interface, bytes 2 (protocol), 3 (functions) and 4
    ''' (mode) patched with the low nibbles from the file and written back, and the serial module
    ''' restarted as after a protocol or mode change. There is no later apply step.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_Configurazione(Progress As Boolean) As Integer

        Try
            If Progress = True Then Call PROGRESSBAR_Controllo_INIZIA(3)

            Dim ESITO As Integer = RCQ500W00_IMPORTA_VerificaFile(RCQ500W00_FILE_HEAD_TYPE_CONFIG, VERS_FILE_TYPE_CONFIG)
            If ESITO <> 0 Then Return ESITO

            '-- Il DATA BLOCK porta i nibble bassi dei byte 2, 3 e 4 della configurazione
            Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_FILE_Buffer_DATA, 0, 3)
            Call PROGRESSBAR_Controllo_AGGIORNA(1)

            '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
            If RCQ500W00_ParamCONFIG_READ(False) = False Then Return 1 '-- Errore inatteso
            Call PROGRESSBAR_Controllo_AGGIORNA(1)

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' The export keeps only the low nibble of each byte, so the upper nibble stays as the
            ' interface holds it.
            For i As Integer = 0 To 2
                AFM_MEMORIA_Buffer(2 + i) = (AFM_MEMORIA_Buffer(2 + i) And &HF0) Or (RCQ500W00_FILE_Buffer_DATA(i) And &HF)
            Next

            '----- Aggiornamento Configurazione -----
            If RCQ500W00_ParamCONFIG_SAVE(False) = False Then Return 1 '-- Errore inatteso
            Call RCQ500W00_SendCommand(&H5F, &HA2, 0, 100)

            Call PROGRESSBAR_Controllo_FINISCI()

            Return 0

        Catch ex As Exception
            Return 1 '-- Errore inatteso
        Finally
            Call RCQ500W00_IMPORTA_ChiudiFile()
        End Try

    End Function

    ''' <summary>
    ''' Same return codes as RCQ500W00_IMPORTA_ProgrammazioneCANALE. Fills the 1000 S500 codes
    ''' (8 bytes each) and then their 1000 descriptions (16 bytes each) in memory only; APPLY
    ''' writes them to the interface and CANCEL restores the backup taken by the caller.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_CodiciS500(Progress As Boolean) As Integer

        Try
            If Progress = True Then Call PROGRESSBAR_Controllo_INIZIA(1000 * 2)

            Dim ESITO As Integer = RCQ500W00_IMPORTA_VerificaFile(RCQ500W00_FILE_HEAD_TYPE_S500, VERS_FILE_TYPE_S500)
            If ESITO <> 0 Then Return ESITO

            '-- CODICI S500
            For i As Integer = 0 To 999
                Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_S500(i), 0, 8)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '-- INFO CODICI S500
            For i As Integer = 0 To 999
                Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_INFO_S500(i), 0, 16)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            Call PROGRESSBAR_Controllo_FINISCI()

            Return 0

        Catch ex As Exception
            Return 1 '-- Errore inatteso
        Finally
            Call RCQ500W00_IMPORTA_ChiudiFile()
        End Try

    End Function

    ''' <summary>
    ''' Same return codes as RCQ500W00_IMPORTA_ProgrammazioneCANALE. Fills the 1000 DKS keys
    ''' (8 bytes each), their 1000 descriptions (16 bytes each) and the 6 service codes (4 bytes
    ''' each) in memory only, then shows the imported service codes in section 01.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_UtentiDKS(Progress As Boolean) As Integer

        Try
            If Progress = True Then Call PROGRESSBAR_Controllo_INIZIA(2006)

            Dim ESITO As Integer = RCQ500W00_IMPORTA_VerificaFile(RCQ500W00_FILE_HEAD_TYPE_DKS, VERS_FILE_TYPE_DKS)
            If ESITO <> 0 Then Return ESITO

            '-- UTENTI_DKS_CHIAVE
            For i As Integer = 0 To 999
                Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_DKS(i), 0, 8)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '-- UTENTI_DKS_EXT
            For i As Integer = 0 To 999
                Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_INFO_DKS(i), 0, 16)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '-- UTENTI_DKS_SERVICE
            For i As Integer = 0 To 5
                Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_DKS_SERVICE(i), 0, 4)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            ' The caller does not reload the service code boxes. The flag keeps their TextChanged
            ' from storing the shown text back over the imported codes.
            ctrlSYSTEM.Set(5, True)
            Call INTERFACE_Caricamento_SUBMENU_03_01_SECT_01()
            ctrlSYSTEM.Set(5, False)

            Call PROGRESSBAR_Controllo_FINISCI()

            Return 0

        Catch ex As Exception
            Return 1 '-- Errore inatteso
        Finally
            Call RCQ500W00_IMPORTA_ChiudiFile()
        End Try

    End Function

    ''' <summary>
    ''' Same return codes as RCQ500W00_IMPORTA_ProgrammazioneCANALE. Fills the 2000 user
    ''' programmes (8 records of 32 bytes each) and then their 2000 four-byte records in memory
    ''' only; APPLY writes them to the interface and CANCEL restores the backup taken by the caller.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_ProgrammazioneUTENTE(Progress As Boolean) As Integer

        Try
            If Progress = True Then Call PROGRESSBAR_Controllo_INIZIA(2000 + 2000)

            Dim ESITO As Integer = RCQ500W00_IMPORTA_VerificaFile(RCQ500W00_FILE_HEAD_TYPE_UTENTE, VERS_FILE_TYPE_UTENTE)
            If ESITO <> 0 Then Return ESITO

            '-- PROGRAMMAZIONE UTENTI: 8 record da 32 byte per utente
            For i As Integer = 0 To FLASH_PROG_UTE_MAX - 1
                For m As Integer = 0 To 7
                    Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_UTENTE(i)(m), 0, 32)
                Next
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '-- QUANOTIX: 4 byte per utente
            For i As Integer = 0 To FLASH_PROG_UTE_MAX - 1
                Call PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_Utenti_QUANOTIX(i), 0, 4)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            Call PROGRESSBAR_Controllo_FINISCI()

            Return 0

        Catch ex As Exception
            Return 1 '-- Errore inatteso
        Finally
            Call RCQ500W00_IMPORTA_ChiudiFile()
        End Try

    End Function

    ''' <summary>
    ''' The checks of RCQ500W00_IMPORTA_ProgrammazioneCANALE, in the same order and with the same
    ''' codes, for the file kind given by its TYPE and VERS header words. Returns 0 with the
    ''' reader open on the copy at offset 16, the start of the data block. Exceptions go to the
    ''' caller, which returns 1 for them.
    ''' </summary>
    Private Function RCQ500W00_IMPORTA_VerificaFile(Tipo As UInt16, Versione As UInt16) As Integer

        Call RCQ500W00_IMPORTA_ChiudiFile()

        If Not System.IO.File.Exists(FileToUpload) Then Return 2 '-- File non trovato

        Call System.IO.File.Copy(FileToUpload, DirectoryLavoro & "\IMPORT.tmp", True)
        FileToUpload = DirectoryLavoro & "\IMPORT.tmp"

        PC_Importa_Stream = System.IO.File.Open(FileToUpload, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PC_Importa_BinaryReader = New System.IO.BinaryReader(PC_Importa_Stream)

        '-- Verifica lunghezza minima file
        If PC_Importa_BinaryReader.BaseStream.Length < 16 Then Return 3 '-- File non compatibile

        '-- Leggi il blocco di controllo
        PC_Importa_BinaryReader.BaseStream.Position = 0
        RCQ500W00_FILE_Buffer_CTRL = PC_Importa_BinaryReader.ReadBytes(8)
        Call XTEA_Decrypt(RCQ500W00_FILE_Buffer_CTRL, 67)
        RCQ500W00_FILE_Control_CHECK_HEAD = BitConverter.ToUInt32(RCQ500W00_FILE_Buffer_CTRL, 0)
        RCQ500W00_FILE_Control_CHECK_DATA = BitConverter.ToUInt32(RCQ500W00_FILE_Buffer_CTRL, 4)

        '-- Leggi il blocco di header
        RCQ500W00_FILE_Buffer_HEAD = PC_Importa_BinaryReader.ReadBytes(8)
        Call XTEA_Decrypt(RCQ500W00_FILE_Buffer_HEAD, 67)
        RCQ500W00_FILE_Checksum_HEAD = 0
        For i As Integer = 0 To 7
            RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(i)
        Next

        '-- Verifica il checksum dell'header
        If RCQ500W00_FILE_Checksum_HEAD <> RCQ500W00_FILE_Control_CHECK_HEAD Then Return 4 '-- Errore di integrità

        '-- Verifichiamo il codice del CLIENTE
        If BitConverter.ToUInt16(RCQ500W00_FILE_Buffer_HEAD, RCQ500W00_FILE_OFF_AREA_HEAD_TYPE) <> Tipo Then Return 5 '-- File non compatibile

        '-- Verifichiamo il codice del PROTOCOLLO
        If BitConverter.ToUInt16(RCQ500W00_FILE_Buffer_HEAD, RCQ500W00_FILE_OFF_AREA_HEAD_VERS) <> Versione Then Return 6 '-- File non compatibile

        '-- Verifichiamo il tipo di CODICE
        If BitConverter.ToUInt16(RCQ500W00_FILE_Buffer_HEAD, RCQ500W00_FILE_OFF_AREA_HEAD_PCOD) <> RCQ500W00_FILE_HEAD_PCODE Then Return 7 '-- File non compatibile

        '-- Verifica la lunghezza totale del file
        RCQ500W00_FILE_Header_SIZE = BitConverter.ToUInt16(RCQ500W00_FILE_Buffer_HEAD, RCQ500W00_FILE_OFF_AREA_HEAD_SIZE)
        If PC_Importa_BinaryReader.BaseStream.Length <> RCQ500W00_FILE_Header_SIZE * 1024 + 16 Then Return 3 '-- File non compatibile

        '-- Verifica checksum DATA
        RCQ500W00_FILE_Checksum_DATA = 0
        For i As Integer = 0 To RCQ500W00_FILE_Header_SIZE - 1
            PC_Importa_BinaryReader.BaseStream.Read(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            For k As Integer = 0 To 1023
                RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(k)
            Next
        Next
        If RCQ500W00_FILE_Checksum_DATA <> RCQ500W00_FILE_Control_CHECK_DATA Then Return 4 '-- Errore di integrità

        PC_Importa_BinaryReader.BaseStream.Position = 16

        Return 0

    End Function

    ''' <summary>
    ''' Closes the reader and deletes IMPORT.tmp, whatever the outcome of the import.
    ''' </summary>
    Private Sub RCQ500W00_IMPORTA_ChiudiFile()

        If PC_Importa_BinaryReader IsNot Nothing Then
            Call PC_Importa_BinaryReader.Close()
            Call PC_Importa_Stream.Close()
            Call PC_Importa_Stream.Dispose()
            PC_Importa_BinaryReader = Nothing
        End If

        If System.IO.File.Exists(DirectoryLavoro & "\IMPORT.tmp") Then
            Call System.IO.File.Delete(DirectoryLavoro & "\IMPORT.tmp")
        End If

    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
