' Loads, saves, clears and repairs a panel's user and channel tables, its daylight-saving table
' and its event memory over a serial link, each step as one exchange through
' SERIALE_GEST_Protocol_AFM_ATM. Before every exchange a method fills the shared fields
' AFM_MEMORIA_Comando, AFM_MEMORIA_NumByte, AFM_MEMORIA_Address (four bytes, low byte first) and
' AFM_MEMORIA_Buffer (32 bytes), and after it reads any reply from ATM_MEMORIA_Buffer, so calls
' must not overlap. The Prog_* methods run groups of table reads or writes in a fixed order, stop
' at the first one returning False, and drive the shared progress bar. The *_FIX methods only
' rewrite the in-memory RCQ500W00_Utenti_UTENTE, RCQ500W00_Utenti_CANALE and
' RCQ500W00_Utenti_ASTRO arrays, so a later save is needed before the panel sees their changes.
Partial Public Class vbPrincipale
    Inherits Form

    ''' <summary>
    ''' Reads the whole configuration in a fixed order: daylight-saving table, then the service
    ''' tables, then users, then channels. Each table read returns a Boolean and the first False
    ''' ends the method with False. The Boolean from RCQ500W00_Caricamento_DST is ignored, so a
    ''' failed daylight-saving upload does not stop the reads. Progress is passed on to every table
    ''' reader, and they advance the bar that is started here.
    ''' </summary>
    Public Function RCQ500W00_Prog_FULL_READ(ByVal Progress As Boolean) As Boolean

        If Progress Then
            ' The progress bar is started only when Progress is True, with 19247 as its total.
            Call PROGRESSBAR_Controllo_INIZIA(19247)
        End If

        ' -------------------------------------
        ' Caricamento DST
        Call RCQ500W00_Caricamento_DST(False)

        ' -------------------------------------
        ' Servizi
        If RCQ500W00_Utenti_S500_READ(Progress) = False Then
            ' An early return skips PROGRESSBAR_Controllo_FINISCI at the end, so only a run where
            ' every table reads successfully reaches that call.
            Return False
        End If
        If RCQ500W00_Utenti_DKS_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_DKS_SERVICE_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_INFO_S500_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_INFO_DKS_READ(Progress) = False Then
            Return False
        End If

        ' -------------------------------------
        ' Utenti
        If RCQ500W00_Utenti_QUANOTIX_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_UTENTE_READ(Progress) = False Then
            Return False
        End If

        ' -------------------------------------
        ' Canali
        If RCQ500W00_Utenti_CANALE_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_ASTRO_READ(Progress) = False Then
            Return False
        End If

        ' Reached only when all nine table reads succeed, and it is called whether or not Progress
        ' started the bar.
        Call PROGRESSBAR_Controllo_FINISCI()

        Return True

    End Function

    ''' <summary>
    ''' Returns True without any serial exchange, and the Progress flag is not used.
    ''' </summary>
    Public Function RCQ500W00_Prog_FULL_SAVE(ByVal Progress As Boolean) As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Returns True without any serial exchange or change to the arrays, and the Progress flag is
    ''' not used.
    ''' </summary>
    Public Function RCQ500W00_Prog_FULL_CLEAR(ByVal Progress As Boolean) As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Reads only the QUANOTIX and UTENTE tables, in that order, and the first failure returns
    ''' False. The bar total here is 16250, and it is started only when Progress is True.
    ''' </summary>
    Public Function RCQ500W00_Prog_UTENTE_READ(ByVal Progress As Boolean) As Boolean

        If Progress Then
            Call PROGRESSBAR_Controllo_INIZIA(16250)
        End If

        ' -------------------------------------
        ' Utenti
        If RCQ500W00_Utenti_QUANOTIX_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_UTENTE_READ(Progress) = False Then
            Return False
        End If

        Call PROGRESSBAR_Controllo_FINISCI()

        Return True

    End Function

    ''' <summary>
    ''' QUANOTIX is written before UTENTE, and a failure in the first skips the second.
    ''' </summary>
    Public Function RCQ500W00_Prog_UTENTE_SAVE(ByVal Progress As Boolean) As Boolean

        If Progress Then
            Call PROGRESSBAR_Controllo_INIZIA(16250)
        End If

        ' -------------------------------------
        ' Utenti
        If RCQ500W00_Utenti_QUANOTIX_WRITE(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_UTENTE_WRITE(Progress) = False Then
            Return False
        End If

        Call PROGRESSBAR_Controllo_FINISCI()

        Return True

    End Function

    ''' <summary>
    ''' Sends command 99 with an empty buffer to each block address from 0 to 127, then to addresses
    ''' 133 and 134, and then reads the user tables back so the arrays match the panel again. The
    ''' Boolean from each command 99 exchange is ignored, so the result reports only the read-back.
    ''' </summary>
    Public Function RCQ500W00_Prog_UTENTE_CLEAR(ByVal Progress As Boolean) As Boolean

        Dim Utente As Integer

        ' -------------------------------------
        ' Utenti
        For Utente = 0 To 127
            ' Every shared field is set again on each pass because a previous exchange may have
            ' changed them. For example, Utente 133 gives Address(0) = 133 and Address(1) = 0.
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            ' Only the first 32 bytes of the outgoing buffer are zeroed, and AFM_MEMORIA_NumByte
            ' is 0 here.
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            Call SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        ' This second range skips addresses 128 to 132, which RCQ500W00_Prog_CANALE_CLEAR clears
        ' instead.
        For Utente = 133 To 134
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            Call SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        ' The read-back uses the same Progress flag, so the bar it starts has the UTENTE total of
        ' 16250.
        If RCQ500W00_Prog_UTENTE_READ(Progress) = False Then
            Return False
        End If


        Return True

    End Function

    ''' <summary>
    ''' Repairs the 2000 in-memory user entries, each holding eight 32-byte records. A record counts
    ''' as valid when the high nibble of its byte 3 (TipoUtente) is between 1 and 8. Records 0 to 6
    ''' that are not valid are zeroed. Each record's group is taken from bits 4-5 of its last
    ''' four-byte slot. A fallback group for each record is picked from the seven groups and ORed
    ''' into bits 6-7 of its slots. No serial exchange takes place, and the method always returns
    ''' True.
    ''' </summary>
    Public Function RCQ500W00_Prog_UTENTE_FIX() As Boolean

        Dim Utente As Integer, TipoUtente As Byte, SottoTask As Integer, SottoTaskNum As Integer

        ' -------------------------------------
        ' Fix Gruppi
        For Utente = 0 To 1999

            ' Salvataggio e azione del sottoutente
            Dim Gruppo(6) As Byte
            ' Gruppo and MainGroup are zeroed for every user, so a record that is not valid keeps
            ' group 0 and values from the previous user never carry over.
            Array.Clear(Gruppo, 0, 7)
            Dim MainGroup(6) As Byte
            Array.Clear(MainGroup, 0, 7)

            For SottoTask = 0 To 6
                ' Bits 4-7 of byte 3 give the slot count. A byte 3 value of &H35 gives TipoUtente
                ' = 3.
                TipoUtente = (RCQ500W00_Utenti_UTENTE(Utente)(SottoTask)(3) >> 4) And &HF
                If TipoUtente > 0 And TipoUtente < 9 Then
                    ' The last slot starts at byte ((TipoUtente - 1) * 4) + 2. For TipoUtente = 3
                    ' that is byte 10, and (byte >> 4) And 3 keeps only bits 4-5, so the group is
                    ' always 0 to 3.
                    Gruppo(SottoTask) = (RCQ500W00_Utenti_UTENTE(Utente)(SottoTask)(((TipoUtente - 1) << 2) + 2) >> 4) And &H3
                Else
                    ' The whole 32-byte record is zeroed, so its byte 3 becomes 0 and the second
                    ' pass below treats it as not valid again.
                    Array.Clear(RCQ500W00_Utenti_UTENTE(Utente)(SottoTask), 0, 32)
                End If
            Next

            ' Pulisco il gruppo principale dell'utente
            TipoUtente = (RCQ500W00_Utenti_UTENTE(Utente)(7)(3) >> 4) And &HF
            ' Record 7 is only zeroed when its TipoUtente is out of range. It takes no part in the
            ' group reordering that follows.
            If TipoUtente < 1 Or TipoUtente > 8 Then Array.Clear(RCQ500W00_Utenti_UTENTE(Utente)(7), 0, 32)

            ' Riordino dei sottoutenti
            If Gruppo(6) Then
                ' Each MainGroup(k) takes the first nonzero value found while walking the groups
                ' downward from Gruppo(k - 1) and wrapping past 0 to 6. The last fallback is
                ' Gruppo(k) itself, so when all seven groups are 0 the result is 0. For
                ' MainGroup(0) the order is 6, 5, 4, 3, 2, 1, 0, and a Byte in an If counts as
                ' True when it is nonzero.
                MainGroup(0) = Gruppo(6)
            Else
                If Gruppo(5) Then
                    MainGroup(0) = Gruppo(5)
                Else
                    If Gruppo(4) Then
                        MainGroup(0) = Gruppo(4)
                    Else
                        If Gruppo(3) Then
                            MainGroup(0) = Gruppo(3)
                        Else
                            If Gruppo(2) Then
                                MainGroup(0) = Gruppo(2)
                            Else
                                If Gruppo(1) Then
                                    MainGroup(0) = Gruppo(1)
                                Else
                                    MainGroup(0) = Gruppo(0)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' For MainGroup(1) the order is 0, 6, 5, 4, 3, 2, 1. With Gruppo = {0,2,0,0,3,0,0},
            ' Gruppo(0), 6 and 5 are zero and Gruppo(4) = 3 is taken.
            If Gruppo(0) Then
                MainGroup(1) = Gruppo(0)
            Else
                If Gruppo(6) Then
                    MainGroup(1) = Gruppo(6)
                Else
                    If Gruppo(5) Then
                        MainGroup(1) = Gruppo(5)
                    Else
                        If Gruppo(4) Then
                            MainGroup(1) = Gruppo(4)
                        Else
                            If Gruppo(3) Then
                                MainGroup(1) = Gruppo(3)
                            Else
                                If Gruppo(2) Then
                                    MainGroup(1) = Gruppo(2)
                                Else
                                    MainGroup(1) = Gruppo(1)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' For MainGroup(2) the order is 1, 0, 6, 5, 4, 3, 2. In the example {0,2,0,0,3,0,0},
            ' Gruppo(1) = 2 is nonzero and is taken at once.
            If Gruppo(1) Then
                MainGroup(2) = Gruppo(1)
            Else
                If Gruppo(0) Then
                    MainGroup(2) = Gruppo(0)
                Else
                    If Gruppo(6) Then
                        MainGroup(2) = Gruppo(6)
                    Else
                        If Gruppo(5) Then
                            MainGroup(2) = Gruppo(5)
                        Else
                            If Gruppo(4) Then
                                MainGroup(2) = Gruppo(4)
                            Else
                                If Gruppo(3) Then
                                    MainGroup(2) = Gruppo(3)
                                Else
                                    MainGroup(2) = Gruppo(2)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(2) Then
                MainGroup(3) = Gruppo(2)
            Else
                If Gruppo(1) Then
                    MainGroup(3) = Gruppo(1)
                Else
                    If Gruppo(0) Then
                        MainGroup(3) = Gruppo(0)
                    Else
                        If Gruppo(6) Then
                            MainGroup(3) = Gruppo(6)
                        Else
                            If Gruppo(5) Then
                                MainGroup(3) = Gruppo(5)
                            Else
                                If Gruppo(4) Then
                                    MainGroup(3) = Gruppo(4)
                                Else
                                    MainGroup(3) = Gruppo(3)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(3) Then
                MainGroup(4) = Gruppo(3)
            Else
                If Gruppo(2) Then
                    MainGroup(4) = Gruppo(2)
                Else
                    If Gruppo(1) Then
                        MainGroup(4) = Gruppo(1)
                    Else
                        If Gruppo(0) Then
                            MainGroup(4) = Gruppo(0)
                        Else
                            If Gruppo(6) Then
                                MainGroup(4) = Gruppo(6)
                            Else
                                If Gruppo(5) Then
                                    MainGroup(4) = Gruppo(5)
                                Else
                                    MainGroup(4) = Gruppo(4)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(4) Then
                MainGroup(5) = Gruppo(4)
            Else
                If Gruppo(3) Then
                    MainGroup(5) = Gruppo(3)
                Else
                    If Gruppo(2) Then
                        MainGroup(5) = Gruppo(2)
                    Else
                        If Gruppo(1) Then
                            MainGroup(5) = Gruppo(1)
                        Else
                            If Gruppo(0) Then
                                MainGroup(5) = Gruppo(0)
                            Else
                                If Gruppo(6) Then
                                    MainGroup(5) = Gruppo(6)
                                Else
                                    MainGroup(5) = Gruppo(5)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' MainGroup(6) does not follow the wrapping pattern of the other six. It walks upward
            ' 0, 1, 2, 3, 4, 5, 6, so for {0,2,0,0,3,0,0} it picks Gruppo(1) = 2 rather than
            ' Gruppo(4) = 3.
            If Gruppo(0) Then
                MainGroup(6) = Gruppo(0)
            Else
                If Gruppo(1) Then
                    MainGroup(6) = Gruppo(1)
                Else
                    If Gruppo(2) Then
                        MainGroup(6) = Gruppo(2)
                    Else
                        If Gruppo(3) Then
                            MainGroup(6) = Gruppo(3)
                        Else
                            If Gruppo(4) Then
                                MainGroup(6) = Gruppo(4)
                            Else
                                If Gruppo(5) Then
                                    MainGroup(6) = Gruppo(5)
                                Else
                                    MainGroup(6) = Gruppo(6)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Inserimento dei gruppi nei sottoutenti
            For SottoTask = 0 To 6
                ' TipoUtente is read from byte 3 again, so a record zeroed by the first pass
                ' always takes the Else branch here.
                TipoUtente = (RCQ500W00_Utenti_UTENTE(Utente)(SottoTask)(3) >> 4) And &HF
                If TipoUtente > 0 And TipoUtente < 9 Then
                    For SottoTaskNum = 0 To TipoUtente - 1
                        ' The group goes into bits 6-7 of byte 2 of every slot (bytes 2, 6, 10,
                        ' ...). It is ORed in, so bits 6-7 that are already set stay set. A
                        ' MainGroup of 2 ORs in &H80.
                        RCQ500W00_Utenti_UTENTE(Utente)(SottoTask)((SottoTaskNum << 2) + 2) = RCQ500W00_Utenti_UTENTE(Utente)(SottoTask)((SottoTaskNum << 2) + 2) Or ((MainGroup(SottoTask) << 6) And &HC0)
                    Next
                Else
                    ' In a record that is not valid, byte 2 is overwritten with only the group
                    ' bits, and the rest of the record stays zero.
                    RCQ500W00_Utenti_UTENTE(Utente)(SottoTask)(2) = (MainGroup(SottoTask) << 6) And &HC0
                End If
            Next

        Next

        Return True

    End Function

    ''' <summary>
    ''' Reads the CANALE table and then the ASTRO table. The bar total is 1496 and is started only
    ''' when Progress is True, and the first failure returns False.
    ''' </summary>
    Public Function RCQ500W00_Prog_CANALE_READ(ByVal Progress As Boolean) As Boolean

        If Progress Then
            Call PROGRESSBAR_Controllo_INIZIA(1496)
        End If

        ' -------------------------------------
        ' Canali
        If RCQ500W00_Utenti_CANALE_READ(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_ASTRO_READ(Progress) = False Then
            Return False
        End If

        Call PROGRESSBAR_Controllo_FINISCI()

        Return True

    End Function

    ''' <summary>
    ''' Writes the CANALE table and then the ASTRO table in that order, stopping at the first
    ''' failure, so ASTRO is not written when the CANALE write fails.
    ''' </summary>
    Public Function RCQ500W00_Prog_CANALE_SAVE(ByVal Progress As Boolean) As Boolean

        If Progress Then
            Call PROGRESSBAR_Controllo_INIZIA(1496)
        End If

        ' -------------------------------------
        ' Canali
        If RCQ500W00_Utenti_CANALE_WRITE(Progress) = False Then
            Return False
        End If
        If RCQ500W00_Utenti_ASTRO_WRITE(Progress) = False Then
            Return False
        End If

        Call PROGRESSBAR_Controllo_FINISCI()

        Return True

    End Function

    ''' <summary>
    ''' Sends command 99 with an empty buffer to block address 128 and then to 129 to 132, ignoring
    ''' each exchange's result, and then reads the channel tables back through
    ''' RCQ500W00_Prog_CANALE_READ.
    ''' </summary>
    Public Function RCQ500W00_Prog_CANALE_CLEAR(ByVal Progress As Boolean) As Boolean

        Dim Utente As Integer

        ' -------------------------------------
        ' Canali
        For Utente = 128 To 128
            ' Same field setup as the user clear. Address 128 fits in the low byte, so Address(1)
            ' stays 0.
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            Call SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        For Utente = 129 To 132
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = Utente And &HFF
            AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            Call SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        ' Only the read-back decides the return value, and a failed clear exchange does not.
        If RCQ500W00_Prog_CANALE_READ(Progress) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Applies the same validity check and group reordering as RCQ500W00_Prog_UTENTE_FIX to the
    ''' four in-memory channel entries. It then checks both 32-bit words of each of the 366 ASTRO
    ''' day entries of each channel. All changes stay in the arrays, and the method always returns
    ''' True.
    ''' </summary>
    Public Function RCQ500W00_Prog_CANALE_FIX() As Boolean

        Dim Utente As Integer, TipoUtente As Byte, SottoTask As Integer, SottoTaskNum As Integer
        Dim DurataTurno As UInteger, Turno As Byte, InizioTurno As Byte, InizioTempo As Integer, Giorno As Integer

        ' -------------------------------------
        ' Fix Gruppi
        For Utente = 0 To 3

            ' Salvataggio e azione del sottoutente
            Dim Gruppo(6) As Byte
            Array.Clear(Gruppo, 0, 7)
            Dim MainGroup(6) As Byte
            Array.Clear(MainGroup, 0, 7)

            For SottoTask = 0 To 6
                TipoUtente = (RCQ500W00_Utenti_CANALE(Utente)(SottoTask)(3) >> 4) And &HF
                If TipoUtente > 0 And TipoUtente < 9 Then
                    Gruppo(SottoTask) = (RCQ500W00_Utenti_CANALE(Utente)(SottoTask)(((TipoUtente - 1) << 2) + 2) >> 4) And &H3
                Else
                    Array.Clear(RCQ500W00_Utenti_CANALE(Utente)(SottoTask), 0, 32)
                End If
            Next

            ' Pulisco il gruppo principale dell'utente
            TipoUtente = (RCQ500W00_Utenti_CANALE(Utente)(7)(3) >> 4) And &HF
            If TipoUtente < 1 Or TipoUtente > 8 Then Array.Clear(RCQ500W00_Utenti_CANALE(Utente)(7), 0, 32)

            ' Riordino dei sottoutenti
            If Gruppo(6) Then
                ' Same downward-wrapping choice as in the user repair: first nonzero of Gruppo 6,
                ' 5, 4, 3, 2, 1, else Gruppo(0).
                MainGroup(0) = Gruppo(6)
            Else
                If Gruppo(5) Then
                    MainGroup(0) = Gruppo(5)
                Else
                    If Gruppo(4) Then
                        MainGroup(0) = Gruppo(4)
                    Else
                        If Gruppo(3) Then
                            MainGroup(0) = Gruppo(3)
                        Else
                            If Gruppo(2) Then
                                MainGroup(0) = Gruppo(2)
                            Else
                                If Gruppo(1) Then
                                    MainGroup(0) = Gruppo(1)
                                Else
                                    MainGroup(0) = Gruppo(0)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(0) Then
                MainGroup(1) = Gruppo(0)
            Else
                If Gruppo(6) Then
                    MainGroup(1) = Gruppo(6)
                Else
                    If Gruppo(5) Then
                        MainGroup(1) = Gruppo(5)
                    Else
                        If Gruppo(4) Then
                            MainGroup(1) = Gruppo(4)
                        Else
                            If Gruppo(3) Then
                                MainGroup(1) = Gruppo(3)
                            Else
                                If Gruppo(2) Then
                                    MainGroup(1) = Gruppo(2)
                                Else
                                    MainGroup(1) = Gruppo(1)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(1) Then
                MainGroup(2) = Gruppo(1)
            Else
                If Gruppo(0) Then
                    MainGroup(2) = Gruppo(0)
                Else
                    If Gruppo(6) Then
                        MainGroup(2) = Gruppo(6)
                    Else
                        If Gruppo(5) Then
                            MainGroup(2) = Gruppo(5)
                        Else
                            If Gruppo(4) Then
                                MainGroup(2) = Gruppo(4)
                            Else
                                If Gruppo(3) Then
                                    MainGroup(2) = Gruppo(3)
                                Else
                                    MainGroup(2) = Gruppo(2)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(2) Then
                MainGroup(3) = Gruppo(2)
            Else
                If Gruppo(1) Then
                    MainGroup(3) = Gruppo(1)
                Else
                    If Gruppo(0) Then
                        MainGroup(3) = Gruppo(0)
                    Else
                        If Gruppo(6) Then
                            MainGroup(3) = Gruppo(6)
                        Else
                            If Gruppo(5) Then
                                MainGroup(3) = Gruppo(5)
                            Else
                                If Gruppo(4) Then
                                    MainGroup(3) = Gruppo(4)
                                Else
                                    MainGroup(3) = Gruppo(3)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(3) Then
                MainGroup(4) = Gruppo(3)
            Else
                If Gruppo(2) Then
                    MainGroup(4) = Gruppo(2)
                Else
                    If Gruppo(1) Then
                        MainGroup(4) = Gruppo(1)
                    Else
                        If Gruppo(0) Then
                            MainGroup(4) = Gruppo(0)
                        Else
                            If Gruppo(6) Then
                                MainGroup(4) = Gruppo(6)
                            Else
                                If Gruppo(5) Then
                                    MainGroup(4) = Gruppo(5)
                                Else
                                    MainGroup(4) = Gruppo(4)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Gruppo(4) Then
                MainGroup(5) = Gruppo(4)
            Else
                If Gruppo(3) Then
                    MainGroup(5) = Gruppo(3)
                Else
                    If Gruppo(2) Then
                        MainGroup(5) = Gruppo(2)
                    Else
                        If Gruppo(1) Then
                            MainGroup(5) = Gruppo(1)
                        Else
                            If Gruppo(0) Then
                                MainGroup(5) = Gruppo(0)
                            Else
                                If Gruppo(6) Then
                                    MainGroup(5) = Gruppo(6)
                                Else
                                    MainGroup(5) = Gruppo(5)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' As in the user repair, MainGroup(6) walks the groups upward from 0 to 6.
            If Gruppo(0) Then
                MainGroup(6) = Gruppo(0)
            Else
                If Gruppo(1) Then
                    MainGroup(6) = Gruppo(1)
                Else
                    If Gruppo(2) Then
                        MainGroup(6) = Gruppo(2)
                    Else
                        If Gruppo(3) Then
                            MainGroup(6) = Gruppo(3)
                        Else
                            If Gruppo(4) Then
                                MainGroup(6) = Gruppo(4)
                            Else
                                If Gruppo(5) Then
                                    MainGroup(6) = Gruppo(5)
                                Else
                                    MainGroup(6) = Gruppo(6)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Inserimento dei gruppi nei sottoutenti
            For SottoTask = 0 To 6
                TipoUtente = (RCQ500W00_Utenti_CANALE(Utente)(SottoTask)(3) >> 4) And &HF
                If TipoUtente > 0 And TipoUtente < 9 Then
                    For SottoTaskNum = 0 To TipoUtente - 1
                        RCQ500W00_Utenti_CANALE(Utente)(SottoTask)((SottoTaskNum << 2) + 2) = RCQ500W00_Utenti_CANALE(Utente)(SottoTask)((SottoTaskNum << 2) + 2) Or ((MainGroup(SottoTask) << 6) And &HC0)
                    Next
                Else
                    RCQ500W00_Utenti_CANALE(Utente)(SottoTask)(2) = (MainGroup(SottoTask) << 6) And &HC0
                End If
            Next

            ' Fix Turni
            For Giorno = 0 To 365

                ' Bytes 0 to 3 of the day entry are joined low byte first into one 32-bit value.
                ' Bits 0-19 hold InizioTempo, bits 20-21 hold Turno and bits 24-31 hold
                ' InizioTurno, while bits 22-23 are not read.
                DurataTurno = 0
                DurataTurno = DurataTurno Or (RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(0) And &HFF&)
                DurataTurno = DurataTurno Or ((CUInt(RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(1)) << 8) And &HFF00&)
                DurataTurno = DurataTurno Or ((CUInt(RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(2)) << 16) And &HFF0000&)
                DurataTurno = DurataTurno Or ((CUInt(RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(3)) << 24) And &HFF000000&)
                ' For bytes 10 0E 61 F5 the value is &HF5610E10. That gives InizioTurno = &HF5 =
                ' 245, Turno = (&HF56) And 3 = 2 and InizioTempo = &H10E10 = 69136.
                InizioTurno = (DurataTurno >> 24) And &HFF&
                Turno = (DurataTurno >> 20) And &H3
                InizioTempo = DurataTurno And &HFFFFF

                ' An InizioTurno above 240 is replaced by 120, so 245 becomes 120 (&H78). Turno
                ' takes two bits, and the value 3 is replaced by 0.
                If InizioTurno > 240 Then
                    InizioTurno = 120
                End If
                If Turno > 2 Then
                    Turno = 0
                End If
                ' The word is rebuilt only when InizioTempo is below 86400. It can reach 1048575
                ' in 20 bits. The rebuild leaves bits 22-23 at zero, so the example becomes
                ' &H78210E10.
                If InizioTempo < 86400 Then
                    DurataTurno = 0
                    DurataTurno = InizioTempo And &HFFFFF
                    DurataTurno = DurataTurno Or ((CUInt(Turno) << 20) And &H300000)
                    DurataTurno = DurataTurno Or ((CUInt(InizioTurno) << 24) And &HFF000000&)
                Else
                    ' An InizioTempo of 86400 or more turns the whole word into &HFFFFFFFF,
                    ' whatever the other fields held.
                    DurataTurno = &HFFFFFFFFUI
                End If

                ' The word is stored back low byte first, so the example is written as 10 0E 21
                ' 78.
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(0) = DurataTurno And &HFF
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(1) = (DurataTurno >> 8) And &HFF
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(2) = (DurataTurno >> 16) And &HFF
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(3) = (DurataTurno >> 24) And &HFF

                ' The second word, bytes 4 to 7, gets exactly the same checks as the first, each
                ' on its own.
                DurataTurno = 0
                DurataTurno = DurataTurno Or (RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(4) And &HFF&)
                DurataTurno = DurataTurno Or ((CUInt(RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(5)) << 8) And &HFF00&)
                DurataTurno = DurataTurno Or ((CUInt(RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(6)) << 16) And &HFF0000&)
                DurataTurno = DurataTurno Or ((CUInt(RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(7)) << 24) And &HFF000000&)
                InizioTurno = (DurataTurno >> 24) And &HFF&
                Turno = (DurataTurno >> 20) And &H3
                InizioTempo = DurataTurno And &HFFFFF

                If InizioTurno > 240 Then
                    InizioTurno = 120
                End If
                If Turno > 2 Then
                    Turno = 0
                End If
                If InizioTempo < 86400 Then
                    DurataTurno = 0
                    DurataTurno = InizioTempo And &HFFFFF
                    DurataTurno = DurataTurno Or ((CUInt(Turno) << 20) And &H300000)
                    DurataTurno = DurataTurno Or ((CUInt(InizioTurno) << 24) And &HFF000000&)
                Else
                    DurataTurno = &HFFFFFFFFUI
                End If

                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(4) = DurataTurno And &HFF
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(5) = (DurataTurno >> 8) And &HFF
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(6) = (DurataTurno >> 16) And &HFF
                RCQ500W00_Utenti_ASTRO(Utente)(Giorno)(7) = (DurataTurno >> 24) And &HFF

            Next


        Next

        Return True

    End Function

    ''' <summary>
    ''' Reads ATS_Eventi_TOTALI event records through RCQ500W00_Eventi_FLASH_READ. ATS_Eventi_TOTALI
    ''' is also the bar total when Progress is True.
    ''' </summary>
    Public Function RCQ500W00_Eventi_FULL_READ(ByVal Progress As Boolean) As Boolean

        If Progress Then
            Call PROGRESSBAR_Controllo_INIZIA(ATS_Eventi_TOTALI)
        End If

        ' The count is zeroed before the read, so after a failed read RCQ500W00_Eventi_FLASH_NUM
        ' stays 0 rather than keeping an older count.
        RCQ500W00_Eventi_FLASH_NUM = 0
        If RCQ500W00_Eventi_FLASH_READ(ATS_Eventi_TOTALI, Progress) = False Then
            Return False
        Else
            ' The count is set to the requested total only when the read reports success.
            RCQ500W00_Eventi_FLASH_NUM = ATS_Eventi_TOTALI
        End If

        Call PROGRESSBAR_Controllo_FINISCI()

        Return True

    End Function

    ''' <summary>
    ''' Uploads 100 years of daylight-saving start and end points to the panel, taken from the local
    ''' time zone of the computer. Without DST_Forced it first asks, with command 111, whether the
    ''' panel already holds the marker and returns True without writing anything when it does. The
    ''' marker is written last, so a run that fails part way leaves no marker and the next call
    ''' reprograms the table.
    ''' </summary>
    Public Function RCQ500W00_Caricamento_DST(ByVal DST_Forced As Boolean) As Boolean

        Dim IndAnni As Integer, DST_Inizio As Date, DST_Fine As Date, DST_Inizio_Minuti As Integer, DST_Fine_Minuti As Integer

        ' With DST_Forced True the check is skipped and the table is always rewritten.
        If DST_Forced = False Then

            ' verifico la presenza della DST
            AFM_MEMORIA_Comando = 111
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = 0
            AFM_MEMORIA_Address(1) = 0
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            ' The marker is found only when the exchange succeeds and the first eight reply bytes
            ' spell "DST PROG". Any other reply, or a failed exchange, goes on to reprogramming.
            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) Then
                If ATM_MEMORIA_Buffer(0) = Asc("D") Then
                    If ATM_MEMORIA_Buffer(1) = Asc("S") Then
                        If ATM_MEMORIA_Buffer(2) = Asc("T") Then
                            If ATM_MEMORIA_Buffer(3) = Asc(" ") Then
                                If ATM_MEMORIA_Buffer(4) = Asc("P") Then
                                    If ATM_MEMORIA_Buffer(5) = Asc("R") Then
                                        If ATM_MEMORIA_Buffer(6) = Asc("O") Then
                                            If ATM_MEMORIA_Buffer(7) = Asc("G") Then
                                                Return True
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

        ' This loop runs once, sending command 99 with an empty buffer to block 471. Its result is
        ' ignored.
        For IndAnni = 471 To 471
            AFM_MEMORIA_Comando = 99
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = (IndAnni >> 0) And &HFF
            AFM_MEMORIA_Address(1) = (IndAnni >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
            Call SERIALE_GEST_Protocol_AFM_ATM(3, 100, False)
        Next

        ' IndAnni 0 to 99 stands for the years 2000 to 2099. Each year goes with command 112 to
        ' address IndAnni + 1, so addresses 1 to 100 hold the years and address 0 is left for the
        ' marker.
        For IndAnni = 0 To 99
            AFM_MEMORIA_Comando = 112
            AFM_MEMORIA_NumByte = 0
            AFM_MEMORIA_Address(0) = ((IndAnni + 1) >> 0) And &HFF
            AFM_MEMORIA_Address(1) = ((IndAnni + 1) >> 8) And &HFF
            AFM_MEMORIA_Address(2) = 0
            AFM_MEMORIA_Address(3) = 0
            Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

            ' TimeZone.CurrentTimeZone is the time zone of the computer running this code, so the
            ' table follows that machine's daylight-saving rules.
            DST_Inizio = TimeZone.CurrentTimeZone.GetDaylightChanges(2000 + IndAnni).Start
            ' Only the day of the transition is kept, and a fixed offset is added. (DayOfYear - 1)
            ' * 1440 + 120 for day 87 gives 123960 = &H1E438, stored low byte first as 38 E4 01 00
            ' in buffer bytes 0 to 3.
            DST_Inizio_Minuti = (DST_Inizio.DayOfYear - 1) * 1440 + 120
            AFM_MEMORIA_Buffer(0) = (DST_Inizio_Minuti >> 0) And &HFF
            AFM_MEMORIA_Buffer(1) = (DST_Inizio_Minuti >> 8) And &HFF
            AFM_MEMORIA_Buffer(2) = (DST_Inizio_Minuti >> 16) And &HFF
            AFM_MEMORIA_Buffer(3) = (DST_Inizio_Minuti >> 24) And &HFF

            DST_Fine = TimeZone.CurrentTimeZone.GetDaylightChanges(2000 + IndAnni).End
            ' The end point is built the same way but with 180 added, and it goes into buffer
            ' bytes 4 to 7.
            DST_Fine_Minuti = (DST_Fine.DayOfYear - 1) * 1440 + 180
            AFM_MEMORIA_Buffer(4) = (DST_Fine_Minuti >> 0) And &HFF
            AFM_MEMORIA_Buffer(5) = (DST_Fine_Minuti >> 8) And &HFF
            AFM_MEMORIA_Buffer(6) = (DST_Fine_Minuti >> 16) And &HFF
            AFM_MEMORIA_Buffer(7) = (DST_Fine_Minuti >> 24) And &HFF

            ' The first failed year returns False before the marker is written.
            If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
                Return False
            End If

        Next

        ' Command 112 with address 0 writes the "DST PROG" marker, which the check above looks
        ' for.
        AFM_MEMORIA_Comando = 112
        AFM_MEMORIA_NumByte = 0
        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)
        AFM_MEMORIA_Buffer(0) = Asc("D")
        AFM_MEMORIA_Buffer(1) = Asc("S")
        AFM_MEMORIA_Buffer(2) = Asc("T")
        AFM_MEMORIA_Buffer(3) = Asc(" ")
        AFM_MEMORIA_Buffer(4) = Asc("P")
        AFM_MEMORIA_Buffer(5) = Asc("R")
        AFM_MEMORIA_Buffer(6) = Asc("O")
        AFM_MEMORIA_Buffer(7) = Asc("G")

        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Sends command 76 with no address and no data, and returns the Boolean from the exchange.
    ''' </summary>
    Public Function RCQ500W00_Utente_S500_REFRESH() As Boolean

        AFM_MEMORIA_Comando = 76
        AFM_MEMORIA_NumByte = 0
        AFM_MEMORIA_Address(0) = 0
        AFM_MEMORIA_Address(1) = 0
        AFM_MEMORIA_Address(2) = 0
        AFM_MEMORIA_Address(3) = 0
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Utente is 1-based, and entry Utente - 1 of RCQ500W00_Utenti_S500 is cleared. Only values
    ''' above 1000 are refused.
    ''' </summary>
    Public Function RCQ500W00_Utente_S500_CLEAR(ByVal Utente As Integer) As Boolean

        If Utente > 1000 Then
            Return False
        End If

        ' The in-memory entry is replaced by a new zeroed 8-byte array before the device is asked,
        ' so the entry stays cleared even when the exchange fails.
        ReDim RCQ500W00_Utenti_S500(Utente - 1)(7)
        Array.Clear(RCQ500W00_Utenti_S500(Utente - 1), 0, 8)

        ' Command 75 is sent with the 1-based number as address bytes 0-1, low byte first.
        ' Address(2) = 1 matches the count byte used by the block read below.
        AFM_MEMORIA_Comando = 75
        AFM_MEMORIA_NumByte = 0
        AFM_MEMORIA_Address(0) = (Utente >> 0) And &HFF
        AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
        AFM_MEMORIA_Address(2) = 1
        AFM_MEMORIA_Address(3) = 0
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads Numero consecutive 8-byte entries starting at 1-based number Utente with one command
    ''' 73 exchange. The entries land at indexes Utente - 1 to Utente - 2 + Numero.
    ''' </summary>
    Public Function RCQ500W00_Utente_S500_READ(ByVal Utente As Integer, ByVal Numero As Integer) As Boolean

        Dim NumUtente As Integer, MsgCount As Integer

        ' The last index read must stay within the first 1000 numbers. Utente = 997 with Numero =
        ' 4 gives 997 - 1 + 4 = 1000 and is allowed, filling indexes 996 to 999.
        If Utente - 1 + Numero > 1000 Then
            Return False
        End If

        ' The target entries are replaced by zeroed 8-byte arrays first, so after a failed
        ' exchange they read as zero rather than keeping older data.
        For MsgCount = 0 To Numero - 1
            ReDim RCQ500W00_Utenti_S500(Utente - 1 + MsgCount)(7)
            Array.Clear(RCQ500W00_Utenti_S500(Utente - 1 + MsgCount), 0, 8)
        Next

        AFM_MEMORIA_Comando = 73
        AFM_MEMORIA_NumByte = 0
        AFM_MEMORIA_Address(0) = (Utente >> 0) And &HFF
        AFM_MEMORIA_Address(1) = (Utente >> 8) And &HFF
        ' Address(2) carries the entry count, and Address(3) is unused.
        AFM_MEMORIA_Address(2) = Numero
        AFM_MEMORIA_Address(3) = 0
        Array.Clear(AFM_MEMORIA_Buffer, 0, 32)

        If SERIALE_GEST_Protocol_AFM_ATM(3, 100, False) = False Then
            Return False
        Else
            ' The reply is cut into 8-byte pieces. Entry MsgCount comes from reply offset MsgCount
            ' * 8, so four entries use reply bytes 0 to 31.
            For MsgCount = 0 To Numero - 1
                NumUtente = (Utente - 1 + MsgCount)
                Array.Copy(ATM_MEMORIA_Buffer, MsgCount << 3, RCQ500W00_Utenti_S500(NumUtente), 0, 8)
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads all 1000 entries in 250 blocks of four. It does not start the bar itself, and when
    ''' ProgressBar is True it adds one step per block to a bar started by the caller.
    ''' </summary>
    Public Function RCQ500W00_Utenti_S500_READ(ByVal ProgressBar As Boolean) As Boolean

        Dim Utente As Integer

        For Utente = 0 To 249
            ' The block start 1 + (Utente << 2) runs 1, 5, 9, ..., 997, so the blocks cover
            ' numbers 1 to 1000 without gaps or overlap. The first failed block stops the loop
            ' with False.
            If RCQ500W00_Utente_S500_READ(1 + (Utente << 2), 4) = False Then
                Return False
            End If
            If ProgressBar Then
                Call PROGRESSBAR_Controllo_AGGIORNA(1)
            End If
        Next

        Return True

    End Function

End Class
