' Shows in one section of the main form the up to eight events stored for one user and one day.
' Each event is kept as four little-endian bytes in a 32-byte row of RCQ500W00_Utenti_UTENTE. The
' method first uses the upper nibble of the row's byte 3 to overwrite trailing slots with 255,
' then calls INTERFACE_Cancellazione_SUBMENU_05_02_SECT_03 to reset the controls. It then decodes
' the slots in order, and a slot is shown only if every earlier slot was filled. Each filled
' slot's type picks a combo index and its time sets a scroll bar; the command labels get "+" on
' the next free slot and "-" on the last filled one.
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Utente selects the user's table and Giorno is 1-based, so row Giorno - 1 is read; Giorno 8
    ''' gets its own scaling and type mapping. InModifica decides Enabled on every control touched
    ''' here, and when it is True INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03 runs at the end. The
    ''' method also writes to the shared array: slots from the nibble position onward are set to 255
    ''' before anything is displayed, so callers see the row changed after this call.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(ByVal Utente As Integer, ByVal Giorno As Integer, ByVal InModifica As Boolean)

        ' Holds the index of the first slot to clear, taken from the top nibble of byte 3 of the
        ' row (bits 28-31 of slot 1).
        Dim ActualEventNumber As Byte = 0
        Dim ActualEventType As Byte
        Dim ActualEventTime As Integer
        ' Reassembled 32-bit value of the current slot, reused for each of the eight slots;
        ' &HFFFFFFFF means the slot is empty.
        Dim ActualEvent As UInt32

        ' Slot index for the clearing loop, 0-based, so Index 0 is event 1 and Index 7 is event 8.
        Dim Index As Integer

        'Ricerca evento di partenza
        ActualEventNumber = RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(3) >> 4
        ' The nibble can be 0..15, and anything over 8 falls back to 0 so the loop below clears
        ' the whole row. Example: an empty slot 1 has byte 3 = 255, its nibble is 15, it becomes
        ' 0, and all 32 bytes become 255. A nibble of 0 also clears slot 1 itself. A nibble of 8
        ' makes the loop run from 8 To 7, which does nothing, so all slots are kept.
        If ActualEventNumber > 8 Then ActualEventNumber = 0
        'Svuotamento giorno
        For Index = ActualEventNumber To 7
            ' Index << 2 is Index * 4, the first byte of slot Index + 1. Example: a nibble of 3
            ' clears Index 3..7, which is bytes 12..31 or events 4 to 8, and keeps events 1 to 3.
            RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(0 + (Index << 2)) = 255
            RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(1 + (Index << 2)) = 255
            RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(2 + (Index << 2)) = 255
            ' All four bytes must be 255 so the slot reads back as exactly &HFFFFFFFF, the empty
            ' marker that the display code tests; a slot cleared only in part would still be
            ' shown.
            RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(3 + (Index << 2)) = 255
        Next
        'Reinizializzazione
        INTERFACE_Cancellazione_SUBMENU_05_02_SECT_03(InModifica, Giorno)
        'Inizio interfaccia
        ctrlSYSTEM.Set(6, True)
        ' CMD_01 starts as "+" so an empty day offers adding the first event; it is overwritten
        ' with "-" below if slot 1 is filled.
        lblSUBMENU_05_02_SECT_03_CMD_01.Text = "+"
        ' The add command is usable only in edit mode; in view mode it is shown but disabled.
        lblSUBMENU_05_02_SECT_03_CMD_01.Enabled = InModifica
        'Prelievo evento 1
        ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(0), UInt32) Or
                      CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(1), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                      CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(2), UInt32) << 16) And &HFFFF0000, UInt32) Or
                      CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(3), UInt32) << 24) And &HFF000000, UInt32)
        ' The type is bits 20-21 of the slot. Example: &H002005A0 >> 20 = 2, and 2 And 3 = 2. Bits
        ' 22-27 are not read here, and bits 28-31 of slot 1 hold the nibble used above, so the
        ' mask keeps them out of the type.
        ActualEventType = (ActualEvent >> 20) And &H3
        ' The time is the low 20 bits, 0..1048575. For &H002005A0 it is &H5A0 = 1440.
        ActualEventTime = ActualEvent And &HFFFFF
        'Visualizzazione evento 1
        If ActualEvent <> &HFFFFFFFFUI Then
            ' Day 8 uses a different time divisor and a three-way type mapping from the other
            ' days.
            If Giorno = 8 Then
                ' The event label gets this colour only when its slot is filled; empty slots keep
                ' whatever INTERFACE_Cancellazione_SUBMENU_05_02_SECT_03 set.
                lblSUBMENU_05_02_SECT_03_EVE_01.ForeColor = Color.FromArgb(238, 118, 22)
                lblSUBMENU_05_02_SECT_03_EVE_01.Enabled = InModifica
                ' Integer division by 1440 (24 * 60) truncates: 1440 gives 1, 4319 gives 2. A time
                ' of 0 stays 0 either way, because the guard only skips the division.
                If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                ' On day 8, types 0, 1 and 2 map straight to combo rows 0, 1 and 2, and type 3
                ' clears the selection with -1.
                If ActualEventType = 0 Then
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 0
                ElseIf ActualEventType = 1 Then
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 1
                ElseIf ActualEventType = 2 Then
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 2
                Else
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = -1
                End If
                cmbSUBMENU_05_02_SECT_03_01.Enabled = InModifica
                ' ScrollBar.Value throws ArgumentOutOfRangeException above Maximum, so a stored
                ' time that scales past the bar is shown at the bar's end. Example: 1048575 \ 1440
                ' = 728 shows as Maximum when Maximum is smaller. No lower clamp is applied,
                ' because the masked time cannot be negative.
                If ActualEventTime > hsbSUBMENU_05_02_SECT_03_01.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_01.Maximum
                hsbSUBMENU_05_02_SECT_03_01.Value = ActualEventTime
                hsbSUBMENU_05_02_SECT_03_01.Enabled = InModifica
                lblSUBMENU_05_02_SECT_03_TMR_01.Enabled = InModifica
                ' "-" marks slot 1 as the slot to remove. It moves to the next filled slot, and
                ' CMD_01 is blanked, if slot 2 turns out to be filled.
                lblSUBMENU_05_02_SECT_03_CMD_01.Text = "-"
            Else
                ' Days other than 8 give the same label colour, but they scale by 60 and shift the
                ' combo index by one.
                lblSUBMENU_05_02_SECT_03_EVE_01.ForeColor = Color.FromArgb(238, 118, 22)
                lblSUBMENU_05_02_SECT_03_EVE_01.Enabled = InModifica
                ' Integer division by 60 truncates: 1440 gives 24, 90 gives 1, 59 gives 0.
                If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                ' Here type 0 clears the selection, type 1 becomes row 0 and type 2 becomes row 1.
                ' With no Else, type 3 leaves the combo as the reset call left it.
                If ActualEventType = 0 Then
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = -1
                ElseIf ActualEventType = 1 Then
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 0
                ElseIf ActualEventType = 2 Then
                    cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 1
                End If
                cmbSUBMENU_05_02_SECT_03_01.Enabled = InModifica
                ' The same clamp as on day 8 keeps the Value assignment within the scroll bar's
                ' range.
                If ActualEventTime > hsbSUBMENU_05_02_SECT_03_01.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_01.Maximum
                hsbSUBMENU_05_02_SECT_03_01.Value = ActualEventTime
                hsbSUBMENU_05_02_SECT_03_01.Enabled = InModifica
                lblSUBMENU_05_02_SECT_03_TMR_01.Enabled = InModifica
                lblSUBMENU_05_02_SECT_03_CMD_01.Text = "-"
            End If
            ' Once slot 1 is filled, CMD_02 offers "+" for the next slot. Slots are shown only as
            ' an unbroken run from slot 1, so the first empty slot stops the chain, even if later
            ' slots still hold data.
            lblSUBMENU_05_02_SECT_03_CMD_02.Text = "+"
            lblSUBMENU_05_02_SECT_03_CMD_02.Enabled = InModifica
            'Prelievo evento 2
            ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(4), UInt32) Or
                          CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(5), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                          CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(6), UInt32) << 16) And &HFFFF0000, UInt32) Or
                          CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(7), UInt32) << 24) And &HFF000000, UInt32)
            ' Slot 2 comes from bytes 4..7 of the row; the type and time fields sit at the same
            ' bit positions as in slot 1.
            ActualEventType = (ActualEvent >> 20) And &H3
            ActualEventTime = ActualEvent And &HFFFFF
            'Visualizzazione evento 2
            If ActualEvent <> &HFFFFFFFFUI Then
                ' Slot 2 on day 8: the same scaling and mapping as slot 1, applied to the *_02
                ' controls.
                If Giorno = 8 Then
                    lblSUBMENU_05_02_SECT_03_EVE_02.ForeColor = Color.FromArgb(238, 118, 22)
                    lblSUBMENU_05_02_SECT_03_EVE_02.Enabled = InModifica
                    ' Example: a stored time of 2880 shows as 2 on the *_02 scroll bar.
                    If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                    If ActualEventType = 0 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0
                    ElseIf ActualEventType = 1 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 1
                    ElseIf ActualEventType = 2 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 2
                    Else
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = -1
                    End If
                    cmbSUBMENU_05_02_SECT_03_02.Enabled = InModifica
                    ' The clamp guards the *_02 scroll bar's Value the same way as the bar for
                    ' slot 1.
                    If ActualEventTime > hsbSUBMENU_05_02_SECT_03_02.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_02.Maximum
                    hsbSUBMENU_05_02_SECT_03_02.Value = ActualEventTime
                    hsbSUBMENU_05_02_SECT_03_02.Enabled = InModifica
                    lblSUBMENU_05_02_SECT_03_TMR_02.Enabled = InModifica
                    ' With slot 2 filled, CMD_01 is blanked so only the last filled slot carries
                    ' "-". Example with three filled slots: CMD_01 ends as "", CMD_02 as "",
                    ' CMD_03 as "-" and CMD_04 as "+".
                    lblSUBMENU_05_02_SECT_03_CMD_01.Text = System.String.Empty
                    lblSUBMENU_05_02_SECT_03_CMD_02.Text = "-"
                Else
                    lblSUBMENU_05_02_SECT_03_EVE_02.ForeColor = Color.FromArgb(238, 118, 22)
                    lblSUBMENU_05_02_SECT_03_EVE_02.Enabled = InModifica
                    ' Slot 2 on other days divides by 60, as slot 1 does.
                    If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                    ' This uses the shifted mapping: type 1 is row 0, type 2 is row 1, and type 0
                    ' gives -1.
                    If ActualEventType = 0 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = -1
                    ElseIf ActualEventType = 1 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0
                    ElseIf ActualEventType = 2 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 1
                    End If
                    cmbSUBMENU_05_02_SECT_03_02.Enabled = InModifica
                    If ActualEventTime > hsbSUBMENU_05_02_SECT_03_02.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_02.Maximum
                    hsbSUBMENU_05_02_SECT_03_02.Value = ActualEventTime
                    hsbSUBMENU_05_02_SECT_03_02.Enabled = InModifica
                    lblSUBMENU_05_02_SECT_03_TMR_02.Enabled = InModifica
                    ' Blanking the previous command keeps a single "-" in the list whichever day
                    ' branch ran.
                    lblSUBMENU_05_02_SECT_03_CMD_01.Text = System.String.Empty
                    lblSUBMENU_05_02_SECT_03_CMD_02.Text = "-"
                End If
                ' CMD_03 becomes the add command as soon as slot 2 is known to be filled.
                lblSUBMENU_05_02_SECT_03_CMD_03.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_03.Enabled = InModifica
                'Prelievo evento 3
                ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(8), UInt32) Or
                              CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(9), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                              CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(10), UInt32) << 16) And &HFFFF0000, UInt32) Or
                              CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(11), UInt32) << 24) And &HFF000000, UInt32)
                ' Slot 3 comes from bytes 8..11, decoded with the same masks.
                ActualEventType = (ActualEvent >> 20) And &H3
                ActualEventTime = ActualEvent And &HFFFFF
                'Visualizzazione evento 3
                If ActualEvent <> &HFFFFFFFFUI Then
                    If Giorno = 8 Then
                        lblSUBMENU_05_02_SECT_03_EVE_03.ForeColor = Color.FromArgb(238, 118, 22)
                        lblSUBMENU_05_02_SECT_03_EVE_03.Enabled = InModifica
                        ' Day-8 scaling for slot 3: 4320 \ 1440 = 3.
                        If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                        If ActualEventType = 0 Then
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0
                        ElseIf ActualEventType = 1 Then
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 1
                        ElseIf ActualEventType = 2 Then
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 2
                        Else
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = -1
                        End If
                        cmbSUBMENU_05_02_SECT_03_03.Enabled = InModifica
                        ' The clamp keeps the *_03 bar's Value within range.
                        If ActualEventTime > hsbSUBMENU_05_02_SECT_03_03.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_03.Maximum
                        hsbSUBMENU_05_02_SECT_03_03.Value = ActualEventTime
                        hsbSUBMENU_05_02_SECT_03_03.Enabled = InModifica
                        lblSUBMENU_05_02_SECT_03_TMR_03.Enabled = InModifica
                        ' "-" passes from CMD_02 to CMD_03.
                        lblSUBMENU_05_02_SECT_03_CMD_02.Text = System.String.Empty
                        lblSUBMENU_05_02_SECT_03_CMD_03.Text = "-"
                    Else
                        lblSUBMENU_05_02_SECT_03_EVE_03.ForeColor = Color.FromArgb(238, 118, 22)
                        lblSUBMENU_05_02_SECT_03_EVE_03.Enabled = InModifica
                        ' Other days: slot 3 time \ 60.
                        If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                        ' As with the earlier slots, type 3 has no branch here and leaves the
                        ' combo unchanged.
                        If ActualEventType = 0 Then
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = -1
                        ElseIf ActualEventType = 1 Then
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0
                        ElseIf ActualEventType = 2 Then
                            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 1
                        End If
                        cmbSUBMENU_05_02_SECT_03_03.Enabled = InModifica
                        If ActualEventTime > hsbSUBMENU_05_02_SECT_03_03.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_03.Maximum
                        hsbSUBMENU_05_02_SECT_03_03.Value = ActualEventTime
                        hsbSUBMENU_05_02_SECT_03_03.Enabled = InModifica
                        lblSUBMENU_05_02_SECT_03_TMR_03.Enabled = InModifica
                        ' CMD_02 is blanked here too, so the hand-over to CMD_03 holds on
                        ' non-day-8 days.
                        lblSUBMENU_05_02_SECT_03_CMD_02.Text = System.String.Empty
                        lblSUBMENU_05_02_SECT_03_CMD_03.Text = "-"
                    End If
                    ' CMD_04 offers adding a fourth event.
                    lblSUBMENU_05_02_SECT_03_CMD_04.Text = "+"
                    lblSUBMENU_05_02_SECT_03_CMD_04.Enabled = InModifica
                    'Prelievo evento 4
                    ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(12), UInt32) Or
                                  CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(13), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                                  CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(14), UInt32) << 16) And &HFFFF0000, UInt32) Or
                                  CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(15), UInt32) << 24) And &HFF000000, UInt32)
                    ' Slot 4 comes from bytes 12..15; this is the first slot cleared when the
                    ' nibble is 3.
                    ActualEventType = (ActualEvent >> 20) And &H3
                    ActualEventTime = ActualEvent And &HFFFFF
                    'Visualizzazione evento 4
                    If ActualEvent <> &HFFFFFFFFUI Then
                        If Giorno = 8 Then
                            lblSUBMENU_05_02_SECT_03_EVE_04.ForeColor = Color.FromArgb(238, 118, 22)
                            lblSUBMENU_05_02_SECT_03_EVE_04.Enabled = InModifica
                            ' Day-8 scaling for slot 4, truncating toward zero.
                            If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                            If ActualEventType = 0 Then
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0
                            ElseIf ActualEventType = 1 Then
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 1
                            ElseIf ActualEventType = 2 Then
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 2
                            Else
                                ' A type of 3 on day 8 leaves the slot-4 combo with no selection.
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = -1
                            End If
                            cmbSUBMENU_05_02_SECT_03_04.Enabled = InModifica
                            ' Clamp for the *_04 bar.
                            If ActualEventTime > hsbSUBMENU_05_02_SECT_03_04.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_04.Maximum
                            hsbSUBMENU_05_02_SECT_03_04.Value = ActualEventTime
                            hsbSUBMENU_05_02_SECT_03_04.Enabled = InModifica
                            lblSUBMENU_05_02_SECT_03_TMR_04.Enabled = InModifica
                            ' "-" passes from CMD_03 to CMD_04.
                            lblSUBMENU_05_02_SECT_03_CMD_03.Text = System.String.Empty
                            lblSUBMENU_05_02_SECT_03_CMD_04.Text = "-"
                        Else
                            lblSUBMENU_05_02_SECT_03_EVE_04.ForeColor = Color.FromArgb(238, 118, 22)
                            lblSUBMENU_05_02_SECT_03_EVE_04.Enabled = InModifica
                            ' Other days: slot 4 time \ 60.
                            If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                            If ActualEventType = 0 Then
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = -1
                            ElseIf ActualEventType = 1 Then
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0
                            ElseIf ActualEventType = 2 Then
                                cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 1
                            End If
                            cmbSUBMENU_05_02_SECT_03_04.Enabled = InModifica
                            If ActualEventTime > hsbSUBMENU_05_02_SECT_03_04.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_04.Maximum
                            hsbSUBMENU_05_02_SECT_03_04.Value = ActualEventTime
                            hsbSUBMENU_05_02_SECT_03_04.Enabled = InModifica
                            lblSUBMENU_05_02_SECT_03_TMR_04.Enabled = InModifica
                            ' CMD_03 is blanked in this branch as well.
                            lblSUBMENU_05_02_SECT_03_CMD_03.Text = System.String.Empty
                            lblSUBMENU_05_02_SECT_03_CMD_04.Text = "-"
                        End If
                        ' CMD_05 offers adding a fifth event.
                        lblSUBMENU_05_02_SECT_03_CMD_05.Text = "+"
                        lblSUBMENU_05_02_SECT_03_CMD_05.Enabled = InModifica
                        'Prelievo evento 5
                        ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(16), UInt32) Or
                                      CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(17), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                                      CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(18), UInt32) << 16) And &HFFFF0000, UInt32) Or
                                      CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(19), UInt32) << 24) And &HFF000000, UInt32)
                        ' Slot 5 comes from bytes 16..19.
                        ActualEventType = (ActualEvent >> 20) And &H3
                        ActualEventTime = ActualEvent And &HFFFFF
                        'Visualizzazione evento 5
                        If ActualEvent <> &HFFFFFFFFUI Then
                            If Giorno = 8 Then
                                lblSUBMENU_05_02_SECT_03_EVE_05.ForeColor = Color.FromArgb(238, 118, 22)
                                lblSUBMENU_05_02_SECT_03_EVE_05.Enabled = InModifica
                                ' Day-8 scaling for slot 5.
                                If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                                If ActualEventType = 0 Then
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0
                                ElseIf ActualEventType = 1 Then
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 1
                                ElseIf ActualEventType = 2 Then
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 2
                                Else
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = -1
                                End If
                                cmbSUBMENU_05_02_SECT_03_05.Enabled = InModifica
                                ' Clamp for the *_05 bar.
                                If ActualEventTime > hsbSUBMENU_05_02_SECT_03_05.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_05.Maximum
                                hsbSUBMENU_05_02_SECT_03_05.Value = ActualEventTime
                                hsbSUBMENU_05_02_SECT_03_05.Enabled = InModifica
                                lblSUBMENU_05_02_SECT_03_TMR_05.Enabled = InModifica
                                ' "-" passes from CMD_04 to CMD_05.
                                lblSUBMENU_05_02_SECT_03_CMD_04.Text = System.String.Empty
                                lblSUBMENU_05_02_SECT_03_CMD_05.Text = "-"
                            Else
                                lblSUBMENU_05_02_SECT_03_EVE_05.ForeColor = Color.FromArgb(238, 118, 22)
                                lblSUBMENU_05_02_SECT_03_EVE_05.Enabled = InModifica
                                ' Other days: slot 5 time \ 60.
                                If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                                If ActualEventType = 0 Then
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = -1
                                ElseIf ActualEventType = 1 Then
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0
                                ElseIf ActualEventType = 2 Then
                                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 1
                                End If
                                cmbSUBMENU_05_02_SECT_03_05.Enabled = InModifica
                                If ActualEventTime > hsbSUBMENU_05_02_SECT_03_05.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_05.Maximum
                                hsbSUBMENU_05_02_SECT_03_05.Value = ActualEventTime
                                hsbSUBMENU_05_02_SECT_03_05.Enabled = InModifica
                                lblSUBMENU_05_02_SECT_03_TMR_05.Enabled = InModifica
                                ' CMD_04 is blanked in the non-day-8 branch too.
                                lblSUBMENU_05_02_SECT_03_CMD_04.Text = System.String.Empty
                                lblSUBMENU_05_02_SECT_03_CMD_05.Text = "-"
                            End If
                            ' CMD_06 offers adding a sixth event.
                            lblSUBMENU_05_02_SECT_03_CMD_06.Text = "+"
                            lblSUBMENU_05_02_SECT_03_CMD_06.Enabled = InModifica
                            'Prelievo evento 6
                            ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(20), UInt32) Or
                                          CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(21), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                                          CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(22), UInt32) << 16) And &HFFFF0000, UInt32) Or
                                          CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(23), UInt32) << 24) And &HFF000000, UInt32)
                            ' Slot 6 comes from bytes 20..23.
                            ActualEventType = (ActualEvent >> 20) And &H3
                            ActualEventTime = ActualEvent And &HFFFFF
                            'Visualizzazione evento 6
                            If ActualEvent <> &HFFFFFFFFUI Then
                                If Giorno = 8 Then
                                    lblSUBMENU_05_02_SECT_03_EVE_06.ForeColor = Color.FromArgb(238, 118, 22)
                                    lblSUBMENU_05_02_SECT_03_EVE_06.Enabled = InModifica
                                    ' Day-8 scaling for slot 6.
                                    If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                                    If ActualEventType = 0 Then
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0
                                    ElseIf ActualEventType = 1 Then
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 1
                                    ElseIf ActualEventType = 2 Then
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 2
                                    Else
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = -1
                                    End If
                                    cmbSUBMENU_05_02_SECT_03_06.Enabled = InModifica
                                    ' Clamp for the *_06 bar.
                                    If ActualEventTime > hsbSUBMENU_05_02_SECT_03_06.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_06.Maximum
                                    hsbSUBMENU_05_02_SECT_03_06.Value = ActualEventTime
                                    hsbSUBMENU_05_02_SECT_03_06.Enabled = InModifica
                                    lblSUBMENU_05_02_SECT_03_TMR_06.Enabled = InModifica
                                    ' "-" passes from CMD_05 to CMD_06.
                                    lblSUBMENU_05_02_SECT_03_CMD_05.Text = System.String.Empty
                                    lblSUBMENU_05_02_SECT_03_CMD_06.Text = "-"
                                Else
                                    lblSUBMENU_05_02_SECT_03_EVE_06.ForeColor = Color.FromArgb(238, 118, 22)
                                    lblSUBMENU_05_02_SECT_03_EVE_06.Enabled = InModifica
                                    ' Other days: slot 6 time \ 60.
                                    If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                                    If ActualEventType = 0 Then
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = -1
                                    ElseIf ActualEventType = 1 Then
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0
                                    ElseIf ActualEventType = 2 Then
                                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 1
                                    End If
                                    cmbSUBMENU_05_02_SECT_03_06.Enabled = InModifica
                                    If ActualEventTime > hsbSUBMENU_05_02_SECT_03_06.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_06.Maximum
                                    hsbSUBMENU_05_02_SECT_03_06.Value = ActualEventTime
                                    hsbSUBMENU_05_02_SECT_03_06.Enabled = InModifica
                                    lblSUBMENU_05_02_SECT_03_TMR_06.Enabled = InModifica
                                    ' CMD_05 is blanked in the non-day-8 branch too.
                                    lblSUBMENU_05_02_SECT_03_CMD_05.Text = System.String.Empty
                                    lblSUBMENU_05_02_SECT_03_CMD_06.Text = "-"
                                End If
                                ' CMD_07 offers adding a seventh event.
                                lblSUBMENU_05_02_SECT_03_CMD_07.Text = "+"
                                lblSUBMENU_05_02_SECT_03_CMD_07.Enabled = InModifica
                                'Prelievo evento 7
                                ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(24), UInt32) Or
                                              CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(25), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                                              CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(26), UInt32) << 16) And &HFFFF0000, UInt32) Or
                                              CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(27), UInt32) << 24) And &HFF000000, UInt32)
                                ' Slot 7 comes from bytes 24..27.
                                ActualEventType = (ActualEvent >> 20) And &H3
                                ActualEventTime = ActualEvent And &HFFFFF
                                'Visualizzazione evento 7
                                If ActualEvent <> &HFFFFFFFFUI Then
                                    If Giorno = 8 Then
                                        lblSUBMENU_05_02_SECT_03_EVE_07.ForeColor = Color.FromArgb(238, 118, 22)
                                        lblSUBMENU_05_02_SECT_03_EVE_07.Enabled = InModifica
                                        ' Day-8 scaling for slot 7.
                                        If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                                        If ActualEventType = 0 Then
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0
                                        ElseIf ActualEventType = 1 Then
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 1
                                        ElseIf ActualEventType = 2 Then
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 2
                                        Else
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = -1
                                        End If
                                        cmbSUBMENU_05_02_SECT_03_07.Enabled = InModifica
                                        ' Clamp for the *_07 bar.
                                        If ActualEventTime > hsbSUBMENU_05_02_SECT_03_07.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_07.Maximum
                                        hsbSUBMENU_05_02_SECT_03_07.Value = ActualEventTime
                                        hsbSUBMENU_05_02_SECT_03_07.Enabled = InModifica
                                        lblSUBMENU_05_02_SECT_03_TMR_07.Enabled = InModifica
                                        ' "-" passes from CMD_06 to CMD_07.
                                        lblSUBMENU_05_02_SECT_03_CMD_06.Text = System.String.Empty
                                        lblSUBMENU_05_02_SECT_03_CMD_07.Text = "-"
                                    Else
                                        lblSUBMENU_05_02_SECT_03_EVE_07.ForeColor = Color.FromArgb(238, 118, 22)
                                        lblSUBMENU_05_02_SECT_03_EVE_07.Enabled = InModifica
                                        ' Other days: slot 7 time \ 60.
                                        If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                                        If ActualEventType = 0 Then
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = -1
                                        ElseIf ActualEventType = 1 Then
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0
                                        ElseIf ActualEventType = 2 Then
                                            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 1
                                        End If
                                        cmbSUBMENU_05_02_SECT_03_07.Enabled = InModifica
                                        If ActualEventTime > hsbSUBMENU_05_02_SECT_03_07.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_07.Maximum
                                        hsbSUBMENU_05_02_SECT_03_07.Value = ActualEventTime
                                        hsbSUBMENU_05_02_SECT_03_07.Enabled = InModifica
                                        lblSUBMENU_05_02_SECT_03_TMR_07.Enabled = InModifica
                                        ' CMD_06 is blanked in the non-day-8 branch too.
                                        lblSUBMENU_05_02_SECT_03_CMD_06.Text = System.String.Empty
                                        lblSUBMENU_05_02_SECT_03_CMD_07.Text = "-"
                                    End If
                                    ' CMD_08 offers adding the eighth and last event.
                                    lblSUBMENU_05_02_SECT_03_CMD_08.Text = "+"
                                    lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = InModifica
                                    'Prelievo evento 8
                                    ActualEvent = CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(28), UInt32) Or
                                                  CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(29), UInt32) << 8) And &HFFFFFF00, UInt32) Or
                                                  CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(30), UInt32) << 16) And &HFFFF0000, UInt32) Or
                                                  CType((CType(RCQ500W00_Utenti_UTENTE(Utente)(Giorno - 1)(31), UInt32) << 24) And &HFF000000, UInt32)
                                    ' Slot 8 comes from bytes 28..31, the end of the 32-byte row.
                                    ActualEventType = (ActualEvent >> 20) And &H3
                                    ActualEventTime = ActualEvent And &HFFFFF
                                    'Visualizzazione evento 8
                                    If ActualEvent <> &HFFFFFFFFUI Then
                                        If Giorno = 8 Then
                                            lblSUBMENU_05_02_SECT_03_EVE_08.ForeColor = Color.FromArgb(238, 118, 22)
                                            lblSUBMENU_05_02_SECT_03_EVE_08.Enabled = InModifica
                                            ' Day-8 scaling for slot 8.
                                            If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 1440
                                            If ActualEventType = 0 Then
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 0
                                            ElseIf ActualEventType = 1 Then
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 1
                                            ElseIf ActualEventType = 2 Then
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 2
                                            Else
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = -1
                                            End If
                                            cmbSUBMENU_05_02_SECT_03_08.Enabled = InModifica
                                            ' Clamp for the *_08 bar.
                                            If ActualEventTime > hsbSUBMENU_05_02_SECT_03_08.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_08.Maximum
                                            hsbSUBMENU_05_02_SECT_03_08.Value = ActualEventTime
                                            hsbSUBMENU_05_02_SECT_03_08.Enabled = InModifica
                                            lblSUBMENU_05_02_SECT_03_TMR_08.Enabled = InModifica
                                            ' After slot 8 no label is set to "+", because there
                                            ' are only eight slots; with a full day CMD_08 keeps
                                            ' "-" and there is no add command.
                                            lblSUBMENU_05_02_SECT_03_CMD_07.Text = System.String.Empty
                                            lblSUBMENU_05_02_SECT_03_CMD_08.Text = "-"
                                        Else
                                            lblSUBMENU_05_02_SECT_03_EVE_08.ForeColor = Color.FromArgb(238, 118, 22)
                                            lblSUBMENU_05_02_SECT_03_EVE_08.Enabled = InModifica
                                            ' Other days: slot 8 time \ 60.
                                            If ActualEventTime <> 0 Then ActualEventTime = ActualEventTime \ 60
                                            If ActualEventType = 0 Then
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = -1
                                            ElseIf ActualEventType = 1 Then
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 0
                                            ElseIf ActualEventType = 2 Then
                                                cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 1
                                            End If
                                            cmbSUBMENU_05_02_SECT_03_08.Enabled = InModifica
                                            If ActualEventTime > hsbSUBMENU_05_02_SECT_03_08.Maximum Then ActualEventTime = hsbSUBMENU_05_02_SECT_03_08.Maximum
                                            hsbSUBMENU_05_02_SECT_03_08.Value = ActualEventTime
                                            hsbSUBMENU_05_02_SECT_03_08.Enabled = InModifica
                                            lblSUBMENU_05_02_SECT_03_TMR_08.Enabled = InModifica
                                            lblSUBMENU_05_02_SECT_03_CMD_07.Text = System.String.Empty
                                            ' CMD_08 keeps "-" as the only remove command when all
                                            ' eight slots are filled.
                                            lblSUBMENU_05_02_SECT_03_CMD_08.Text = "-"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        'Scelta per la modifica
        If InModifica Then
            ' This runs only in edit mode, and only after every slot's values are in place, so it
            ' works on the finished state of the controls.
            INTERFACE_Abilitazione_SUBMENU_05_02_SECT_03()
        End If
        'Mostro menu/etichette
        lblSUBMENU_05_02_SECT_03_CMD_01.Visible = True
        ' All eight command labels are made visible, including those whose text is blank or left
        ' as the reset call set it; an empty Text makes them show nothing.
        lblSUBMENU_05_02_SECT_03_CMD_02.Visible = True
        lblSUBMENU_05_02_SECT_03_CMD_03.Visible = True
        lblSUBMENU_05_02_SECT_03_CMD_04.Visible = True
        lblSUBMENU_05_02_SECT_03_CMD_05.Visible = True
        lblSUBMENU_05_02_SECT_03_CMD_06.Visible = True
        lblSUBMENU_05_02_SECT_03_CMD_07.Visible = True
        lblSUBMENU_05_02_SECT_03_CMD_08.Visible = True
        ' Flag 6 of ctrlSYSTEM goes back to False only here, pairing with the Set(6, True) before
        ' the controls were filled, so it stays True for the whole rebuild.
        ctrlSYSTEM.Set(6, False)

    End Sub

End Class
