' Fills the eight-row event editor of one submenu page from the packed schedule bytes that the
' shared table RCQ500W00_Utenti_CANALE holds for a channel and a day. The row's declared slot
' count is read first, and every unused four-byte slot is overwritten with &HFF in the shared
' array itself. The page is then cleared through INTERFACE_Cancellazione_SUBMENU_05_03_SECT_03,
' and slots are decoded in order until the first all-&HFF slot. Each filled slot sets one row's
' label colour, combo box index and scroll bar value, and moves the '-' marker to the last filled
' row and the '+' marker to the row after it. All decoding runs between ctrlSYSTEM.Set(6, True)
' and ctrlSYSTEM.Set(6, False), and InModifica decides whether the controls are enabled.
Imports CyraTix.modGlobal

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Canale indexes the outer table and Giorno is 1-based, so Giorno - 1 picks the day's byte
    ''' row. That row must hold at least 32 bytes: eight little-endian 32-bit slots at offsets 0, 4,
    ''' 8 up to 28. Giorno 8 is decoded with a different divisor and a different combo mapping from
    ''' the other days. InModifica only drives the Enabled states and the final enabling call, so
    ''' with False the same values are shown but the controls stay disabled.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(ByVal Canale As Int32, ByVal Giorno As Int32, ByVal InModifica As Boolean)
        ' The number of slots the row declares as used, taken from the high nibble of byte 3,
        ' which is bits 28 to 31 of slot 0.
        Dim RCQ500W02_CromatismoFEED As Byte = 0

        ' EventoTipo and EventoTimer are reused for all eight slots; each decoding step overwrites
        ' both before they are read.
        Dim EventoTipo As Byte
        Dim EventoTimer As Integer

        ' Byte 3 is the top byte of slot 0, so the count shares storage with that slot's high
        ' bits. For example, a byte 3 of &H31 gives a count of 3.
        RCQ500W02_CromatismoFEED = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(3) >> 4, Byte)
        ' Counts 9 to 15 are out of range and are treated like 0, so the loop below wipes all
        ' eight slots and no row is filled.
        If RCQ500W02_CromatismoFEED > 8 Then RCQ500W02_CromatismoFEED = 0

        ' Each slot from the count up to slot 7 is set to &HFF in the shared array, and the change
        ' persists after this method returns. With a count of 3, bytes 12 to 31 become &HFF. With
        ' a count of 8 the loop body never runs. With a count of 0, slot 0 and its own count byte
        ' are wiped as well.
        For i As Int32 = RCQ500W02_CromatismoFEED To 7
            ' i << 2 equals i * 4, the first byte of slot i; the four statements cover that slot's
            ' bytes 0 to 3 in order.
            RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(0 + (i << 2)) = &HFF
            RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(1 + (i << 2)) = &HFF
            RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(2 + (i << 2)) = &HFF
            RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(3 + (i << 2)) = &HFF
        Next

        '-- *** Settaggio prima azione
        Call INTERFACE_Cancellazione_SUBMENU_05_03_SECT_03(InModifica, Giorno)

        ' Flag 6 is raised after the clearing call and lowered by the method's last statement. It
        ' therefore brackets every control change made by the decoding below and by the enabling
        ' call.
        Call ctrlSYSTEM.Set(6, True)  '-- Gestione trasparenza durante la conversione SECONDI -> MINUTI / GIORNI

        ' Row 1 always starts with '+'. If slot 0 is empty, the page offers a single '+' on the
        ' first row; a filled slot 0 replaces it with '-' below.
        lblSUBMENU_05_03_SECT_03_CMD_01.Text = "+"
        lblSUBMENU_05_03_SECT_03_CMD_01.Enabled = InModifica

        '-- *** Conversione UNSIGNED to SIGNED Int32 *****************************************************************************************************************************************************************************************************************
        Dim DwordVal As UInt32 = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(0) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(1), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(2), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(3), UInt32) << 24) And &HFF000000)

        '-- *** Estrazione informazioni dal Dword
        EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
        ' DwordVal is built little-endian from bytes 0 to 3, with byte 0 lowest. The shift binds
        ' tighter than And, so EventoTipo is bits 20 and 21 (0 to 3) and EventoTimer is the low 20
        ' bits (0 to 1048575). Example: bytes 10 0E 10 00 give &H00100E10, which yields EventoTipo
        ' 1 and EventoTimer &HE10 = 3600.
        EventoTimer = DwordVal And &HFFFFFUI

        ' An all-&HFF slot ends the list. Every later slot is decoded only inside this test, so
        ' decoding stops at the first empty slot even if later slots hold data. Slots wiped by the
        ' loop above always fail this test.
        If DwordVal <> &HFFFFFFFFUI Then
            ' Giorno 8 uses a divisor of 1440 and maps combo indices one to one. Every other day
            ' uses a divisor of 60 and a shifted mapping.
            If Giorno = 8 Then
                ' The colour RGB 238,118,22 marks a row that holds a stored event; rows for empty
                ' slots are not recoloured here.
                lblSUBMENU_05_03_SECT_03_EVE_01.ForeColor = Color.FromArgb(238, 118, 22)
                ' Enabled follows InModifica on every control of the row, so outside edit mode the
                ' decoded values are shown but cannot be changed.
                lblSUBMENU_05_03_SECT_03_EVE_01.Enabled = InModifica
                ' Integer division truncates. With Giorno 8, a timer of 3600 gives 2, 2880 gives 2
                ' and 1439 gives 0.
                If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                ' For Giorno 8, EventoTipo 0, 1 and 2 select the combo index of the same number.
                If EventoTipo = 0 Then
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 0
                ElseIf EventoTipo = 1 Then
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 1
                ElseIf EventoTipo = 2 Then
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 2
                Else
                    ' Only EventoTipo 3 reaches this branch, because the field has two bits, and
                    ' it leaves the combo with no selection.
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = -1
                End If
                cmbSUBMENU_05_03_SECT_03_01.Enabled = InModifica

                ' ScrollBar.Value raises an exception for values above Maximum, so the timer is
                ' capped first. For example, 1000 with a Maximum of 100 shows 100.
                If EventoTimer > hsbSUBMENU_05_03_SECT_03_01.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_01.Maximum
                hsbSUBMENU_05_03_SECT_03_01.Value = EventoTimer
                hsbSUBMENU_05_03_SECT_03_01.Enabled = InModifica

                lblSUBMENU_05_03_SECT_03_TMR_01.Enabled = InModifica
                ' This row is the last filled one so far, so it shows '-'. Decoding the next slot
                ' moves the marker on if that slot is filled.
                lblSUBMENU_05_03_SECT_03_CMD_01.Text = "-"
            Else
                ' This is the same row for days other than 8; only the divisor and the combo
                ' mapping differ from the branch above.
                lblSUBMENU_05_03_SECT_03_EVE_01.ForeColor = Color.FromArgb(238, 118, 22)
                lblSUBMENU_05_03_SECT_03_EVE_01.Enabled = InModifica
                ' Example: a timer of 3600 gives 60, and a timer of 59 gives 0.
                If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                ' For these days, EventoTipo 1 and 2 map to indices 0 and 1. EventoTipo 3 has no
                ' branch, so the combo keeps the index it already had.
                If EventoTipo = 0 Then
                    ' EventoTipo 0 has no combo entry on these days, so the row shows no
                    ' selection.
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = -1
                ElseIf EventoTipo = 1 Then
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 0
                ElseIf EventoTipo = 2 Then
                    cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 1
                End If
                cmbSUBMENU_05_03_SECT_03_01.Enabled = InModifica

                ' The same cap applies here: the divided timer cannot go past the scroll bar's
                ' Maximum.
                If EventoTimer > hsbSUBMENU_05_03_SECT_03_01.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_01.Maximum
                hsbSUBMENU_05_03_SECT_03_01.Value = EventoTimer
                hsbSUBMENU_05_03_SECT_03_01.Enabled = InModifica

                lblSUBMENU_05_03_SECT_03_TMR_01.Enabled = InModifica
                lblSUBMENU_05_03_SECT_03_CMD_01.Text = "-"
            End If

            '-- *** Settaggio seconda azione
            lblSUBMENU_05_03_SECT_03_CMD_02.Text = "+"
            ' Row 2 gets '+' once slot 0 is filled, offering a new row right after the last filled
            ' one; a filled slot 1 turns it into '-' below.
            lblSUBMENU_05_03_SECT_03_CMD_02.Enabled = InModifica

            '-- *** Conversione UNSIGNED to SIGNED Int32 *****************************************************************************************************************************************************************************************************************
            DwordVal = (CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(4) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(5), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(6), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(7), UInt32) << 24) And &HFF000000))

            '-- *** Estrazione informazioni dal Dword
            EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
            ' Slot 1 is bytes 4 to 7, decoded with the same bit layout as slot 0.
            EventoTimer = DwordVal And &HFFFFFUI

            ' This is reached only when slot 0 was filled. If slot 1 is empty, rows 2 to 8 are
            ' left as the clearing call set them, apart from the '+' on row 2.
            If DwordVal <> &HFFFFFFFFUI Then
                ' Giorno is unchanged throughout the method, so every slot of one call takes the
                ' same branch.
                If Giorno = 8 Then
                    lblSUBMENU_05_03_SECT_03_EVE_02.ForeColor = Color.FromArgb(238, 118, 22)
                    lblSUBMENU_05_03_SECT_03_EVE_02.Enabled = InModifica
                    ' Example: with Giorno 8 a timer of 7200 gives 5, and a timer of 1000 gives 0.
                    If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                    If EventoTipo = 0 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0
                    ElseIf EventoTipo = 1 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 1
                    ElseIf EventoTipo = 2 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 2
                    Else
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = -1
                    End If
                    cmbSUBMENU_05_03_SECT_03_02.Enabled = InModifica

                    If EventoTimer > hsbSUBMENU_05_03_SECT_03_02.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_02.Maximum
                    hsbSUBMENU_05_03_SECT_03_02.Value = EventoTimer
                    hsbSUBMENU_05_03_SECT_03_02.Enabled = InModifica

                    lblSUBMENU_05_03_SECT_03_TMR_02.Enabled = InModifica
                    ' Row 1 loses its '-' because only the last filled row keeps the marker. With
                    ' two filled slots, row 1 shows nothing, row 2 shows '-' and row 3 shows '+'.
                    lblSUBMENU_05_03_SECT_03_CMD_01.Text = ""
                    lblSUBMENU_05_03_SECT_03_CMD_02.Text = "-"
                Else
                    lblSUBMENU_05_03_SECT_03_EVE_02.ForeColor = Color.FromArgb(238, 118, 22)
                    lblSUBMENU_05_03_SECT_03_EVE_02.Enabled = InModifica
                    ' Example: a timer of 125 gives 2, because the remainder of 5 is dropped.
                    If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                    If EventoTipo = 0 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = -1
                    ElseIf EventoTipo = 1 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0
                    ElseIf EventoTipo = 2 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 1
                    End If
                    cmbSUBMENU_05_03_SECT_03_02.Enabled = InModifica

                    If EventoTimer > hsbSUBMENU_05_03_SECT_03_02.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_02.Maximum
                    hsbSUBMENU_05_03_SECT_03_02.Value = EventoTimer
                    hsbSUBMENU_05_03_SECT_03_02.Enabled = InModifica

                    lblSUBMENU_05_03_SECT_03_TMR_02.Enabled = InModifica
                    ' The other-day branch moves the marker the same way, so marker placement does
                    ' not depend on Giorno.
                    lblSUBMENU_05_03_SECT_03_CMD_01.Text = ""
                    lblSUBMENU_05_03_SECT_03_CMD_02.Text = "-"
                End If

                '-- *** Settaggio terza azione
                lblSUBMENU_05_03_SECT_03_CMD_03.Text = "+"
                ' Row 3 gets '+' once slots 0 and 1 are both filled.
                lblSUBMENU_05_03_SECT_03_CMD_03.Enabled = InModifica

                '-- *** Conversione UNSIGNED to SIGNED Int32 ******************************************************************************************************************************************************************************************************************
                DwordVal = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(8) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(9), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(10), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(11), UInt32) << 24) And &HFF000000)

                '-- *** Estrazione informazioni dal Dword
                EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
                ' Slot 2 is bytes 8 to 11; a declared count of 2 has already turned it into
                ' &HFFFFFFFF.
                EventoTimer = DwordVal And &HFFFFFUI

                ' This test is nested one level deeper, so slot 2 is read only when slots 0 and 1
                ' were both filled.
                If DwordVal <> &HFFFFFFFFUI Then
                    If Giorno = 8 Then
                        lblSUBMENU_05_03_SECT_03_EVE_03.ForeColor = Color.FromArgb(238, 118, 22)
                        lblSUBMENU_05_03_SECT_03_EVE_03.Enabled = InModifica
                        If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                        If EventoTipo = 0 Then
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0
                        ElseIf EventoTipo = 1 Then
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 1
                        ElseIf EventoTipo = 2 Then
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 2
                        Else
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = -1
                        End If
                        cmbSUBMENU_05_03_SECT_03_03.Enabled = InModifica

                        If EventoTimer > hsbSUBMENU_05_03_SECT_03_03.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_03.Maximum
                        hsbSUBMENU_05_03_SECT_03_03.Value = EventoTimer
                        hsbSUBMENU_05_03_SECT_03_03.Enabled = InModifica

                        lblSUBMENU_05_03_SECT_03_TMR_03.Enabled = InModifica
                        ' Row 2 clears its marker as row 3 takes the '-'.
                        lblSUBMENU_05_03_SECT_03_CMD_02.Text = ""
                        lblSUBMENU_05_03_SECT_03_CMD_03.Text = "-"
                    Else
                        lblSUBMENU_05_03_SECT_03_EVE_03.ForeColor = Color.FromArgb(238, 118, 22)
                        lblSUBMENU_05_03_SECT_03_EVE_03.Enabled = InModifica
                        If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                        If EventoTipo = 0 Then
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = -1
                        ElseIf EventoTipo = 1 Then
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0
                        ElseIf EventoTipo = 2 Then
                            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 1
                        End If
                        cmbSUBMENU_05_03_SECT_03_03.Enabled = InModifica

                        If EventoTimer > hsbSUBMENU_05_03_SECT_03_03.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_03.Maximum
                        hsbSUBMENU_05_03_SECT_03_03.Value = EventoTimer
                        hsbSUBMENU_05_03_SECT_03_03.Enabled = InModifica

                        lblSUBMENU_05_03_SECT_03_TMR_03.Enabled = InModifica
                        lblSUBMENU_05_03_SECT_03_CMD_02.Text = ""
                        lblSUBMENU_05_03_SECT_03_CMD_03.Text = "-"
                    End If

                    '-- *** Settaggio quarta azione
                    lblSUBMENU_05_03_SECT_03_CMD_04.Text = "+"
                    ' Row 4 gets '+' once slots 0 to 2 are filled.
                    lblSUBMENU_05_03_SECT_03_CMD_04.Enabled = InModifica

                    '-- *** Conversione UNSIGNED to SIGNED Int32 ******************************************************************************************************************************************************************************************************************
                    DwordVal = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(12) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(13), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(14), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(15), UInt32) << 24) And &HFF000000)

                    '-- *** Estrazione informazioni dal Dword
                    EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
                    ' Slot 3 is bytes 12 to 15. With a declared count of 3 it was wiped above, so
                    ' this test fails and row 4 keeps its '+'.
                    EventoTimer = DwordVal And &HFFFFFUI

                    ' Slot 3 is read only when slots 0 to 2 are all filled.
                    If DwordVal <> &HFFFFFFFFUI Then
                        If Giorno = 8 Then
                            lblSUBMENU_05_03_SECT_03_EVE_04.ForeColor = Color.FromArgb(238, 118, 22)
                            lblSUBMENU_05_03_SECT_03_EVE_04.Enabled = InModifica
                            If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                            If EventoTipo = 0 Then
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0
                            ElseIf EventoTipo = 1 Then
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 1
                            ElseIf EventoTipo = 2 Then
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 2
                            Else
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = -1
                            End If
                            cmbSUBMENU_05_03_SECT_03_04.Enabled = InModifica

                            If EventoTimer > hsbSUBMENU_05_03_SECT_03_04.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_04.Maximum
                            hsbSUBMENU_05_03_SECT_03_04.Value = EventoTimer
                            hsbSUBMENU_05_03_SECT_03_04.Enabled = InModifica

                            lblSUBMENU_05_03_SECT_03_TMR_04.Enabled = InModifica
                            ' Row 3 gives up the '-' to row 4.
                            lblSUBMENU_05_03_SECT_03_CMD_03.Text = ""
                            lblSUBMENU_05_03_SECT_03_CMD_04.Text = "-"
                        Else
                            lblSUBMENU_05_03_SECT_03_EVE_04.ForeColor = Color.FromArgb(238, 118, 22)
                            lblSUBMENU_05_03_SECT_03_EVE_04.Enabled = InModifica
                            If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                            If EventoTipo = 0 Then
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = -1
                            ElseIf EventoTipo = 1 Then
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0
                            ElseIf EventoTipo = 2 Then
                                cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 1
                            End If
                            cmbSUBMENU_05_03_SECT_03_04.Enabled = InModifica

                            If EventoTimer > hsbSUBMENU_05_03_SECT_03_04.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_04.Maximum
                            hsbSUBMENU_05_03_SECT_03_04.Value = EventoTimer
                            hsbSUBMENU_05_03_SECT_03_04.Enabled = InModifica

                            lblSUBMENU_05_03_SECT_03_TMR_04.Enabled = InModifica
                            lblSUBMENU_05_03_SECT_03_CMD_03.Text = ""
                            lblSUBMENU_05_03_SECT_03_CMD_04.Text = "-"
                        End If

                        '-- *** Settaggio quinta azione
                        lblSUBMENU_05_03_SECT_03_CMD_05.Text = "+"
                        ' Row 5 gets '+' once slots 0 to 3 are filled.
                        lblSUBMENU_05_03_SECT_03_CMD_05.Enabled = InModifica

                        '-- *** Conversione UNSIGNED to SIGNED Int32 ******************************************************************************************************************************************************************************************************************
                        DwordVal = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(16) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(17), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(18), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(19), UInt32) << 24) And &HFF000000)

                        '-- *** Estrazione informazioni dal Dword
                        EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
                        ' Slot 4 is bytes 16 to 19.
                        EventoTimer = DwordVal And &HFFFFFUI

                        ' Slot 4 is read only when slots 0 to 3 are all filled.
                        If DwordVal <> &HFFFFFFFFUI Then
                            If Giorno = 8 Then
                                lblSUBMENU_05_03_SECT_03_EVE_05.ForeColor = Color.FromArgb(238, 118, 22)
                                lblSUBMENU_05_03_SECT_03_EVE_05.Enabled = InModifica
                                If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                                If EventoTipo = 0 Then
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0
                                ElseIf EventoTipo = 1 Then
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 1
                                ElseIf EventoTipo = 2 Then
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 2
                                Else
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = -1
                                End If
                                cmbSUBMENU_05_03_SECT_03_05.Enabled = InModifica

                                If EventoTimer > hsbSUBMENU_05_03_SECT_03_05.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_05.Maximum
                                hsbSUBMENU_05_03_SECT_03_05.Value = EventoTimer
                                hsbSUBMENU_05_03_SECT_03_05.Enabled = InModifica

                                lblSUBMENU_05_03_SECT_03_TMR_05.Enabled = InModifica
                                ' Row 4 gives up the '-' to row 5.
                                lblSUBMENU_05_03_SECT_03_CMD_04.Text = ""
                                lblSUBMENU_05_03_SECT_03_CMD_05.Text = "-"
                            Else
                                lblSUBMENU_05_03_SECT_03_EVE_05.ForeColor = Color.FromArgb(238, 118, 22)
                                lblSUBMENU_05_03_SECT_03_EVE_05.Enabled = InModifica
                                If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                                If EventoTipo = 0 Then
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = -1
                                ElseIf EventoTipo = 1 Then
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0
                                ElseIf EventoTipo = 2 Then
                                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 1
                                End If
                                cmbSUBMENU_05_03_SECT_03_05.Enabled = InModifica

                                If EventoTimer > hsbSUBMENU_05_03_SECT_03_05.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_05.Maximum
                                hsbSUBMENU_05_03_SECT_03_05.Value = EventoTimer
                                hsbSUBMENU_05_03_SECT_03_05.Enabled = InModifica

                                lblSUBMENU_05_03_SECT_03_TMR_05.Enabled = InModifica
                                lblSUBMENU_05_03_SECT_03_CMD_04.Text = ""
                                lblSUBMENU_05_03_SECT_03_CMD_05.Text = "-"
                            End If

                            '-- *** Settaggio sesta azione
                            lblSUBMENU_05_03_SECT_03_CMD_06.Text = "+"
                            ' Row 6 gets '+' once slots 0 to 4 are filled.
                            lblSUBMENU_05_03_SECT_03_CMD_06.Enabled = InModifica

                            '-- *** Conversione UNSIGNED to SIGNED Int32 ******************************************************************************************************************************************************************************************************************
                            DwordVal = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(20) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(21), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(22), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(23), UInt32) << 24) And &HFF000000)

                            '-- *** Estrazione informazioni dal Dword
                            EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
                            ' Slot 5 is bytes 20 to 23.
                            EventoTimer = DwordVal And &HFFFFFUI

                            ' Slot 5 is read only when slots 0 to 4 are all filled.
                            If DwordVal <> &HFFFFFFFFUI Then
                                If Giorno = 8 Then
                                    lblSUBMENU_05_03_SECT_03_EVE_06.ForeColor = Color.FromArgb(238, 118, 22)
                                    lblSUBMENU_05_03_SECT_03_EVE_06.Enabled = InModifica
                                    If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                                    If EventoTipo = 0 Then
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0
                                    ElseIf EventoTipo = 1 Then
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 1
                                    ElseIf EventoTipo = 2 Then
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 2
                                    Else
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = -1
                                    End If
                                    cmbSUBMENU_05_03_SECT_03_06.Enabled = InModifica

                                    If EventoTimer > hsbSUBMENU_05_03_SECT_03_06.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_06.Maximum
                                    hsbSUBMENU_05_03_SECT_03_06.Value = EventoTimer
                                    hsbSUBMENU_05_03_SECT_03_06.Enabled = InModifica

                                    lblSUBMENU_05_03_SECT_03_TMR_06.Enabled = InModifica
                                    ' Row 5 gives up the '-' to row 6.
                                    lblSUBMENU_05_03_SECT_03_CMD_05.Text = ""
                                    lblSUBMENU_05_03_SECT_03_CMD_06.Text = "-"
                                Else
                                    lblSUBMENU_05_03_SECT_03_EVE_06.ForeColor = Color.FromArgb(238, 118, 22)
                                    lblSUBMENU_05_03_SECT_03_EVE_06.Enabled = InModifica
                                    If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                                    If EventoTipo = 0 Then
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = -1
                                    ElseIf EventoTipo = 1 Then
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0
                                    ElseIf EventoTipo = 2 Then
                                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 1
                                    End If
                                    cmbSUBMENU_05_03_SECT_03_06.Enabled = InModifica

                                    If EventoTimer > hsbSUBMENU_05_03_SECT_03_06.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_06.Maximum
                                    hsbSUBMENU_05_03_SECT_03_06.Value = EventoTimer
                                    hsbSUBMENU_05_03_SECT_03_06.Enabled = InModifica

                                    lblSUBMENU_05_03_SECT_03_TMR_06.Enabled = InModifica
                                    lblSUBMENU_05_03_SECT_03_CMD_05.Text = ""
                                    lblSUBMENU_05_03_SECT_03_CMD_06.Text = "-"
                                End If

                                '-- *** Settaggio settima azione
                                lblSUBMENU_05_03_SECT_03_CMD_07.Text = "+"
                                ' Row 7 gets '+' once slots 0 to 5 are filled.
                                lblSUBMENU_05_03_SECT_03_CMD_07.Enabled = InModifica

                                '-- *** Conversione UNSIGNED to SIGNED Int32 ******************************************************************************************************************************************************************************************************************
                                DwordVal = CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(24) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(25), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(26), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(27), UInt32) << 24) And &HFF000000)

                                '-- *** Estrazione informazioni dal Dword
                                EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
                                ' Slot 6 is bytes 24 to 27.
                                EventoTimer = DwordVal And &HFFFFFUI

                                ' Slot 6 is read only when slots 0 to 5 are all filled.
                                If DwordVal <> &HFFFFFFFFUI Then
                                    If Giorno = 8 Then
                                        lblSUBMENU_05_03_SECT_03_EVE_07.ForeColor = Color.FromArgb(238, 118, 22)
                                        lblSUBMENU_05_03_SECT_03_EVE_07.Enabled = InModifica
                                        If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                                        If EventoTipo = 0 Then
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0
                                        ElseIf EventoTipo = 1 Then
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 1
                                        ElseIf EventoTipo = 2 Then
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 2
                                        Else
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = -1
                                        End If
                                        cmbSUBMENU_05_03_SECT_03_07.Enabled = InModifica

                                        If EventoTimer > hsbSUBMENU_05_03_SECT_03_07.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_07.Maximum
                                        hsbSUBMENU_05_03_SECT_03_07.Value = EventoTimer
                                        hsbSUBMENU_05_03_SECT_03_07.Enabled = InModifica

                                        lblSUBMENU_05_03_SECT_03_TMR_07.Enabled = InModifica
                                        ' Row 6 gives up the '-' to row 7.
                                        lblSUBMENU_05_03_SECT_03_CMD_06.Text = ""
                                        lblSUBMENU_05_03_SECT_03_CMD_07.Text = "-"
                                    Else
                                        lblSUBMENU_05_03_SECT_03_EVE_07.ForeColor = Color.FromArgb(238, 118, 22)
                                        lblSUBMENU_05_03_SECT_03_EVE_07.Enabled = InModifica
                                        If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                                        If EventoTipo = 0 Then
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = -1
                                        ElseIf EventoTipo = 1 Then
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0
                                        ElseIf EventoTipo = 2 Then
                                            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 1
                                        End If
                                        cmbSUBMENU_05_03_SECT_03_07.Enabled = InModifica

                                        If EventoTimer > hsbSUBMENU_05_03_SECT_03_07.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_07.Maximum
                                        hsbSUBMENU_05_03_SECT_03_07.Value = EventoTimer
                                        hsbSUBMENU_05_03_SECT_03_07.Enabled = InModifica

                                        lblSUBMENU_05_03_SECT_03_TMR_07.Enabled = InModifica
                                        lblSUBMENU_05_03_SECT_03_CMD_06.Text = ""
                                        lblSUBMENU_05_03_SECT_03_CMD_07.Text = "-"
                                    End If

                                    '-- *** Settaggio ottava azione
                                    lblSUBMENU_05_03_SECT_03_CMD_08.Text = "+"
                                    ' Row 8 gets '+' once slots 0 to 6 are filled. It is the last
                                    ' row, so a filled slot 7 leaves no '+' anywhere on the page.
                                    lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = InModifica

                                    '-- *** Conversione UNSIGNED to SIGNED Int32 ******************************************************************************************************************************************************************************************************************
                                    DwordVal = (CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(28) And &HFF, Byte) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(29), UInt32) << 8) And &HFF00) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(30), UInt32) << 16) And &HFF0000) Or ((CType(RCQ500W00_Utenti_CANALE(Canale)(Giorno - 1)(31), UInt32) << 24) And &HFF000000))

                                    '-- *** Estrazione informazioni dal Dword
                                    EventoTipo = CType(DwordVal >> 20 And &H3UI, Byte)
                                    ' Slot 7 is bytes 28 to 31, the last four bytes the method
                                    ' reads from the row.
                                    EventoTimer = DwordVal And &HFFFFFUI

                                    ' This is the innermost test. With all eight slots filled,
                                    ' rows 1 to 7 show nothing and row 8 shows '-'.
                                    If DwordVal <> &HFFFFFFFFUI Then
                                        If Giorno = 8 Then
                                            lblSUBMENU_05_03_SECT_03_EVE_08.ForeColor = Color.FromArgb(238, 118, 22)
                                            lblSUBMENU_05_03_SECT_03_EVE_08.Enabled = InModifica
                                            If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 1440
                                            If EventoTipo = 0 Then
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 0
                                            ElseIf EventoTipo = 1 Then
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 1
                                            ElseIf EventoTipo = 2 Then
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 2
                                            Else
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = -1
                                            End If
                                            cmbSUBMENU_05_03_SECT_03_08.Enabled = InModifica

                                            If EventoTimer > hsbSUBMENU_05_03_SECT_03_08.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_08.Maximum
                                            hsbSUBMENU_05_03_SECT_03_08.Value = EventoTimer
                                            hsbSUBMENU_05_03_SECT_03_08.Enabled = InModifica

                                            lblSUBMENU_05_03_SECT_03_TMR_08.Enabled = InModifica
                                            ' Row 7 gives up the '-', so row 8 holds the only
                                            ' marker.
                                            lblSUBMENU_05_03_SECT_03_CMD_07.Text = ""
                                            lblSUBMENU_05_03_SECT_03_CMD_08.Text = "-"
                                        Else
                                            lblSUBMENU_05_03_SECT_03_EVE_08.ForeColor = Color.FromArgb(238, 118, 22)
                                            lblSUBMENU_05_03_SECT_03_EVE_08.Enabled = InModifica
                                            If EventoTimer <> 0 Then EventoTimer = EventoTimer \ 60
                                            If EventoTipo = 0 Then
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = -1
                                            ElseIf EventoTipo = 1 Then
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 0
                                            ElseIf EventoTipo = 2 Then
                                                cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 1
                                            End If
                                            cmbSUBMENU_05_03_SECT_03_08.Enabled = InModifica

                                            If EventoTimer > hsbSUBMENU_05_03_SECT_03_08.Maximum Then EventoTimer = hsbSUBMENU_05_03_SECT_03_08.Maximum
                                            hsbSUBMENU_05_03_SECT_03_08.Value = EventoTimer
                                            hsbSUBMENU_05_03_SECT_03_08.Enabled = InModifica

                                            lblSUBMENU_05_03_SECT_03_TMR_08.Enabled = InModifica
                                            lblSUBMENU_05_03_SECT_03_CMD_07.Text = ""
                                            lblSUBMENU_05_03_SECT_03_CMD_08.Text = "-"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The enabling routine runs only in edit mode, after every row has been decoded and while
        ' flag 6 is still set.
        If InModifica Then
            Call INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03()
        End If

        ' All eight marker labels are made visible whatever the slot count. Rows past the one
        ' showing '+' keep whatever text the clearing call gave them.
        lblSUBMENU_05_03_SECT_03_CMD_01.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_02.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_03.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_04.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_05.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_06.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_07.Visible = True
        lblSUBMENU_05_03_SECT_03_CMD_08.Visible = True

        ' Lowers flag 6. As the last step, it closes the bracket opened before decoding, so every
        ' control change above happens while the flag is set.
        Call ctrlSYSTEM.Set(6, False)
    End Sub

End Class
