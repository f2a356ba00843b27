' Edits per-day event schedules for entries chosen in a list and packs them into the byte table
' RCQ500W00_Utenti_UTENTE. The day labels act as a selector. A click handler marks one label with
' white text, rebuilds the event-type choices and loads the first selected entry for that day. The
' update routine later finds the chosen day by that white text and wipes the day's 32 bytes for
' every selected entry. It then packs each event into a four-byte little-endian word, and the
' combo item lists built by the event-type routine decide which SelectedIndex values it can
' decode.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.ControlChars
Imports System.Management

Partial Public Class vbPrincipale
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes the events shown on screen into the current day's row of RCQ500W00_Utenti_UTENTE for
	''' every selected list entry, and does nothing unless the list is in multi-select mode. A row
	''' holds eight 4-byte slots at offsets 0, 4, … 28, and the row index is Day - 1, so Day 8
	''' writes row 7.
	''' </summary>
	Public Sub INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()

		' Valore is one packed event word: bits 0-19 the scaled time value, bits 20-21 the event
		' type, bits 24-27 the event's position (0-7) and bits 28-31 the event count. Bits 22-23
		' are always zero.
		Dim Valore As UInt32
		Dim NumEventi As Byte
		Dim Evento As Byte
		Dim TipoEvento As Byte

		' Stays 1 when no day label has white text.
		Dim Day As Byte = 1

		Dim I As Integer

		If (listSUBMENU_05_02_SECT_01.MultiSelect = True) Then

			' The day is recognised by the white text that the day click handlers give to a single
			' label. The checks run in order, so if several labels were white the highest day
			' would win.
			If (lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White) Then Day = 1
			If (lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.White) Then Day = 2
			If (lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.White) Then Day = 3
			If (lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.White) Then Day = 4
			If (lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.White) Then Day = 5
			If (lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.White) Then Day = 6
			If (lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.White) Then Day = 7
			If (lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White) Then Day = 8

			' NumEventi becomes the number of the highest enabled combo, so with combos 1 to 3
			' enabled it is 3. Lower combos are not checked, and with none enabled it stays 0.
			NumEventi = 0
			If (cmbSUBMENU_05_02_SECT_03_01.Enabled = True) Then NumEventi = 1
			If (cmbSUBMENU_05_02_SECT_03_02.Enabled = True) Then NumEventi = 2
			If (cmbSUBMENU_05_02_SECT_03_03.Enabled = True) Then NumEventi = 3
			If (cmbSUBMENU_05_02_SECT_03_04.Enabled = True) Then NumEventi = 4
			If (cmbSUBMENU_05_02_SECT_03_05.Enabled = True) Then NumEventi = 5
			If (cmbSUBMENU_05_02_SECT_03_06.Enabled = True) Then NumEventi = 6
			If (cmbSUBMENU_05_02_SECT_03_07.Enabled = True) Then NumEventi = 7
			If (cmbSUBMENU_05_02_SECT_03_08.Enabled = True) Then NumEventi = 8

			' The wait cursor covers the loop over all selected entries and is put back only after
			' the last one.
			Cursor = Cursors.WaitCursor

			' Every selected entry receives identical bytes for this day.
			For II As Integer = 0 To listSUBMENU_05_02_SECT_01.SelectedIndices.Count - 1

				Dim ItemSelezionato As Integer = listSUBMENU_05_02_SECT_01.SelectedIndices(II)

				' All 32 bytes of the row are set to 255 first, so slots past the event count read
				' as 255 and events left over from an earlier, longer list are dropped. With
				' NumEventi 0 the whole row stays 255.
				For X As Integer = 0 To 7

					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(0 + (X * 4)) = 255
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(1 + (X * 4)) = 255
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(2 + (X * 4)) = 255
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(3 + (X * 4)) = 255

				Next X

				' The nested ifs write event k (0-based) only when NumEventi exceeds k. Each level
				' tests NumEventi <> k, which is enough because reaching that level already means
				' NumEventi is at least k.
				If (NumEventi <> 0) Then

					Evento = 0

					' The scrollbar value is scaled by 1440 on day 8 and by 60 on the other days
					' before packing. The time field is 20 bits (max 1048575), so day 8 values
					' above 728 and other values above 17476 lose their high bits at the mask.
					I = hsbSUBMENU_05_02_SECT_03_01.Value

					' On day 8, combo indices 0, 1 and 2 map to types 0, 1 and 2. On other days,
					' indices 0 and 1 map to types 1 and 2. No selection (-1) gives type 0 either
					' way. This matches the three-entry and two-entry lists built by
					' INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03.
					If (Day = 8) Then
						If (I <> 0) Then I *= 1440
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = -1) Then TipoEvento = 0
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 0) Then TipoEvento = 0
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 1) Then TipoEvento = 1
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 2) Then TipoEvento = 2
					Else
						If (I <> 0) Then I *= 60
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = -1) Then TipoEvento = 0
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 0) Then TipoEvento = 1
						If (cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 1) Then TipoEvento = 2
					End If

					Valore = 0

					' Example: day 3, scrollbar 8, combo index 1 and two events gives I = 480 and
					' type 2. Valore = 0x1E0 Or 0x200000 Or 0x20000000 = 0x202001E0, stored as
					' bytes E0 01 20 20.
					Valore = CUInt(I And &HFFFFF)
					Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
					Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
					' The count sits in the top nibble, so each event word carries the total
					' number of events, not just its own position.
					Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

					' The word is stored low byte first in bytes 0-3, the first slot.
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(0) = CByte(Valore And &HFF)
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(1) = CByte((Valore >> 8) And &HFF)
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(2) = CByte((Valore >> 16) And &HFF)
					RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(3) = CByte((Valore >> 24) And &HFF)

					' The second event uses scrollbar and combo 2 and goes in bytes 4-7 with
					' position 1. Events after it follow the same pattern, each one slot (4 bytes)
					' further on.
					If (NumEventi <> 1) Then

						Evento = 1

						I = hsbSUBMENU_05_02_SECT_03_02.Value

						If (Day = 8) Then
							If (I <> 0) Then I *= 1440
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = -1) Then TipoEvento = 0
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0) Then TipoEvento = 0
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 1) Then TipoEvento = 1
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 2) Then TipoEvento = 2
						Else
							If (I <> 0) Then I *= 60
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = -1) Then TipoEvento = 0
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0) Then TipoEvento = 1
							If (cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 1) Then TipoEvento = 2
						End If

						Valore = 0

						Valore = CUInt(I And &HFFFFF)
						Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
						Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
						Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

						RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(4) = CByte(Valore And &HFF)
						RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(5) = CByte((Valore >> 8) And &HFF)
						RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(6) = CByte((Valore >> 16) And &HFF)
						RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(7) = CByte((Valore >> 24) And &HFF)

						' The third event (position 2) uses the third scrollbar and combo and
						' fills bytes 8-11.
						If (NumEventi <> 2) Then

							Evento = 2

							I = hsbSUBMENU_05_02_SECT_03_03.Value

							If (Day = 8) Then
								If (I <> 0) Then I *= 1440
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = -1) Then TipoEvento = 0
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0) Then TipoEvento = 0
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 1) Then TipoEvento = 1
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 2) Then TipoEvento = 2
							Else
								If (I <> 0) Then I *= 60
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = -1) Then TipoEvento = 0
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0) Then TipoEvento = 1
								If (cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 1) Then TipoEvento = 2
							End If

							Valore = 0

							Valore = CUInt(I And &HFFFFF)
							Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
							Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
							Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

							RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(8) = CByte(Valore And &HFF)
							RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(9) = CByte((Valore >> 8) And &HFF)
							RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(10) = CByte((Valore >> 16) And &HFF)
							RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(11) = CByte((Valore >> 24) And &HFF)

							' The fourth event (position 3) fills bytes 12-15.
							If (NumEventi <> 3) Then

								Evento = 3

								I = hsbSUBMENU_05_02_SECT_03_04.Value

								If (Day = 8) Then
									If (I <> 0) Then I *= 1440
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = -1) Then TipoEvento = 0
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0) Then TipoEvento = 0
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 1) Then TipoEvento = 1
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 2) Then TipoEvento = 2
								Else
									If (I <> 0) Then I *= 60
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = -1) Then TipoEvento = 0
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0) Then TipoEvento = 1
									If (cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 1) Then TipoEvento = 2
								End If

								Valore = 0

								Valore = CUInt(I And &HFFFFF)
								Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
								Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
								Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

								RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(12) = CByte(Valore And &HFF)
								RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(13) = CByte((Valore >> 8) And &HFF)
								RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(14) = CByte((Valore >> 16) And &HFF)
								RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(15) = CByte((Valore >> 24) And &HFF)

								' The fifth event (position 4) fills bytes 16-19.
								If (NumEventi <> 4) Then

									Evento = 4

									I = hsbSUBMENU_05_02_SECT_03_05.Value

									If (Day = 8) Then
										If (I <> 0) Then I *= 1440
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = -1) Then TipoEvento = 0
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0) Then TipoEvento = 0
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 1) Then TipoEvento = 1
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 2) Then TipoEvento = 2
									Else
										If (I <> 0) Then I *= 60
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = -1) Then TipoEvento = 0
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0) Then TipoEvento = 1
										If (cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 1) Then TipoEvento = 2
									End If

									Valore = 0

									Valore = CUInt(I And &HFFFFF)
									Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
									Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
									Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

									RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(16) = CByte(Valore And &HFF)
									RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(17) = CByte((Valore >> 8) And &HFF)
									RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(18) = CByte((Valore >> 16) And &HFF)
									RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(19) = CByte((Valore >> 24) And &HFF)

									' The sixth event (position 5) fills bytes 20-23.
									If (NumEventi <> 5) Then

										Evento = 5

										I = hsbSUBMENU_05_02_SECT_03_06.Value

										If (Day = 8) Then
											If (I <> 0) Then I *= 1440
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = -1) Then TipoEvento = 0
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0) Then TipoEvento = 0
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 1) Then TipoEvento = 1
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 2) Then TipoEvento = 2
										Else
											If (I <> 0) Then I *= 60
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = -1) Then TipoEvento = 0
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0) Then TipoEvento = 1
											If (cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 1) Then TipoEvento = 2
										End If

										Valore = 0

										Valore = CUInt(I And &HFFFFF)
										Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
										Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
										Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

										RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(20) = CByte(Valore And &HFF)
										RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(21) = CByte((Valore >> 8) And &HFF)
										RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(22) = CByte((Valore >> 16) And &HFF)
										RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(23) = CByte((Valore >> 24) And &HFF)

										' The seventh event (position 6) fills bytes 24-27.
										If (NumEventi <> 6) Then

											Evento = 6

											I = hsbSUBMENU_05_02_SECT_03_07.Value

											If (Day = 8) Then
												If (I <> 0) Then I *= 1440
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = -1) Then TipoEvento = 0
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0) Then TipoEvento = 0
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 1) Then TipoEvento = 1
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 2) Then TipoEvento = 2
											Else
												If (I <> 0) Then I *= 60
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = -1) Then TipoEvento = 0
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0) Then TipoEvento = 1
												If (cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 1) Then TipoEvento = 2
											End If

											Valore = 0

											Valore = CUInt(I And &HFFFFF)
											Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
											Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
											Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

											RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(24) = CByte(Valore And &HFF)
											RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(25) = CByte((Valore >> 8) And &HFF)
											RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(26) = CByte((Valore >> 16) And &HFF)
											RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(27) = CByte((Valore >> 24) And &HFF)

											' The eighth event (position 7) fills bytes 28-31, the
											' last slot of the row, and is reached only when all
											' eight combos count.
											If (NumEventi <> 7) Then

												Evento = 7

												I = hsbSUBMENU_05_02_SECT_03_08.Value

												If (Day = 8) Then
													If (I <> 0) Then I *= 1440
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = -1) Then TipoEvento = 0
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 0) Then TipoEvento = 0
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 1) Then TipoEvento = 1
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 2) Then TipoEvento = 2
												Else
													If (I <> 0) Then I *= 60
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = -1) Then TipoEvento = 0
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 0) Then TipoEvento = 1
													If (cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 1) Then TipoEvento = 2
												End If

												Valore = 0

												Valore = CUInt(I And &HFFFFF)
												Valore = Valore Or ((CUInt(TipoEvento) << 20) And &H300000UI)
												Valore = Valore Or ((CUInt(Evento) << 24) And &HF000000UI)
												Valore = Valore Or ((CUInt(NumEventi) << 28) And &HFFFFFFFFF0000000UL)

												RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(28) = CByte(Valore And &HFF)
												RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(29) = CByte((Valore >> 8) And &HFF)
												RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(30) = CByte((Valore >> 16) And &HFF)
												RCQ500W00_Utenti_UTENTE(ItemSelezionato)(Day - 1)(31) = CByte((Valore >> 24) And &HFF)

											End If

										End If

									End If

								End If

							End If

						End If

					End If

				End If

			Next II

			' This point is reached only when the multi-select branch ran, which is the only place
			' the wait cursor was set.
			Cursor = Cursors.Default

		End If

	End Sub

	''' <summary>
	''' Rebuilds the item lists of all eight event-type combos. With Extra False each gets two
	''' entries (strings 128 and 129); with Extra True each gets three (strings 147 to 149). The
	''' count of entries limits which indices the update routine can receive.
	''' </summary>
	Public Sub INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(Extra As Boolean)

		If (Extra = False) Then

			' Clearing before adding keeps repeated calls from piling up duplicate entries. It
			' also leaves each combo with no selection, which the update routine reads as type 0
			' until a choice is made.
			cmbSUBMENU_05_02_SECT_03_01.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_02.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_03.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_04.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_05.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_06.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_07.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(129))
			cmbSUBMENU_05_02_SECT_03_08.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(128))
			cmbSUBMENU_05_02_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(129))

		Else

			' The three-entry form gives indices 0-2, the range the update routine decodes on day
			' 8.
			cmbSUBMENU_05_02_SECT_03_01.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_01.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_02.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_02.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_03.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_03.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_04.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_04.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_05.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_05.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_06.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_06.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_07.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_07.Items.Add(INTERFACE_CaricaStringa(149))
			cmbSUBMENU_05_02_SECT_03_08.Items.Clear()
			cmbSUBMENU_05_02_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(147))
			cmbSUBMENU_05_02_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(148))
			cmbSUBMENU_05_02_SECT_03_08.Items.Add(INTERFACE_CaricaStringa(149))

		End If

	End Sub

	''' <summary>
	''' Selects day 1: highlights its label, dims the other seven, rebuilds the two-entry type lists
	''' and loads day 1 of the first selected entry.
	''' </summary>
	Private Sub lblSUBMENU_05_02_SECT_03_DAY_01_Click(sender As System.Object, e As System.EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_01.Click

		Dim Index As Integer

		' With nothing selected, the click is ignored, since SelectedIndices.Item(0) below needs
		' at least one selection.
		If (listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then

			' The orange background is only visual, but the white ForeColor is what
			' INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03 reads to find the day. That is why
			' every other label is reset to DimGray here.
			lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.FromArgb(238, 118, 22)
			lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White

			lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray

			' The lists are rebuilt before loading, so the loader works with the two-entry
			' choices. Only the first selected entry is loaded, even in multi-select mode, while
			' the update routine later writes to all selected entries.
			INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
			Index = listSUBMENU_05_02_SECT_01.SelectedIndices.Item(0)
			' Passes day number 1 and the list's multi-select flag through to the loader.
			INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(Index, 1, listSUBMENU_05_02_SECT_01.MultiSelect)

		End If

	End Sub

	''' <summary>
	''' Selects day 2 in the same way as the day 1 handler: label 2 is highlighted and the other
	''' seven are dimmed.
	''' </summary>
	Private Sub lblSUBMENU_05_02_SECT_03_DAY_02_Click(sender As System.Object, e As System.EventArgs) Handles lblSUBMENU_05_02_SECT_03_DAY_02.Click

		Dim Index As Integer

		' Skipped when no entry is selected, for the same reason as in the day 1 handler.
		If (listSUBMENU_05_02_SECT_01.SelectedIndices.Count <> 0) Then

			lblSUBMENU_05_02_SECT_03_DAY_01.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.DimGray
			' Only label 2 gets white text, so the update routine will compute Day = 2 and write
			' row 1 of each selected entry.
			lblSUBMENU_05_02_SECT_03_DAY_02.BackColor = Color.FromArgb(238, 118, 22)
			lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.White
			lblSUBMENU_05_02_SECT_03_DAY_03.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_04.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_05.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_06.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_07.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.DimGray
			lblSUBMENU_05_02_SECT_03_DAY_08.BackColor = Color.Transparent
			lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.DimGray

			' Rebuilds the two-entry type lists and then loads day 2 of the first selected entry.
			INTERFACE_TipoEventi_SUBMENU_05_02_SECT_03(False)
			Index = listSUBMENU_05_02_SECT_01.SelectedIndices.Item(0)
			INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(Index, 2, listSUBMENU_05_02_SECT_01.MultiSelect)

		End If

	End Sub

End Class
