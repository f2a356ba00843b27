' Erases and rewrites four ASTRO user tables on a device, reads 16-byte event records from its
' flash, snapshots and restores the ASTRO tables, and writes export files. Each device call first
' loads the shared AFM_MEMORIA command, count, address and buffer fields, then calls
' SERIALE_GEST_Protocol_AFM_ATM, and the reply is read from ATM_MEMORIA_Buffer. Exports need
' FileToDownload set first by one of the file selection functions. They build EXPORT.tmp in
' DirectoryLavoro as an 8-byte control block at offset 0, an 8-byte header at offset 8 and the
' data from offset 16, then copy it to the chosen path.
Imports System.IO
Imports System.Threading
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends command &amp;H63 once for each of blocks &amp;H81 to &amp;H84, then writes users 0 to
    ''' 3 one at a time and returns False at the first user that fails. The result of each &amp;H63
    ''' send is not checked. When ProgressBar is True the bar advances 366 steps per user written.
    ''' </summary>
    Public Function RCQ500W00_Utenti_ASTRO_WRITE(ByVal ProgressBar As Boolean) As Boolean
        For ScansioneNumBlocchi As Integer = &H81 To &H84
            AFM_MEMORIA_Comando = &H63
            AFM_MEMORIA_NumByte = 0
            ' The block number goes little-endian into the first two address bytes, so block &H81
            ' gives Address(0) = &H81 and Address(1) = 0, and the upper two bytes stay zero.
            AFM_MEMORIA_Address(0) = ScansioneNumBlocchi And &HFF
            AFM_MEMORIA_Address(1) = (ScansioneNumBlocchi >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            SERIALE_GEST_Protocol_AFM_ATM(3, &H64, False)
        Next
        For a As Integer = 0 To 3
            If (RCQ500W00_Utente_ASTRO_WRITE(a) = False) Then Return False
            If (ProgressBar) = True Then PROGRESSBAR_Controllo_AGGIORNA(366)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Copies every user table from RCQ500W00_Utenti_ASTRO into tmpRCQ500W00_Utenti_ASTRO, with 366
    ''' entries of 8 bytes per user. The outer tmp array must already have at least as many elements
    ''' as the source. Each source entry must be no longer than 8 bytes, or Array.Copy throws.
    ''' </summary>
    Public Function RCQ500W00_Utente_ASTRO_BACKUP() As Boolean
        For a As Integer = 0 To RCQ500W00_Utenti_ASTRO.Length - 1
            ReDim Preserve tmpRCQ500W00_Utenti_ASTRO(a)(365)
            For b As Integer = 0 To 365
                ReDim Preserve tmpRCQ500W00_Utenti_ASTRO(a)(b)(7)
                ' Zeroing before the copy means a shorter source entry leaves zeros in its tail,
                ' not bytes from an earlier snapshot.
                Array.Clear(tmpRCQ500W00_Utenti_ASTRO(a)(b), 0, 8)
                Array.Copy(RCQ500W00_Utenti_ASTRO(a)(b), 0, tmpRCQ500W00_Utenti_ASTRO(a)(b), 0, RCQ500W00_Utenti_ASTRO(a)(b).Length)
            Next
        Next
        Return True
    End Function
    ''' <summary>
    ''' Mirrors the backup in the other direction and loops over the length of the tmp array. So a
    ''' snapshot with more users than RCQ500W00_Utenti_ASTRO holds needs that many outer elements in
    ''' the target.
    ''' </summary>
    Public Function RCQ500W00_Utente_ASTRO_RESTORE() As Boolean
        For a As Integer = 0 To tmpRCQ500W00_Utenti_ASTRO.Length - 1
            ReDim Preserve RCQ500W00_Utenti_ASTRO(a)(365)
            For b As Integer = 0 To 365
                ReDim Preserve RCQ500W00_Utenti_ASTRO(a)(b)(7)
                Array.Clear(RCQ500W00_Utenti_ASTRO(a)(b), 0, 8)
                Array.Copy(tmpRCQ500W00_Utenti_ASTRO(a)(b), 0, RCQ500W00_Utenti_ASTRO(a)(b), 0, tmpRCQ500W00_Utenti_ASTRO(a)(b).Length)
            Next
        Next
        Return True
    End Function
    ''' <summary>
    ''' Reads Numero consecutive 16-byte event records, starting at index Evento, in one request,
    ''' and stores each one at RCQ500W00_Eventi_FLASH(Evento + a). If the transfer fails, the target
    ''' records stay allocated and zeroed and False is returned.
    ''' </summary>
    Public Function RCQ500W00_Evento_FLASH_READ(ByVal Evento As Integer, ByVal Numero As Byte) As Boolean
        ' The last index read, Evento + Numero - 1, must be below 86016. For example Evento =
        ' 86015 with Numero = 1 passes, while Numero = 2 is rejected.
        If (Evento - 1 + Numero) >= 86016 Then Return False
        For a As Integer = 0 To Numero - 1
            ReDim RCQ500W00_Eventi_FLASH(Evento + a)(15)
            Array.Clear(RCQ500W00_Eventi_FLASH(Evento + a), 0, 16)
        Next
        AFM_MEMORIA_Comando = &H64
        AFM_MEMORIA_NumByte = &H0
        ' The event index is sent as three little-endian bytes and the record count as the fourth.
        ' For example Evento = 300 (&H12C) gives &H2C, &H01, &H00. Because Numero is a Byte, one
        ' request holds at most 255 records.
        AFM_MEMORIA_Address(0) = (Evento) And &HFF
        AFM_MEMORIA_Address(1) = (Evento >> 8) And &HFF
        AFM_MEMORIA_Address(2) = (Evento >> 16) And &HFF
        AFM_MEMORIA_Address(3) = Numero
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
        If (SERIALE_GEST_Protocol_AFM_ATM(3, &H64, False) = False) Then Return False
        For a As Integer = 0 To Numero - 1
            ' Record a is taken from reply offset a * 16, so the reply buffer must hold at least
            ' Numero * 16 bytes.
            Array.Copy(ATM_MEMORIA_Buffer, (a << 4), RCQ500W00_Eventi_FLASH(Evento + a), 0, 16)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Reads events 0 to Eventi - 1 with one request per record and stops at the first failure.
    ''' Eventi of zero or less reads nothing and returns True.
    ''' </summary>
    Public Function RCQ500W00_Eventi_FLASH_READ(ByVal Eventi As Integer, ByVal ProgressBar As Boolean) As Boolean
        For e As Integer = 0 To Eventi - 1
            If RCQ500W00_Evento_FLASH_READ(e, 1) = False Then Return False
            If (ProgressBar) = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Asks a yes/no question, then shows a save dialog for a .crd file that opens in the Data
    ''' folder under DirectoryLavoro, creating that folder if needed. Only a NO answer aborts. An
    ''' empty file name, as left when the dialog is cancelled, returns False. On success the path is
    ''' stored in FileToDownload for the export functions.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_SelezionaFile_CRD() As Boolean
        MESSAGE_Testo = INTERFACE_CaricaStringa(232)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()
        If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Return False
        windowESPORTA.Title = INTERFACE_CaricaStringa(229)
        windowESPORTA.DefaultExt = "crd"
        windowESPORTA.Filter = "File Quanotix Export |*.crd"
        windowESPORTA.FileName = ""
        Dim DIR As String = DirectoryLavoro & "\Data"
        If (My.Computer.FileSystem.DirectoryExists(DIR) = False) Then My.Computer.FileSystem.CreateDirectory(DIR)
        windowESPORTA.InitialDirectory = DIR
        ' Flag 2 of ctrlSYSTEM is set only while the modal dialog is open and is cleared right
        ' after it closes.
        ctrlSYSTEM.Set(2, True)
        windowESPORTA.ShowDialog()
        ctrlSYSTEM.Set(2, False)
        If (windowESPORTA.FileName = "") Then Return False
        FileToDownload = windowESPORTA.FileName
        Return True
    End Function
    ''' <summary>
    ''' Same flow as the .crd selection, but with a .csv extension and filter.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_SelezionaFile_CSV() As Boolean
        MESSAGE_Testo = INTERFACE_CaricaStringa(232)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()
        If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Return False
        windowESPORTA.Title = INTERFACE_CaricaStringa(229)
        windowESPORTA.DefaultExt = "csv"
        windowESPORTA.Filter = "File CSV |*.csv"
        windowESPORTA.FileName = ""
        Dim DIR As String = DirectoryLavoro & "\Data"
        If (My.Computer.FileSystem.DirectoryExists(DIR) = False) Then My.Computer.FileSystem.CreateDirectory(DIR)
        windowESPORTA.InitialDirectory = DIR
        ctrlSYSTEM.Set(2, True)
        windowESPORTA.ShowDialog()
        ctrlSYSTEM.Set(2, False)
        If (windowESPORTA.FileName = "") Then Return False
        FileToDownload = windowESPORTA.FileName
        Return True
    End Function
    ''' <summary>
    ''' Exports the configuration, returning 0 on success and 1 on any exception. On failure the
    ''' writer is closed and EXPORT.tmp is deleted, so no partial file reaches FileToDownload.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_Configurazione(ByVal Progress As Boolean) As Integer
        Try
            If Progress = True Then PROGRESSBAR_Controllo_INIZIA(200)
            ' A writer left open by an earlier export is closed first, since its open handle would
            ' block the delete and recreate of EXPORT.tmp.
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close() : PC_Esporta_Stream.Close() : PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then File.Delete(DirectoryLavoro & "\EXPORT.tmp")
            PC_Esporta_Stream = File.Open(DirectoryLavoro & "\EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
            PC_Esporta_BinaryWriter = New BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = &H0
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            ' Zero placeholders for the control block and header reserve offsets 0 to 15, so the
            ' data lands at offset 16. Both blocks are overwritten once their checksums are known.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8) : PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8) : PC_Esporta_BinaryWriter.Flush()
            RCQ500W00_ParamCONFIG_READ(False)
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            RCQ500W00_FILE_Checksum_DATA = 0
            ' Only the low four bits of reply bytes 2 to 4 are kept. The checksum still adds up
            ' all 1024 bytes, but only the first three can be nonzero, so it is at most 45.
            RCQ500W00_FILE_Buffer_DATA(0) = ATM_MEMORIA_Buffer(2) And 15
            RCQ500W00_FILE_Buffer_DATA(1) = ATM_MEMORIA_Buffer(3) And 15
            RCQ500W00_FILE_Buffer_DATA(2) = ATM_MEMORIA_Buffer(4) And 15
            For a As Integer = 0 To 1023 : RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(a) : Next
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 1024) : PC_Esporta_BinaryWriter.Flush()
            Thread.Sleep(10) : PROGRESSBAR_Controllo_AGGIORNA(1)
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            RCQ500W00_FILE_Checksum_HEAD = 0
            RCQ500W00_FILE_Buffer_HEAD(0) = &H31
            RCQ500W00_FILE_Buffer_HEAD(1) = &H46
            RCQ500W00_FILE_Buffer_HEAD(2) = &H31
            RCQ500W00_FILE_Buffer_HEAD(3) = &H41
            RCQ500W00_FILE_Buffer_HEAD(4) = 1 : RCQ500W00_FILE_Buffer_HEAD(5) = 0
            RCQ500W00_FILE_Buffer_HEAD(6) = 1 : RCQ500W00_FILE_Buffer_HEAD(7) = 0
            ' The header checksum is the byte sum of the plain header, taken before encryption: 49
            ' + 70 + 49 + 65 + 1 + 0 + 1 + 0 = 235. The data block itself is written unencrypted.
            For a As Integer = 0 To 7 : RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(a) : Next
            XTEA_Crypt(RCQ500W00_FILE_Buffer_HEAD, 67)
            PC_Esporta_BinaryWriter.BaseStream.Position = 8 : PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8) : PC_Esporta_BinaryWriter.Flush()
            Thread.Sleep(10) : PROGRESSBAR_Controllo_AGGIORNA(1)
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            ' The control block holds the header checksum little-endian in bytes 0 to 3 and the
            ' data checksum in bytes 4 to 7. It is then encrypted like the header and written back
            ' over offset 0.
            RCQ500W00_FILE_Buffer_CTRL(0) = RCQ500W00_FILE_Checksum_HEAD And 255
            RCQ500W00_FILE_Buffer_CTRL(1) = (RCQ500W00_FILE_Checksum_HEAD >> 8) And 255
            RCQ500W00_FILE_Buffer_CTRL(2) = (RCQ500W00_FILE_Checksum_HEAD >> 16) And 255
            RCQ500W00_FILE_Buffer_CTRL(3) = (RCQ500W00_FILE_Checksum_HEAD >> 24) And 255
            RCQ500W00_FILE_Buffer_CTRL(4) = RCQ500W00_FILE_Checksum_DATA And 255
            RCQ500W00_FILE_Buffer_CTRL(5) = (RCQ500W00_FILE_Checksum_DATA >> 8) And 255
            RCQ500W00_FILE_Buffer_CTRL(6) = (RCQ500W00_FILE_Checksum_DATA >> 16) And 255
            RCQ500W00_FILE_Buffer_CTRL(7) = (RCQ500W00_FILE_Checksum_DATA >> 24) And 255
            XTEA_Crypt(RCQ500W00_FILE_Buffer_CTRL, 67)
            PC_Esporta_BinaryWriter.BaseStream.Position = &H0 : PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8) : PC_Esporta_BinaryWriter.Flush()
            Thread.Sleep(10) : PROGRESSBAR_Controllo_AGGIORNA(1)
            ' Three progress steps have already run, so these 197 more bring the total to the 200
            ' the bar was started with.
            For a As Integer = 3 To 199 : Thread.Sleep(10) : PROGRESSBAR_Controllo_AGGIORNA(1) : Next
            '##############################################################################################################################################################
            '##############################################################################################################################################################
            '##############################################################################################################################################################
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                ' The writer must be closed before the copy, so that all bytes are on disk and the
                ' temporary file is released. The copy then overwrites FileToDownload, and the
                ' temporary file is deleted.
                PC_Esporta_BinaryWriter.Close() : PC_Esporta_Stream.Close() : PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then File.Copy(DirectoryLavoro & "\EXPORT.tmp", FileToDownload, True) : File.Delete(DirectoryLavoro & "\EXPORT.tmp")
            PROGRESSBAR_Controllo_FINISCI()
            Return 0
        Catch ex As Exception
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close() : PC_Esporta_Stream.Close() : PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then File.Delete(DirectoryLavoro & "\EXPORT.tmp")
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Exports the S500 codes with the same control, header and data layout as the configuration
    ''' export, and the same 0 or 1 return and cleanup. The data is 1000 records of 8 bytes from
    ''' RCQ500W00_Utenti_S500, then 1000 records of 16 bytes from RCQ500W00_Utenti_INFO_S500. Every
    ''' entry must hold at least that many bytes.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_CRD_CodiciS500(ByVal Progress As Boolean) As Integer
        Try
            ' One progress step is taken for each of the 2000 records written.
            If Progress = True Then PROGRESSBAR_Controllo_INIZIA(1000 * 2)
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close() : PC_Esporta_Stream.Close() : PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then File.Delete(DirectoryLavoro & "\EXPORT.tmp")
            PC_Esporta_Stream = File.Open(DirectoryLavoro & "\EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
            PC_Esporta_BinaryWriter = New BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            RCQ500W00_FILE_Checksum_DATA = 0
            'SCRITTURA CODICI S500
            For UTEMP As Integer = 0 To 999
                Array.Copy(RCQ500W00_Utenti_S500(UTEMP), 0, RCQ500W00_FILE_Buffer_DATA, 0, 8)
                ' The data checksum adds every byte exactly as written, code records first and
                ' then info records, in the same running total.
                For a As Integer = 0 To 7 : RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(a) : Next
                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 8) : PC_Esporta_BinaryWriter.Flush()
                Thread.Sleep(2)
                PROGRESSBAR_Controllo_AGGIORNA(1)
            Next
            'SCRITTURA INFO CODICI S500
            For UTEMP As Integer = 0 To 999
                Array.Copy(RCQ500W00_Utenti_INFO_S500(UTEMP), 0, RCQ500W00_FILE_Buffer_DATA, 0, 16)
                For a As Integer = 0 To 15 : RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(a) : Next
                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 16) : PC_Esporta_BinaryWriter.Flush()
                Thread.Sleep(2)
                PROGRESSBAR_Controllo_AGGIORNA(1)
            Next
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            ' The buffer was cleared just before, so these 576 bytes are zeros and leave the
            ' checksum unchanged. Data size becomes 8000 + 16000 + 576 = 24576 bytes, and the file
            ' is 24592 bytes.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 576) : PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            RCQ500W00_FILE_Checksum_HEAD = 0
            RCQ500W00_FILE_Buffer_HEAD(0) = &H32
            RCQ500W00_FILE_Buffer_HEAD(1) = &H46
            RCQ500W00_FILE_Buffer_HEAD(2) = &H31
            RCQ500W00_FILE_Buffer_HEAD(3) = &H42
            RCQ500W00_FILE_Buffer_HEAD(4) = 1 : RCQ500W00_FILE_Buffer_HEAD(5) = 0
            ' In both exports shown, header byte 6 equals the data size in 1024-byte units: 1 for
            ' the 1024-byte configuration and 24 for the 24576 bytes here.
            RCQ500W00_FILE_Buffer_HEAD(6) = 24 : RCQ500W00_FILE_Buffer_HEAD(7) = 0
            For a As Integer = 0 To 7 : RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(a) : Next
            XTEA_Crypt(RCQ500W00_FILE_Buffer_HEAD, 67)
            PC_Esporta_BinaryWriter.BaseStream.Position = 8 : PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8) : PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            RCQ500W00_FILE_Buffer_CTRL(0) = RCQ500W00_FILE_Checksum_HEAD And 255
            RCQ500W00_FILE_Buffer_CTRL(1) = (RCQ500W00_FILE_Checksum_HEAD >> 8) And 255
            RCQ500W00_FILE_Buffer_CTRL(2) = (RCQ500W00_FILE_Checksum_HEAD >> 16) And 255
            RCQ500W00_FILE_Buffer_CTRL(3) = (RCQ500W00_FILE_Checksum_HEAD >> 24) And 255
            RCQ500W00_FILE_Buffer_CTRL(4) = RCQ500W00_FILE_Checksum_DATA And 255
            RCQ500W00_FILE_Buffer_CTRL(5) = (RCQ500W00_FILE_Checksum_DATA >> 8) And 255
            RCQ500W00_FILE_Buffer_CTRL(6) = (RCQ500W00_FILE_Checksum_DATA >> 16) And 255
            RCQ500W00_FILE_Buffer_CTRL(7) = (RCQ500W00_FILE_Checksum_DATA >> 24) And 255
            XTEA_Crypt(RCQ500W00_FILE_Buffer_CTRL, 67)
            PC_Esporta_BinaryWriter.BaseStream.Position = &H0 : PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8) : PC_Esporta_BinaryWriter.Flush()
            ' As in the configuration export, the writer is closed before EXPORT.tmp is copied
            ' over FileToDownload and then deleted.
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close() : PC_Esporta_Stream.Close() : PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then File.Copy(DirectoryLavoro & "\EXPORT.tmp", FileToDownload, True) : File.Delete(DirectoryLavoro & "\EXPORT.tmp")
            PROGRESSBAR_Controllo_FINISCI()
            Return 0
        Catch ex As Exception
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close() : PC_Esporta_Stream.Close() : PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then File.Delete(DirectoryLavoro & "\EXPORT.tmp")
            Return 1
        End Try
    End Function
End Class
