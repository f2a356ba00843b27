' Exports the user table and the channel/astro table to encrypted binary files, exports the event
' list view as comma-separated text, and runs the message boxes and the file picker around export
' and import. Each export writes to EXPORT.tmp in DirectoryLavoro through the shared
' PC_Esporta_Stream and PC_Esporta_BinaryWriter pair, then copies that file to FileToDownload or
' appends it there, and deletes the temp file. The binary exports write zero placeholders for two
' 8-byte slots, stream the records while summing their bytes, and then seek back to fill the slots
' with a header and a checksum block, each passed through XTEA_Crypt. FileToDownload must be set
' before an export, and import selection leaves its choice in FileToUpload. The export functions
' return 0 on success and 1 on failure, which is the code the Esito dialogs expect.
Imports System.IO
Imports System.Threading
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region "FILE DI SCAMBIO DATI (EXPORT/IMPORT)"

#Region "User Description"
    ''' <summary>
    ''' Writes the user export in this layout: an 8-byte control block, an 8-byte header, 2000 user
    ''' records of 256 bytes, 2000 four-byte entries from RCQ500W00_Utenti_QUANOTIX, then 192 zero
    ''' bytes, which is 520,208 bytes in all. Returns 0 once the file is copied to FileToDownload
    ''' and 1 on any exception. When Progress is False no bar is started, but the AGGIORNA and
    ''' FINISCI calls still run.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_ProgrammazioneUTENTE(Progress As Boolean) As Integer
        Dim INDEX_A As Integer

        Try
            ' 4000 steps, one AGGIORNA call for each record in each of the two loops.
            If Progress Then Call PROGRESSBAR_Controllo_INIZIA(2000 + 2000)
            ' A writer left open by an earlier export is closed first, so the temp file can be
            ' deleted and recreated. Every export here reuses these shared fields.
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            PC_Esporta_Stream = System.IO.File.Open(DirectoryLavoro + "\EXPORT.tmp", System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Write)
            PC_Esporta_BinaryWriter = New System.IO.BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            '
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            ' Zero placeholders for the control block (offset 0) and the header (offset 8), so the
            ' data records start at offset 16. Both slots are overwritten at the end, once the
            ' checksums are known.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            '
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            ' Checksum_DATA is a plain running sum of bytes over both record loops, excluding the
            ' trailing padding. It can reach at most 512,000×255 + 8,000×255 = 132,600,000, which
            ' fits in the four CTRL bytes it is packed into.
            RCQ500W00_FILE_Checksum_DATA = 0
            For INDEX = 0 To 1999
                For INDEX_A = 0 To 7
                    ' The eight 32-byte rows of each user fill buffer bytes 0 to 255 back to back
                    ' (row 3 lands at offset 96). The whole 256-byte slice is overwritten on every
                    ' pass, so no clearing is needed between records.
                    Array.Copy(RCQ500W00_Utenti_UTENTE(INDEX)(INDEX_A), 0, RCQ500W00_FILE_Buffer_DATA, INDEX_A * 32, 32)
                Next
                For INDEX_A = 0 To 255
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(INDEX_A)
                Next
                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 256)
                PC_Esporta_BinaryWriter.Flush()
                ' Sleep(1) blocks the calling thread at least a millisecond per record, so this
                ' loop and the next one add at least four seconds.
                System.Threading.Thread.Sleep(1)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next
            '
            For INDEX = 0 To 1999
                ' Only the first 4 bytes of the buffer are refreshed here. The bytes after them
                ' still hold the last user record, but they are neither summed nor written.
                Array.Copy(RCQ500W00_Utenti_QUANOTIX(INDEX), 0, RCQ500W00_FILE_Buffer_DATA, 0, 4)
                For INDEX_A = 0 To 3
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(INDEX_A)
                Next
                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 4)
                PC_Esporta_BinaryWriter.Flush()
                System.Threading.Thread.Sleep(1)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next
            '
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            ' The buffer was just cleared, so these 192 padding bytes are zero whatever was left
            ' in it. They are written after the checksum loops and never count toward the data
            ' sum.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 192)
            PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            ' The header sum is taken over the plain header bytes before XTEA_Crypt runs:
            ' 0x34+0x46+0x31+0x44+0x01+0x00+0xFC+0x01 = 493 (0x1ED).
            RCQ500W00_FILE_Checksum_HEAD = 0
            RCQ500W00_FILE_Buffer_HEAD(0) = &H34 ' 4
            RCQ500W00_FILE_Buffer_HEAD(1) = &H46 ' F
            RCQ500W00_FILE_Buffer_HEAD(2) = &H31 ' 1
            RCQ500W00_FILE_Buffer_HEAD(3) = &H44 ' D
            RCQ500W00_FILE_Buffer_HEAD(4) = &H1 ' 0x01
            RCQ500W00_FILE_Buffer_HEAD(5) = &H0 ' 0x00
            RCQ500W00_FILE_Buffer_HEAD(6) = &HFC ' 0xFC
            RCQ500W00_FILE_Buffer_HEAD(7) = &H1 ' 0x01
            For INDEX = 0 To 7
                RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(INDEX)
            Next
            ' The same array is written next, so whatever XTEA_Crypt does to it in place is what
            ' reaches the file. Both 8-byte blocks go through it with the same argument, 67.
            Call XTEA_Crypt(RCQ500W00_FILE_Buffer_HEAD, 67)
            ' Overwrites the zero placeholder at offset 8 in place, so the file length does not
            ' change.
            PC_Esporta_BinaryWriter.BaseStream.Position = 8 ' Start record 2
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()

            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            '
            RCQ500W00_FILE_Buffer_CTRL(0) = CByte(RCQ500W00_FILE_Checksum_HEAD And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(1) = CByte((RCQ500W00_FILE_Checksum_HEAD >> 8) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(2) = CByte((RCQ500W00_FILE_Checksum_HEAD >> 16) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(3) = CByte((RCQ500W00_FILE_Checksum_HEAD >> 24) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(4) = CByte(RCQ500W00_FILE_Checksum_DATA And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(5) = CByte((RCQ500W00_FILE_Checksum_DATA >> 8) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(6) = CByte((RCQ500W00_FILE_Checksum_DATA >> 16) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(7) = CByte((RCQ500W00_FILE_Checksum_DATA >> 24) And &HFFUL)
            '
            Call XTEA_Crypt(RCQ500W00_FILE_Buffer_CTRL, 67)
            '
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            ' Offset 0 is filled last. The temp file is copied out only after both placeholders
            ' hold their final bytes.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            '
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            '
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Copy(DirectoryLavoro + "\EXPORT.tmp", FileToDownload, True)
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            '
            Call PROGRESSBAR_Controllo_FINISCI()
            '
            Return 0

        Catch ex As Exception
            ' On any failure the half-written temp file is discarded and FileToDownload is left
            ' untouched. The function returns 1 instead of rethrowing.
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            Return (1)
        End Try

    End Function
#End Region

#Region "Card Description"
    ''' <summary>
    ''' Uses the same container as the user export with a different payload: 4 channel records of
    ''' 256 bytes, then 4×366 eight-byte entries from RCQ500W00_Utenti_ASTRO, then 576 zero bytes,
    ''' which is 13,328 bytes in total.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_ProgrammazioneCANALE(Progress As Boolean) As Integer
        Dim INDEX_A As Integer
        Dim INDEX_B As Integer

        Try
            ' 1468 steps, one for each channel record and one for each astro entry.
            If Progress Then Call PROGRESSBAR_Controllo_INIZIA(4 + (4 * 366))
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            PC_Esporta_Stream = System.IO.File.Open(DirectoryLavoro + "\EXPORT.tmp", System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Write)
            PC_Esporta_BinaryWriter = New System.IO.BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            '
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            '
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            RCQ500W00_FILE_Checksum_DATA = 0
            For INDEX = 0 To 3
                For INDEX_A = 0 To 7
                    ' Same row packing as the user records: 8 rows of 32 bytes per channel fill
                    ' buffer bytes 0 to 255.
                    Array.Copy(RCQ500W00_Utenti_CANALE(INDEX)(INDEX_A), 0, RCQ500W00_FILE_Buffer_DATA, INDEX_A * 32, 32)
                Next
                For INDEX_A = 0 To 255
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(INDEX_A)
                Next
                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 256)
                PC_Esporta_BinaryWriter.Flush()
                System.Threading.Thread.Sleep(1)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next
            '
            For INDEX = 0 To 3
                For INDEX_A = 0 To 365
                    ' The inner index runs from 0 to 365, giving 366 entries per channel. Each
                    ' entry's 8 bytes overwrite the start of the buffer and are summed and written
                    ' on their own, so each channel adds 2928 bytes.
                    Array.Copy(RCQ500W00_Utenti_ASTRO(INDEX)(INDEX_A), 0, RCQ500W00_FILE_Buffer_DATA, 0, 8)
                    For INDEX_B = 0 To 7
                        RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(INDEX_B)
                    Next
                    PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 8)
                    PC_Esporta_BinaryWriter.Flush()
                    System.Threading.Thread.Sleep(1)
                    Call PROGRESSBAR_Controllo_AGGIORNA(1)
                Next
            Next
            '
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            ' 576 zero bytes of padding, written after the data sum is complete and so left out of
            ' it.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 576)
            PC_Esporta_BinaryWriter.Flush()
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            ' The header sum here is 0x35+0x46+0x31+0x45+0x01+0x00+0x0D+0x00 = 255, so CTRL bytes
            ' 0-3 become 0xFF, 0x00, 0x00, 0x00.
            RCQ500W00_FILE_Checksum_HEAD = 0
            RCQ500W00_FILE_Buffer_HEAD(0) = &H35 ' 5
            RCQ500W00_FILE_Buffer_HEAD(1) = &H46 ' F
            RCQ500W00_FILE_Buffer_HEAD(2) = &H31 ' 1
            RCQ500W00_FILE_Buffer_HEAD(3) = &H45 ' E
            RCQ500W00_FILE_Buffer_HEAD(4) = &H1 ' 0x01
            RCQ500W00_FILE_Buffer_HEAD(5) = &H0 ' 0x00
            RCQ500W00_FILE_Buffer_HEAD(6) = &HD ' 0x0D
            RCQ500W00_FILE_Buffer_HEAD(7) = &H0 ' 0x00
            For INDEX = 0 To 7
                RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(INDEX)
            Next
            ' Same order as the user export: sum the plain header, pass it through XTEA_Crypt,
            ' write it at offset 8, then write the control block at offset 0.
            Call XTEA_Crypt(RCQ500W00_FILE_Buffer_HEAD, 67)
            PC_Esporta_BinaryWriter.BaseStream.Position = 8 ' Start record 2
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            '
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            '
            RCQ500W00_FILE_Buffer_CTRL(0) = CByte(RCQ500W00_FILE_Checksum_HEAD And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(1) = CByte((RCQ500W00_FILE_Checksum_HEAD >> 8) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(2) = CByte((RCQ500W00_FILE_Checksum_HEAD >> 16) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(3) = CByte((RCQ500W00_FILE_Checksum_HEAD >> 24) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(4) = CByte(RCQ500W00_FILE_Checksum_DATA And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(5) = CByte((RCQ500W00_FILE_Checksum_DATA >> 8) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(6) = CByte((RCQ500W00_FILE_Checksum_DATA >> 16) And &HFFUL)
            RCQ500W00_FILE_Buffer_CTRL(7) = CByte((RCQ500W00_FILE_Checksum_DATA >> 24) And &HFFUL)
            '
            Call XTEA_Crypt(RCQ500W00_FILE_Buffer_CTRL, 67)
            '
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()
            '
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            '
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Copy(DirectoryLavoro + "\EXPORT.tmp", FileToDownload, True)
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            '
            Call PROGRESSBAR_Controllo_FINISCI()

            Return 0

        Catch ex As Exception
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            Return (1)
        End Try

    End Function
#End Region

#Region "List Event"
    ''' <summary>
    ''' Exports the rows of listSUBMENU_04_01_SECT_03 as text. Each row's first six subitems are
    ''' joined by commas and ended with a carriage return only (vbCr, with no line feed). The row
    ''' count comes from VirtualListSize, so Items(INDEX) goes through the list's virtual item
    ''' retrieval.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_ListaEVENTI(Progress As Boolean) As Integer
        Dim STR_OUT As String
        Dim INDEX As Integer

        Try
            ' One progress step per list row.
            If Progress Then Call PROGRESSBAR_Controllo_INIZIA(listSUBMENU_04_01_SECT_03.VirtualListSize)
            ' 
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            PC_Esporta_Stream = System.IO.File.Open(DirectoryLavoro + "\EXPORT.tmp", System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Write)
            PC_Esporta_BinaryWriter = New System.IO.BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            ' 
            For INDEX = 0 To listSUBMENU_04_01_SECT_03.VirtualListSize - 1
                STR_OUT = ""
                ' Example: subitems "1","A","B","C","D","E" give "1,A,B,C,D,E" followed by a CR,
                ' which is 12 bytes.
                STR_OUT = listSUBMENU_04_01_SECT_03.Items(INDEX).SubItems(0).Text + ","
                STR_OUT += listSUBMENU_04_01_SECT_03.Items(INDEX).SubItems(1).Text + ","
                STR_OUT += listSUBMENU_04_01_SECT_03.Items(INDEX).SubItems(2).Text + ","
                STR_OUT += listSUBMENU_04_01_SECT_03.Items(INDEX).SubItems(3).Text + ","
                STR_OUT += listSUBMENU_04_01_SECT_03.Items(INDEX).SubItems(4).Text + ","
                STR_OUT += listSUBMENU_04_01_SECT_03.Items(INDEX).SubItems(5).Text + vbCr
                ' ASCII encoding gives one byte per character, with non-ASCII characters becoming
                ' '?'. STR_OUT.Length therefore equals the length of the byte array.
                PC_Esporta_BinaryWriter.BaseStream.Write(System.Text.Encoding.ASCII.GetBytes(STR_OUT), 0, STR_OUT.Length)
                PC_Esporta_BinaryWriter.Flush()
                ' Sleep(10) runs for each row, so 1000 rows take at least ten seconds.
                System.Threading.Thread.Sleep(10)
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            Next
            '
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                ' If PC_Esporta_Mode is True, the new text replaces FileToDownload. If False,
                ' RCQ500W00_ESPORTA_MergeFile appends it to the existing file, so repeated exports
                ' pile up rows.
                If PC_Esporta_Mode Then
                    System.IO.File.Copy(DirectoryLavoro + "\EXPORT.tmp", FileToDownload, True)
                Else
                    ' A failed merge returns 1 at once, before the temp file is deleted and before
                    ' FINISCI runs.
                    If RCQ500W00_ESPORTA_MergeFile(FileToDownload, DirectoryLavoro + "\EXPORT.tmp") = False Then
                        Return (1)
                    End If
                End If
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            Call PROGRESSBAR_Controllo_FINISCI()
            '
            Return 0

        Catch ex As Exception
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            If System.IO.File.Exists(DirectoryLavoro + "\EXPORT.tmp") Then
                System.IO.File.Delete(DirectoryLavoro + "\EXPORT.tmp")
            End If
            Return (1)
        End Try

    End Function
#End Region

#Region "Visualizza ESITO"
    ''' <summary>
    ''' Shows the result of an export in vbMessage: 0 loads string 233, and any other value loads
    ''' string 237. Only the middle button gets a caption (string 135), while the outer two get
    ''' string 0. Returns True in every case.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_VisializzaEsito(Esito As Integer) As Boolean
        If Esito = 0 Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(233)
        Else
            MESSAGE_Testo = INTERFACE_CaricaStringa(237)
        End If
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
        ' vbMessage gets its text, captions and type from the shared MESSAGE_* fields, so they
        ' must all be set before ShowDialog.
        vbMessage.ShowDialog()
        '
        Return True
    End Function
#End Region

#Region "Merge Files"
    ''' <summary>
    ''' Appends the bytes of File_B to the end of File_A, and FileMode.Append creates File_A if it
    ''' does not exist. Returns True once every byte is copied and False on any exception.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_MergeFile(File_A As String, File_B As String) As Boolean
        Dim PC_Files_Merge_Stream_A As System.IO.Stream
        Dim PC_Files_Merge_Stream_B As System.IO.Stream
        Dim PC_Files_Merge_BinaryWriter_A As System.IO.BinaryWriter
        Dim PC_Files_Merge_BinaryReader_B As System.IO.BinaryReader
        Dim C8_TMP As Byte
        '
        Try
            PC_Files_Merge_Stream_A = System.IO.File.Open(File_A, System.IO.FileMode.Append, System.IO.FileAccess.Write, System.IO.FileShare.Write)
            PC_Files_Merge_BinaryWriter_A = New System.IO.BinaryWriter(PC_Files_Merge_Stream_A)
            '
            PC_Files_Merge_Stream_B = System.IO.File.Open(File_B, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            PC_Files_Merge_BinaryReader_B = New System.IO.BinaryReader(PC_Files_Merge_Stream_B)
            PC_Files_Merge_BinaryReader_B.BaseStream.Position = 0
            '
            While PC_Files_Merge_BinaryReader_B.BaseStream.Position < PC_Files_Merge_BinaryReader_B.BaseStream.Length
                C8_TMP = CType(PC_Files_Merge_BinaryReader_B.BaseStream.ReadByte, Byte)
                PC_Files_Merge_BinaryWriter_A.BaseStream.WriteByte(C8_TMP)
                ' Each byte is flushed on its own, so the copy time grows with the length of
                ' File_B.
                PC_Files_Merge_BinaryWriter_A.Flush()
            End While
            '
            If PC_Files_Merge_BinaryWriter_A IsNot Nothing Then
                PC_Files_Merge_BinaryWriter_A.Close()
                PC_Files_Merge_Stream_A.Close()
                PC_Files_Merge_Stream_A.Dispose()
                PC_Files_Merge_BinaryWriter_A = Nothing
            End If
            If PC_Files_Merge_BinaryReader_B IsNot Nothing Then
                PC_Files_Merge_BinaryReader_B.Close()
                PC_Files_Merge_BinaryReader_B = Nothing
                PC_Files_Merge_Stream_B.Close()
            End If
            '
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Import File"
    ''' <summary>
    ''' Asks the user to confirm an import, then shows windowIMPORTA, filtered to .crd files and
    ''' opening in the Data folder under DirectoryLavoro. Returns False on No or on cancel.
    ''' Otherwise it stores the chosen path in FileToUpload and returns True.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_SelezionaFile() As Boolean
        Dim PathViewMode As String

        MESSAGE_Testo = INTERFACE_CaricaStringa(234)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()
        If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then
            Return False
        End If
        '
        windowIMPORTA.Title = INTERFACE_CaricaStringa(235)
        windowIMPORTA.DefaultExt = "crd"
        windowIMPORTA.Filter = "File Quanotix Import|*.crd"
        ' FileName is cleared first, so an empty name after ShowDialog is the cancel signal
        ' checked below.
        windowIMPORTA.FileName = ""
        '
        PathViewMode = DirectoryLavoro + "\Data"
        ' The Data folder is created if it is absent, so InitialDirectory points at a folder that
        ' exists.
        If My.Computer.FileSystem.DirectoryExists(PathViewMode) = False Then
            My.Computer.FileSystem.CreateDirectory(PathViewMode)
        End If
        windowIMPORTA.InitialDirectory = PathViewMode
        '
        ctrlSYSTEM.Set(3, True)
        windowIMPORTA.ShowDialog()
        ctrlSYSTEM.Set(3, False)
        '
        If windowIMPORTA.FileName = "" Then
            Return False
        End If
        '
        FileToUpload = windowIMPORTA.FileName
        '
        Return True
    End Function
#End Region

#Region "Visualizza ESITO"
    ''' <summary>
    ''' Maps an import result to a message. Code 0 shows string 236 for a new import, or 244 when
    ''' InModifica is True. Codes 1 to 7 map to strings 237 to 243 (for example, 5 gives 241), and
    ''' any other code falls back to 237, the same as 1. Uses the same one-button dialog as the
    ''' export result.
    ''' </summary>
    Public Function RCQ500W00_IMPORTA_VisializzaEsito(Esito As Integer, InModifica As Boolean) As Boolean
        If Esito = 0 Then
            If InModifica = False Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(236)
            Else
                MESSAGE_Testo = INTERFACE_CaricaStringa(244)
            End If
        Else
            If Esito = 1 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(237)
            ElseIf Esito = 2 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(238)
            ElseIf Esito = 3 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(239)
            ElseIf Esito = 4 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(240)
            ElseIf Esito = 5 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(241)
            ElseIf Esito = 6 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(242)
            ElseIf Esito = 7 Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(243)
            Else
                MESSAGE_Testo = INTERFACE_CaricaStringa(237)
            End If
        End If
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
        vbMessage.ShowDialog()
        '
        Return True
    End Function
#End Region

#End Region

End Class
