' Moves per-user records between this form's in-memory jagged byte tables and a device, using a
' shared serial command exchange, and snapshots or restores those tables. Each single-transfer
' function fills the shared request fields (AFM_MEMORIA_Comando, AFM_MEMORIA_NumByte,
' AFM_MEMORIA_Address, AFM_MEMORIA_Buffer), calls SERIALE_GEST_Protocol_AFM_ATM, and on success
' copies any reply out of ATM_MEMORIA_Buffer. The bulk functions split a table into fixed-size
' chunks that fit the 32-byte buffer, stop at the first failed chunk, and can advance a progress
' bar once per chunk. The backup and restore functions copy between each live table and its tmp
' counterpart. All of these share the same request and reply fields, so one exchange must finish
' before the next is prepared.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends Numero consecutive 8-byte records starting at the 1-based user number Utente, which
    ''' maps to array index Utente - 1. The range check lets the last index reach 999: Utente = 997
    ''' with Numero = 4 gives 997 - 1 + 4 = 1000, which is accepted and covers indices 996 to 999.
    ''' </summary>
    Function RCQ500W00_Utente_S500_WRITE(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean


        If (Utente - 1 + Numero) > 1000 Then

            RCQ500W00_Utente_S500_WRITE = False

        Else


            ' Every slot in the range must already hold an array. A Nothing slot ends the function
            ' with False before any request field is changed, so nothing is sent.
            For Riga As Integer = 0 To Numero - 1
                If RCQ500W00_Utenti_S500(Utente - 1 + Riga) Is Nothing Then
                    RCQ500W00_Utente_S500_WRITE = False
                    Exit Function
                End If
            Next Riga


            AFM_MEMORIA_Comando = 74
            AFM_MEMORIA_NumByte = 0
            ' The address goes out as a 16-bit value, low byte first; Utente = 257 gives bytes 1
            ' and 1. The 1-based number is sent, not the array index.
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = Numero
            AFM_MEMORIA_Address(3) = 0
            ' The request buffer is cleared over 32 bytes, which holds four 8-byte records; the
            ' bulk caller here never passes more than four.
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)


            For Riga As Integer = 0 To Numero - 1
                ' Riga << 3 is Riga * 8, so the third record (Riga = 2) fills bytes 16 to 23.
                Array.Copy(RCQ500W00_Utenti_S500(Utente - 1 + Riga), 0, AFM_MEMORIA_Buffer, Riga << 3, 8)
            Next


            ' Success is decided only by the return value of the exchange; every call in this
            ' class passes the same arguments 3, 100 and False.
            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then

                RCQ500W00_Utente_S500_WRITE = False

            Else

                RCQ500W00_Utente_S500_WRITE = True

            End If

        End If

    End Function

    ''' <summary>
    ''' Writes the whole table as 250 chunks of four users. Riga = 0 sends users 1 to 4 and Riga =
    ''' 249 sends users 997 to 1000. On the first failed chunk it returns False, and the chunks
    ''' already sent stay written. With ProgressBar set, the bar advances 250 times in total.
    ''' </summary>
    Function RCQ500W00_Utenti_S500_WRITE(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 0 To 249
            If RCQ500W00_Utente_S500_WRITE(1 + (Riga << 2), 4) = False Then

                RCQ500W00_Utenti_S500_WRITE = False
                Exit Function

            End If

            If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next Riga

        RCQ500W00_Utenti_S500_WRITE = True

    End Function

    ''' <summary>
    ''' Copies every live S500 slot into the matching tmp slot, resizing each tmp slot to 8 bytes
    ''' and zeroing it first. The tmp table must already have at least as many slots, and every live
    ''' slot must hold an array, because its Length is read. Always returns True.
    ''' </summary>
    Function RCQ500W00_Utente_S500_BACKUP() As Boolean

        For indice1 = 0 To (RCQ500W00_Utenti_S500.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_S500(indice1)(7)
            Array.Clear(tmpRCQ500W00_Utenti_S500(indice1), 0, 8)
            Array.Copy(RCQ500W00_Utenti_S500(indice1), 0, tmpRCQ500W00_Utenti_S500(indice1), 0, RCQ500W00_Utenti_S500(indice1).Length)
        Next indice1


        RCQ500W00_Utente_S500_BACKUP = True

    End Function

    ''' <summary>
    ''' Reverse of the backup: each tmp slot is copied over a resized, zeroed live slot, driven by
    ''' the tmp table's length. Always returns True.
    ''' </summary>
    Function RCQ500W00_Utente_S500_RESTORE() As Boolean

        For indice1 = 0 To (tmpRCQ500W00_Utenti_S500.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_S500(indice1)(7)
            Array.Clear(RCQ500W00_Utenti_S500(indice1), 0, 8)
            Array.Copy(tmpRCQ500W00_Utenti_S500(indice1), 0, RCQ500W00_Utenti_S500(indice1), 0, tmpRCQ500W00_Utenti_S500(indice1).Length)
        Next indice1

        RCQ500W00_Utente_S500_RESTORE = True

    End Function

    ''' <summary>
    ''' Sends command 49 with an all-zero address and an empty buffer. No reply data is read back;
    ''' only the exchange result is returned.
    ''' </summary>
    Function RCQ500W00_Utente_DKS_REFRESH() As Boolean

        AFM_MEMORIA_Comando = 49
        AFM_MEMORIA_NumByte = 0
        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)


        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
            RCQ500W00_Utente_DKS_REFRESH = False
        Else
            RCQ500W00_Utente_DKS_REFRESH = True
        End If

    End Function

    ''' <summary>
    ''' The local slot for Utente is reset to eight zero bytes before command 48 is sent with a
    ''' count of 1. The local copy is therefore zeroed even when the exchange fails. Only values
    ''' above 1000 are rejected.
    ''' </summary>
    Function RCQ500W00_Utente_DKS_CLEAR(ByVal Utente As Integer) As Boolean

        If Utente > 1000 Then

            RCQ500W00_Utente_DKS_CLEAR = False

        Else

            ReDim RCQ500W00_Utenti_DKS(Utente - 1)(7)
            Array.Clear(RCQ500W00_Utenti_DKS(Utente - 1), 0, 8)

            AFM_MEMORIA_Comando = 48
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 1
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)


            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
                RCQ500W00_Utente_DKS_CLEAR = False
            Else

                RCQ500W00_Utente_DKS_CLEAR = True

            End If

        End If

    End Function

    ''' <summary>
    ''' Reads Numero 8-byte records starting at user Utente, using the same range rule as the
    ''' writes. The target slots are replaced with fresh zeroed arrays before the request is sent,
    ''' so after a failed exchange they hold zeros, not their earlier contents.
    ''' </summary>
    Function RCQ500W00_Utente_DKS_READ(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean


        If (Utente - 1 + Numero) > 1000 Then

            RCQ500W00_Utente_DKS_READ = False

        Else

            For indice1 = 0 To Numero - 1
                ReDim RCQ500W00_Utenti_DKS(Utente - 1 + indice1)(7)
                Array.Clear(RCQ500W00_Utenti_DKS(Utente - 1 + indice1), 0, 8)
            Next indice1


            AFM_MEMORIA_Comando = 46
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = Numero
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)


            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then

                RCQ500W00_Utente_DKS_READ = False

            Else

                For indice1 = 0 To Numero - 1
                    ' Record i of the reply starts at byte i * 8. For Utente = 5 and Numero = 4,
                    ' offsets 0, 8, 16 and 24 fill indices 4 to 7.
                    Array.Copy(ATM_MEMORIA_Buffer, indice1 << 3, RCQ500W00_Utenti_DKS(Utente - 1 + indice1), 0, 8)
                Next indice1

                RCQ500W00_Utente_DKS_READ = True

            End If

        End If

    End Function
    ''' <summary>
    ''' Reads all 1000 DKS users as 250 chunks of four, with the same chunking, early stop and
    ''' progress stepping as the S500 bulk write.
    ''' </summary>
    Function RCQ500W00_Utenti_DKS_READ(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 0 To 249
            If RCQ500W00_Utente_DKS_READ(1 + (Riga << 2), 4) = False Then

                RCQ500W00_Utenti_DKS_READ = False
                Exit Function

            End If

            If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next Riga

        RCQ500W00_Utenti_DKS_READ = True

    End Function

    ''' <summary>
    ''' Fills six 4-byte service entries from the parameter block that RCQ500W00_ParamDKS_READ
    ''' leaves in ATM_MEMORIA_Buffer. The entries are zeroed first, so they stay zero if that read
    ''' fails.
    ''' </summary>
    Function RCQ500W00_Utenti_DKS_SERVICE_READ(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 0 To 5

            ReDim RCQ500W00_Utenti_DKS_SERVICE(Riga)(3)
            Array.Clear(RCQ500W00_Utenti_DKS_SERVICE(Riga), 0, 4)

        Next Riga


        If RCQ500W00_ParamDKS_READ() = False Then

            RCQ500W00_Utenti_DKS_SERVICE_READ = False
            Exit Function

        End If

        ' Entry 0 takes only the three bytes 2 to 4, and its fourth byte is forced to 0. Entries 1
        ' to 5 take four bytes each from bytes 5 to 24, so entry n starts at byte 4n + 1 for n of
        ' 1 or more; entry 5 starts at 21.
        RCQ500W00_Utenti_DKS_SERVICE(0)(0) = ATM_MEMORIA_Buffer(2)
        RCQ500W00_Utenti_DKS_SERVICE(0)(1) = ATM_MEMORIA_Buffer(3)
        RCQ500W00_Utenti_DKS_SERVICE(0)(2) = ATM_MEMORIA_Buffer(4)
        RCQ500W00_Utenti_DKS_SERVICE(0)(3) = 0
        RCQ500W00_Utenti_DKS_SERVICE(1)(0) = ATM_MEMORIA_Buffer(5)
        RCQ500W00_Utenti_DKS_SERVICE(1)(1) = ATM_MEMORIA_Buffer(6)
        RCQ500W00_Utenti_DKS_SERVICE(1)(2) = ATM_MEMORIA_Buffer(7)
        RCQ500W00_Utenti_DKS_SERVICE(1)(3) = ATM_MEMORIA_Buffer(8)
        RCQ500W00_Utenti_DKS_SERVICE(2)(0) = ATM_MEMORIA_Buffer(9)
        RCQ500W00_Utenti_DKS_SERVICE(2)(1) = ATM_MEMORIA_Buffer(10)
        RCQ500W00_Utenti_DKS_SERVICE(2)(2) = ATM_MEMORIA_Buffer(11)
        RCQ500W00_Utenti_DKS_SERVICE(2)(3) = ATM_MEMORIA_Buffer(12)
        RCQ500W00_Utenti_DKS_SERVICE(3)(0) = ATM_MEMORIA_Buffer(13)
        RCQ500W00_Utenti_DKS_SERVICE(3)(1) = ATM_MEMORIA_Buffer(14)
        RCQ500W00_Utenti_DKS_SERVICE(3)(2) = ATM_MEMORIA_Buffer(15)
        RCQ500W00_Utenti_DKS_SERVICE(3)(3) = ATM_MEMORIA_Buffer(16)
        RCQ500W00_Utenti_DKS_SERVICE(4)(0) = ATM_MEMORIA_Buffer(17)
        RCQ500W00_Utenti_DKS_SERVICE(4)(1) = ATM_MEMORIA_Buffer(18)
        RCQ500W00_Utenti_DKS_SERVICE(4)(2) = ATM_MEMORIA_Buffer(19)
        RCQ500W00_Utenti_DKS_SERVICE(4)(3) = ATM_MEMORIA_Buffer(20)
        RCQ500W00_Utenti_DKS_SERVICE(5)(0) = ATM_MEMORIA_Buffer(21)
        RCQ500W00_Utenti_DKS_SERVICE(5)(1) = ATM_MEMORIA_Buffer(22)
        RCQ500W00_Utenti_DKS_SERVICE(5)(2) = ATM_MEMORIA_Buffer(23)
        RCQ500W00_Utenti_DKS_SERVICE(5)(3) = ATM_MEMORIA_Buffer(24)

        ' One progress step is made for the whole service read, and only after the read succeeded.
        If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)

        RCQ500W00_Utenti_DKS_SERVICE_READ = True

    End Function

    ''' <summary>
    ''' Same checks and packing as the S500 single write, but reads from the DKS table and sends
    ''' command 47.
    ''' </summary>
    Function RCQ500W00_Utente_DKS_WRITE(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean


        If (Utente - 1 + Numero) > 1000 Then

            RCQ500W00_Utente_DKS_WRITE = False

        Else


            For Riga As Integer = 0 To Numero - 1

                If RCQ500W00_Utenti_DKS(Utente - 1 + Riga) Is Nothing Then

                    RCQ500W00_Utente_DKS_WRITE = False
                    Exit Function

                End If

            Next Riga


            AFM_MEMORIA_Comando = 47
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = Numero
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)


            For Riga As Integer = 0 To Numero - 1
                Array.Copy(RCQ500W00_Utenti_DKS(Utente - 1 + Riga), 0, AFM_MEMORIA_Buffer, Riga << 3, 8)
            Next


            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then

                RCQ500W00_Utente_DKS_WRITE = False

            Else

                RCQ500W00_Utente_DKS_WRITE = True

            End If

        End If

    End Function
    ''' <summary>
    ''' Writes all 1000 DKS users as 250 chunks of four users 1 to 1000 and stops at the first
    ''' failure, so earlier chunks remain written.
    ''' </summary>
    Function RCQ500W00_Utenti_DKS_WRITE(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 0 To 249
            If RCQ500W00_Utente_DKS_WRITE(1 + (Riga << 2), 4) = False Then

                RCQ500W00_Utenti_DKS_WRITE = False
                Exit Function

            End If

            If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next Riga

        RCQ500W00_Utenti_DKS_WRITE = True

    End Function
    ''' <summary>
    ''' Read-modify-write of the device parameter block. It reads the current block, takes all of it
    ''' as the outgoing buffer, overlays the service entries and then saves. A failed read aborts
    ''' before anything is saved.
    ''' </summary>
    Function RCQ500W00_Utenti_DKS_SERVICE_WRITE(ByVal ProgressBar As Boolean) As Boolean

        If RCQ500W00_ParamDKS_READ() = False Then

            RCQ500W00_Utenti_DKS_SERVICE_WRITE = False
            Exit Function

        End If


        ' The copy must come before the overlay. Bytes 0, 1 and 25 to 31 are not touched below, so
        ' they keep the values just read instead of stale request data.
        Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

        ' The overlay mirrors the read layout. Entry 0 writes only three bytes, because byte 5
        ' belongs to entry 1, so entry 0's fourth byte never reaches the device.
        AFM_MEMORIA_Buffer(2) = RCQ500W00_Utenti_DKS_SERVICE(0)(0)
        AFM_MEMORIA_Buffer(3) = RCQ500W00_Utenti_DKS_SERVICE(0)(1)
        AFM_MEMORIA_Buffer(4) = RCQ500W00_Utenti_DKS_SERVICE(0)(2)
        AFM_MEMORIA_Buffer(5) = RCQ500W00_Utenti_DKS_SERVICE(1)(0)
        AFM_MEMORIA_Buffer(6) = RCQ500W00_Utenti_DKS_SERVICE(1)(1)
        AFM_MEMORIA_Buffer(7) = RCQ500W00_Utenti_DKS_SERVICE(1)(2)
        AFM_MEMORIA_Buffer(8) = RCQ500W00_Utenti_DKS_SERVICE(1)(3)
        AFM_MEMORIA_Buffer(9) = RCQ500W00_Utenti_DKS_SERVICE(2)(0)
        AFM_MEMORIA_Buffer(10) = RCQ500W00_Utenti_DKS_SERVICE(2)(1)
        AFM_MEMORIA_Buffer(11) = RCQ500W00_Utenti_DKS_SERVICE(2)(2)
        AFM_MEMORIA_Buffer(12) = RCQ500W00_Utenti_DKS_SERVICE(2)(3)
        AFM_MEMORIA_Buffer(13) = RCQ500W00_Utenti_DKS_SERVICE(3)(0)
        AFM_MEMORIA_Buffer(14) = RCQ500W00_Utenti_DKS_SERVICE(3)(1)
        AFM_MEMORIA_Buffer(15) = RCQ500W00_Utenti_DKS_SERVICE(3)(2)
        AFM_MEMORIA_Buffer(16) = RCQ500W00_Utenti_DKS_SERVICE(3)(3)
        AFM_MEMORIA_Buffer(17) = RCQ500W00_Utenti_DKS_SERVICE(4)(0)
        AFM_MEMORIA_Buffer(18) = RCQ500W00_Utenti_DKS_SERVICE(4)(1)
        AFM_MEMORIA_Buffer(19) = RCQ500W00_Utenti_DKS_SERVICE(4)(2)
        AFM_MEMORIA_Buffer(20) = RCQ500W00_Utenti_DKS_SERVICE(4)(3)
        AFM_MEMORIA_Buffer(21) = RCQ500W00_Utenti_DKS_SERVICE(5)(0)
        AFM_MEMORIA_Buffer(22) = RCQ500W00_Utenti_DKS_SERVICE(5)(1)
        AFM_MEMORIA_Buffer(23) = RCQ500W00_Utenti_DKS_SERVICE(5)(2)
        AFM_MEMORIA_Buffer(24) = RCQ500W00_Utenti_DKS_SERVICE(5)(3)


        ' The assembled block is left in AFM_MEMORIA_Buffer when RCQ500W00_ParamDKS_SAVE is
        ' called; progress advances only if the save succeeds.
        If RCQ500W00_ParamDKS_SAVE() = False Then

            RCQ500W00_Utenti_DKS_SERVICE_WRITE = False
            Exit Function

        End If

        If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)

        RCQ500W00_Utenti_DKS_SERVICE_WRITE = True

    End Function

    ''' <summary>
    ''' Snapshots both DKS tables: the user records at 8 bytes per slot and the service entries at 4
    ''' bytes per slot. Each tmp slot is resized and zeroed before the copy. Both live tables must
    ''' be fully allocated.
    ''' </summary>
    Function RCQ500W00_Utente_DKS_BACKUP() As Boolean

        For indice1 = 0 To (RCQ500W00_Utenti_DKS.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_DKS(indice1)(7)
            Array.Clear(tmpRCQ500W00_Utenti_DKS(indice1), 0, 8)
            Array.Copy(RCQ500W00_Utenti_DKS(indice1), 0, tmpRCQ500W00_Utenti_DKS(indice1), 0, RCQ500W00_Utenti_DKS(indice1).Length)
        Next indice1


        For indice1 = 0 To (RCQ500W00_Utenti_DKS_SERVICE.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_DKS_SERVICE(indice1)(3)
            Array.Clear(tmpRCQ500W00_Utenti_DKS_SERVICE(indice1), 0, 4)
            Array.Copy(RCQ500W00_Utenti_DKS_SERVICE(indice1), 0, tmpRCQ500W00_Utenti_DKS_SERVICE(indice1), 0, RCQ500W00_Utenti_DKS_SERVICE(indice1).Length)
        Next indice1

        RCQ500W00_Utente_DKS_BACKUP = True

    End Function

    ''' <summary>
    ''' Restores both DKS tables from their tmp copies, in the same order as the backup, with loop
    ''' bounds taken from the tmp tables.
    ''' </summary>
    Function RCQ500W00_Utente_DKS_RESTORE() As Boolean

        For indice1 = 0 To (tmpRCQ500W00_Utenti_DKS.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_DKS(indice1)(7)
            Array.Clear(RCQ500W00_Utenti_DKS(indice1), 0, 8)
            Array.Copy(tmpRCQ500W00_Utenti_DKS(indice1), 0, RCQ500W00_Utenti_DKS(indice1), 0, tmpRCQ500W00_Utenti_DKS(indice1).Length)
        Next indice1


        For indice1 = 0 To (tmpRCQ500W00_Utenti_DKS_SERVICE.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_DKS_SERVICE(indice1)(3)
            Array.Clear(RCQ500W00_Utenti_DKS_SERVICE(indice1), 0, 4)
            Array.Copy(tmpRCQ500W00_Utenti_DKS_SERVICE(indice1), 0, RCQ500W00_Utenti_DKS_SERVICE(indice1), 0, tmpRCQ500W00_Utenti_DKS_SERVICE(indice1).Length)
        Next indice1

        RCQ500W00_Utente_DKS_RESTORE = True

    End Function

    ''' <summary>
    ''' Reads Numero 16-byte info records. Unlike the 8-byte tables, slots are indexed by Utente
    ''' directly, not Utente - 1, and the check uses &gt;= 1000. Utente = 998 with Numero = 2 gives
    ''' 999 and is accepted, filling indices 998 and 999. Utente = 999 gives 1000 and is rejected.
    ''' </summary>
    Function RCQ500W00_Utente_INFO_S500_READ(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean

        If ((Utente - 1 + Numero) >= 1000) Then

            RCQ500W00_Utente_INFO_S500_READ = False

        Else

            For indice1 = 0 To Numero - 1
                ' Each target slot is recreated with 16 bytes set to &H20 before the request, so
                ' after a failed exchange it keeps that fill value.
                ReDim RCQ500W00_Utenti_INFO_S500(Utente + indice1)(15)
                For indiceCampo As Integer = 0 To 15 Step 1
                    RCQ500W00_Utenti_INFO_S500(Utente + indice1)(indiceCampo) = &H20
                Next indiceCampo
            Next indice1

            ' Command &H6D with Address(3) = 0. The DKS info read sends the same command with
            ' Address(3) = 1, so that byte alone decides which table the reply comes from.
            AFM_MEMORIA_Comando = &H6D
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = Numero
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
                RCQ500W00_Utente_INFO_S500_READ = False
            Else

                For indice As Integer = 0 To Numero - 1
                    ' indice << 4 is a 16-byte stride. The 32-byte buffer holds exactly two
                    ' records, which matches the bulk callers' count of 2.
                    Array.Copy(ATM_MEMORIA_Buffer, indice << 4, RCQ500W00_Utenti_INFO_S500(Utente + indice), 0, 16)
                Next indice
                RCQ500W00_Utente_INFO_S500_READ = True

            End If
        End If

    End Function

    ''' <summary>
    ''' Reads the info table as 500 pairs starting at user 0: Riga = 0 covers 0 and 1, and Riga =
    ''' 499 covers 998 and 999, so indices 0 to 999 are filled.
    ''' </summary>
    Function RCQ500W00_Utenti_INFO_S500_READ(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 0 To 499
            If RCQ500W00_Utente_INFO_S500_READ(Riga << 1, 2) = False Then
                RCQ500W00_Utenti_INFO_S500_READ = False
                Exit Function
            End If

            If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next Riga

        RCQ500W00_Utenti_INFO_S500_READ = True
    End Function

    ''' <summary>
    ''' Sends Numero 16-byte info records with command &amp;H6E, using the same direct indexing and
    ''' &gt;= 1000 bound as the info read. Any Nothing slot aborts before sending.
    ''' </summary>
    Function RCQ500W00_Utente_INFO_S500_WRITE(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean
        If ((Utente - 1 + Numero) >= 1000) Then
            RCQ500W00_Utente_INFO_S500_WRITE = False
        Else
            For Riga As Integer = 0 To (Numero - 1) Step 1
                If RCQ500W00_Utenti_INFO_S500(Utente + Riga) Is Nothing Then
                    RCQ500W00_Utente_INFO_S500_WRITE = False
                    Exit Function
                End If
            Next Riga

            AFM_MEMORIA_Comando = &H6E
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = Numero
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            For Riga As Integer = 0 To (Numero - 1) Step 1
                Array.Copy(RCQ500W00_Utenti_INFO_S500(Utente + Riga), 0, AFM_MEMORIA_Buffer, Riga << 4, 16)
            Next Riga

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
                RCQ500W00_Utente_INFO_S500_WRITE = False
            Else
                RCQ500W00_Utente_INFO_S500_WRITE = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Before the pairs are written, command &amp;H63 is sent once for each address 472 to 475; 472
    ''' goes out as low byte &amp;HD8 and high byte 1. Those results are ignored, so a failure there
    ''' does not stop the write.
    ''' </summary>
    Function RCQ500W00_Utenti_INFO_S500_WRITE(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 472 To 475
            AFM_MEMORIA_Comando = &H63
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Riga And &HFF
            AFM_MEMORIA_Address(1) = (Riga >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next Riga

        ' The 500 pair writes mirror the bulk info read and stop at the first failure; pairs
        ' already sent stay written.
        For Riga As Integer = 0 To 499
            If RCQ500W00_Utente_INFO_S500_WRITE(Riga << 1, 2) = False Then
                RCQ500W00_Utenti_INFO_S500_WRITE = False
                Exit Function
            End If
            If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next Riga

        RCQ500W00_Utenti_INFO_S500_WRITE = True
    End Function

    ''' <summary>
    ''' Snapshots the S500 info table into its tmp copy, 16 zeroed bytes per slot before each copy.
    ''' The tmp table must already be long enough.
    ''' </summary>
    Function RCQ500W00_Utente_INFO_S500_BACKUP() As Boolean

        For indice1 = 0 To (RCQ500W00_Utenti_INFO_S500.Length - 1)
            ReDim Preserve tmpRCQ500W00_Utenti_INFO_S500(indice1)(15)
            Array.Clear(tmpRCQ500W00_Utenti_INFO_S500(indice1), 0, 16)
            Array.Copy(RCQ500W00_Utenti_INFO_S500(indice1), 0, tmpRCQ500W00_Utenti_INFO_S500(indice1), 0, RCQ500W00_Utenti_INFO_S500(indice1).Length)
        Next indice1

        RCQ500W00_Utente_INFO_S500_BACKUP = True


    End Function

    ''' <summary>
    ''' Restores the S500 info table from the tmp copy, sizing each live slot to 16 bytes first.
    ''' </summary>
    Function RCQ500W00_Utente_INFO_S500_RESTORE() As Boolean

        For indice1 = 0 To (tmpRCQ500W00_Utenti_INFO_S500.Length - 1)
            ReDim Preserve RCQ500W00_Utenti_INFO_S500(indice1)(15)
            Array.Clear(RCQ500W00_Utenti_INFO_S500(indice1), 0, 16)
            Array.Copy(tmpRCQ500W00_Utenti_INFO_S500(indice1), 0, RCQ500W00_Utenti_INFO_S500(indice1), 0, tmpRCQ500W00_Utenti_INFO_S500(indice1).Length)
        Next indice1

        RCQ500W00_Utente_INFO_S500_RESTORE = True


    End Function

    ''' <summary>
    ''' Same as the S500 info read but targets the DKS info table, selected by Address(3) = 1. It
    ''' uses the same &amp;H20 prefill and the same 16-byte stride.
    ''' </summary>
    Function RCQ500W00_Utente_INFO_DKS_READ(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean

        If ((Utente - 1 + Numero) >= 1000) Then
            RCQ500W00_Utente_INFO_DKS_READ = False

        Else

            For indice1 = 0 To Numero - 1
                ReDim RCQ500W00_Utenti_INFO_DKS(Utente + indice1)(15)
                For indiceCampo As Integer = 0 To 15 Step 1
                    RCQ500W00_Utenti_INFO_DKS(Utente + indice1)(indiceCampo) = &H20
                Next indiceCampo
            Next indice1

            AFM_MEMORIA_Comando = &H6D
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = Numero
            AFM_MEMORIA_Address(3) = 1
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
                RCQ500W00_Utente_INFO_DKS_READ = False
            Else

                For indice As Integer = 0 To Numero - 1
                    Array.Copy(ATM_MEMORIA_Buffer, indice << 4, RCQ500W00_Utenti_INFO_DKS(Utente + indice), 0, 16)
                Next indice
                RCQ500W00_Utente_INFO_DKS_READ = True

            End If
        End If
    End Function

    ''' <summary>
    ''' Reads the whole DKS info table as 500 pairs covering indices 0 to 999, returning False at
    ''' the first failed pair.
    ''' </summary>
    Function RCQ500W00_Utenti_INFO_DKS_READ(ByVal ProgressBar As Boolean) As Boolean

        For Riga As Integer = 0 To 499
            If RCQ500W00_Utente_INFO_DKS_READ(Riga << 1, 2) = False Then
                RCQ500W00_Utenti_INFO_DKS_READ = False
                Exit Function
            End If

            If ProgressBar = True Then PROGRESSBAR_Controllo_AGGIORNA(1)
        Next Riga

        RCQ500W00_Utenti_INFO_DKS_READ = True

    End Function

End Class
