' Stand-in for the interface board (the panel). It answers the program's serial traffic, read
' from standard input and written to standard output, which socat links to a pseudo-terminal
' (see panel-up.sh). Every request is one 64-byte frame and gets one 64-byte reply:
'   [0]=&H43 [1]=type [2]=subfix [3]=&H15 / firmware version [4]=mode (5 = XTEA) [5]=0
'   [6..61]=payload [62..63]=sum of bytes 0..61, low byte first, taken over the bytes on the wire.
' Types: AFS &HA1 (status and commands), AFE &HA3 (firmware block read), AFI &HA5 (firmware
' block write), AFM &HA7 (memory); the reply type is the request type + 1.
' The panel's memory is one byte image kept for the whole run, so what the program writes
' reads back; with --state FILE it is loaded from FILE and every change is written to it.
'
' Options:
'   --events N      N stored events (access events of the S500 codes in memory)
'   --live S        one more access event every S seconds while the program is connected
'   --backup        status byte 6 = 145, the board asks for a firmware backup
'   --update        status byte 6 = 146, the board asks for a firmware update
'   --version V     firmware version in reply byte 3 (default 0x23, "v2.3"); 0xNN or decimal
'   --state FILE    load the memory from FILE if it exists, write every change to it

Module Pannello

#Region " MEMORIA "

    ' Layout of the memory image (and of the --state file).
    Private Const MEM_CONFIG As Integer = 0                 ' 32 B configuration (&H26/&H27), byte 17 = PIN attempts
    Private Const MEM_DKS_PARAM As Integer = 32             ' 32 B DKS parameters (&H28/&H29)
    Private Const MEM_PIN As Integer = 64                   ' 8 B PIN block (&H83/&H84)
    Private Const MEM_EVENTI As Integer = 72                ' 4 B number of stored events
    Private Const MEM_SERIALE As Integer = 76               ' 4 B serial number (&H82)
    Private Const MEM_S500 As Integer = 128                 ' 1000 x 8 B S500 codes (&H49/&H4A)
    Private Const MEM_DKS As Integer = MEM_S500 + 8000      ' 1000 x 8 B DKS users (&H2E/&H2F)
    Private Const MEM_FIRMWARE As Integer = MEM_DKS + 8000  ' 65536 B firmware image (AFE/AFI)
    Private Const MEM_FLASH As Integer = MEM_FIRMWARE + 65536
    Private Const SETTORE As Integer = 4096                 ' flash sector; 480 sectors, erased = &HFF

    ' Flash sectors: 0 users (2000 x 8 x 32 B), 128 channels (4 x 8 x 32 B), 129-132 astro
    ' (4 x 366 x 8 B), 133-134 QUANOTIX (2000 x 4 B), 135-470 events (86016 x 16 B), 471 DST
    ' (101 x 8 B), 472-475 S500 descriptions and 476-479 DKS descriptions (1000 x 16 B each).
    Private Memoria(MEM_FLASH + 480 * SETTORE - 1) As Byte

    Private Versione As Byte = &H23
    Private Richiesta As Byte = 0
    Private Orologio As TimeSpan = TimeSpan.Zero
    Private Stato As IO.FileStream = Nothing
    Private Vivo As Integer = 0, Prossimo As DateTime

    Private Function Flash(Numero As Integer) As Integer
        Return MEM_FLASH + Numero * SETTORE
    End Function

    ''' <summary>Writes a changed range of the memory to the --state file, if there is one.</summary>
    Private Sub Salva(Posizione As Integer, Lunghezza As Integer)
        If Stato Is Nothing Then Exit Sub
        Stato.Position = Posizione
        Stato.Write(Memoria, Posizione, Lunghezza)
        Stato.Flush()
    End Sub

    Private Sub Config_DEFAULT()
        ' Wiegand 26 (byte 2), mode 1 (byte 4), PIN attempts kept by the callers.
        Array.Clear(Memoria, MEM_CONFIG, 32)
        Memoria(MEM_CONFIG + 2) = 1
        Memoria(MEM_CONFIG + 4) = 1
    End Sub

    ''' <summary>Factory state: default configuration, PIN disabled with 5 attempts, no data.</summary>
    Private Sub Fabbrica()
        Config_DEFAULT()
        Memoria(MEM_CONFIG + 17) = 5
        Array.Clear(Memoria, MEM_DKS_PARAM, 32)
        ' PIN disabled: the block RCQ500W00_Pin_SAVE("0000") writes, [0,0,0,0,SN] under key 67.
        Dim Blocco(7) As Byte
        Array.Copy(Memoria, MEM_SERIALE, Blocco, 4, 4)
        XTEA_Crypt(Blocco, 67)
        Array.Copy(Blocco, 0, Memoria, MEM_PIN, 8)
        Array.Clear(Memoria, MEM_EVENTI, 4)
        Array.Clear(Memoria, MEM_S500, 16000)
        For i As Integer = MEM_FLASH To Memoria.Length - 1
            Memoria(i) = &HFF
        Next
    End Sub

    ''' <summary>N access events, one every 17 minutes up to now, for the S500 codes in memory;
    ''' those before Primo are kept.</summary>
    Private Sub Crea_EVENTI(Numero As Integer, Optional Primo As Integer = 0)
        Dim Codici As New List(Of UInteger)
        For u As Integer = 0 To 999
            Dim Codice As UInteger = BitConverter.ToUInt32(Memoria, MEM_S500 + u * 8)
            If Codice <> 0 And Codice <> &HFFFFFFFFUI Then Codici.Add(Codice)
        Next
        If Codici.Count = 0 Then Codici.AddRange({100001UI, 100002UI, 100003UI})
        Numero = Math.Min(Numero, 86016)
        For i As Integer = Primo To Numero - 1
            Dim Evento As Integer = Flash(135) + i * 16
            Dim Quando As DateTime = Now.AddMinutes(-17 * (Numero - i))
            Array.Clear(Memoria, Evento, 16)
            Memoria(Evento) = &HA5  ' S500 access enabled
            BitConverter.GetBytes(Codici(i Mod Codici.Count)).CopyTo(Memoria, Evento + 1)
            ' Date and time in BCD: day, month, year, hour, minute, second.
            Dim Campi() As Integer = {Quando.Day, Quando.Month, Quando.Year - 2000, Quando.Hour, Quando.Minute, Quando.Second}
            For c As Integer = 0 To 5
                Memoria(Evento + 10 + c) = (Campi(c) \ 10) * 16 + Campi(c) Mod 10
            Next
        Next
        ' Stored events and the progressive total (configuration bytes 13-16).
        BitConverter.GetBytes(Numero).CopyTo(Memoria, MEM_EVENTI)
        BitConverter.GetBytes(Numero).CopyTo(Memoria, MEM_CONFIG + 13)
    End Sub

#End Region

#Region " XTEA "

    ' The cipher of the program's XTEA_Crypt/XTEA_Decrypt (modGlobal.4.vb): 32 cycles, key
    ' {KEY, 0, 0, 0}, words little-endian. Integer checks are off, so UInteger sums wrap.
    Private Sub XTEA_Crypt(Dati() As Byte, KEY_random As Byte)
        Dim key() As UInteger = {KEY_random, 0, 0, 0}
        Dim y As UInteger = BitConverter.ToUInt32(Dati, 0)
        Dim z As UInteger = BitConverter.ToUInt32(Dati, 4)
        Dim sum As UInteger = 0
        For i As Integer = 0 To 31
            y += (((z << 4) Xor (z >> 5)) + z) Xor (sum + key(sum And 3))
            sum += &H9E3779B9UI
            z += (((y << 4) Xor (y >> 5)) + y) Xor (sum + key((sum >> 11) And 3))
        Next
        BitConverter.GetBytes(y).CopyTo(Dati, 0)
        BitConverter.GetBytes(z).CopyTo(Dati, 4)
    End Sub

    Private Sub XTEA_Decrypt(Dati() As Byte, KEY_random As Byte)
        Dim key() As UInteger = {KEY_random, 0, 0, 0}
        Dim y As UInteger = BitConverter.ToUInt32(Dati, 0)
        Dim z As UInteger = BitConverter.ToUInt32(Dati, 4)
        Dim sum As UInteger = &H9E3779B9UI << 5
        For i As Integer = 0 To 31
            z -= (((y << 4) Xor (y >> 5)) + y) Xor (sum + key((sum >> 11) And 3))
            sum -= &H9E3779B9UI
            y -= (((z << 4) Xor (z >> 5)) + z) Xor (sum + key(sum And 3))
        Next
        BitConverter.GetBytes(y).CopyTo(Dati, 0)
        BitConverter.GetBytes(z).CopyTo(Dati, 4)
    End Sub

    ''' <summary>Bytes 6..61 as seven 8-byte blocks, key = the subfix (byte 2).</summary>
    Private Sub Pacchetto_XTEA(Pacchetto() As Byte, Cifra As Boolean)
        Dim Blocco(7) As Byte
        For i As Integer = 0 To 6
            Array.Copy(Pacchetto, 6 + i * 8, Blocco, 0, 8)
            If Cifra Then XTEA_Crypt(Blocco, Pacchetto(2)) Else XTEA_Decrypt(Blocco, Pacchetto(2))
            Array.Copy(Blocco, 0, Pacchetto, 6 + i * 8, 8)
        Next
    End Sub

    Private Function Checksum(Pacchetto() As Byte) As Integer
        Dim Somma As Integer = 0
        For i As Integer = 0 To 61
            Somma += Pacchetto(i)
        Next
        Return Somma
    End Function

#End Region

#Region " COMANDI "

    ''' <summary>AFS: commands (STD byte 6, HWR byte 7, PIC byte 8), then the status.</summary>
    Private Function Comando_AFS(RX() As Byte, TX() As Byte) As Boolean
        Select Case RX(6)
            Case &H51 ' time from the PC: second, minute, hour, weekday, day, month, year
                Orologio = New DateTime(2000 + RX(15), RX(14), RX(13), RX(11), RX(10), RX(9)) - Now
            Case &H52 To &H57 ' even sets, odd clears configuration byte 12 bit 0 (DST), 2, 3
                Dim Bit As Byte = {1, 1, 4, 4, 8, 8}(RX(6) - &H52)
                If (RX(6) And 1) = 0 Then
                    Memoria(MEM_CONFIG + 12) = Memoria(MEM_CONFIG + 12) Or Bit
                Else
                    Memoria(MEM_CONFIG + 12) = Memoria(MEM_CONFIG + 12) And Not Bit
                End If
                Salva(MEM_CONFIG, 32)
            Case &H5F
                Select Case RX(7)
                    Case &HA1 ' delete the events
                        Array.Clear(Memoria, MEM_EVENTI, 4)
                        Salva(MEM_EVENTI, 4)
                    Case &HA4 ' clear the DKS users
                        Array.Clear(Memoria, MEM_DKS, 8000)
                        Salva(MEM_DKS, 8000)
                    Case &HA5 ' clear the S500 codes
                        Array.Clear(Memoria, MEM_S500, 8000)
                        Salva(MEM_S500, 8000)
                    Case &HA6 ' erase the flash
                        For i As Integer = MEM_FLASH To Memoria.Length - 1
                            Memoria(i) = &HFF
                        Next
                        Array.Clear(Memoria, MEM_EVENTI, 4)
                        Salva(0, Memoria.Length)
                    Case &HA7 ' default parameters, PIN attempts kept
                        Dim Tentativi As Byte = Memoria(MEM_CONFIG + 17)
                        Config_DEFAULT()
                        Memoria(MEM_CONFIG + 17) = Tentativi
                        Salva(MEM_CONFIG, 32)
                    Case &HAD ' factory reset, serial number and firmware kept
                        Fabbrica()
                        Salva(0, Memoria.Length)
                    Case &HAF ' firmware: &H63 update accepted/done, &H64 backup/update over
                        If RX(8) = &H63 Then Versione = &H23
                        If RX(8) = &H63 Or RX(8) = &H64 Then Richiesta = 0
                End Select
        End Select

        If Vivo > 0 AndAlso Now >= Prossimo Then
            Prossimo = Now.AddSeconds(Vivo)
            Dim Memorizzati As Integer = BitConverter.ToInt32(Memoria, MEM_EVENTI)
            Crea_EVENTI(Memorizzati + 1, Memorizzati)
            Salva(0, Memoria.Length)
        End If

        ' ---- STATUS ----
        Dim Ora As DateTime = Now + Orologio
        TX(6) = Richiesta
        TX(7) = Ora.Minute
        TX(8) = Ora.Hour
        TX(9) = (Ora.DayOfWeek + 6) Mod 7 ' Monday = 0
        TX(10) = Ora.Day
        TX(11) = Ora.Month
        TX(12) = Ora.Year - 2000
        ' Stored events; with STD &H58 the progressive total (configuration bytes 13-16).
        Array.Copy(Memoria, If(RX(6) = &H58, MEM_CONFIG + 13, MEM_EVENTI), TX, 14, 4)
        Dim DKS As Integer = 0, S500 As Integer = 0
        For u As Integer = 0 To 999
            ' A DKS slot is free when bytes 0-6 are zero; an S500 code of 0 or &HFFFFFFFF is empty.
            For b As Integer = 0 To 6
                If Memoria(MEM_DKS + u * 8 + b) <> 0 Then DKS += 1 : Exit For
            Next
            Dim Codice As UInteger = BitConverter.ToUInt32(Memoria, MEM_S500 + u * 8)
            If Codice <> 0 And Codice <> &HFFFFFFFFUI Then S500 += 1
        Next
        TX(18) = DKS And &HFF : TX(19) = DKS >> 8
        TX(20) = S500 And &HFF : TX(21) = S500 >> 8
        Return True
    End Function

    ''' <summary>AFM: command in byte 6, address in bytes 8-11, data in bytes 30-61.</summary>
    Private Function Comando_AFM(RX() As Byte, TX() As Byte) As Boolean
        Dim Indice As Integer = RX(8) Or (CInt(RX(9)) << 8)
        Dim Posizione As Integer, Lunghezza As Integer = 0

        Select Case RX(6)
            Case &H26, &H27 : Posizione = MEM_CONFIG : Lunghezza = 32
            Case &H28, &H29 : Posizione = MEM_DKS_PARAM : Lunghezza = 32
            Case &H2E, &H2F : Posizione = MEM_DKS + (Indice - 1) * 8 : Lunghezza = RX(10) * 8     ' user 1-1000, count
            Case &H49, &H4A : Posizione = MEM_S500 + (Indice - 1) * 8 : Lunghezza = RX(10) * 8    ' user 1-1000, count
            Case &H31, &H4C : Posizione = 0                                                       ' refresh: acknowledge
            Case &H63                                                                             ' sector erase
                If Indice >= 480 Then Return False
                Posizione = Flash(Indice)
                For i As Integer = 0 To SETTORE - 1
                    Memoria(Posizione + i) = &HFF
                Next
                Salva(Posizione, SETTORE)
            Case &H64 : Posizione = Flash(135) + (Indice Or (CInt(RX(10)) << 16)) * 16 : Lunghezza = RX(11) * 16  ' event, count
            Case &H65, &H66 : Posizione = Flash(0) + Indice * 256 + RX(10) * 32 : Lunghezza = 32  ' user 0-1999, block 0-7
            Case &H67, &H68 : Posizione = Flash(128) + (RX(8) * 8 + RX(9)) * 32 : Lunghezza = 32  ' channel 0-3, block 0-7
            Case &H69, &H6A : Posizione = Flash(129 + RX(10)) + Indice * 8 : Lunghezza = 8        ' day 0-365, channel 0-3
            Case &H6B, &H6C : Posizione = Flash(133) + Indice * 4 : Lunghezza = RX(10) * 4        ' card 0-1999, count
            Case &H6D, &H6E : Posizione = Flash(472 + RX(11) * 4) + Indice * 16 : Lunghezza = RX(10) * 16 ' 0-999, count, 0 S500 / 1 DKS
            Case &H6F, &H70 : Posizione = Flash(471) + Indice * 8 : Lunghezza = 8                 ' DST entry 0-100
            Case &H82 : Posizione = MEM_SERIALE : Lunghezza = 4
            Case &H83, &H84 : Posizione = MEM_PIN : Lunghezza = 8
            Case Else : Return False
        End Select
        If Lunghezza > 32 Or Posizione < 0 Or Posizione + Lunghezza > Memoria.Length Then Return False

        If Array.IndexOf(New Byte() {&H27, &H29, &H2F, &H4A, &H66, &H68, &H6A, &H6C, &H6E, &H70, &H83}, RX(6)) >= 0 Then
            Array.Copy(RX, 30, Memoria, Posizione, Lunghezza)
            Salva(Posizione, Lunghezza)
        End If
        TX(6) = RX(6)
        TX(7) = 0
        TX(8) = Lunghezza
        Array.Copy(Memoria, Posizione, TX, 30, Lunghezza)
        Return True
    End Function

    ''' <summary>AFE/AFI: firmware block (bytes 6-7, 0-8191) read or written, 8 bytes each.</summary>
    Private Function Comando_FIRMWARE(RX() As Byte, TX() As Byte) As Boolean
        Dim Blocco As Integer = RX(6) Or (CInt(RX(7)) << 8)
        If Blocco >= 8192 Then Return False
        TX(6) = RX(6)
        TX(7) = RX(7)
        If RX(1) = &HA5 Then
            Array.Copy(RX, 8, Memoria, MEM_FIRMWARE + Blocco * 8, 8)
            Salva(MEM_FIRMWARE + Blocco * 8, 8)
        Else
            ' Block type: 1 header (block 0, bytes 4-7 = sum of the bytes from 8192 on), 2 pad, 3 firmware.
            TX(8) = If(Blocco = 0, 1, If(Blocco < 1024, 2, 3))
            Array.Copy(Memoria, MEM_FIRMWARE + Blocco * 8, TX, 9, 8)
        End If
        Return True
    End Function

    ''' <summary>Builds the reply to a valid request; False when there is none to give.</summary>
    Private Function Rispondi(RX() As Byte, TX() As Byte) As Boolean
        If RX(4) = 5 Then Pacchetto_XTEA(RX, False)

        Array.Clear(TX, 0, 64)
        TX(0) = &H43
        TX(1) = RX(1) + 1
        TX(2) = RX(2)
        TX(3) = Versione
        TX(4) = RX(4)
        Select Case RX(1)
            Case &HA1 : If Comando_AFS(RX, TX) = False Then Return False
            Case &HA3, &HA5 : If Comando_FIRMWARE(RX, TX) = False Then Return False
            Case &HA7 : If Comando_AFM(RX, TX) = False Then Return False
        End Select

        If RX(4) = 5 Then Pacchetto_XTEA(TX, True)
        Dim Somma As Integer = Checksum(TX)
        TX(62) = Somma And &HFF
        TX(63) = (Somma >> 8) And &HFF
        Return True
    End Function

#End Region

    Function Main(Argomenti() As String) As Integer
        Dim FileStato As String = "", Eventi As Integer = -1

        Try
            Dim a As Integer = 0
            While a < Argomenti.Length
                Select Case Argomenti(a)
                    Case "--events" : a += 1 : Eventi = CInt(Argomenti(a))
                    Case "--live" : a += 1 : Vivo = CInt(Argomenti(a))
                    Case "--backup" : Richiesta = 145
                    Case "--update" : Richiesta = 146
                    Case "--version"
                        a += 1
                        Versione = If(Argomenti(a).StartsWith("0x"), Convert.ToByte(Argomenti(a).Substring(2), 16), CByte(Argomenti(a)))
                    Case "--state" : a += 1 : FileStato = Argomenti(a)
                    Case Else : Throw New ArgumentException(Argomenti(a))
                End Select
                a += 1
            End While
        Catch ex As Exception
            Console.Error.WriteLine("usage: Panel.exe [--events N] [--live S] [--backup|--update] [--version V] [--state FILE]")
            Return 2
        End Try

        ' ---- MEMORIA: NUOVA SCHEDA, OPPURE DAL FILE DI STATO ----
        If FileStato <> "" AndAlso IO.File.Exists(FileStato) AndAlso New IO.FileInfo(FileStato).Length = Memoria.Length Then
            Memoria = IO.File.ReadAllBytes(FileStato)
        Else
            Memoria(MEM_SERIALE) = 1
            Fabbrica()
        End If
        If Eventi >= 0 Then Crea_EVENTI(Eventi)
        If FileStato <> "" Then
            Stato = New IO.FileStream(FileStato, IO.FileMode.Create, IO.FileAccess.Write)
            Salva(0, Memoria.Length)
        End If

        ' ---- CICLO: UNA RISPOSTA PER OGNI PACCHETTO VALIDO ----
        Dim Ingresso As IO.Stream = Console.OpenStandardInput()
        Dim Uscita As IO.Stream = Console.OpenStandardOutput()
        Dim RX(63) As Byte, TX(63) As Byte, Ricevuti As Integer = 0
        Do
            Dim Letti As Integer = Ingresso.Read(RX, Ricevuti, 64 - Ricevuti)
            If Letti <= 0 Then Exit Do
            Ricevuti += Letti
            If Ricevuti < 64 Then Continue Do

            Dim Somma As Integer = Checksum(RX)
            If RX(0) = &H43 And (RX(1) = &HA1 Or RX(1) = &HA3 Or RX(1) = &HA5 Or RX(1) = &HA7) And
               RX(62) = (Somma And &HFF) And RX(63) = ((Somma >> 8) And &HFF) Then
                If Rispondi(RX, TX) Then
                    Uscita.Write(TX, 0, 64)
                    Uscita.Flush()
                End If
                Ricevuti = 0
            Else
                ' Not a frame: drop one byte and look for the next start.
                Array.Copy(RX, 1, RX, 0, 63)
                Ricevuti = 63
            End If
        Loop

        If Stato IsNot Nothing Then Stato.Close()
        Return 0
    End Function

End Module
