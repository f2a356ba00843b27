' Exports the in-memory RCQ500W00 user tables to a file chosen by the caller: two methods write
' comma-separated text and one writes a fixed-layout binary image with checksums. Each method
' builds its output in EXPORT.tmp inside DirectoryLavoro, then copies it over FileToDownload and
' deletes the temporary file, so FileToDownload is not written until the temporary file is
' complete. The three methods share the PC_Esporta_BinaryWriter and PC_Esporta_Stream fields, so
' each one first closes any writer left open by an earlier export. Each returns 0 on success and 1
' after any exception, and on failure it closes the writer and removes EXPORT.tmp.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CyraTix.modGlobal
Imports Microsoft.Win32
Imports System.Math
Imports System.Security.Cryptography
Imports System.Linq.Enumerable
Imports System.Net.Mail


Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    '***************************************************************************EXPORT RCQ500W00



    Public Function RCQ500W00_ESPORTA_CSV_CodiciS500(ByVal Progress As Boolean) As Integer
        ' Holds the 32-bit RFID of the current slot, assembled little-endian from the first four
        ' bytes of its RCQ500W00_Utenti_S500 entry.
        Dim TEMP_ID As UInt32

        Try
            If Progress Then
                ' The bar is sized for all 1000 slots, but it only advances for slots that
                ' actually produce a row.
                PROGRESSBAR_Controllo_INIZIA(1000)
            End If

            '1) Apro e preparo il file da scrivere.
            '--------------------------------------
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                ' A writer left open by an earlier export would keep EXPORT.tmp locked, so it is
                ' closed and released before the file is recreated.
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            ' Removes any leftover temporary file first, so a stale export never survives into
            ' this run.
            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")

            PC_Esporta_Stream = File.Open(DirectoryLavoro + "\" + "EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
            PC_Esporta_BinaryWriter = New BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0

            ' Walks every slot from 0 to 999, and each occupied slot produces exactly one row in
            ' the output.
            For ID As Integer = 0 To 999
                Dim DATA_TO_WRITE As String = ""

                TEMP_ID = 0
                ' Byte 0 is the least significant byte. For example, bytes 10 27 00 00 (hex) give
                ' 0x2710, which is 10000.
                TEMP_ID = TEMP_ID Or (CUInt(RCQ500W00_Utenti_S500(ID)(0)) << 0)
                TEMP_ID = TEMP_ID Or (CUInt(RCQ500W00_Utenti_S500(ID)(1)) << 8)
                TEMP_ID = TEMP_ID Or (CUInt(RCQ500W00_Utenti_S500(ID)(2)) << 16)
                TEMP_ID = TEMP_ID Or (CUInt(RCQ500W00_Utenti_S500(ID)(3)) << 24)

                ' A slot whose four bytes are all FF or all 00 is treated as empty and is skipped
                ' without writing a row.
                If TEMP_ID <> CType(Not CType(0, UInt32), UInt32) AndAlso TEMP_ID <> CType(0, UInt32) Then
                    'ID, RFID, SERVICE, C1, C2, C3, C4
                    DATA_TO_WRITE = CType(ID + 1, String) & ","
                    ' The row starts with the 1-based slot number, so slot 0 is written as 1,
                    ' followed by the RFID in decimal.
                    DATA_TO_WRITE = DATA_TO_WRITE & CType(TEMP_ID, String) & ","

                    ' Bits 0 to 3 of byte 4 become four columns, each holding "x" when the bit is
                    ' set and left empty otherwise. For example, a flags byte of 5 gives "x,,x,,".
                    If (RCQ500W00_Utenti_S500(ID)(4) And 1) = 1 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_S500(ID)(4) And 2) = 2 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_S500(ID)(4) And 4) = 4 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_S500(ID)(4) And 8) = 8 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    ' A first info byte of 255 marks a slot with no description, and the last
                    ' column is then left empty.
                    If RCQ500W00_Utenti_INFO_S500(ID)(0) = 255 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "" '-> Manca la simbologia, ma non posso indovinarla ... !
                    Else
                        ' The description is the first 16 info bytes read as ASCII, with trailing
                        ' spaces removed.
                        DATA_TO_WRITE = DATA_TO_WRITE & System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_S500(ID), 0, 16).TrimEnd(" "c)
                    End If

                    ' Each row ends with a carriage return only, with no line feed after it.
                    DATA_TO_WRITE = DATA_TO_WRITE & ControlChars.Cr

                    ' Each row is written and flushed as soon as it is built, so a failure
                    ' part-way leaves earlier rows in EXPORT.tmp, and the catch block then deletes
                    ' that file.
                    PC_Esporta_BinaryWriter.BaseStream.Write(System.Text.Encoding.ASCII.GetBytes(DATA_TO_WRITE), 0, DATA_TO_WRITE.Length)
                    PC_Esporta_BinaryWriter.Flush()

                    Thread.Sleep(10) 'Faccio un attesina per non tappare la porta
                    PROGRESSBAR_Controllo_AGGIORNA(1)
                End If
            Next

            '4) Chiudo e cancello l'oggetto serio a scrivere su file.
            '--------------------------------------------------------
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            '5) Copio il file iniziale in quello finale
            '------------------------------------------
            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then
                ' The copy overwrites any existing FileToDownload, and it happens only after the
                ' writer is closed, so the destination receives the complete file.
                File.Copy(DirectoryLavoro + "\" + "EXPORT.tmp", FileToDownload, True)
                File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")
            End If

            PROGRESSBAR_Controllo_FINISCI()

            '6) FINITO !
            '-----------
            Return 0
        Catch ex As Exception
            ' The same cleanup runs on any exception, so the shared writer fields are left empty
            ' for the next export.
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")

            ' A return of 1 means the export failed, and FileToDownload has not been touched by
            ' the copy step.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Writes the binary image as an 8-byte control block, then an 8-byte header, then a 24576-byte
    ''' data section, for 24592 bytes in total. The control and header blocks are first written as
    ''' zeros and are overwritten once their contents are known.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_CRD_UtentiDKS(ByVal Progress As Boolean) As Integer
        Try
            If Progress Then
                ' The bar is sized as 2006: 1000 key records, plus 1000 info records, plus 6
                ' service records.
                PROGRESSBAR_Controllo_INIZIA(2006)
            End If

            '1) Apro e preparo il file da scrivere.
            '--------------------------------------
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")

            PC_Esporta_Stream = File.Open(DirectoryLavoro + "\" + "EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
            PC_Esporta_BinaryWriter = New BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0

            '2) Scrivo la parte CONTROLLO
            '----------------------------
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            ' These eight zero bytes reserve offset 0 for the control block. Because that block
            ' depends on both checksums, it can only be filled in at the end.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()

            '3a) Scrivo la parte UTENTI_DKS_CHIAVE
            '-------------------------------------  
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            ' These eight zero bytes reserve offset 8 for the header, which puts the data section
            ' at offset 16.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()

            ' Both the staging buffer and the running data checksum start from zero, and every
            ' data byte written below is added to the checksum.
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            RCQ500W00_FILE_Checksum_DATA = 0

            For ID As Integer = 0 To 999
                ' Each user contributes 8 bytes, giving 8000 bytes of key records in slot order.
                Array.Copy(RCQ500W00_Utenti_DKS(ID), 0, RCQ500W00_FILE_Buffer_DATA, 0, 8)
                For I As Integer = 0 To 7
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(I)
                Next

                ' The byte sum is taken from the same buffer that is written, so the checksum
                ' always matches what lands in the file.
                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 8)
                PC_Esporta_BinaryWriter.Flush()

                Thread.Sleep(2) 'Faccio un attesina per non tappare la porta
                PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '3b) Scrivo la parte UTENTI_DKS_EXT
            '----------------------------------  
            For ID As Integer = 0 To 999
                ' Each user's 16 info bytes follow all the key records, giving 16000 bytes in slot
                ' order.
                Array.Copy(RCQ500W00_Utenti_INFO_DKS(ID), 0, RCQ500W00_FILE_Buffer_DATA, 0, 16)
                For I As Integer = 0 To 15
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(I)
                Next

                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 16)
                PC_Esporta_BinaryWriter.Flush()

                Thread.Sleep(2) 'Faccio un attesina per non tappare la porta
                PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '3c) Scrivo la parte UTENTI_DKS_SERVICE
            '--------------------------------------               
            For ID As Integer = 0 To 5
                ' The 6 service entries of 4 bytes each add 24 bytes after the info records.
                Array.Copy(RCQ500W00_Utenti_DKS_SERVICE(ID), 0, RCQ500W00_FILE_Buffer_DATA, 0, 4)
                For I As Integer = 0 To 3
                    RCQ500W00_FILE_Checksum_DATA += RCQ500W00_FILE_Buffer_DATA(I)
                Next

                PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, 4)
                PC_Esporta_BinaryWriter.Flush()

                Thread.Sleep(2) 'Faccio un attesina per non tappare la porta
                PROGRESSBAR_Controllo_AGGIORNA(1)
            Next

            '3d) Riempio lo spazio non usato della sezione DAT
            '-------------------------------------------------
            Array.Clear(RCQ500W00_FILE_Buffer_DATA, 0, 1024)
            ' Pads the data section to a fixed size: 24576 - 8000 - 16000 - 24 = 552 zero bytes.
            ' These fit in the 1024-byte buffer and are not added to the checksum, since zeros do
            ' not change a byte sum.
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_DATA, 0, ((24 * 1024) - (8 * 1000) - (16 * 1000) - (4 * 6)))
            PC_Esporta_BinaryWriter.Flush()

            '4) Aggiorno la testata e scrivo il file da scrivere.
            '----------------------------------------------------
            Array.Clear(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            RCQ500W00_FILE_Checksum_HEAD = 0

            ' The header holds the ASCII characters "3F1C" followed by four fixed bytes.
            RCQ500W00_FILE_Buffer_HEAD(0) = CByte(AscW("3"c))
            RCQ500W00_FILE_Buffer_HEAD(1) = CByte(AscW("F"c))
            RCQ500W00_FILE_Buffer_HEAD(2) = CByte(AscW("1"c))
            RCQ500W00_FILE_Buffer_HEAD(3) = CByte(AscW("C"c))
            RCQ500W00_FILE_Buffer_HEAD(4) = &H1 'Portable Quanotix v1
            RCQ500W00_FILE_Buffer_HEAD(5) = &H0
            RCQ500W00_FILE_Buffer_HEAD(6) = &H18
            RCQ500W00_FILE_Buffer_HEAD(7) = &H0

            ' The header checksum is the plain byte sum before XTEA_Crypt is applied:
            ' 51+70+49+67+1+0+24+0 = 262.
            For I As Integer = 0 To 7
                RCQ500W00_FILE_Checksum_HEAD += RCQ500W00_FILE_Buffer_HEAD(I)
            Next

            ' The buffer as left by XTEA_Crypt is what gets written, while the checksum above
            ' reflects the unconverted bytes.
            XTEA_Crypt(RCQ500W00_FILE_Buffer_HEAD, 67)

            ' Seeks back to overwrite the zero header placeholder at offset 8. The data section
            ' after it is left as written.
            PC_Esporta_BinaryWriter.BaseStream.Position = 8
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_HEAD, 0, 8)
            PC_Esporta_BinaryWriter.Flush()

            '5) Calcolo il checksum del FILE.
            '--------------------------------
            Array.Clear(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            ' The header checksum is stored little-endian in bytes 0 to 3. For example, 262 is
            ' 0x106 and is stored as 06 01 00 00.
            RCQ500W00_FILE_Buffer_CTRL(0) = CType(RCQ500W00_FILE_Checksum_HEAD And &HFF, Byte)
            RCQ500W00_FILE_Buffer_CTRL(1) = CType((RCQ500W00_FILE_Checksum_HEAD >> 8) And &HFF, Byte)
            RCQ500W00_FILE_Buffer_CTRL(2) = CType((RCQ500W00_FILE_Checksum_HEAD >> 16) And &HFF, Byte)
            RCQ500W00_FILE_Buffer_CTRL(3) = CType((RCQ500W00_FILE_Checksum_HEAD >> 24) And &HFF, Byte)
            ' The data checksum is stored little-endian in bytes 4 to 7, keeping only its low 32
            ' bits.
            RCQ500W00_FILE_Buffer_CTRL(4) = CType(RCQ500W00_FILE_Checksum_DATA And &HFF, Byte)
            RCQ500W00_FILE_Buffer_CTRL(5) = CType((RCQ500W00_FILE_Checksum_DATA >> 8) And &HFF, Byte)
            RCQ500W00_FILE_Buffer_CTRL(6) = CType((RCQ500W00_FILE_Checksum_DATA >> 16) And &HFF, Byte)
            RCQ500W00_FILE_Buffer_CTRL(7) = CType((RCQ500W00_FILE_Checksum_DATA >> 24) And &HFF, Byte)
            XTEA_Crypt(RCQ500W00_FILE_Buffer_CTRL, 67)

            ' The control block is written last, over the zeros at offset 0, once both checksums
            ' are final.
            PC_Esporta_BinaryWriter.BaseStream.Position = 0
            PC_Esporta_BinaryWriter.BaseStream.Write(RCQ500W00_FILE_Buffer_CTRL, 0, 8)
            PC_Esporta_BinaryWriter.Flush()

            '6) Chiudo e cancello l'oggetto serio a scrivere su file.
            '--------------------------------------------------------
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            '7) Copio il file iniziale in quello finale
            '------------------------------------------
            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then
                ' The finished image replaces FileToDownload only after every section has been
                ' written and the writer is closed.
                File.Copy(DirectoryLavoro + "\" + "EXPORT.tmp", FileToDownload, True)
                File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")
            End If

            PROGRESSBAR_Controllo_FINISCI()

            '8) FINITO !
            '-----------
            Return 0
        Catch ex As Exception
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")

            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Writes up to two comma-separated rows per user slot: a KEY row when the packed key is
    ''' non-zero, and an RFID row when the RFID is neither zero nor all FF. Both rows share the flag
    ''' and description columns.
    ''' </summary>
    Public Function RCQ500W00_ESPORTA_CSV_UtentiDKS(ByVal Progress As Boolean) As Integer
        Dim TEMP_SMALL_DKS_INFO As UInt32
        ' Holds the 24-bit key packed little-endian from bytes 0 to 2 of the slot. The RFID is
        ' held in TEMP_SMALL_DKS_INFO, built from bytes 3 to 6.
        Dim TEMP_SMALL_DKS_KEY As UInt32

        Try
            If Progress Then
                PROGRESSBAR_Controllo_INIZIA(1000)
            End If

            '1) Apro e preparo il file da scrivere.
            '--------------------------------------
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")

            PC_Esporta_Stream = File.Open(DirectoryLavoro + "\" + "EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
            PC_Esporta_BinaryWriter = New BinaryWriter(PC_Esporta_Stream)
            PC_Esporta_BinaryWriter.BaseStream.Position = 0

            For ID As Integer = 0 To 999
                Dim DATA_TO_WRITE As String = ""

                ' An all-zero key means the slot has no key, and then no KEY row is written for
                ' it.
                TEMP_SMALL_DKS_KEY = 0

                'KEY SMALL
                TEMP_SMALL_DKS_KEY = TEMP_SMALL_DKS_KEY Or (CUInt(RCQ500W00_Utenti_DKS(ID)(0)) << 0)
                TEMP_SMALL_DKS_KEY = TEMP_SMALL_DKS_KEY Or (CUInt(RCQ500W00_Utenti_DKS(ID)(1)) << 8)
                TEMP_SMALL_DKS_KEY = TEMP_SMALL_DKS_KEY Or (CUInt(RCQ500W00_Utenti_DKS(ID)(2)) << 16)

                'RFID SMALL
                TEMP_SMALL_DKS_INFO = 0
                ' The RFID is built little-endian from bytes 3 to 6, the same way the S500 export
                ' builds TEMP_ID.
                TEMP_SMALL_DKS_INFO = TEMP_SMALL_DKS_INFO Or (CUInt(RCQ500W00_Utenti_DKS(ID)(3)) << 0)
                TEMP_SMALL_DKS_INFO = TEMP_SMALL_DKS_INFO Or (CUInt(RCQ500W00_Utenti_DKS(ID)(4)) << 8)
                TEMP_SMALL_DKS_INFO = TEMP_SMALL_DKS_INFO Or (CUInt(RCQ500W00_Utenti_DKS(ID)(5)) << 16)
                TEMP_SMALL_DKS_INFO = TEMP_SMALL_DKS_INFO Or (CUInt(RCQ500W00_Utenti_DKS(ID)(6)) << 24)

                '1) KEY
                If TEMP_SMALL_DKS_KEY <> 0 Then
                    'Is UID ?
                    'ID, KEY, C1, C2, C3, C4
                    DATA_TO_WRITE = CType(ID + 1, String) & ","
                    DATA_TO_WRITE = DATA_TO_WRITE & "KEY" & ","

                    'BIN->ASC
                    Dim MY_SK As String = ""
                    ' Each nibble is turned into the character "0" plus its value, taking the low
                    ' nibble of each byte before the high one. Values 0 to 9 become digits, and 10
                    ' to 15 become ":" ";" "<" "=" ">" "?".
                    MY_SK = MY_SK & (ChrW(((RCQ500W00_Utenti_DKS(ID)(0) >> 0) And &HF) + AscW("0"c))) ' Low nibble    
                    MY_SK = MY_SK & (ChrW(((RCQ500W00_Utenti_DKS(ID)(0) >> 4) And &HF) + AscW("0"c))) ' High nibble
                    MY_SK = MY_SK & (ChrW(((RCQ500W00_Utenti_DKS(ID)(1) >> 0) And &HF) + AscW("0"c))) ' Low nibble    
                    MY_SK = MY_SK & (ChrW(((RCQ500W00_Utenti_DKS(ID)(1) >> 4) And &HF) + AscW("0"c))) ' High nibble
                    MY_SK = MY_SK & (ChrW(((RCQ500W00_Utenti_DKS(ID)(2) >> 0) And &HF) + AscW("0"c))) ' Low nibble    
                    MY_SK = MY_SK & (ChrW(((RCQ500W00_Utenti_DKS(ID)(2) >> 4) And &HF) + AscW("0"c))) ' High nibble  
                    ' Trailing ">" characters (nibble 14) are dropped. For example, bytes 21 43 E5
                    ' (hex) give "12345>", which becomes "12345".
                    MY_SK = MY_SK.TrimEnd(">"c)
                    ' Any ":" (nibble 10) is written as "0", after the trailing ">" characters
                    ' have already been removed.
                    MY_SK = MY_SK.Replace(":"c, "0"c)

                    '2) KEY
                    DATA_TO_WRITE = DATA_TO_WRITE & MY_SK & ","

                    ' The four flag columns come from bits 0 to 3 of byte 7, and the RFID row
                    ' below reuses the same byte.
                    If (RCQ500W00_Utenti_DKS(ID)(7) And 1) = 1 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 2) = 2 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 4) = 4 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 8) = 8 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If RCQ500W00_Utenti_INFO_DKS(ID)(0) = 255 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "" '-> Manca la simbologia, ma non posso indovinarla ... !
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_DKS(ID), 0, 16).TrimEnd(" "c)
                    End If

                    DATA_TO_WRITE = DATA_TO_WRITE & ControlChars.Cr
                    PC_Esporta_BinaryWriter.BaseStream.Write(System.Text.Encoding.ASCII.GetBytes(DATA_TO_WRITE), 0, DATA_TO_WRITE.Length)
                    PC_Esporta_BinaryWriter.Flush()

                    Thread.Sleep(10) 'Faccio un attesina per non tappare la porta
                    PROGRESSBAR_Controllo_AGGIORNA(1)
                End If

                '2) RFID
                If TEMP_SMALL_DKS_INFO <> CType(Not CType(0, UInt32), UInt32) AndAlso TEMP_SMALL_DKS_INFO <> CType(0, UInt32) Then '-> Presente utente abilitato !
                    '3) WORK
                    'ID, RFID, C1, C2, C3, C4
                    DATA_TO_WRITE = CType(ID + 1, String) & ","
                    ' This RFID row repeats the slot number, so a slot with both a key and an RFID
                    ' appears twice, once tagged KEY and once tagged RFID.
                    DATA_TO_WRITE = DATA_TO_WRITE & "RFID" & ","

                    DATA_TO_WRITE = DATA_TO_WRITE & CType(TEMP_SMALL_DKS_INFO, String) & ","

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 1) = 1 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 2) = 2 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 4) = 4 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If (RCQ500W00_Utenti_DKS(ID)(7) And 8) = 8 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "x" & ","
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & "" & ","
                    End If

                    If RCQ500W00_Utenti_INFO_DKS(ID)(0) = 255 Then
                        DATA_TO_WRITE = DATA_TO_WRITE & "" '-> Manca la simbologia, ma non posso indovinarla ... !
                    Else
                        DATA_TO_WRITE = DATA_TO_WRITE & System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_DKS(ID), 0, 16).TrimEnd(" "c)
                    End If

                    DATA_TO_WRITE = DATA_TO_WRITE & ControlChars.Cr
                    PC_Esporta_BinaryWriter.BaseStream.Write(System.Text.Encoding.ASCII.GetBytes(DATA_TO_WRITE), 0, DATA_TO_WRITE.Length)
                    PC_Esporta_BinaryWriter.Flush()

                    Thread.Sleep(10) 'Faccio un attesina per non tappare la porta
                    PROGRESSBAR_Controllo_AGGIORNA(1)
                End If
            Next

            '4) Chiudo e cancello l'oggetto serio a scrivere su file.
            '--------------------------------------------------------
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            '5) Copio il file iniziale in quello finale
            '------------------------------------------
            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then
                ' As in the other exports, the destination is overwritten only after the temporary
                ' file has been completed and closed.
                File.Copy(DirectoryLavoro + "\" + "EXPORT.tmp", FileToDownload, True)
                File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")
            End If

            PROGRESSBAR_Controllo_FINISCI()

            '6) FINITO !
            '-----------
            Return 0
        Catch ex As Exception
            ' Cleanup after a failure leaves no EXPORT.tmp and no open writer, so the next export
            ' can start cleanly.
            If PC_Esporta_BinaryWriter IsNot Nothing Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If

            If File.Exists(DirectoryLavoro + "\" + "EXPORT.tmp") Then File.Delete(DirectoryLavoro + "\" + "EXPORT.tmp")

            Return 1
        End Try
    End Function

End Class
