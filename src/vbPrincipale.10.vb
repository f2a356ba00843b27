' Lets the operator manage a 1000-slot table of S500 user codes and edit it through a list view,
' and also sets up the next submenu panel. Each list row index is used directly as the slot index
' in RCQ500W00_Utenti_S500, RCQ500W00_Utenti_INFO_S500 and RCQ500W00_Utenti_S500_EVENTI. Each slot
' is 8 bytes: the code as a little-endian 32-bit number in bytes 0 to 3, four zone flag bits in
' byte 4, then bytes 5 to 7. The add routine validates the input fields and fills free slots.
' Right-click toggles zone bits, double-click opens an edit box for the 16-byte description, and
' the event loader fills each row's last event from the flash event buffer. Flag 5 of ctrlSYSTEM
' is raised around programmatic edits so the TextChanged handlers skip their clamping while it is
' set.
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    'aggiunta codici S500
    '******************************************************************************************************************************************************
    Private Sub INTERFACE_AggiungiCodici_SUBMENU_02_01_SECT_01()

        ' Each check shows a one-button message built from string-table indices, moves focus to
        ' the offending input and stops, so nothing is written unless the start code, the quantity
        ' and at least one zone box are all set.
        If varSUBMENU_02_01_SECT_02_01.Text = "" Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(215)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            vbMessage.ShowDialog()
            varSUBMENU_02_01_SECT_02_01.Select()
            Exit Sub
        End If

        If varSUBMENU_02_01_SECT_02_02.Text = "" Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(216)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            vbMessage.ShowDialog()
            varSUBMENU_02_01_SECT_02_02.Select()
            Exit Sub
        End If

        If varSUBMENU_02_01_SECT_02_04.CheckState = CheckState.Unchecked AndAlso
            varSUBMENU_02_01_SECT_02_05.CheckState = CheckState.Unchecked AndAlso
            varSUBMENU_02_01_SECT_02_06.CheckState = CheckState.Unchecked AndAlso
            varSUBMENU_02_01_SECT_02_07.CheckState = CheckState.Unchecked Then
            MESSAGE_Testo = INTERFACE_CaricaStringa(217)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            vbMessage.ShowDialog()
            varSUBMENU_02_01_SECT_02_04.Select()
            Exit Sub
        End If

        Dim Contatore As Integer = 0
        Dim Codice_RAW(7) As Byte 'codice completo a 40 bit
        Dim Tmp As UInt32
        Dim Loc As Integer

        ' Generates a run of consecutive codes from the start value, one per unit of quantity; for
        ' example, start 100 and quantity 3 try 100, 101 and 102.
        For X As Integer = 0 To CInt(Val(varSUBMENU_02_01_SECT_02_02.Text)) - 1
            ' The buffer is reused across iterations, so it is zeroed first; otherwise byte 4
            ' would keep zone bits ORed in by earlier codes.
            Array.Clear(Codice_RAW, 0, 8)
            Dim Valore As Double = Val(varSUBMENU_02_01_SECT_02_01.Text) + X
            ' Codes below 0 (a pasted minus sign) are skipped, and so are codes above 4294967294,
            ' since all ones marks a free slot.
            If Valore >= 0 AndAlso Valore <= 4294967294 Then
                Tmp = Valore
                ' Stores the code low byte first; for example, 0x12345678 becomes 78 56 34 12 in
                ' bytes 0 to 3.
                Codice_RAW(0) = (Tmp And &HFF)
                Codice_RAW(1) = ((Tmp >> 8) And &HFF)
                Codice_RAW(2) = ((Tmp >> 16) And &HFF)
                Codice_RAW(3) = ((Tmp >> 24) And &HFF)
                ' Each ticked zone box sets its own bit in byte 4 (bits 0 to 3); with the second
                ' and fourth ticked, the byte is &HA.
                If varSUBMENU_02_01_SECT_02_04.CheckState = CheckState.Checked Then Codice_RAW(4) = Codice_RAW(4) Or &H1
                If varSUBMENU_02_01_SECT_02_05.CheckState = CheckState.Checked Then Codice_RAW(4) = Codice_RAW(4) Or &H2
                If varSUBMENU_02_01_SECT_02_06.CheckState = CheckState.Checked Then Codice_RAW(4) = Codice_RAW(4) Or &H4
                If varSUBMENU_02_01_SECT_02_07.CheckState = CheckState.Checked Then Codice_RAW(4) = Codice_RAW(4) Or &H8
                'permanente - non temporizzato
                Codice_RAW(5) = 1
                ' Bytes 6 and 7 are always zero for codes added here.
                Codice_RAW(6) = 0
                Codice_RAW(7) = 0

                'controlla prima se codice esiste già
                If INTERFACE_CercaCodiceRAW_S500(Codice_RAW) = False Then
                    'prossima locazione libera
                    Loc = INTERFACE_CercaLocazioneFREE_S500()
                    ' A search result of 1000 means the table is full; the code is skipped without
                    ' counting, and each later code in the run searches again.
                    If Loc < 1000 Then
                        Contatore = Contatore + 1
                        ' Copies into the slot's existing array, so that array must already be at
                        ' least 8 bytes long.
                        Array.Copy(Codice_RAW, 0, RCQ500W00_Utenti_S500(Loc), 0, 8)
                        RCQ500W00_Utenti_INFO_S500(Loc) = System.Text.Encoding.ASCII.GetBytes((varSUBMENU_02_01_SECT_02_03.Text).PadRight(16, " "))
                    End If
                End If
            End If
        Next

        ' The count covers only codes actually stored, so it leaves out duplicates, out-of-range
        ' values and codes that found no free slot.
        MESSAGE_Testo = INTERFACE_CaricaStringa(218) & vbCrLf & INTERFACE_CaricaStringa(219) & Contatore.ToString & "."
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
        vbMessage.ShowDialog()
        ' Clears the input fields once the user has dismissed the result message, so the form is
        ' ready for the next batch.
        INTERFACE_Inizializza_SUBMENU_02_01_SECT_02()
        listSUBMENU_02_01_SECT_01.Refresh()
    End Sub

    ''' <summary>
    ''' Reports a code as present when any of the 1000 slots matches it in bytes 0 to 3; zone bits
    ''' and the other bytes are ignored. A code of 0 therefore matches any zero-filled slot.
    ''' </summary>
    Public Function INTERFACE_CercaCodiceRAW_S500(Codice_RAW() As Byte) As Boolean
        For Contatore As Integer = 0 To 999
            If (RCQ500W00_Utenti_S500(Contatore)(0) = Codice_RAW(0)) AndAlso (RCQ500W00_Utenti_S500(Contatore)(1) = Codice_RAW(1)) AndAlso
                (RCQ500W00_Utenti_S500(Contatore)(2) = Codice_RAW(2)) AndAlso (RCQ500W00_Utenti_S500(Contatore)(3) = Codice_RAW(3)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Returns the index of the first slot whose code bytes are all &amp;HFF or all &amp;H00, and
    ''' 1000 when there is none, the value the add loop uses to detect a full table.
    ''' </summary>
    Public Function INTERFACE_CercaLocazioneFREE_S500() As Integer
        Dim Tmp As UInt32 = 0
        For Contatore As Integer = 0 To 999
            Tmp = 0
            ' Rebuilds the 32-bit code little-endian, so bytes FF FF FF FF give &HFFFFFFFF and
            ' count as free.
            Tmp = Tmp Or (RCQ500W00_Utenti_S500(Contatore)(0))
            Tmp = Tmp Or (CUInt(RCQ500W00_Utenti_S500(Contatore)(1)) << 8)
            Tmp = Tmp Or (CUInt(RCQ500W00_Utenti_S500(Contatore)(2)) << 16)
            Tmp = Tmp Or (CUInt(RCQ500W00_Utenti_S500(Contatore)(3)) << 24)
            If (Tmp = &HFFFFFFFFUI) Or (Tmp = &H0UI) Then Return Contatore
        Next
        Return 1000
    End Function

    Private Sub INTERFACE_TogliCodici_SUBMENU_02_01_SECT_01()
        ' With no rows selected there is nothing to remove, so flag 5 is never raised.
        If listSUBMENU_02_01_SECT_01.SelectedIndices.Count = 0 Then Exit Sub

        ' Flag 5 stays raised for the whole removal loop and is lowered afterwards.
        ctrlSYSTEM.Set(5, True)

        For Contatore As Integer = 0 To (listSUBMENU_02_01_SECT_01.SelectedIndices.Count - 1)
            Dim ID As Integer = listSUBMENU_02_01_SECT_01.SelectedIndices(Contatore)
            ' Rows whose column 1 shows "-" are skipped, leaving their slots untouched.
            If listSUBMENU_02_01_SECT_01.Items(ID).SubItems(1).Text <> "-" Then
                ' A fresh zeroed 8-byte array marks the slot free for the free-slot search, and
                ' the description and last-event text are reset to 16 spaces.
                RCQ500W00_Utenti_S500(ID) = New Byte(7) {}
                Array.Clear(RCQ500W00_Utenti_S500(ID), 0, 8)
                RCQ500W00_Utenti_INFO_S500(ID) = System.Text.Encoding.ASCII.GetBytes("".PadRight(16, " "))
                RCQ500W00_Utenti_S500_EVENTI(ID) = System.Text.Encoding.ASCII.GetBytes("".PadRight(16, " "))
            End If
        Next

        ctrlSYSTEM.Set(5, False)
        listSUBMENU_02_01_SECT_01.Refresh()
    End Sub


    Public Sub listSUBMENU_02_01_SECT_01_TextEdit_LostFocus(sender As System.Object, e As System.EventArgs)
        ' Commits the edit box text to the description of the row hit by the last hit test, padded
        ' with spaces to 16 bytes; the Enter key handler below does the same.
        RCQ500W00_Utenti_INFO_S500(listSUBMENU_02_01_SECT_01_Info.Item.Index) = System.Text.Encoding.ASCII.GetBytes((listSUBMENU_02_01_SECT_01_TextEdit.Text).PadRight(16, " "))
        listSUBMENU_02_01_SECT_01_TextEdit.Hide()
        listSUBMENU_02_01_SECT_01.Refresh()
    End Sub

    Private Sub listSUBMENU_02_01_SECT_01_TextEdit_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            RCQ500W00_Utenti_INFO_S500(listSUBMENU_02_01_SECT_01_Info.Item.Index) = System.Text.Encoding.ASCII.GetBytes((listSUBMENU_02_01_SECT_01_TextEdit.Text).PadRight(16, " "))
            listSUBMENU_02_01_SECT_01_TextEdit.Hide()
            listSUBMENU_02_01_SECT_01.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Right-click toggles one zone bit, picked by the column clicked, on every selected row.
    ''' </summary>
    Private Sub listSUBMENU_02_01_SECT_01_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles listSUBMENU_02_01_SECT_01.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' With MultiSelect off, right-click does nothing; the double-click handler has the
            ' same check.
            If listSUBMENU_02_01_SECT_01.MultiSelect = False Then Exit Sub
            ' The hit test is kept in a form field, since the edit-box handlers later read the row
            ' index from it.
            listSUBMENU_02_01_SECT_01_Info = listSUBMENU_02_01_SECT_01.HitTest(e.X, e.Y)
            Dim LSTI As ListViewItem = listSUBMENU_02_01_SECT_01_Info.Item
            Dim ID As Integer = LSTI.Index
            If LSTI.SubItems(1).Text = "-" Then Exit Sub

            ' Computes the pixel ranges of the four zone columns, COL4 to COL7, with a one-pixel
            ' inset on each side. For widths 40, 60, 100 and then 50 for each zone column, the
            ' ranges are 201 to 249, 251 to 299, 301 to 349 and 351 to 399.
            Dim PAL1_L As Integer = listSUBMENU_02_01_SECT_01_COL1.Width + listSUBMENU_02_01_SECT_01_COL2.Width + listSUBMENU_02_01_SECT_01_COL3.Width + 1
            Dim PAL1_R As Integer = listSUBMENU_02_01_SECT_01_COL1.Width + listSUBMENU_02_01_SECT_01_COL2.Width + listSUBMENU_02_01_SECT_01_COL3.Width + listSUBMENU_02_01_SECT_01_COL4.Width - 1
            Dim PAL2_L As Integer = PAL1_L + listSUBMENU_02_01_SECT_01_COL4.Width
            Dim PAL2_R As Integer = PAL1_R + listSUBMENU_02_01_SECT_01_COL5.Width
            Dim PAL3_L As Integer = PAL2_L + listSUBMENU_02_01_SECT_01_COL5.Width
            Dim PAL3_R As Integer = PAL2_R + listSUBMENU_02_01_SECT_01_COL6.Width
            Dim PAL4_L As Integer = PAL3_L + listSUBMENU_02_01_SECT_01_COL6.Width
            Dim PAL4_R As Integer = PAL3_R + listSUBMENU_02_01_SECT_01_COL7.Width
            ' A click left of the first zone column or right of the last one changes nothing.
            If (e.X < PAL1_L) Or (e.X > PAL4_R) Then Exit Sub

            ' Whether the bit is set or cleared, and whether the row is S500, is decided from the
            ' clicked row only; the result is then applied to every selected row by index.
            For Contatore As Integer = 0 To (listSUBMENU_02_01_SECT_01.SelectedIndices.Count - 1)
                ID = listSUBMENU_02_01_SECT_01.SelectedIndices(Contatore)
                ' Comparisons are strict, so a click exactly on a range edge leaves that zone
                ' unchanged.
                If (e.X > PAL1_L) AndAlso (e.X < PAL1_R) Then
                    If LSTI.SubItems(3).Text = "-" Then
                        If LSTI.SubItems(1).Text = "S500" Then RCQ500W00_Utenti_S500(ID)(4) = RCQ500W00_Utenti_S500(ID)(4) Or &H1
                    Else
                        ' When the clicked row shows the zone as active, the bit is cleared unless
                        ' it is the slot's only flag (byte 4 equal to &H1), so a code is not left
                        ' with no zones.
                        If LSTI.SubItems(1).Text = "S500" Then If RCQ500W00_Utenti_S500(ID)(4) <> &H1 Then RCQ500W00_Utenti_S500(ID)(4) = (RCQ500W00_Utenti_S500(ID)(4) And &HFE)
                    End If
                End If
                If (e.X > PAL2_L) AndAlso (e.X < PAL2_R) Then
                    If LSTI.SubItems(4).Text = "-" Then
                        If LSTI.SubItems(1).Text = "S500" Then RCQ500W00_Utenti_S500(ID)(4) = RCQ500W00_Utenti_S500(ID)(4) Or &H2
                    Else
                        If LSTI.SubItems(1).Text = "S500" Then If RCQ500W00_Utenti_S500(ID)(4) <> &H2 Then RCQ500W00_Utenti_S500(ID)(4) = (RCQ500W00_Utenti_S500(ID)(4) And &HFD)
                    End If
                End If
                If (e.X > PAL3_L) AndAlso (e.X < PAL3_R) Then
                    If LSTI.SubItems(5).Text = "-" Then
                        If LSTI.SubItems(1).Text = "S500" Then RCQ500W00_Utenti_S500(ID)(4) = RCQ500W00_Utenti_S500(ID)(4) Or &H4
                    Else
                        If LSTI.SubItems(1).Text = "S500" Then If RCQ500W00_Utenti_S500(ID)(4) <> &H4 Then RCQ500W00_Utenti_S500(ID)(4) = (RCQ500W00_Utenti_S500(ID)(4) And &HB)
                    End If
                End If
                If (e.X > PAL4_L) AndAlso (e.X < PAL4_R) Then
                    If LSTI.SubItems(6).Text = "-" Then
                        If LSTI.SubItems(1).Text = "S500" Then RCQ500W00_Utenti_S500(ID)(4) = RCQ500W00_Utenti_S500(ID)(4) Or &H8
                    Else
                        If LSTI.SubItems(1).Text = "S500" Then If RCQ500W00_Utenti_S500(ID)(4) <> &H8 Then RCQ500W00_Utenti_S500(ID)(4) = (RCQ500W00_Utenti_S500(ID)(4) And &HF7)
                    End If
                End If
            Next
            listSUBMENU_02_01_SECT_01.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Left double-click opens the description editor, but only when at most one row is selected
    ''' and the clicked row is not an empty "-" row.
    ''' </summary>
    Private Sub listSUBMENU_02_01_SECT_01_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles listSUBMENU_02_01_SECT_01.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If listSUBMENU_02_01_SECT_01.SelectedIndices.Count <= 1 Then
                listSUBMENU_02_01_SECT_01_Info = listSUBMENU_02_01_SECT_01.HitTest(e.X, e.Y)
                Dim LSTI As ListViewItem = listSUBMENU_02_01_SECT_01_Info.Item
                Dim ID As Integer = LSTI.Index
                If LSTI.SubItems(1).Text = "-" Then Exit Sub

                If listSUBMENU_02_01_SECT_01.MultiSelect = True Then
                    INTERFACE_ModificaDescrizione_S500(ID, e.X)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the in-place editor only when the click falls inside column 8, whose bounds are the
    ''' summed widths of columns 1 to 7 plus 1 through that sum plus COL8's width minus 1, with both
    ''' ends inclusive.
    ''' </summary>
    Public Sub INTERFACE_ModificaDescrizione_S500(Utente As Integer, X_Coord As Integer)
        Dim PAL_L As Integer = listSUBMENU_02_01_SECT_01_COL1.Width + listSUBMENU_02_01_SECT_01_COL2.Width + listSUBMENU_02_01_SECT_01_COL3.Width + listSUBMENU_02_01_SECT_01_COL4.Width +
                listSUBMENU_02_01_SECT_01_COL5.Width + listSUBMENU_02_01_SECT_01_COL6.Width + listSUBMENU_02_01_SECT_01_COL7.Width + 1
        Dim PAL_R As Integer = listSUBMENU_02_01_SECT_01_COL1.Width + listSUBMENU_02_01_SECT_01_COL2.Width + listSUBMENU_02_01_SECT_01_COL3.Width + listSUBMENU_02_01_SECT_01_COL4.Width +
                listSUBMENU_02_01_SECT_01_COL5.Width + listSUBMENU_02_01_SECT_01_COL6.Width + listSUBMENU_02_01_SECT_01_COL7.Width + listSUBMENU_02_01_SECT_01_COL8.Width - 1

        If (X_Coord >= PAL_L) And (X_Coord <= PAL_R) Then
            listSUBMENU_02_01_SECT_01_TextEdit.BorderStyle = BorderStyle.FixedSingle
            listSUBMENU_02_01_SECT_01_TextEdit.Font = New System.Drawing.Font("Calibri", 9, System.Drawing.FontStyle.Bold)
            listSUBMENU_02_01_SECT_01_TextEdit.ForeColor = System.Drawing.Color.FromArgb(238, 118, 22)
            ' The 16-character limit matches the 16-byte space-padded description that the commit
            ' handlers store.
            listSUBMENU_02_01_SECT_01_TextEdit.MaxLength = 16
            ' The cell bounds are converted from list-view coordinates to the screen and then to
            ' the group box's client area, so the edit box sits over the clicked cell.
            listSUBMENU_02_01_SECT_01_TextEdit.Bounds = grbSUBMENU_02_01_SECT_01.RectangleToClient(listSUBMENU_02_01_SECT_01.RectangleToScreen(listSUBMENU_02_01_SECT_01_Info.SubItem.Bounds))
            listSUBMENU_02_01_SECT_01_TextEdit.Text = listSUBMENU_02_01_SECT_01_Info.SubItem.Text
            listSUBMENU_02_01_SECT_01_TextEdit.Show()
            listSUBMENU_02_01_SECT_01_TextEdit.Focus()
            ' The edit box takes focus with its text selected; leaving it or pressing Enter
            ' commits through the handlers above.
            listSUBMENU_02_01_SECT_01_TextEdit.SelectAll()
        End If
    End Sub

    Public Sub INTERFACE_CaricaUltimoEvento_SUBMENU_02_01_SECT_01()
        ' With no events loaded, the last-event texts are left as they are and the list is only
        ' repainted.
        If RCQ500W00_Eventi_FLASH_NUM = 0 Then
            listSUBMENU_02_01_SECT_01.Refresh()
            Exit Sub
        End If

        ' Every one of the 1000 rows first gets "-" and then takes the matching event with the
        ' highest index, since the inner loop runs from the last event down and stops at the first
        ' match.
        For Contatore As Integer = 0 To 999
            RCQ500W00_Utenti_S500_EVENTI(Contatore) = System.Text.Encoding.ASCII.GetBytes("-".PadRight(16, " "))
            For Contatore2 As Integer = (RCQ500W00_Eventi_FLASH_NUM - 1) To 0 Step -1
                Dim Tmp As UInt32 = 0
                ' Event bytes 1 to 4 hold the code low byte first; it is compared as decimal text
                ' with the row's column 2.
                Tmp = Tmp Or (RCQ500W00_Eventi_FLASH(Contatore2)(1))
                Tmp = Tmp Or (CUInt(RCQ500W00_Eventi_FLASH(Contatore2)(2)) << 8)
                Tmp = Tmp Or (CUInt(RCQ500W00_Eventi_FLASH(Contatore2)(3)) << 16)
                Tmp = Tmp Or (CUInt(RCQ500W00_Eventi_FLASH(Contatore2)(4)) << 24)
                If listSUBMENU_02_01_SECT_01.Items(Contatore).SubItems(2).Text = Tmp.ToString Then
                    Dim TMP_EVENTO As String = ""
                    ' Bytes 10 to 15 are printed with Hex padded to two digits, so a byte &H25
                    ' shows as "25". The result is three pairs separated by slashes, with "20"
                    ' before the third, then " - " and three pairs separated by colons.
                    TMP_EVENTO &= Hex(RCQ500W00_Eventi_FLASH(Contatore2)(10)).PadLeft(2, "0") & "/"
                    TMP_EVENTO &= Hex(RCQ500W00_Eventi_FLASH(Contatore2)(11)).PadLeft(2, "0") & "/"
                    TMP_EVENTO &= "20" & Hex(RCQ500W00_Eventi_FLASH(Contatore2)(12)).PadLeft(2, "0") & " - "
                    TMP_EVENTO &= Hex(RCQ500W00_Eventi_FLASH(Contatore2)(13)).PadLeft(2, "0") & ":"
                    TMP_EVENTO &= Hex(RCQ500W00_Eventi_FLASH(Contatore2)(14)).PadLeft(2, "0") & ":"
                    TMP_EVENTO &= Hex(RCQ500W00_Eventi_FLASH(Contatore2)(15)).PadLeft(2, "0")
                    RCQ500W00_Utenti_S500_EVENTI(Contatore) = System.Text.Encoding.ASCII.GetBytes(TMP_EVENTO.PadRight(16, " "))
                    Exit For
                End If
            Next
        Next
        listSUBMENU_02_01_SECT_01.Refresh()
    End Sub


    ''' <summary>
    ''' Flag 5 is raised while the fields are cleared so the TextChanged handlers do not react, and
    ''' layout is suspended around the changes.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_02_01_SECT_02()
        grbSUBMENU_02_01_SECT_02.SuspendLayout()

        ctrlSYSTEM.Set(5, True)
        varSUBMENU_02_01_SECT_02_01.Text = ""
        varSUBMENU_02_01_SECT_02_02.Text = ""
        varSUBMENU_02_01_SECT_02_03.Text = ""
        varSUBMENU_02_01_SECT_02_04.CheckState = CheckState.Unchecked
        varSUBMENU_02_01_SECT_02_05.CheckState = CheckState.Unchecked
        varSUBMENU_02_01_SECT_02_06.CheckState = CheckState.Unchecked
        varSUBMENU_02_01_SECT_02_07.CheckState = CheckState.Unchecked
        ctrlSYSTEM.Set(5, False)

        grbSUBMENU_02_01_SECT_02.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Each label's Tag keeps the string-table index used for its text.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_02_01_SECT_02()
        lblSUBMENU_02_01_SECT_02_01.Text = INTERFACE_CaricaStringa(208)
        lblSUBMENU_02_01_SECT_02_01.Tag = 208

        lblSUBMENU_02_01_SECT_02_02.Text = INTERFACE_CaricaStringa(209)
        lblSUBMENU_02_01_SECT_02_02.Tag = 209

        lblSUBMENU_02_01_SECT_02_03.Text = INTERFACE_CaricaStringa(211)
        lblSUBMENU_02_01_SECT_02_03.Tag = 211
    End Sub
    ''' <summary>
    ''' Enables or disables all seven input controls of the add section together.
    ''' </summary>
    Public Sub INTERFACE_Abilitazione_SUBMENU_02_01_SECT_02(Abilitato As Boolean)
        varSUBMENU_02_01_SECT_02_01.Enabled = Abilitato
        varSUBMENU_02_01_SECT_02_02.Enabled = Abilitato
        varSUBMENU_02_01_SECT_02_03.Enabled = Abilitato
        varSUBMENU_02_01_SECT_02_04.Enabled = Abilitato
        varSUBMENU_02_01_SECT_02_05.Enabled = Abilitato
        varSUBMENU_02_01_SECT_02_06.Enabled = Abilitato
        varSUBMENU_02_01_SECT_02_07.Enabled = Abilitato
    End Sub

    Private Sub varSUBMENU_02_01_SECT_02_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles varSUBMENU_02_01_SECT_02_01.KeyPress, varSUBMENU_02_01_SECT_02_02.KeyPress
        ' Only digits and backspace (code 8) pass; any other key is replaced by Chr(0) and marked
        ' handled.
        If (InStr("1234567890", e.KeyChar) = 0) And (Asc(e.KeyChar) <> 8) Then e.KeyChar = Chr(0) : e.Handled = True
    End Sub

    ''' <summary>
    ''' Clamping runs only when flag 5 is clear. The handler raises the flag itself, so rewriting
    ''' the text does not run it again. A value of 0 is left in place but selected, and anything
    ''' above 4294967294 is replaced by that limit.
    ''' </summary>
    Private Sub varSUBMENU_02_01_SECT_02_01_TextChanged(sender As Object, e As EventArgs) Handles varSUBMENU_02_01_SECT_02_01.TextChanged
        If ctrlSYSTEM.Get(5) = False Then
            If varSUBMENU_02_01_SECT_02_01.Text = "" Then Exit Sub
            ctrlSYSTEM.Set(5, True)
            If Val(varSUBMENU_02_01_SECT_02_01.Text) = 0 Then
                varSUBMENU_02_01_SECT_02_01.SelectAll()
            ElseIf (Val(varSUBMENU_02_01_SECT_02_01.Text) > 4294967294) Then
                varSUBMENU_02_01_SECT_02_01.Text = "4294967294"
                varSUBMENU_02_01_SECT_02_01.SelectAll()
            End If
            ctrlSYSTEM.Set(5, False)
        End If
    End Sub
    ''' <summary>
    ''' The quantity is capped at 1000, the size of the slot table, and flag 5 again guards against
    ''' running again.
    ''' </summary>
    Private Sub varSUBMENU_02_01_SECT_02_02_TextChanged(sender As Object, e As EventArgs) Handles varSUBMENU_02_01_SECT_02_02.TextChanged
        If ctrlSYSTEM.Get(5) = False Then
            If varSUBMENU_02_01_SECT_02_02.Text = "" Then Exit Sub
            ctrlSYSTEM.Set(5, True)

            Dim Numero As Integer = Val(varSUBMENU_02_01_SECT_02_02.Text)
            If Numero > 1000 Then
                Numero = 1000
                varSUBMENU_02_01_SECT_02_02.Text = Numero.ToString
                varSUBMENU_02_01_SECT_02_02.SelectAll()
            End If

            ctrlSYSTEM.Set(5, False)
        End If
    End Sub

    Public Sub INTERFACE_Inizializza_SUBMENU_03()
        panelSUBMENU_03.SuspendLayout()

        lblSUBMENU_03.Text = INTERFACE_CaricaStringa(17)
        lblSUBMENU_03.Tag = 17

        lblSUBMENU_03_MENU_01.Text = INTERFACE_CaricaStringa(108)
        lblSUBMENU_03_MENU_01.Tag = 108
        lblSUBMENU_03_MENU_01.BackColor = Color.Transparent
        lblSUBMENU_03_MENU_01.ForeColor = Color.DimGray

        lblSUBMENU_03_COMANDI_01.Text = INTERFACE_CaricaStringa(115)
        lblSUBMENU_03_COMANDI_01.Tag = 115

        lblSUBMENU_03_COMANDI_02.Text = INTERFACE_CaricaStringa(127)
        lblSUBMENU_03_COMANDI_02.Tag = 127

        lblSUBMENU_03_COMANDI_03.Text = INTERFACE_CaricaStringa(118)
        lblSUBMENU_03_COMANDI_03.Tag = 118

        lblSUBMENU_03_COMANDI_04.Text = INTERFACE_CaricaStringa(116)
        lblSUBMENU_03_COMANDI_04.Tag = 116

        lblSUBMENU_03_COMANDI_05.Text = INTERFACE_CaricaStringa(117)
        lblSUBMENU_03_COMANDI_05.Tag = 117

        ' The first sub-panel is set up and shown at a fixed position each time this submenu is
        ' initialised.
        INTERFACE_Inizializza_SUBMENU_03_01()
        panelSUBMENU_03_01.BorderStyle = BorderStyle.None
        panelSUBMENU_03_01.Location = New Point(520, 90)
        panelSUBMENU_03_01.Visible = True

        panelSUBMENU_03.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Hides both submenu panels and shows the main menu again.
    ''' </summary>
    Private Sub pictSUBMENU_03_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_03.Click
        panelSUBMENU_03_01.Visible = False
        panelSUBMENU_03.Visible = False
        panelMENU.Visible = True
    End Sub

    Private Sub lblSUBMENU_03_MENU_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_03_MENU_01.Click
        ' The click is ignored unless the label's background is transparent, the colour set during
        ' initialisation.
        If lblSUBMENU_03_MENU_01.BackColor <> Color.Transparent Then Exit Sub

        INTERFACE_Inizializza_SUBMENU_03_01()
        panelSUBMENU_03_01.Visible = True
    End Sub

End Class
