Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Text
Imports Microsoft.Win32

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    Sub INTERFACE_Caricamento_SUBMENU_03_01_SECT_02()

        lblSUBMENU_03_01_SECT_02_02.Text = INTERFACE_CaricaStringa(207) : lblSUBMENU_03_01_SECT_02_02.Tag = 207
        lblSUBMENU_03_01_SECT_02_03.Text = INTERFACE_CaricaStringa(208) : lblSUBMENU_03_01_SECT_02_03.Tag = 208
        lblSUBMENU_03_01_SECT_02_08.Text = INTERFACE_CaricaStringa(211) : lblSUBMENU_03_01_SECT_02_08.Tag = 211
        lblSUBMENU_03_01_SECT_02_09.Text = INTERFACE_CaricaStringa(212) : lblSUBMENU_03_01_SECT_02_09.Tag = 212

        ' Matches the 1000 slots (0..999) of the user tables. Rows are built on demand by
        ' RetrieveVirtualItem.
        listSUBMENU_03_01_SECT_02.VirtualListSize = 1000
        ' Scrolls the list back to the first row.
        listSUBMENU_03_01_SECT_02.Items.Item(0).EnsureVisible()

    End Sub

    Sub INTERFACE_Abilitazione_SUBMENU_03_01_SECT_02(Abilitato As Boolean)

        ' Other handlers test MultiSelect = True as the enable flag, so turning it off also blocks
        ' right-click port changes and double-click editing.
        listSUBMENU_03_01_SECT_02.MultiSelect = Abilitato

    End Sub

    Private Sub listSUBMENU_03_01_SECT_02_RetrieveVirtualItem(ByVal sender As Object, ByVal e As RetrieveVirtualItemEventArgs) Handles listSUBMENU_03_01_SECT_02.RetrieveVirtualItem

        Dim DKS_CODE_RFID As UInt32 = 0
        Dim lista_UTENTE As String
        Dim lista_TIPO As String
        Dim lista_KEY As String
        Dim lista_PORT_01 As String
        Dim lista_PORT_02 As String
        Dim lista_PORT_03 As String
        Dim lista_PORT_04 As String
        Dim lista_INFO As String
        Dim lista_EVENT As String

        'Create a new ListViewItem.
        Dim i As New ListViewItem

        Dim indx = e.ItemIndex

        'Recupera il codice RFID memorizzato sulla scheda.
        DKS_CODE_RFID = 0
        ' Bytes 3-6 hold the RFID code little-endian. A value of 0 or 0xFFFFFFFF means the slot
        ' holds no RFID.
        DKS_CODE_RFID = DKS_CODE_RFID Or RCQ500W00_Utenti_DKS(indx)(3)
        DKS_CODE_RFID = DKS_CODE_RFID Or (CUInt(RCQ500W00_Utenti_DKS(indx)(4)) << 8)
        DKS_CODE_RFID = DKS_CODE_RFID Or (CUInt(RCQ500W00_Utenti_DKS(indx)(5)) << 16)
        DKS_CODE_RFID = DKS_CODE_RFID Or (CUInt(RCQ500W00_Utenti_DKS(indx)(6)) << 24)

        'Recupera il codice KEY memorizzato sulla scheda.
        Dim DKS_CODE_KEY As UInt32 = (CUInt(RCQ500W00_Utenti_DKS(indx)(0)) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(1)) << 8) Or (CUInt(RCQ500W00_Utenti_DKS(indx)(2)) << 16))

        ' The row number shown is 1-based, while the slot index is 0-based.
        lista_UTENTE = (indx + 1).ToString
        ' Rows that match neither branch keep "-" everywhere. Other handlers test SubItems(1).Text
        ' = "-" to skip these empty slots.
        lista_TIPO = "-"
        lista_KEY = "-"
        lista_PORT_01 = "-"
        lista_PORT_02 = "-"
        lista_PORT_03 = "-"
        lista_PORT_04 = "-"
        lista_INFO = "-"
        lista_EVENT = "-"

        'Se il chiave Type è abilitato a 4 byte.
        If DKS_CODE_KEY <> 0 Then

            lista_TIPO = "KEY"
            lista_KEY = ""

            ' Bytes 0-2 hold the six KEY digits as nibbles, low nibble first. Each nibble plus 48
            ' gives a character, so ':' stands for digit 0 and '>' for padding. For example, 0x21
            ' 0x5A 0xEE gives "12:5>>", and that displays as "1205".
            lista_KEY = lista_KEY + ChrW((RCQ500W00_Utenti_DKS(indx)(0) And 15) + 48) & ChrW(((RCQ500W00_Utenti_DKS(indx)(0) >> 4) And 15) + 48) & ChrW((RCQ500W00_Utenti_DKS(indx)(1) And 15) + 48) & ChrW(((RCQ500W00_Utenti_DKS(indx)(1) >> 4) And 15) + 48) & ChrW((RCQ500W00_Utenti_DKS(indx)(2) And 15) + 48) & ChrW(((RCQ500W00_Utenti_DKS(indx)(2) >> 4) And 15) + 48)

            lista_KEY = lista_KEY.TrimEnd(">")
            ' Undoes the ':' substitution used when storing, so it must run after the '>' padding
            ' is trimmed.
            lista_KEY = lista_KEY.Replace(":", ChrW(48))

            If (RCQ500W00_Utenti_DKS(indx)(7) And 1) = 1 Then

                lista_PORT_01 = "x"

            End If

            If (RCQ500W00_Utenti_DKS(indx)(7) And 2) = 2 Then

                lista_PORT_02 = "x"

            End If

            If (RCQ500W00_Utenti_DKS(indx)(7) And 4) = 4 Then

                lista_PORT_03 = "x"

            End If

            If (RCQ500W00_Utenti_DKS(indx)(7) And 8) = 8 Then

                lista_PORT_04 = "x"

            End If

            If RCQ500W00_Utenti_INFO_DKS(indx)(0) = 255 Then

                lista_INFO = "-"

            Else

                lista_INFO = Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_DKS(indx), 0, 16)

            End If

            ' A first byte of 255 means the description is unset. Otherwise the first 16 bytes are
            ' read and trailing spaces are trimmed, so an all-space description shows as "-".
            If RCQ500W00_Utenti_INFO_DKS(indx)(0) = 255 Then

                lista_INFO = "-"

            Else

                lista_INFO = Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_DKS(indx), 0, 16)

                'Update to remove trailing spaces
                lista_INFO = lista_INFO.TrimEnd(" ")

                If lista_INFO = "" Then lista_INFO = "-"

            End If

            ' The event uses the same 255 rule, but its whole array is decoded, not just 16 bytes.
            If RCQ500W00_Utenti_DKS_EVENTI(indx)(0) = 255 Then

                'Visualizza la descrizione dell'evento associato al codice KEY.
                lista_EVENT = "-"

            Else

                'Visualizza la descrizione dell'evento associato al codice RFID.
                lista_EVENT = (System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_DKS_EVENTI(indx))).TrimEnd(" ")

                If lista_EVENT = "" Then lista_EVENT = "-"

            End If

        End If

        'Aggiunta del campo KEY associato al transponder.

        'Se il chiave Type è abilitato a 4 byte.
        If DKS_CODE_RFID <> &HFFFFFFFFL AndAlso (DKS_CODE_RFID <> 0) Then

            'Visualizza il codice KEY associato.
            lista_TIPO = "RFID"
            ' RFID codes are shown in decimal. KEY rows never reach this branch because their
            ' bytes 3-6 are all 0xFF.
            lista_KEY = DKS_CODE_RFID.ToString

            If (RCQ500W00_Utenti_DKS(indx)(7) And 1) = 1 Then

                lista_PORT_01 = "x"

            End If

            If (RCQ500W00_Utenti_DKS(indx)(7) And 2) = 2 Then

                lista_PORT_02 = "x"

            End If

            If (RCQ500W00_Utenti_DKS(indx)(7) And 4) = 4 Then

                lista_PORT_03 = "x"

            End If

            If (RCQ500W00_Utenti_DKS(indx)(7) And 8) = 8 Then

                lista_PORT_04 = "x"

            End If

            If RCQ500W00_Utenti_INFO_DKS(indx)(0) = 255 Then

                lista_INFO = "-"

            Else

                lista_INFO = Encoding.ASCII.GetString(RCQ500W00_Utenti_INFO_DKS(indx), 0, 16)

                'Update to remove trailing spaces
                lista_INFO = lista_INFO.TrimEnd(" ")

                If lista_INFO = "" Then lista_INFO = "-"

            End If

            If RCQ500W00_Utenti_DKS_EVENTI(indx)(0) = 255 Then

                'Visualizza la descrizione dell'evento associato al codice KEY.
                lista_EVENT = "-"

            Else

                'Visualizza la descrizione dell'evento associato al codice RFID.
                lista_EVENT = (System.Text.Encoding.ASCII.GetString(RCQ500W00_Utenti_DKS_EVENTI(indx))).TrimEnd(" ")

                If lista_EVENT = "" Then lista_EVENT = "-"

            End If

        End If

        i.Text = lista_UTENTE
        ' Needed so the per-column ForeColor set below takes effect.
        i.UseItemStyleForSubItems = False
        i.SubItems.Add(lista_TIPO)
        ' SubItems(0) is the row number, so SubItems(1) is the type column. KEY and TIPO are "-"
        ' together.
        If lista_KEY = "-" Then
            i.SubItems(1).ForeColor = System.Drawing.Color.DimGray
        Else
            i.SubItems(1).ForeColor = System.Drawing.Color.FromArgb(238, 118, 22)
        End If

        i.SubItems.Add(lista_KEY)
        i.SubItems.Add(lista_PORT_01)
        If lista_PORT_01 = "-" Then
            ' SubItems 3..6 are ports 1..4. They map to bits 0..3 of byte 7.
            i.SubItems(3).ForeColor = System.Drawing.Color.DimGray
        Else
            i.SubItems(3).ForeColor = System.Drawing.Color.FromArgb(238, 118, 22)
        End If
        i.SubItems.Add(lista_PORT_02)
        If lista_PORT_02 = "-" Then
            i.SubItems(4).ForeColor = System.Drawing.Color.DimGray
        Else
            i.SubItems(4).ForeColor = System.Drawing.Color.FromArgb(238, 118, 22)
        End If
        i.SubItems.Add(lista_PORT_03)
        If lista_PORT_03 = "-" Then
            i.SubItems(5).ForeColor = System.Drawing.Color.DimGray
        Else
            i.SubItems(5).ForeColor = System.Drawing.Color.FromArgb(238, 118, 22)
        End If
        i.SubItems.Add(lista_PORT_04)
        If lista_PORT_04 = "-" Then
            i.SubItems(6).ForeColor = System.Drawing.Color.DimGray
        Else
            i.SubItems(6).ForeColor = System.Drawing.Color.FromArgb(238, 118, 22)
        End If
        i.SubItems.Add(lista_INFO)
        i.SubItems.Add(lista_EVENT)

        ' A virtual ListView requires e.Item to be set for every requested index.
        e.Item = i

    End Sub

    Private Sub INTERFACE_AggiungiCodici_SUBMENU_03_01_SECT_02()

        'Verifica se è stato selezionato ALMENO un elemento
        If varSUBMENU_03_01_SECT_03_01.SelectedIndex = -1 Then

            'Prepara la finestra messaggio.
            'Visualizza la finestra di messaggio.
            MESSAGE_Testo = INTERFACE_CaricaStringa(214)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            vbMessage.ShowDialog()

            varSUBMENU_03_01_SECT_03_01.Select()

        Else

            'Verifica se è stato inserito ALMENO un codice
            If varSUBMENU_03_01_SECT_03_02.Text = "" Then

                'Prepara la finestra messaggio.
                'Visualizza la finestra di messaggio.
                MESSAGE_Testo = INTERFACE_CaricaStringa(215)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
                vbMessage.ShowDialog()

                varSUBMENU_03_01_SECT_03_02.Select()

            Else

                If varSUBMENU_03_01_SECT_03_03.Text = "" Then

                    'Prepara la finestra messaggio.
                    'Visualizza la finestra di messaggio.
                    MESSAGE_Testo = INTERFACE_CaricaStringa(216)
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
                    vbMessage.ShowDialog()

                    varSUBMENU_03_01_SECT_03_03.Select()

                Else

                    ' A CheckState of 0 is Unchecked. At least one port must be chosen before any
                    ' code is built.
                    If varSUBMENU_03_01_SECT_03_05.CheckState = 0 AndAlso varSUBMENU_03_01_SECT_03_06.CheckState = 0 AndAlso varSUBMENU_03_01_SECT_03_07.CheckState = 0 AndAlso varSUBMENU_03_01_SECT_03_08.CheckState = 0 Then

                        'Prepara la finestra messaggio.
                        'Visualizza la finestra di messaggio.
                        MESSAGE_Testo = INTERFACE_CaricaStringa(217)
                        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
                        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
                        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
                        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
                        vbMessage.ShowDialog()

                        varSUBMENU_03_01_SECT_03_05.Select()

                    Else

                        ' One user record is 8 bytes: 0-2 KEY, 3-6 RFID, and 7 the port mask.
                        Dim strDATI(7) As Byte
                        Dim I As Int32
                        ' Counts only codes actually written, which is the number reported at the
                        ' end.
                        Dim Counter As Int32 = 0

                        'Imposta una variabile temporanea per contenere il codice KEY corrente.
                        Dim CodiceBase As UInt32

                        'Imposta una variabile temporanea per contenere la quantità di codici KEY da inserire in memoria. 
                        Dim QtaCodici As Int32 = Val(varSUBMENU_03_01_SECT_03_03.Text)

                        'Imposta una variabile temporanea per contenere l'indice in cui memorizzare il codice KEY. 
                        Dim IndexCode As Int32

                        'Imposta una variabile temporanea per contenere il numero seriale del codice KEY.
                        Dim CodiceKEY As String

                        'Scorre tutti i codici da inserire.
                        For I = 0 To (QtaCodici - 1)

                            ' Val returns 0 for non-numeric text. A negative code (a pasted minus
                            ' sign), or one beyond the UInt32 range, is skipped before either type
                            ' converts it into CodiceBase.
                            If Val(varSUBMENU_03_01_SECT_03_02.Text) + I < 0 OrElse Val(varSUBMENU_03_01_SECT_03_02.Text) + I > UInt32.MaxValue Then Continue For

                            'Se il codice KEY da inserire è di tipo AZCOM.
                            If varSUBMENU_03_01_SECT_03_01.SelectedIndex = 0 Then

                                CodiceBase = Val(varSUBMENU_03_01_SECT_03_02.Text) + I

                                'Il codice KEY inserito non è nel range 0 .. 999999.
                                If CodiceBase > 999999 Then

                                    ' Codes out of range are skipped silently and are not included
                                    ' in Counter.
                                    Continue For

                                End If

                                'Reimposta la variabile per contenere il dati dell'utente in fase di memorizzazione.
                                Array.Clear(strDATI, 0, 8)

                                'Converte il codice KEY da memorizzazione.
                                CodiceKEY = CodiceBase.ToString
                                ' Digit 0 is stored as ':' (nibble 10), so a KEY never has a zero
                                ' nibble. All-zero bytes 0-6 can then only mean a free slot, which
                                ' is what INTERFACE_CercaLocazioneFREE_DKS and the DKS_CODE_KEY <>
                                ' 0 test rely on. For example, 1205 becomes "12:5".
                                CodiceKEY = CodiceKEY.Replace("0", ":")
                                ' Codes shorter than six digits are padded with '>' (nibble 14).
                                ' The display trims it with TrimEnd(">"). For example, "12:5"
                                ' becomes "12:5>>", which packs as 0x21 0x5A 0xEE.
                                CodiceKEY = CodiceKEY.PadRight(6, ">")

                                ' Each character minus 48, masked to 4 bits, gives one nibble. The
                                ' first character goes in the low half and the second in the high
                                ' half.
                                strDATI(0) = (AscW(CodiceKEY.Substring(0, 1)) - 48) And 15
                                strDATI(0) = strDATI(0) + (((AscW(CodiceKEY.Substring(1, 1)) - 48) And 15) << 4)

                                strDATI(1) = (AscW(CodiceKEY.Substring(2, 1)) - 48) And 15
                                strDATI(1) = strDATI(1) + (((AscW(CodiceKEY.Substring(3, 1)) - 48) And 15) << 4)

                                strDATI(2) = (AscW(CodiceKEY.Substring(4, 1)) - 48) And 15
                                strDATI(2) = strDATI(2) + (((AscW(CodiceKEY.Substring(5, 1)) - 48) And 15) << 4)

                                ' All 0xFF in bytes 3-6 marks "no RFID". The display's &HFFFFFFFF
                                ' test then keeps a KEY row from also being read as RFID.
                                strDATI(3) = &HFF
                                strDATI(4) = &HFF
                                strDATI(5) = &HFF
                                strDATI(6) = &HFF

                                ' Bits 0..3 of byte 7 enable ports 1..4, matching columns 4..7 of
                                ' the list.
                                If varSUBMENU_03_01_SECT_03_05.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 0)

                                End If

                                If varSUBMENU_03_01_SECT_03_06.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 1)

                                End If

                                If varSUBMENU_03_01_SECT_03_07.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 2)

                                End If

                                If varSUBMENU_03_01_SECT_03_08.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 3)

                                End If

                            End If

                            'Se il codice KEY da inserire è di tipo RFID.
                            If varSUBMENU_03_01_SECT_03_01.SelectedIndex = 1 Then

                                ' The upper limit 4294967294 exists because 4294967295 (all 0xFF)
                                ' reads as "no RFID". A code of 0 packs to all-zero bytes 0-6.
                                ' That matches any free slot in INTERFACE_CercaCodiceRAW_DKS, so
                                ' it is never stored.
                                CodiceBase = Val(varSUBMENU_03_01_SECT_03_02.Text) + I

                                'Il codice KEY inserito non è nel range 0 .. 4294967294.
                                If CodiceBase > 4294967294 Then

                                    Continue For

                                End If

                                'Reimposta la variabile per contenere il dati dell'utente in fase di memorizzazione.
                                Array.Clear(strDATI, 0, 8)

                                'Converte il codice KEY da memorizzazione.
                                strDATI(0) = 0
                                strDATI(1) = 0
                                strDATI(2) = 0
                                ' Little-endian, matching the decode in RetrieveVirtualItem. For
                                ' example, 305419896 (0x12345678) is stored as 78 56 34 12. Bytes
                                ' 0-2 stay zero, so the KEY branch of the display is skipped.
                                strDATI(3) = (CodiceBase And &HFF&)
                                strDATI(4) = ((CodiceBase >> 8) And &HFF&)
                                strDATI(5) = ((CodiceBase >> 16) And &HFF&)
                                strDATI(6) = ((CodiceBase >> 24) And &HFF&)

                                If varSUBMENU_03_01_SECT_03_05.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 0)

                                End If

                                If varSUBMENU_03_01_SECT_03_06.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 1)

                                End If

                                If varSUBMENU_03_01_SECT_03_07.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 2)

                                End If

                                If varSUBMENU_03_01_SECT_03_08.CheckState = CheckState.Checked Then

                                    strDATI(7) = strDATI(7) Or (1 << 3)

                                End If

                            End If

                            'Scorre i codici KEY associati ad un utente per verificare se il codice da inserire è già associato.
                            If INTERFACE_CercaCodiceRAW_DKS(strDATI) = False Then

                                'Aggiunta del nuovo codice DKS
                                'Cerca un elemento libero all'interno dell'array
                                IndexCode = INTERFACE_CercaLocazioneFREE_DKS()

                                'Se un elemento libero viene trovato allora inserisce
                                If IndexCode < 1000 Then

                                    ' Reached only for a code that is not already present and a
                                    ' free slot below 1000. Once the table is full, later codes in
                                    ' the range are dropped.
                                    Counter = Counter + 1

                                    ' The bytes are copied into the slot's existing 8-byte array.
                                    Array.Copy(strDATI, 0, RCQ500W00_Utenti_DKS(IndexCode), 0, 8)
                                    ' Every code in the range gets the same description. PadRight
                                    ' pads to 16 but does not cut longer text.
                                    RCQ500W00_Utenti_INFO_DKS(IndexCode) = Encoding.ASCII.GetBytes(varSUBMENU_03_01_SECT_03_04.Text.PadRight(16, " "))

                                End If

                            End If

                        Next

                        'Visualizza la finestra di messaggio.
                        MESSAGE_Testo = INTERFACE_CaricaStringa(218) + vbCrLf + INTERFACE_CaricaStringa(219) + Counter.ToString + "."
                        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
                        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
                        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
                        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
                        vbMessage.ShowDialog()

                        'Resetta l'interfaccia del menù di inserimento / modifica dei codici KEY / RFID.
                        INTERFACE_Inizializza_SUBMENU_03_01_SECT_03()

                        'Aggiorna la vista.
                        listSUBMENU_03_01_SECT_02.Refresh()

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Matches on bytes 0-6 only, so a code already stored with other ports counts as a duplicate
    ''' and is left unchanged. Codice_RAW must have at least 7 bytes.
    ''' </summary>
    Function INTERFACE_CercaCodiceRAW_DKS(ByVal Codice_RAW As Byte()) As Boolean

        Dim Sorgente As Integer
        Dim Destinazione As Integer

        For Sorgente = 0 To 999

            For Destinazione = 0 To 6

                ' Exit For leaves Destinazione at the first mismatch. A full match runs the loop
                ' to completion, leaving it at 7.
                If RCQ500W00_Utenti_DKS(Sorgente)(Destinazione) <> Codice_RAW(Destinazione) Then Exit For

            Next

            'Se tutti i byte del codice corrispondono.
            If (Destinazione = 7) Then Return True

        Next

        Return False

    End Function

    ''' <summary>
    ''' A slot is free when bytes 0-6 are all zero; the port byte is ignored. The lowest free index
    ''' is returned.
    ''' </summary>
    Function INTERFACE_CercaLocazioneFREE_DKS() As Integer

        Dim Sorgente As Integer
        Dim Destinazione As Integer

        'Scorre tutti i codici KEY associati al DKS.
        For Sorgente = 0 To 999

            For Destinazione = 0 To 6

                'Se il codice KEY in questa posizione è diverso da 0.
                If RCQ500W00_Utenti_DKS(Sorgente)(Destinazione) <> 0 Then Exit For

            Next

            'Se tutti i byte del codice corrispondono a 0.
            If (Destinazione = 7) Then Return Sorgente

        Next

        ' 1000 means no free slot, and callers test for < 1000.
        Return 1000

    End Function

    ''' <summary>
    ''' Removes the selected codes. Empty rows in the selection are skipped.
    ''' </summary>
    Private Sub INTERFACE_TogliCodici_SUBMENU_03_01_SECT_02()

        'Verifica se è stato selezionato ALMENO un elemento
        If listSUBMENU_03_01_SECT_02.SelectedIndices.Count <> 0 Then

            Dim Index As Int32

            'Abilita la comunicazione seriale.
            ctrlSYSTEM.Set(5, True)

            'Scorre tutti gli elementi selezionati nella lista
            For x As Integer = 0 To listSUBMENU_03_01_SECT_02.SelectedIndices.Count - 1

                'Assegna l'indice corrente.
                Index = listSUBMENU_03_01_SECT_02.SelectedIndices(x)

                'Verifica se l'elemento è quello associato allla vera programmazione.
                If listSUBMENU_03_01_SECT_02.Items(Index).SubItems(1).Text = "-" Then Continue For

                'Resetta la struttura della singola voce.
                ReDim RCQ500W00_Utenti_DKS(Index)(7)
                ' Zeroing bytes 0-6 makes the slot free again for
                ' INTERFACE_CercaLocazioneFREE_DKS.
                Array.Clear(RCQ500W00_Utenti_DKS(Index), 0, 8)

                'Resetta le informazioni associate al singolo utente.
                RCQ500W00_Utenti_INFO_DKS(Index) = Encoding.ASCII.GetBytes(String.Empty.PadRight(16, " "))
                ' Description and event are reset to 16 spaces rather than 255. The emptied row
                ' shows "-" anyway because its type is "-".
                RCQ500W00_Utenti_DKS_EVENTI(Index) = Encoding.ASCII.GetBytes(String.Empty.PadRight(16, " "))

            Next

            'Disabilita la comunicazione seriale.
            ctrlSYSTEM.Set(5, False)

            'Aggiorna la vista.
            listSUBMENU_03_01_SECT_02.Refresh()

        End If

    End Sub

    Sub listSUBMENU_03_01_SECT_02_TextEdit_LostFocus(sender As Object, e As EventArgs)

        ' The row index comes from the hit test stored on double-click. Text longer than 16
        ' characters is kept whole, but only the first 16 bytes are displayed.
        RCQ500W00_Utenti_INFO_DKS(listSUBMENU_03_01_SECT_02_Info.Item.Index) = Encoding.ASCII.GetBytes(listSUBMENU_03_01_SECT_02_TextEdit.Text.PadRight(16, " "))

        listSUBMENU_03_01_SECT_02_TextEdit.Hide()

        listSUBMENU_03_01_SECT_02.Refresh()

    End Sub

    Private Sub listSUBMENU_03_01_SECT_02_TextEdit_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' Enter commits the same way as losing focus does.
        If e.KeyChar = ChrW(Keys.Return) Then

            RCQ500W00_Utenti_INFO_DKS(listSUBMENU_03_01_SECT_02_Info.Item.Index) = Encoding.ASCII.GetBytes(listSUBMENU_03_01_SECT_02_TextEdit.Text.PadRight(16, " "))

            listSUBMENU_03_01_SECT_02_TextEdit.Hide()

            listSUBMENU_03_01_SECT_02.Refresh()

        End If

    End Sub

    Private Sub listSUBMENU_03_01_SECT_02_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles listSUBMENU_03_01_SECT_02.MouseClick

        'Evento associato al click singolo per definire se abilitare o meno l'opzione PORTx.

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' MultiSelect doubles as the section's enabled flag. Port toggling and description
            ' editing only act while it is True.
            If listSUBMENU_03_01_SECT_02.MultiSelect = True Then

                ' The hit test is kept in a shared field. The text-edit handlers later use its
                ' item index to know which row to write.
                listSUBMENU_03_01_SECT_02_Info = listSUBMENU_03_01_SECT_02.HitTest(e.X, e.Y)
                Dim i As ListViewItem = listSUBMENU_03_01_SECT_02_Info.Item
                Dim item As Int32 = i.Index

                'Verifica se l'elemento è quello associato allla vera programmazione.
                If i.SubItems(1).Text = "-" Then Exit Sub

                'Verifica il tipo di codice selezionato sono tutti diversi dal codice selezionato.
                For whichItem As Integer = 0 To listSUBMENU_03_01_SECT_02.SelectedIndices.Count - 1

                    'Verifica se l'elemento è quello associato allla vera programmazione.
                    If listSUBMENU_03_01_SECT_02.Items(listSUBMENU_03_01_SECT_02.SelectedIndices(whichItem)).SubItems(1).Text = "-" Then Continue For

                    'Verifica se l'elemento abbia lo stesso tipo del primo selezionato.
                    If listSUBMENU_03_01_SECT_02.Items(listSUBMENU_03_01_SECT_02.SelectedIndices(whichItem)).SubItems(1).Text = i.SubItems(1).Text Then Continue For

                    'Prepara la finestra messaggio.
                    'Visualizza la finestra di messaggio.
                    MESSAGE_Testo = INTERFACE_CaricaStringa(220)
                    ' This is reached only when a selected non-empty row differs in type from the
                    ' clicked row. The method exits before any mask is changed.
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
                    vbMessage.ShowDialog()
                    Exit Sub

                Next

                ' These are the x bounds of the four port columns. Odd names are left edges plus 1
                ' and even names are right edges minus 1, so a click on a column separator toggles
                ' nothing. For example, with widths 50, 60, 80 and 40 per port column, column 4
                ' accepts clicks at x 192..228.
                Dim PORTx_X1 As Int32 = listSUBMENU_03_01_SECT_02_COL1.Width + listSUBMENU_03_01_SECT_02_COL2.Width + listSUBMENU_03_01_SECT_02_COL3.Width + 1
                Dim PORTx_X2 As Int32 = listSUBMENU_03_01_SECT_02_COL1.Width + listSUBMENU_03_01_SECT_02_COL2.Width + listSUBMENU_03_01_SECT_02_COL3.Width + listSUBMENU_03_01_SECT_02_COL4.Width - 1
                Dim PORTx_X3 As Int32 = PORTx_X1 + listSUBMENU_03_01_SECT_02_COL4.Width
                Dim PORTx_X4 As Int32 = PORTx_X2 + listSUBMENU_03_01_SECT_02_COL5.Width
                Dim PORTx_X5 As Int32 = PORTx_X3 + listSUBMENU_03_01_SECT_02_COL5.Width
                Dim PORTx_X6 As Int32 = PORTx_X4 + listSUBMENU_03_01_SECT_02_COL6.Width
                Dim PORTx_X7 As Int32 = PORTx_X5 + listSUBMENU_03_01_SECT_02_COL6.Width
                Dim PORTx_X8 As Int32 = PORTx_X6 + listSUBMENU_03_01_SECT_02_COL7.Width

                'Verifica se il click del mouse è stato eseguito all'interno della colonna N°4, N°5, N°6 o N°7.
                If e.X >= PORTx_X1 AndAlso e.X <= PORTx_X8 Then

                    ' Whether to set or clear a bit depends only on the clicked row's mark. That
                    ' choice is then applied to every selected row, whatever each row's own mask
                    ' is.
                    Dim whichItem As Int32

                    'Scorre tutti gli elementi selezionati nella lista.
                    For x As Integer = 0 To listSUBMENU_03_01_SECT_02.SelectedIndices.Count - 1

                        'Assegna l'indice corrente.
                        whichItem = listSUBMENU_03_01_SECT_02.SelectedIndices(x)

                        'Verifica se l'elemento è quello associato allla vera programmazione.
                        If listSUBMENU_03_01_SECT_02.Items(whichItem).SubItems(1).Text = "-" Then Continue For

                        'Verifica se è stato premuto sulla colonna N°4.
                        If e.X > PORTx_X1 AndAlso e.X < PORTx_X2 Then

                            'Se è possibile aggiungere il codice alla porta.
                            If i.SubItems(3).Text = "-" Then

                                ' For KEY, setting ORs the bit in, and clearing removes it unless
                                ' it is the only port left, so at least one port stays enabled.
                                ' For RFID, setting replaces the whole mask, and clicking an
                                ' enabled port changes nothing.
                                If i.SubItems(1).Text = "KEY" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°1.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) Or (1 << 0)

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°1.
                                ElseIf i.SubItems(1).Text = "RFID" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°1.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = (1 << 0)

                                End If

                            Else

                                'Verifica se il codice aggiunto è di tipo KEY/RFID.
                                If (i.SubItems(1).Text = "KEY") Then

                                    'Se la porta è diversa da quella da scaricare.
                                    If RCQ500W00_Utenti_DKS(whichItem)(7) <> 1 Then

                                        'Toglie il bit che abilita il codice KEY / RFID sulla porta N°1.
                                        RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) And Not (1 << 0)

                                    End If

                                End If

                            End If

                        End If

                        'Verifica se è stato premuto sulla colonna N°5.
                        If e.X > PORTx_X3 AndAlso e.X < PORTx_X4 Then

                            'Se è possibile aggiungere il codice alla porta.
                            If i.SubItems(4).Text = "-" Then

                                If i.SubItems(1).Text = "KEY" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°2.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) Or (1 << 1)

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°2.
                                ElseIf i.SubItems(1).Text = "RFID" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°2.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = (1 << 1)

                                End If

                            Else

                                'Verifica se il codice aggiunto è di tipo KEY/RFID.
                                If (i.SubItems(1).Text = "KEY") Then

                                    'Se la porta è diversa da quella da scaricare.
                                    If RCQ500W00_Utenti_DKS(whichItem)(7) <> 2 Then

                                        'Toglie il bit che abilita il codice KEY / RFID sulla porta N°2.
                                        RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) And Not (1 << 1)

                                    End If

                                End If

                            End If

                        End If

                        'Verifica se è stato premuto sulla colonna N°6.
                        If e.X > PORTx_X5 AndAlso e.X < PORTx_X6 Then

                            'Se è possibile aggiungere il codice alla porta.
                            If i.SubItems(5).Text = "-" Then

                                If i.SubItems(1).Text = "KEY" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°3.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) Or (1 << 2)

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°3.
                                ElseIf i.SubItems(1).Text = "RFID" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°3.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = (1 << 2)

                                End If

                            Else

                                'Verifica se il codice aggiunto è di tipo KEY/RFID.
                                If (i.SubItems(1).Text = "KEY") Then

                                    'Se la porta è diversa da quella da scaricare.
                                    If RCQ500W00_Utenti_DKS(whichItem)(7) <> 4 Then

                                        'Toglie il bit che abilita il codice KEY / RFID sulla porta N°3.
                                        RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) And Not (1 << 2)

                                    End If

                                End If

                            End If

                        End If

                        'Verifica se è stato premuto sulla colonna N°7.
                        If e.X > PORTx_X7 AndAlso e.X < PORTx_X8 Then

                            'Se è possibile aggiungere il codice alla porta.
                            If i.SubItems(6).Text = "-" Then

                                If i.SubItems(1).Text = "KEY" Then

                                    'Aggiunge il bit che abilita il codice KEY / RFID sulla porta N°4.
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) Or (1 << 3)

                                    'Nuovo sistema di aggiunta codice sulle pote.
                                ElseIf i.SubItems(1).Text = "RFID" Then

                                    ' An RFID code ends up enabled on exactly one port, here port
                                    ' 4 (mask 8).
                                    RCQ500W00_Utenti_DKS(whichItem)(7) = (1 << 3)

                                End If

                            Else

                                'Verifica se il codice aggiunto è di tipo KEY/RFID.
                                If (i.SubItems(1).Text = "KEY") Then

                                    'Se la porta è diversa da quella da scaricare.
                                    If RCQ500W00_Utenti_DKS(whichItem)(7) <> 8 Then

                                        'Toglie il bit che abilita il codice KEY / RFID sulla porta N°4.
                                        RCQ500W00_Utenti_DKS(whichItem)(7) = RCQ500W00_Utenti_DKS(whichItem)(7) And Not (1 << 3)

                                    End If

                                End If

                            End If

                        End If

                    Next

                    'Aggiorna la vista.
                    listSUBMENU_03_01_SECT_02.Refresh()

                End If

            End If

        End If

    End Sub

    Private Sub listSUBMENU_03_01_SECT_02_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles listSUBMENU_03_01_SECT_02.MouseDoubleClick

        'Evento associato al click doppio per modificare la descrizione dell'utente.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Editing is offered only with at most one row selected.
            If listSUBMENU_03_01_SECT_02.SelectedIndices.Count <= 1 Then

                listSUBMENU_03_01_SECT_02_Info = listSUBMENU_03_01_SECT_02.HitTest(e.X, e.Y)
                Dim i As ListViewItem = listSUBMENU_03_01_SECT_02_Info.Item
                Dim item As Int32 = i.Index

                'Verifica se l'elemento è quello associato allla vera programmazione.
                If i.SubItems(1).Text = "-" Then Exit Sub

                ' The edit opens only while the section is enabled, with MultiSelect used as the
                ' flag.
                If listSUBMENU_03_01_SECT_02.MultiSelect = True Then Call INTERFACE_ModificaDescrizione_DKS(item, e.X)

            End If

        End If

    End Sub

End Class
