' Drives two settings pages of the main form: one toggles two flag bits in byte 12 of the device
' configuration and runs two advanced commands, and the other switches among three
' system-parameter sub-panels and modifies or deletes users and channels. Device data passes
' through shared buffers. RCQ500W00_ParamCONFIG_READ fills ATM_MEMORIA_Buffer, and handlers copy
' its first 32 bytes into AFM_MEMORIA_Buffer before changing or saving. Replies from
' RCQ500W00_SendCommand are read from SERIALE_DATA_Buffer_RX. Label Tags hold string-table
' indices, and several handlers choose their branch by comparing a Tag, a label colour or a
' panel's visibility.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region "SUBMENU_04_02 (SET QUANOTIX)"

    ''' <summary>
    ''' Draws the page from byte 12 of a fresh configuration read: bit &amp;H4 'Overlapping', bit
    ''' &amp;H8 'Monitoring'. A set bit is a function that is on (Tag 46); its click handler then
    ''' sends the OFF command (85, 87). The click handlers rebuild the page through this routine.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_04_02()
        ' SuspendLayout and the ResumeLayout at the end bracket every label change, so the panel
        ' lays out once instead of once per label.
        panelSUBMENU_04_02.SuspendLayout()
        ' This page has no command bar. INTERFACE_Inizializza_SUBMENU_04_01 shows it again.
        lblSUBMENU_04_COMANDI_01.Visible = False
        lblSUBMENU_04_COMANDI_02.Visible = False
        ' The return value is not checked; the labels are drawn from ATM_MEMORIA_Buffer either way.
        RCQ500W00_ParamCONFIG_READ(False)
        ' Each label gets the same string index in Text and Tag. Other handlers test the Tag, such
        ' as 46 against 47, so the branch does not depend on the display language.
        lblSUBMENU_04_02_SECT_01.Text = INTERFACE_CaricaStringa(182)
        lblSUBMENU_04_02_SECT_01.Tag = 182
        lblSUBMENU_04_02_SECT_01_01.Text = INTERFACE_CaricaStringa(183)
        lblSUBMENU_04_02_SECT_01_01.Tag = 183
        ' Example: if byte 12 is &H0C, then &H0C And &H4 = &H4 and &H0C And &H8 = &H8, so both
        ' sections show string 46. If byte 12 is &H04, this section shows 46 and section 2 falls
        ' to 47.
        If (ATM_MEMORIA_Buffer(12) And &H4) = &H4 Then
            lblSUBMENU_04_02_SECT_01_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_04_02_SECT_01_CMD.Tag = 46
            ' The alignment and the Gray or DarkGray colour set here are the resting look for each
            ' state. The MouseLeave handler restores the same two colours by Tag, so changing a
            ' colour here means changing it there too.
            lblSUBMENU_04_02_SECT_01_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_04_02_SECT_01_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_04_02_SECT_01_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_04_02_SECT_01_CMD.Tag = 47
            lblSUBMENU_04_02_SECT_01_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_04_02_SECT_01_CMD.ForeColor = Color.DarkGray
        End If
        lblSUBMENU_04_02_SECT_02.Text = INTERFACE_CaricaStringa(184)
        lblSUBMENU_04_02_SECT_02.Tag = 184
        lblSUBMENU_04_02_SECT_02_01.Text = INTERFACE_CaricaStringa(185)
        lblSUBMENU_04_02_SECT_02_01.Tag = 185
        ' Same rule as section 1, but tested on bit &H8 of the same byte.
        If (ATM_MEMORIA_Buffer(12) And &H8) = &H8 Then
            lblSUBMENU_04_02_SECT_02_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_04_02_SECT_02_CMD.Tag = 46
            lblSUBMENU_04_02_SECT_02_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_04_02_SECT_02_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_04_02_SECT_02_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_04_02_SECT_02_CMD.Tag = 47
            lblSUBMENU_04_02_SECT_02_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_04_02_SECT_02_CMD.ForeColor = Color.DarkGray
        End If
        ' Section 3 has only two action labels with no on or off state, so nothing here reads the
        ' buffer.
        lblSUBMENU_04_02_SECT_03.Text = INTERFACE_CaricaStringa(186)
        lblSUBMENU_04_02_SECT_03.Tag = 186
        lblSUBMENU_04_02_SECT_03_01.Text = INTERFACE_CaricaStringa(187)
        lblSUBMENU_04_02_SECT_03_01.Tag = 187
        lblSUBMENU_04_02_SECT_03_02.Text = INTERFACE_CaricaStringa(188)
        lblSUBMENU_04_02_SECT_03_02.Tag = 188
        panelSUBMENU_04_02.ResumeLayout()
    End Sub

#Region "SUBMENU_04_02_SECT_01 (MODO)"

    '>>>>> ROUTINE CARICAMENTO - SUBMENU_04_02_SECT_01 (EVENTO)<<<<<
    Private Sub lblSUBMENU_04_02_SECT_xx_CMD_MouseEnter(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_01_CMD.MouseEnter, _
            lblSUBMENU_04_02_SECT_02_CMD.MouseEnter
        ' Hover feedback depends on the Tag set by the page routine. A label in state 46 darkens
        ' from Gray to DimGray, and any other Tag brightens from DarkGray to Gray. CInt throws if
        ' the Tag is not numeric.
        Dim selectedLabel As Label = sender
        Select Case CInt(selectedLabel.Tag)
            Case 46 : selectedLabel.ForeColor = Drawing.Color.DimGray
            Case Else : selectedLabel.ForeColor = Drawing.Color.Gray
        End Select
    End Sub

    '>>>>> ROUTINE CARICAMENTO - SUBMENU_04_02_SECT_02 (EVENTO)<<<<<
    Private Sub lblSUBMENU_04_02_SECT_xx_CMD_MouseLeave(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_01_CMD.MouseLeave, _
            lblSUBMENU_04_02_SECT_02_CMD.MouseLeave
        Dim selectedLabel As Label = sender
        ' Puts back the resting colour the page routine gave each state: Gray for Tag 46 and
        ' DarkGray otherwise.
        Select Case CInt(selectedLabel.Tag)
            Case 46 : selectedLabel.ForeColor = Drawing.Color.Gray
            Case Else : selectedLabel.ForeColor = Drawing.Color.DarkGray
        End Select
    End Sub

    '>>>>> ROUTINE CARICAMENTO - SUBMENU_04_02_SECT_03 (EVENTO)<<<<<
    Private Sub lblSUBMENU_04_02_SECT_xx_xx_MouseEnter(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_03_01.MouseEnter, _
            lblSUBMENU_04_02_SECT_03_02.MouseEnter
        ' These two labels have one fixed resting colour, DarkGray, so hover only moves them to
        ' Gray and back.
        Dim selectedLabel As Label = sender : selectedLabel.ForeColor = Drawing.Color.Gray
    End Sub

    '>>>>> ROUTINE CARICAMENTO - SUBMENU_04_02_SECT_03 (EVENTO)<<<<<
    Private Sub lblSUBMENU_04_02_SECT_xx_xx_MouseLeave(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_03_01.MouseLeave, _
            lblSUBMENU_04_02_SECT_03_02.MouseLeave
        Dim selectedLabel As Label = sender : selectedLabel.ForeColor = Drawing.Color.DarkGray
    End Sub
#End Region

#Region "SUBMENU_04_02_SECT_01 (MODO)"

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_04_02_SECT_01 <<<<<
    Private Sub lblSUBMENU_04_02_SECT_01_CMD_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_01_CMD.Click
        ' The configuration is read again before deciding, so the command sent matches the
        ' device's current bit rather than the label. If the read fails, the click does nothing
        ' and the page is not redrawn.
        If RCQ500W00_ParamCONFIG_READ(False) = False Then Exit Sub
        ' Only the first 32 bytes are copied, and the bit test below uses this copy.
        Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)
        ' Example: byte 12 = &H06 gives 6 And 4 = 4, so command 85 is sent; byte 12 = &H02 gives
        ' 0, so command 84 is sent. The send result is not checked.
        If (AFM_MEMORIA_Buffer(12) And 4) = 4 Then
            RCQ500W00_SendCommand(85, 0, 0, 100)
        Else
            RCQ500W00_SendCommand(84, 0, 0, 100)
        End If
        ' The redraw does its own configuration read, so each click reads the configuration twice.
        ' The label then shows whatever the device reports after the command.
        INTERFACE_Inizializza_SUBMENU_04_02()
    End Sub

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_04_02_SECT_02 <<<<<
    Private Sub lblSUBMENU_04_02_SECT_02_CMD_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_02_CMD.Click
        If RCQ500W00_ParamCONFIG_READ(False) = False Then Exit Sub
        Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)
        ' Same toggle as section 1, on bit 8, with commands 87 and 86.
        If (AFM_MEMORIA_Buffer(12) And 8) = 8 Then
            RCQ500W00_SendCommand(87, 0, 0, 100)
        Else
            RCQ500W00_SendCommand(86, 0, 0, 100)
        End If
        INTERFACE_Inizializza_SUBMENU_04_02()
    End Sub
#End Region

#Region "SUBMENU_04_02_SECT_03 (IMPOSTAZIONI AVANZATE)"

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_04_02_SECT_03 <<<<<
    Private Sub lblSUBMENU_04_02_SECT_03_01_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_03_01.Click
        ' Refresh repaints the wait cursor at once. The handler keeps the UI thread busy until it
        ' returns, through the long-timeout send and the one-second sleep.
        lblSUBMENU_04_02_SECT_03_01.Cursor = Cursors.WaitCursor
        lblSUBMENU_04_02_SECT_03_01.Refresh()
        ' This command waits up to 10000 instead of the 100 used elsewhere. Only on success does
        ' the label turn orange and are the local event tables cleared.
        If RCQ500W00_SendCommand(95, 161, 0, 10000) Then
            lblSUBMENU_04_02_SECT_03_01.ForeColor = Drawing.Color.FromArgb(238, 118, 22) : lblSUBMENU_04_02_SECT_03_01.Refresh()
            ' Runs 86016 times (0 to 86015). Each pass gives one entry of the main table and one
            ' of the tmp table a new 16-byte array (ReDim x(15) gives indices 0..15) cleared to
            ' zero. Both outer tables need at least 86016 slots, or the loop throws. Both counters
            ' end at zero.
            For iCNT As Integer = 0 To 86015
                ReDim RCQ500W00_Eventi_FLASH(iCNT)(15) : Array.Clear(RCQ500W00_Eventi_FLASH(iCNT), 0, 16) : RCQ500W00_Eventi_FLASH_NUM = 0
                ReDim tmpRCQ500W00_Eventi_FLASH(iCNT)(15) : Array.Clear(tmpRCQ500W00_Eventi_FLASH(iCNT), 0, 16) : tmpRCQ500W00_Eventi_FLASH_NUM = 0
            Next
        End If
        ' The one-second pause runs whether or not the command succeeded. It keeps the orange
        ' colour visible before the label returns to its resting state.
        System.Threading.Thread.Sleep(1000)
        lblSUBMENU_04_02_SECT_03_01.Cursor = Cursors.Hand
        lblSUBMENU_04_02_SECT_03_01.ForeColor = Drawing.Color.DarkGray
    End Sub

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_04_02_SECT_03 <<<<<
    Private Sub lblSUBMENU_04_02_SECT_03_02_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_04_02_SECT_03_02.Click
        ' When command 0 succeeds, four reply bytes at positions 14 to 17 of the receive buffer
        ' are kept in locals before the configuration read is issued.
        If RCQ500W00_SendCommand(0, 0, 0, 100) Then
            lblSUBMENU_04_02_SECT_03_02.ForeColor = Drawing.Color.FromArgb(238, 118, 22)
            Dim tmpVB As Byte = SERIALE_DATA_Buffer_RX(14)
            Dim tmpVC As Byte = SERIALE_DATA_Buffer_RX(15)
            Dim tmpVD As Byte = SERIALE_DATA_Buffer_RX(16)
            Dim tmpVE As Byte = SERIALE_DATA_Buffer_RX(17)
            ' The save below runs only if the configuration read succeeded.
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)
                ' The reply bytes shift down by one place: RX 14 goes to config 13, 15 to 14, 16
                ' to 15 and 17 to 16. The other 28 of the 32 bytes come unchanged from the fresh
                ' read.
                AFM_MEMORIA_Buffer(13) = tmpVB
                AFM_MEMORIA_Buffer(14) = tmpVC
                AFM_MEMORIA_Buffer(15) = tmpVD
                AFM_MEMORIA_Buffer(16) = tmpVE
                ' The save result is not checked. If the read fails, nothing is saved but the
                ' label was already coloured.
                RCQ500W00_ParamCONFIG_SAVE(False)
            End If
        End If
        ' The wait cursor and the one-second pause follow the exchange whether it succeeded or
        ' not. The label is orange during the pause only when command 0 succeeded.
        lblSUBMENU_04_02_SECT_03_02.Cursor = Cursors.WaitCursor
        lblSUBMENU_04_02_SECT_03_02.Refresh()
        System.Threading.Thread.Sleep(1000)
        lblSUBMENU_04_02_SECT_03_02.Cursor = Cursors.Hand
        lblSUBMENU_04_02_SECT_03_02.ForeColor = Drawing.Color.DarkGray
    End Sub
#End Region

#End Region

#Region "SUBMENU_05 (PARAMETRI SISTEMA)"
    ''' <summary>
    ''' Sets the page texts and Tags, fills sub-page 1 and shows it. All three sub-panels sit at the
    ''' same point (520, 90), so visibility alone decides which one is seen.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05()
        panelSUBMENU_05.SuspendLayout()
        lblSUBMENU_05.Text = INTERFACE_CaricaStringa(19) : lblSUBMENU_05.Tag = 19
        ' All three menu labels get a Transparent background here. Each menu click handler acts
        ' only while its label's background is Transparent, so this reset makes all three
        ' clickable.
        lblSUBMENU_05_MENU_01.Text = INTERFACE_CaricaStringa(96) : lblSUBMENU_05_MENU_01.Tag = 96 : lblSUBMENU_05_MENU_01.BackColor = Drawing.Color.Transparent : lblSUBMENU_05_MENU_01.ForeColor = Drawing.Color.DimGray
        lblSUBMENU_05_MENU_02.Text = INTERFACE_CaricaStringa(97) : lblSUBMENU_05_MENU_02.Tag = 97 : lblSUBMENU_05_MENU_02.BackColor = Drawing.Color.Transparent : lblSUBMENU_05_MENU_02.ForeColor = Drawing.Color.DimGray
        lblSUBMENU_05_MENU_03.Text = INTERFACE_CaricaStringa(98) : lblSUBMENU_05_MENU_03.Tag = 98 : lblSUBMENU_05_MENU_03.BackColor = Drawing.Color.Transparent : lblSUBMENU_05_MENU_03.ForeColor = Drawing.Color.DimGray
        ' Tag 115 on this label is what its click handler tests to pick modify. Any other Tag
        ' value leads to the delete branch.
        lblSUBMENU_05_COMANDI_01.Text = INTERFACE_CaricaStringa(115) : lblSUBMENU_05_COMANDI_01.Tag = 115
        lblSUBMENU_05_COMANDI_02.Text = INTERFACE_CaricaStringa(127) : lblSUBMENU_05_COMANDI_02.Tag = 127
        lblSUBMENU_05_COMANDI_03.Text = INTERFACE_CaricaStringa(118) : lblSUBMENU_05_COMANDI_03.Tag = 118
        lblSUBMENU_05_COMANDI_04.Text = INTERFACE_CaricaStringa(116) : lblSUBMENU_05_COMANDI_04.Tag = 116
        lblSUBMENU_05_COMANDI_05.Text = INTERFACE_CaricaStringa(117) : lblSUBMENU_05_COMANDI_05.Tag = 117
        INTERFACE_Inizializza_SUBMENU_05_01()
        panelSUBMENU_05_01.BorderStyle = BorderStyle.None : panelSUBMENU_05_01.Location = New Point(520, 90) : panelSUBMENU_05_01.Visible = True
        panelSUBMENU_05_02.BorderStyle = BorderStyle.None : panelSUBMENU_05_02.Location = New Point(520, 90) : panelSUBMENU_05_02.Visible = False
        panelSUBMENU_05_03.BorderStyle = BorderStyle.None : panelSUBMENU_05_03.Location = New Point(520, 90) : panelSUBMENU_05_03.Visible = False
        panelSUBMENU_05.ResumeLayout()
    End Sub

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_05 (EVENTO) <<<<<
    Private Sub pictSUBMENU_05_Click(sender As Object, e As EventArgs) _
    Handles pictSUBMENU_05.Click
        ' While the users or the channels list has MultiSelect on (edit mode), navigation away is
        ' blocked. Every menu handler here checks the same flags.
        If listSUBMENU_05_02_SECT_01.MultiSelect = True Or listSUBMENU_05_03_SECT_01.MultiSelect = True Then Exit Sub
        ' All sub-panels are hidden before the top-level menu panel is shown again.
        panelSUBMENU_05_01.Visible = False
        panelSUBMENU_05_02.Visible = False
        panelSUBMENU_05_03.Visible = False
        panelSUBMENU_05.Visible = False : panelMENU.Visible = True
    End Sub

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_05_MENU (EVENTO)<<<<<
    Private Sub lblSUBMENU_05_MENU_01_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_05_MENU_01.Click
        If listSUBMENU_05_02_SECT_01.MultiSelect = True Or listSUBMENU_05_03_SECT_01.MultiSelect = True Then Exit Sub
        ' A label whose background is not Transparent ignores the click.
        If lblSUBMENU_05_MENU_01.BackColor <> Color.Transparent Then Exit Sub
        ' The sub-page is rebuilt before it is shown, so it reflects current data. The other two
        ' panels are hidden first.
        INTERFACE_Inizializza_SUBMENU_05_01()
        panelSUBMENU_05_02.Visible = False
        panelSUBMENU_05_03.Visible = False
        panelSUBMENU_05_01.Visible = True
    End Sub

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_05_MENU (EVENTO)<<<<<
    Private Sub lblSUBMENU_05_MENU_02_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_05_MENU_02.Click
        If listSUBMENU_05_02_SECT_01.MultiSelect = True Or listSUBMENU_05_03_SECT_01.MultiSelect = True Then Exit Sub
        If lblSUBMENU_05_MENU_02.BackColor <> Color.Transparent Then Exit Sub
        INTERFACE_Inizializza_SUBMENU_05_02()
        panelSUBMENU_05_01.Visible = False
        panelSUBMENU_05_03.Visible = False
        panelSUBMENU_05_02.Visible = True
    End Sub

    '>>>>> ROUTINE INIZIALIZZAZIONE - SUBMENU_05_MENU (EVENTO)<<<<<
    Private Sub lblSUBMENU_05_MENU_03_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_05_MENU_03.Click
        If listSUBMENU_05_02_SECT_01.MultiSelect = True Or listSUBMENU_05_03_SECT_01.MultiSelect = True Then Exit Sub
        If lblSUBMENU_05_MENU_03.BackColor <> Color.Transparent Then Exit Sub
        INTERFACE_Inizializza_SUBMENU_05_03()
        panelSUBMENU_05_01.Visible = False
        panelSUBMENU_05_02.Visible = False
        panelSUBMENU_05_03.Visible = True
    End Sub

    Private Sub lblSUBMENU_05_COMANDI_01_Click(sender As Object, e As EventArgs) _
    Handles lblSUBMENU_05_COMANDI_01.Click
        Dim tmpVA As Integer : Dim tmpVX As Integer : Dim tmpVY As Integer : Dim tmpVZ As Integer
        ' On sub-page 1 this command does nothing. Otherwise the visible panel chooses users (02)
        ' or channels (03). If neither is visible, no action runs.
        If panelSUBMENU_05_01.Visible = True Then Exit Sub
        If panelSUBMENU_05_02.Visible = True Then
            If CInt(lblSUBMENU_05_COMANDI_01.Tag) = 115 Then
                'UTENTE (MODIFICA)
                MESSAGE_Testo = INTERFACE_CaricaStringa(136)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                ' The dialog is modal. Only an explicit NO answer aborts, and any other response
                ' goes on.
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO : vbMessage.ShowDialog() : If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub
                ' The cycle timer and the whole page are disabled for the transfer. Both are
                ' enabled again after the page is rebuilt.
                timerCICLO.Enabled = False : panelSUBMENU_05.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                panelSUBMENU_00.BringToFront()
                panelSUBMENU_00.Visible = True
                ' The full read is framed by commands 95/168 and 95/169. None of the results are
                ' checked, so the closing command and the UI restore run even if a step fails.
                RCQ500W00_SendCommand(95, 168, 0, 100)
                RCQ500W00_Prog_FULL_READ(True)
                RCQ500W00_SendCommand(95, 169, 0, 100)
                panelSUBMENU_00.Visible = False
                panelSUBMENU_00.SendToBack()
                ' The users page is rebuilt from the data just read.
                INTERFACE_Inizializza_SUBMENU_05_02()
                progressPRINCIPALE.Hide()
                Me.Cursor = Cursors.Default
                panelSUBMENU_05.Enabled = True
                timerCICLO.Enabled = True
            Else
                'UTENTE (CANCELLA)
                MESSAGE_Testo = INTERFACE_CaricaStringa(142)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO : vbMessage.ShowDialog() : If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub
                ' 255 is written as the erased value. Each selected user gets 4 QUANOTIX bytes
                ' plus 8 × 32 = 256 UTENTE bytes set to 255.
                For Each sel As Integer In listSUBMENU_05_02_SECT_01.SelectedIndices
                    'CLEAR UTENTE BUFFER
                    RCQ500W00_Utenti_QUANOTIX(sel)(0) = 255 : RCQ500W00_Utenti_QUANOTIX(sel)(1) = 255 : RCQ500W00_Utenti_QUANOTIX(sel)(2) = 255 : RCQ500W00_Utenti_QUANOTIX(sel)(3) = 255
                    For iCNT0 As Integer = 0 To 7
                        For iCNT1 As Integer = 0 To 31
                            RCQ500W00_Utenti_UTENTE(sel)(iCNT0)(iCNT1) = 255
                        Next
                    Next
                Next
                ' Only the first selected user is redrawn. At least one row must be selected, or
                ' SelectedIndices(0) throws. The 255 values are written to the in-memory tables,
                ' and this handler sends nothing to the device.
                tmpVA = listSUBMENU_05_02_SECT_01.SelectedIndices(0)
                ' Redraws parts 1 to 4 of section 2 for that user.
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(tmpVA, 1)
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(tmpVA, 2)
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(tmpVA, 3)
                INTERFACE_Caricamento_SUBMENU_05_02_SECT_02(tmpVA, 4)
                ' A White ForeColor marks the selected day tab(s). Only those of the eight tabs
                ' are redrawn, with True as the third argument.
                If lblSUBMENU_05_02_SECT_03_DAY_01.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 1, True)
                If lblSUBMENU_05_02_SECT_03_DAY_02.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 2, True)
                If lblSUBMENU_05_02_SECT_03_DAY_03.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 3, True)
                If lblSUBMENU_05_02_SECT_03_DAY_04.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 4, True)
                If lblSUBMENU_05_02_SECT_03_DAY_05.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 5, True)
                If lblSUBMENU_05_02_SECT_03_DAY_06.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 6, True)
                If lblSUBMENU_05_02_SECT_03_DAY_07.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 7, True)
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_02_SECT_03(tmpVA, 8, True)
            End If
        ElseIf panelSUBMENU_05_03.Visible = True Then
            ' Channel path, mirroring the user path above but with the channel read and the
            ' channel page.
            If CInt(lblSUBMENU_05_COMANDI_01.Tag) = 115 Then
                'CANALE (MODIFICA)
                MESSAGE_Testo = INTERFACE_CaricaStringa(163)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO : vbMessage.ShowDialog() : If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub
                timerCICLO.Enabled = False : panelSUBMENU_05.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                panelSUBMENU_00.BringToFront()
                panelSUBMENU_00.Visible = True
                RCQ500W00_SendCommand(95, 168, 0, 100)
                RCQ500W00_Prog_CANALE_READ(True)
                RCQ500W00_SendCommand(95, 169, 0, 100)
                panelSUBMENU_00.Visible = False
                panelSUBMENU_00.SendToBack()
                INTERFACE_Inizializza_SUBMENU_05_03()
                progressPRINCIPALE.Hide()
                Me.Cursor = Cursors.Default
                panelSUBMENU_05.Enabled = True
                timerCICLO.Enabled = True
            Else
                'CANALE (CANCELLA)
                MESSAGE_Testo = INTERFACE_CaricaStringa(164)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133) : MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0) : MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO : vbMessage.ShowDialog() : If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub
                For Each sel As Integer In listSUBMENU_05_03_SECT_01.SelectedIndices
                    ' Each selected channel has 366 rows × 8 = 2928 ASTRO bytes set to 255, plus 8
                    ' × 32 = 256 CANALE bytes below, 3184 bytes per channel in all.
                    For iCNT0 As Integer = 0 To 365
                        For iCNT1 As Integer = 0 To 7
                            RCQ500W00_Utenti_ASTRO(sel)(iCNT0)(iCNT1) = 255
                        Next
                    Next
                    For iCNT0 As Integer = 0 To 7
                        For iCNT1 As Integer = 0 To 31
                            RCQ500W00_Utenti_CANALE(sel)(iCNT0)(iCNT1) = 255
                        Next
                    Next
                Next
                ' Redraws only the first selected channel, with the same need for at least one
                ' selection.
                tmpVY = listSUBMENU_05_03_SECT_01.SelectedIndices(0)
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(tmpVY)
                ' The same White-tab rule as for users picks which of the eight day views are
                ' redrawn.
                If lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 1, True)
                If lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 2, True)
                If lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 3, True)
                If lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 4, True)
                If lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 5, True)
                If lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 6, True)
                If lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 7, True)
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(tmpVY, 8, True)
            End If
        End If
    End Sub
#End Region

End Class
