Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the chosen period's 32-byte block for every selected user from the eight
    ''' scrollbar/combo pairs. Other periods and unselected users are left untouched.
    ''' </summary>
    Public Sub INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        ' Position within SelectedIndices, not a user number itself. The user's index into
        ' RCQ500W00_Utenti_CANALE is read back through SelectedIndices on every write, so list
        ' item k must correspond to array entry k.
        Dim UTENTE_ATTIVO As Integer

        ' Nothing is written while the user list is in single-selection mode.
        If listSUBMENU_05_03_SECT_01.MultiSelect = False Then
            ' Returning here comes before the wait cursor is set and before any byte is touched,
            ' so the cursor and every user's data stay as they were.
            Exit Sub
        End If

        ' Holds one packed 32-bit slot word. It is unsigned so that a count of 8 shifted into bits
        ' 28-31 (&H80000000) stays a positive value before the word is split into bytes.
        Dim EVENTO_Gestione As UInteger
        ' Counts the eight 4-byte slots in the clearing loop. Shifting it left by two gives the
        ' first byte offset of that slot.
        Dim EVENTO_Step As Integer
        ' Event type for bits 24-27. Each slot sets it to its own slot number, 0 to 7, which fits
        ' the four-bit field.
        Dim EVENTO_TIPO As Byte
        ' Highest enabled combo number, from 0 to 8. It decides how many slots are written and
        ' goes into bits 28-31 of every written word.
        Dim EVENTO_ELEMENTO As Byte
        ' Display code taken from the slot's combo, from 0 to 2. The two-bit mask places it in
        ' bits 20-21.
        Dim EVENTO_VISUALIZZA As Byte
        ' Selected period, from 1 to 8. The block index is EVENTO_MESE - 1, so period 1 maps to
        ' block 0 and period 8 to block 7.
        Dim EVENTO_MESE As Byte

        ' Scrollbar reading of the current pair. It is replaced by its scaled form, and only its
        ' low 20 bits are packed.
        Dim VALORE As Integer

        ' Falls back to period 1 when no label is White, so the index EVENTO_MESE - 1 is never -1.
        EVENTO_MESE = 1

        ' The checks run in order without Else, so if several labels were White the
        ' highest-numbered one would win.
        If lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White Then EVENTO_MESE = 1
        ' Only a White fore colour marks a period label as selected. Any other colour leaves
        ' EVENTO_MESE as the earlier checks set it.
        If lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White Then EVENTO_MESE = 2
        If lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White Then EVENTO_MESE = 3
        If lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White Then EVENTO_MESE = 4
        If lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White Then EVENTO_MESE = 5
        If lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White Then EVENTO_MESE = 6
        If lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White Then EVENTO_MESE = 7
        ' Label 08 selects block 7. It is the only period whose scrollbar readings are scaled by
        ' 1440 instead of 60 below.
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then EVENTO_MESE = 8

        ' The result is the highest-numbered enabled combo, not a count of enabled combos. Slots 0
        ' to EVENTO_ELEMENTO-1 are written from pairs 01 to EVENTO_ELEMENTO even if a combo in
        ' between is disabled. Zero means none enabled.
        EVENTO_ELEMENTO = 0

        ' If combo 01 is the only one enabled, EVENTO_ELEMENTO is 1 and only slot 0 (bytes 0-3) is
        ' filled.
        If cmbSUBMENU_05_03_SECT_03_01.Enabled = True Then EVENTO_ELEMENTO = 1
        If cmbSUBMENU_05_03_SECT_03_02.Enabled = True Then EVENTO_ELEMENTO = 2
        If cmbSUBMENU_05_03_SECT_03_03.Enabled = True Then EVENTO_ELEMENTO = 3
        ' For example, combos 01 to 04 enabled and 05 to 08 disabled give 4, which fills bytes
        ' 0-15.
        If cmbSUBMENU_05_03_SECT_03_04.Enabled = True Then EVENTO_ELEMENTO = 4
        ' Combo 05 enabled raises the count to at least 5, because later checks can only raise it.
        ' Bytes 16-19 are then written from pair 05.
        If cmbSUBMENU_05_03_SECT_03_05.Enabled = True Then EVENTO_ELEMENTO = 5
        If cmbSUBMENU_05_03_SECT_03_06.Enabled = True Then EVENTO_ELEMENTO = 6
        If cmbSUBMENU_05_03_SECT_03_07.Enabled = True Then EVENTO_ELEMENTO = 7
        ' Combo 08 enabled gives 8 whatever the other seven combos are doing, and then all eight
        ' slots are written.
        If cmbSUBMENU_05_03_SECT_03_08.Enabled = True Then EVENTO_ELEMENTO = 8

        ' The cursor is restored only after the loop completes.
        Me.Cursor = Cursors.WaitCursor

        ' With no selected users this loop does not run and no data changes.
        For UTENTE_ATTIVO = 0 To (listSUBMENU_05_03_SECT_01.SelectedIndices.Count - 1) Step 1
            ' Clears all eight 4-byte slots of the period to &HFF first. Slots beyond the enabled
            ' count therefore end up as &HFF rather than keeping old data.
            For EVENTO_Step = 0 To 7 Step 1
                ' Byte 0 of slot EVENTO_Step. The shift by two multiplies by four, so step 3
                ' clears bytes 12 to 15 and step 7 clears bytes 28 to 31.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(0 + (EVENTO_Step << 2)) = &HFF
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(1 + (EVENTO_Step << 2)) = &HFF
                ' Storing each byte separately keeps the same least-significant-first layout the
                ' packed writes use, so a cleared slot reads back as &HFFFFFFFF.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(2 + (EVENTO_Step << 2)) = &HFF
                ' After all eight steps, each of the 32 bytes 0-31 of the block is &HFF. The
                ' nested writes below then overwrite only the first 4 × EVENTO_ELEMENTO of them.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(3 + (EVENTO_Step << 2)) = &HFF
            Next

            ' With no enabled combo the whole period stays &HFF.
            If EVENTO_ELEMENTO <> 0 Then

                ' Slot 0 always uses event type 0. Each deeper nesting level adds one to the type
                ' and moves four bytes further into the block.
                EVENTO_TIPO = &H0

                ' Slot 0 takes its value from scrollbar 01. Before scaling, the reading can be
                ' anything between that scrollbar's Minimum and Maximum.
                VALORE = hsbSUBMENU_05_03_SECT_03_01.Value

                ' Period 8 scales the scrollbar value by 1440 (24 × 60). All other periods scale
                ' it by 60. For example, 5 becomes 7200 in period 8 and 300 elsewhere.
                If EVENTO_MESE = 8 Then
                    ' The zero test leaves 0 unchanged, and the multiplication would give 0 as
                    ' well, so both paths store 0 for a zero reading.
                    If VALORE <> 0 Then
                        ' A reading of 1 becomes 1440 (&H5A0). A reading of 728 becomes 1048320,
                        ' which still fits the 20-bit field.
                        VALORE = VALORE * 1440
                    End If

                    ' In period 8 the combo is expected to hold three items, with indices 0, 1 and
                    ' 2 stored as codes 0, 1 and 2. No selection (-1) is also stored as 0.
                    If cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = -1 Then
                        ' With no selection in period 8, code 0 is stored and bits 20-21 stay
                        ' clear.
                        EVENTO_VISUALIZZA = &H0
                    ElseIf cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 0 Then
                        ' Index 0 and no selection both give 0, so a stored period 8 word cannot
                        ' show whether the first entry was picked or nothing was.
                        EVENTO_VISUALIZZA = &H0
                    ElseIf cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 1 Then
                        ' The second entry of the three-entry list is stored as code 1, which is
                        ' &H100000 once shifted.
                        EVENTO_VISUALIZZA = &H1
                    ElseIf cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 2 Then
                        ' The third entry gives code 2, which is &H200000 once shifted. Code 3 is
                        ' never produced here, so bits 20 and 21 are never both set.
                        EVENTO_VISUALIZZA = &H2
                    End If
                Else
                    ' Periods 1 to 7 all share this branch, so they scale their readings the same
                    ' way.
                    If VALORE <> 0 Then
                        ' 17476 × 60 = 1048560 still fits in 20 bits. 17477 × 60 = 1048620 is
                        ' above &HFFFFF and loses its high bits when masked.
                        VALORE = VALORE * 60
                    End If

                    ' Outside period 8 the combo is expected to hold two items, with indices 0 and
                    ' 1 stored as codes 1 and 2. Only no selection (-1) gives code 0. The item
                    ' lists filled by INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03 must keep these
                    ' counts in step.
                    If cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = -1 Then
                        ' With nothing chosen outside period 8, code 0 is stored, a code that
                        ' neither of the two list entries produces.
                        EVENTO_VISUALIZZA = &H0
                    ElseIf cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 0 Then
                        ' The first of the two entries becomes code 1, which is &H100000 once
                        ' shifted.
                        EVENTO_VISUALIZZA = &H1
                    ElseIf cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 1 Then
                        ' The second entry becomes code 2, which is &H200000 once shifted.
                        EVENTO_VISUALIZZA = &H2
                    End If
                End If

                ' Slot word layout: bits 0-19 hold the scaled value, bits 20-21 the display code,
                ' bits 22-23 are zero, bits 24-27 the event type, and bits 28-31 the enabled-slot
                ' count.
                EVENTO_Gestione = &H0

                ' Only 20 bits are kept, so a scaled value above 1048575 (&HFFFFF) loses its high
                ' bits. In period 8 that happens from a scrollbar value of 729 (729 × 1440 =
                ' 1049760).
                EVENTO_Gestione = (VALORE) And (&HFFFFF)
                ' Worked example: value 5 outside period 8 gives 300 = &H12C. Display code 1 makes
                ' &H10012C, type 2 makes &H0210012C, and EVENTO_ELEMENTO 3 makes &H3210012C.
                EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                ' The four-bit type mask keeps an EVENTO_TIPO of 0 to 7 intact. For slot 0 this
                ' step adds nothing, because its type is 0.
                EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                ' Every written slot carries the same EVENTO_ELEMENTO in its top four bits, so all
                ' slots of a period agree on how many slots are in use.
                EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                ' The word is stored least significant byte first. &H3210012C goes to four
                ' consecutive bytes as 2C, 01, 10, 32.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(0) = (EVENTO_Gestione) And (&HFF)
                ' Byte 1 carries bits 8-15, which is &H01 for &H3210012C. Each masked value is
                ' 0-255, so storing it into the byte array cannot overflow.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(1) = (EVENTO_Gestione >> 8) And (&HFF)
                ' Byte 2 carries bits 16-23: the top four value bits plus the display code. For
                ' &H3210012C that byte is &H10.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(2) = (EVENTO_Gestione >> 16) And (&HFF)
                ' Byte 3 carries bits 24-31, with the type in its low nibble and the enabled count
                ' in its high nibble. For &H3210012C that byte is &H32.
                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(3) = (EVENTO_Gestione >> 24) And (&HFF)

                ' Each further slot is written only while its number is below EVENTO_ELEMENTO.
                ' With EVENTO_ELEMENTO = 3, slots 0 to 2 (bytes 0-11) are filled and bytes 12-31
                ' remain &HFF.
                If EVENTO_ELEMENTO <> 1 Then

                    ' Slot 1 is tagged with type 1 in bits 24-27.
                    EVENTO_TIPO = &H1

                    ' Pair 02 feeds slot 1.
                    VALORE = hsbSUBMENU_05_03_SECT_03_02.Value

                    ' This block repeats slot 0's scaling and display-code rules for pair 02.
                    ' Changes to those rules have to be made in all eight copies.
                    If EVENTO_MESE = 8 Then
                        If VALORE <> 0 Then
                            VALORE = VALORE * 1440
                        End If

                        If cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = -1 Then
                            EVENTO_VISUALIZZA = &H0
                        ElseIf cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0 Then
                            EVENTO_VISUALIZZA = &H0
                        ElseIf cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 1 Then
                            EVENTO_VISUALIZZA = &H1
                        ElseIf cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 2 Then
                            EVENTO_VISUALIZZA = &H2
                        End If
                    Else
                        If VALORE <> 0 Then
                            VALORE = VALORE * 60
                        End If

                        If cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = -1 Then
                            EVENTO_VISUALIZZA = &H0
                        ElseIf cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0 Then
                            EVENTO_VISUALIZZA = &H1
                        ElseIf cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 1 Then
                            EVENTO_VISUALIZZA = &H2
                        End If
                    End If

                    ' The next assignment replaces the whole word anyway, so nothing from slot 0's
                    ' word carries over into slot 1.
                    EVENTO_Gestione = &H0

                    ' As in slot 0, VALORE is masked to 20 bits. The display code and type then
                    ' fill the bits above it without overlap.
                    EVENTO_Gestione = (VALORE) And (&HFFFFF)
                    EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                    EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                    ' This is the same count as in slot 0. For example, 3 puts &H30000000 into
                    ' this word too.
                    EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                    ' Slot 1 starts at byte 4 (1 shifted left by two). These four writes cover
                    ' bytes 4-7, least significant byte first.
                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(4) = (EVENTO_Gestione) And (&HFF)
                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(5) = (EVENTO_Gestione >> 8) And (&HFF)
                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(6) = (EVENTO_Gestione >> 16) And (&HFF)
                    ' Byte 7 holds type 1 in its low nibble and the count in its high nibble, for
                    ' example &H31 when EVENTO_ELEMENTO is 3.
                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(7) = (EVENTO_Gestione >> 24) And (&HFF)

                    ' Reached only when EVENTO_ELEMENTO is 3 or more.
                    If EVENTO_ELEMENTO <> 2 Then

                        ' Slot 2 carries type 2 and reads pair 03.
                        EVENTO_TIPO = &H2

                        VALORE = hsbSUBMENU_05_03_SECT_03_03.Value

                        ' EVENTO_MESE does not change inside the user loop, so every slot written
                        ' in one call uses the same scale and the same combo mapping.
                        If EVENTO_MESE = 8 Then
                            If VALORE <> 0 Then
                                VALORE = VALORE * 1440
                            End If

                            If cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = -1 Then
                                EVENTO_VISUALIZZA = &H0
                            ElseIf cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0 Then
                                EVENTO_VISUALIZZA = &H0
                            ElseIf cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 1 Then
                                EVENTO_VISUALIZZA = &H1
                            ElseIf cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 2 Then
                                EVENTO_VISUALIZZA = &H2
                            End If
                        Else
                            If VALORE <> 0 Then
                                VALORE = VALORE * 60
                            End If

                            If cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = -1 Then
                                EVENTO_VISUALIZZA = &H0
                            ElseIf cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0 Then
                                EVENTO_VISUALIZZA = &H1
                            ElseIf cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 1 Then
                                EVENTO_VISUALIZZA = &H2
                            End If
                        End If

                        EVENTO_Gestione = &H0

                        EVENTO_Gestione = (VALORE) And (&HFFFFF)
                        EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                        EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                        EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                        ' The worked example word &H3210012C, with type 2 and count 3, is exactly
                        ' a slot 2 word. It lands here as the bytes 2C, 01, 10, 32.
                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(8) = (EVENTO_Gestione) And (&HFF)
                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(9) = (EVENTO_Gestione >> 8) And (&HFF)
                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(10) = (EVENTO_Gestione >> 16) And (&HFF)
                        ' Byte 11 is the last byte written when EVENTO_ELEMENTO is 3. The nested
                        ' test that follows then fails, so bytes 12-31 stay &HFF.
                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(11) = (EVENTO_Gestione >> 24) And (&HFF)

                        ' Reached only when EVENTO_ELEMENTO is 4 or more.
                        If EVENTO_ELEMENTO <> 3 Then

                            ' Slot 3 carries type 3 and reads pair 04.
                            EVENTO_TIPO = &H3

                            VALORE = hsbSUBMENU_05_03_SECT_03_04.Value

                            ' Worked example for this slot: period 8, reading 1, third entry and
                            ' count 8 give 1440 (&H5A0), then &H2005A0, &H032005A0 and finally
                            ' &H832005A0.
                            If EVENTO_MESE = 8 Then
                                If VALORE <> 0 Then
                                    VALORE = VALORE * 1440
                                End If

                                If cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = -1 Then
                                    EVENTO_VISUALIZZA = &H0
                                ElseIf cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0 Then
                                    EVENTO_VISUALIZZA = &H0
                                ElseIf cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 1 Then
                                    EVENTO_VISUALIZZA = &H1
                                ElseIf cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 2 Then
                                    EVENTO_VISUALIZZA = &H2
                                End If
                            Else
                                If VALORE <> 0 Then
                                    VALORE = VALORE * 60
                                End If

                                If cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = -1 Then
                                    EVENTO_VISUALIZZA = &H0
                                ElseIf cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0 Then
                                    EVENTO_VISUALIZZA = &H1
                                ElseIf cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 1 Then
                                    EVENTO_VISUALIZZA = &H2
                                End If
                            End If

                            EVENTO_Gestione = &H0

                            ' The value, display, type and count fields use separate masks
                            ' (&HFFFFF, &H300000, &HF000000 and the top nibble), so the Or steps
                            ' cannot disturb each other.
                            EVENTO_Gestione = (VALORE) And (&HFFFFF)
                            EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                            EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                            EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                            ' Slot 3 occupies bytes 12-15. The word &H832005A0 from the example
                            ' above is written as A0, 05, 20, 83.
                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(12) = (EVENTO_Gestione) And (&HFF)
                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(13) = (EVENTO_Gestione >> 8) And (&HFF)
                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(14) = (EVENTO_Gestione >> 16) And (&HFF)
                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(15) = (EVENTO_Gestione >> 24) And (&HFF)

                            ' Reached only when EVENTO_ELEMENTO is 5 or more.
                            If EVENTO_ELEMENTO <> 4 Then

                                ' Slot 4 carries type 4, reads pair 05, and its bytes are 16-19.
                                EVENTO_TIPO = &H4

                                VALORE = hsbSUBMENU_05_03_SECT_03_05.Value

                                If EVENTO_MESE = 8 Then
                                    If VALORE <> 0 Then
                                        VALORE = VALORE * 1440
                                    End If

                                    If cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = -1 Then
                                        EVENTO_VISUALIZZA = &H0
                                    ElseIf cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0 Then
                                        EVENTO_VISUALIZZA = &H0
                                    ElseIf cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 1 Then
                                        EVENTO_VISUALIZZA = &H1
                                    ElseIf cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 2 Then
                                        EVENTO_VISUALIZZA = &H2
                                    End If
                                Else
                                    If VALORE <> 0 Then
                                        VALORE = VALORE * 60
                                    End If

                                    If cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = -1 Then
                                        EVENTO_VISUALIZZA = &H0
                                    ElseIf cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0 Then
                                        EVENTO_VISUALIZZA = &H1
                                    ElseIf cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 1 Then
                                        EVENTO_VISUALIZZA = &H2
                                    End If
                                End If

                                EVENTO_Gestione = &H0

                                EVENTO_Gestione = (VALORE) And (&HFFFFF)
                                EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                                EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                                EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                                ' Slot 4 starts at byte 16, which is 4 × 4.
                                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(16) = (EVENTO_Gestione) And (&HFF)
                                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(17) = (EVENTO_Gestione >> 8) And (&HFF)
                                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(18) = (EVENTO_Gestione >> 16) And (&HFF)
                                RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(19) = (EVENTO_Gestione >> 24) And (&HFF)

                                ' Reached only when EVENTO_ELEMENTO is 6 or more.
                                If EVENTO_ELEMENTO <> 5 Then

                                    ' Slot 5 carries type 5, reads pair 06, and its bytes are
                                    ' 20-23.
                                    EVENTO_TIPO = &H5

                                    ' Pair 06 feeds slot 5.
                                    VALORE = hsbSUBMENU_05_03_SECT_03_06.Value

                                    If EVENTO_MESE = 8 Then
                                        If VALORE <> 0 Then
                                            VALORE = VALORE * 1440
                                        End If

                                        If cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = -1 Then
                                            EVENTO_VISUALIZZA = &H0
                                        ElseIf cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0 Then
                                            EVENTO_VISUALIZZA = &H0
                                        ElseIf cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 1 Then
                                            EVENTO_VISUALIZZA = &H1
                                        ElseIf cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 2 Then
                                            EVENTO_VISUALIZZA = &H2
                                        End If
                                    Else
                                        If VALORE <> 0 Then
                                            VALORE = VALORE * 60
                                        End If

                                        If cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = -1 Then
                                            EVENTO_VISUALIZZA = &H0
                                        ElseIf cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0 Then
                                            EVENTO_VISUALIZZA = &H1
                                        ElseIf cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 1 Then
                                            EVENTO_VISUALIZZA = &H2
                                        End If
                                    End If

                                    EVENTO_Gestione = &H0

                                    ' In period 8, readings up to 728 keep their exact product in
                                    ' the value field. Higher readings keep only the low 20 bits.
                                    EVENTO_Gestione = (VALORE) And (&HFFFFF)
                                    EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                                    EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                                    EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                                    ' Slot 5 starts at byte 20, which is 5 × 4.
                                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(20) = (EVENTO_Gestione) And (&HFF)
                                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(21) = (EVENTO_Gestione >> 8) And (&HFF)
                                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(22) = (EVENTO_Gestione >> 16) And (&HFF)
                                    RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(23) = (EVENTO_Gestione >> 24) And (&HFF)

                                    ' Reached only when EVENTO_ELEMENTO is 7 or more.
                                    If EVENTO_ELEMENTO <> 6 Then

                                        ' Slot 6 carries type 6, reads pair 07, and its bytes are
                                        ' 24-27.
                                        EVENTO_TIPO = &H6

                                        ' Pair 07 feeds slot 6.
                                        VALORE = hsbSUBMENU_05_03_SECT_03_07.Value

                                        If EVENTO_MESE = 8 Then
                                            If VALORE <> 0 Then
                                                VALORE = VALORE * 1440
                                            End If

                                            If cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = -1 Then
                                                EVENTO_VISUALIZZA = &H0
                                            ElseIf cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0 Then
                                                EVENTO_VISUALIZZA = &H0
                                            ElseIf cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 1 Then
                                                EVENTO_VISUALIZZA = &H1
                                            ElseIf cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 2 Then
                                                EVENTO_VISUALIZZA = &H2
                                            End If
                                        Else
                                            If VALORE <> 0 Then
                                                VALORE = VALORE * 60
                                            End If

                                            If cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = -1 Then
                                                EVENTO_VISUALIZZA = &H0
                                            ElseIf cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0 Then
                                                EVENTO_VISUALIZZA = &H1
                                            ElseIf cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 1 Then
                                                EVENTO_VISUALIZZA = &H2
                                            End If
                                        End If

                                        EVENTO_Gestione = &H0

                                        EVENTO_Gestione = (VALORE) And (&HFFFFF)
                                        EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                                        EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                                        EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                                        ' Slot 6 starts at byte 24, which is 6 × 4.
                                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(24) = (EVENTO_Gestione) And (&HFF)
                                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(25) = (EVENTO_Gestione >> 8) And (&HFF)
                                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(26) = (EVENTO_Gestione >> 16) And (&HFF)
                                        RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(27) = (EVENTO_Gestione >> 24) And (&HFF)

                                        ' Slot 7 (bytes 28-31) is written only when
                                        ' EVENTO_ELEMENTO is 8, meaning the last combo is enabled.
                                        If EVENTO_ELEMENTO <> 7 Then

                                            ' Slot 7 carries type 7. The count can only be 8 at
                                            ' this depth, so the top byte of its word is &H87.
                                            EVENTO_TIPO = &H7

                                            ' Scrollbar 08 is the last pair read. Combo 08 being
                                            ' enabled is what set EVENTO_ELEMENTO to 8.
                                            VALORE = hsbSUBMENU_05_03_SECT_03_08.Value

                                            ' Example outside period 8: reading 10 and the first
                                            ' entry give 600 (&H258), then code 1 gives &H100258,
                                            ' type 7 gives &H07100258 and count 8 gives
                                            ' &H87100258.
                                            If EVENTO_MESE = 8 Then
                                                If VALORE <> 0 Then
                                                    VALORE = VALORE * 1440
                                                End If

                                                If cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = -1 Then
                                                    EVENTO_VISUALIZZA = &H0
                                                ElseIf cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 0 Then
                                                    EVENTO_VISUALIZZA = &H0
                                                ElseIf cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 1 Then
                                                    EVENTO_VISUALIZZA = &H1
                                                ElseIf cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 2 Then
                                                    EVENTO_VISUALIZZA = &H2
                                                End If
                                            Else
                                                If VALORE <> 0 Then
                                                    VALORE = VALORE * 60
                                                End If

                                                If cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = -1 Then
                                                    EVENTO_VISUALIZZA = &H0
                                                ElseIf cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 0 Then
                                                    EVENTO_VISUALIZZA = &H1
                                                ElseIf cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 1 Then
                                                    EVENTO_VISUALIZZA = &H2
                                                End If
                                            End If

                                            EVENTO_Gestione = &H0

                                            EVENTO_Gestione = (VALORE) And (&HFFFFF)
                                            EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_VISUALIZZA) << 20) And (&H300000)))
                                            EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_TIPO) << 24) And (&HF000000)))
                                            EVENTO_Gestione = (EVENTO_Gestione) Or (((CUInt(EVENTO_ELEMENTO) << 28) And (&HFFFFFFFFF0000000)))

                                            ' The example word &H87100258 is written as 58, 02,
                                            ' 10, 87 into bytes 28-31, the last slot of the
                                            ' 32-byte block.
                                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(28) = (EVENTO_Gestione) And (&HFF)
                                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(29) = (EVENTO_Gestione >> 8) And (&HFF)
                                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(30) = (EVENTO_Gestione >> 16) And (&HFF)
                                            ' Byte 31 is the final byte of the block, so with a
                                            ' count of 8 none of the &HFF from the clearing loop
                                            ' remains.
                                            RCQ500W00_Utenti_CANALE(listSUBMENU_05_03_SECT_01.SelectedIndices(UTENTE_ATTIVO))(EVENTO_MESE - 1)(31) = (EVENTO_Gestione >> 24) And (&HFF)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' The cursor goes back to normal only after every selected user has been rewritten.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refills the display-code lists of all eight combos. Extra = True gives three entries.
    ''' Otherwise each combo gets two entries, taken from one of two string pairs depending on the
    ''' command tags.
    ''' </summary>
    Public Sub INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(ByVal Extra As Boolean)
        ' The three-entry list fits the period 8 mapping in
        ' INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03, which reads indices 0-2. The two-entry
        ' lists fit the other periods, which read indices 0-1.
        If Extra = False Then
            ' Command 46 on either label switches to strings 174/175. The positions still map to
            ' the same codes, so only the wording changes, not what is stored.
            If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = 46 OrElse CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = 46 Then
                ' Clearing the items resets SelectedIndex to -1. Until the user picks again, the
                ' update routine writes display code 0 for this slot.
                cmbSUBMENU_05_03_SECT_03_01.Items.Clear()
                ' CInt must succeed on each label's Tag for the test to run, and a Tag of Nothing
                ' converts to 0, which gives the default wording. OrElse skips the second label
                ' when the first already carries 46. Entry 174 takes index 0 and entry 175 takes
                ' index 1, which the update routine stores as codes 1 and 2 outside period 8.
                cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(175))
                cmbSUBMENU_05_03_SECT_03_02.Items.Clear()
                ' Every combo receives the same two entries in the same order, so a given index
                ' means the same code for every pair.
                cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(175))
                cmbSUBMENU_05_03_SECT_03_03.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(175))
                cmbSUBMENU_05_03_SECT_03_04.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(175))
                cmbSUBMENU_05_03_SECT_03_05.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(175))
                cmbSUBMENU_05_03_SECT_03_06.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(175))
                cmbSUBMENU_05_03_SECT_03_07.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(175))
                ' Combo 08 is refilled last. Each refill clears before adding, so repeated calls
                ' leave exactly two entries instead of appending more.
                cmbSUBMENU_05_03_SECT_03_08.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(174))
                cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(175))
            Else
                ' Default wording for the two-entry list, used when neither command label carries
                ' 46.
                cmbSUBMENU_05_03_SECT_03_01.Items.Clear()
                ' Entry 128 takes index 0, which is stored as display code 1 outside period 8.
                cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(128))
                ' Entry 129 takes index 1, which is stored as display code 2 outside period 8.
                cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(129))
                cmbSUBMENU_05_03_SECT_03_02.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(129))
                cmbSUBMENU_05_03_SECT_03_03.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(129))
                cmbSUBMENU_05_03_SECT_03_04.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(129))
                cmbSUBMENU_05_03_SECT_03_05.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(129))
                cmbSUBMENU_05_03_SECT_03_06.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(129))
                cmbSUBMENU_05_03_SECT_03_07.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(129))
                ' After this branch every combo has an Items.Count of 2, whatever it held before.
                cmbSUBMENU_05_03_SECT_03_08.Items.Clear()
                cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(128))
                cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(129))
            End If
        Else
            ' The Extra list ignores the command tags entirely, and its three entries are taken in
            ' the same order by every combo.
            cmbSUBMENU_05_03_SECT_03_01.Items.Clear()
            ' Entry 147 takes index 0, which period 8 stores as code 0, the same code as no
            ' selection.
            cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(147))
            ' Entry 148 takes index 1, which is stored as code 1 in period 8.
            cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(148))
            ' Entry 149 takes index 2, which is stored as code 2 in period 8. It is the only entry
            ' in any of these lists that sits at index 2.
            cmbSUBMENU_05_03_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(149))
            cmbSUBMENU_05_03_SECT_03_02.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(149))
            cmbSUBMENU_05_03_SECT_03_03.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(149))
            cmbSUBMENU_05_03_SECT_03_04.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(149))
            cmbSUBMENU_05_03_SECT_03_05.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(149))
            cmbSUBMENU_05_03_SECT_03_06.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(149))
            cmbSUBMENU_05_03_SECT_03_07.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(149))
            ' This method writes no user data itself. The refilled lists affect
            ' RCQ500W00_Utenti_CANALE only through the update routine's reading of SelectedIndex.
            cmbSUBMENU_05_03_SECT_03_08.Items.Clear()
            cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(147))
            cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(148))
            cmbSUBMENU_05_03_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(149))
        End If
    End Sub

End Class
