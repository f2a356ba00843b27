' Drives two screens of the main form: the 03_01 sections, with an in-place cell editor, a
' date-and-time string per list row built from the loaded events, and numeric inputs kept in range
' by key and change handlers; and the events page SUBMENU_04. On that page
' INTERFACE_Inizializza_SUBMENU_04 allocates RCQ500W00_Eventi_FLASH and its filtered copy
' tmpRCQ500W00_Eventi_FLASH. The LOAD command fills the first from the device,
' INTERFACE_Caricamento_SUBMENU_04_01_SECT_03 copies the events that pass the filter into the
' second, and one RetrieveVirtualItem handler formats the rows of both virtual lists. Sections 1
' and 4 share ATS_Eventi_TOTALI: the counters are read first, and the newest event is then fetched
' by that total. The section 3 handlers share flag 5 of ctrlSYSTEM, which is raised while code
' changes the fields so that their own change events return at once.
Imports System.IO

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the edit box over a cell of listSUBMENU_03_01_SECT_02, but only when X_Coord falls
    ''' inside the eighth column. The cell comes from listSUBMENU_03_01_SECT_02_Info, which must
    ''' already hold the clicked subitem; its bounds and text are copied into the box.
    ''' </summary>
    Public Sub INTERFACE_ModificaDescrizione_DKS(ByVal Utente As Integer, ByVal X_Coord As Integer)

        Dim posizioneX1 As Integer
        Dim posizioneX2 As Integer

        ' The range is the summed width of columns 1 to 7, plus 1 on the left and minus 1 on the
        ' right of column 8, so a click on either border line opens nothing. X_Coord is measured
        ' from the list's left edge. With columns 1 to 7 summing to 400 and column 8 at 120, X
        ' from 401 to 519 qualifies.
        posizioneX1 = listSUBMENU_03_01_SECT_02_COL1.Width + listSUBMENU_03_01_SECT_02_COL2.Width + listSUBMENU_03_01_SECT_02_COL3.Width + listSUBMENU_03_01_SECT_02_COL4.Width + listSUBMENU_03_01_SECT_02_COL5.Width + listSUBMENU_03_01_SECT_02_COL6.Width + listSUBMENU_03_01_SECT_02_COL7.Width + 1
        posizioneX2 = listSUBMENU_03_01_SECT_02_COL1.Width + listSUBMENU_03_01_SECT_02_COL2.Width + listSUBMENU_03_01_SECT_02_COL3.Width + listSUBMENU_03_01_SECT_02_COL4.Width + listSUBMENU_03_01_SECT_02_COL5.Width + listSUBMENU_03_01_SECT_02_COL6.Width + listSUBMENU_03_01_SECT_02_COL7.Width + listSUBMENU_03_01_SECT_02_COL8.Width - 1

        If X_Coord >= posizioneX1 And X_Coord <= posizioneX2 Then
            listSUBMENU_03_01_SECT_02_TextEdit.BorderStyle = BorderStyle.FixedSingle
            listSUBMENU_03_01_SECT_02_TextEdit.Font = New Font("Calibri", 9, FontStyle.Bold)
            listSUBMENU_03_01_SECT_02_TextEdit.ForeColor = Color.FromArgb(238, 118, 22)
            listSUBMENU_03_01_SECT_02_TextEdit.MaxLength = 16
            ' The subitem rectangle is in the list's client coordinates. Passing it through screen
            ' coordinates re-expresses it relative to grbSUBMENU_03_01_SECT_02, so the box lands
            ' exactly over the cell.
            listSUBMENU_03_01_SECT_02_TextEdit.Bounds = grbSUBMENU_03_01_SECT_02.RectangleToClient(listSUBMENU_03_01_SECT_02.RectangleToScreen(listSUBMENU_03_01_SECT_02_Info.SubItem.Bounds))
            listSUBMENU_03_01_SECT_02_TextEdit.Text = listSUBMENU_03_01_SECT_02_Info.SubItem.Text
            ' The box is shown before it takes focus, and selecting all lets the first keystroke
            ' replace the old text.
            listSUBMENU_03_01_SECT_02_TextEdit.Show()
            listSUBMENU_03_01_SECT_02_TextEdit.Focus()
            listSUBMENU_03_01_SECT_02_TextEdit.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Fills RCQ500W00_Utenti_DKS_EVENTI, for each of rows 0 to 999 of listSUBMENU_03_01_SECT_02,
    ''' with the date and time of the latest loaded event whose code equals the row's subitem 2,
    ''' then repaints the list. The list must hold at least 1000 items, since the rows are read by
    ''' index. The scan costs up to 1000 times RCQ500W00_Eventi_FLASH_NUM comparisons.
    ''' </summary>
    Public Sub INTERFACE_CaricaUltimoEvento_SUBMENU_03_01_SECT_02()

        Dim Utente As Integer
        Dim Numero_Evento As UInt32
        Dim Index As Integer
        Dim TestoStringa As String

        ' With no event loaded, the strings keep whatever they held before and only the repaint
        ' happens.
        If RCQ500W00_Eventi_FLASH_NUM = 0 Then
            listSUBMENU_03_01_SECT_02.Refresh()
            Exit Sub
        End If

        'inizializza i record degli utenti SYS
        For Utente = 0 To 999
            ' Each row starts as "-" padded with spaces to 16 bytes, and keeps it when no event
            ' matches.
            RCQ500W00_Utenti_DKS_EVENTI(Utente) = System.Text.ASCIIEncoding.ASCII.GetBytes("-".PadRight(16, Convert.ToChar(" ")))
            ' Walks down from the highest index and stops at the first match, so the latest event
            ' stored wins.
            For Index = RCQ500W00_Eventi_FLASH_NUM - 1 To 0 Step -1
                Numero_Evento = 0
                ' Bytes 1 to 4 form the event code, least significant byte first. Bytes 39 30 00
                ' 00 hex give 3039 hex, which is 12345, and the match is made against that decimal
                ' text.
                Numero_Evento = Numero_Evento Or RCQ500W00_Eventi_FLASH(Index)(1)
                Numero_Evento = Numero_Evento Or (CUInt(RCQ500W00_Eventi_FLASH(Index)(2)) << 8)
                Numero_Evento = Numero_Evento Or (CUInt(RCQ500W00_Eventi_FLASH(Index)(3)) << 16)
                Numero_Evento = Numero_Evento Or (CUInt(RCQ500W00_Eventi_FLASH(Index)(4)) << 24)
                If listSUBMENU_03_01_SECT_02.Items(Utente).SubItems(2).Text = Numero_Evento.ToString Then
                    TestoStringa = ""
                    ' Bytes 10 to 15 are BCD, so Hex prints their digits directly: a byte 25 hex
                    ' shows as "25", not 37. The result reads dd/MM/20yy - hh:mm:ss.
                    TestoStringa = TestoStringa & Hex(RCQ500W00_Eventi_FLASH(Index)(10)).PadLeft(2, "0") & "/"
                    TestoStringa = TestoStringa & Hex(RCQ500W00_Eventi_FLASH(Index)(11)).PadLeft(2, "0") & "/"
                    TestoStringa = TestoStringa & "20" & Hex(RCQ500W00_Eventi_FLASH(Index)(12)).PadLeft(2, "0") & " - "
                    TestoStringa = TestoStringa & Hex(RCQ500W00_Eventi_FLASH(Index)(13)).PadLeft(2, "0") & ":"
                    TestoStringa = TestoStringa & Hex(RCQ500W00_Eventi_FLASH(Index)(14)).PadLeft(2, "0") & ":"
                    TestoStringa = TestoStringa & Hex(RCQ500W00_Eventi_FLASH(Index)(15)).PadLeft(2, "0")
                    RCQ500W00_Utenti_DKS_EVENTI(Utente) = System.Text.ASCIIEncoding.ASCII.GetBytes(TestoStringa.PadRight(16, Convert.ToChar(" ")))
                    Exit For
                End If
            Next Index
        Next

        listSUBMENU_03_01_SECT_02.Refresh()

    End Sub

    ''' <summary>
    ''' Clears every field of section 3 with flag 5 raised, so the change handlers below, which
    ''' return at once while it is set, ignore the clearing. The flag is dropped before layout
    ''' resumes.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_03_01_SECT_03()

        grbSUBMENU_03_01_SECT_03.SuspendLayout()

        ctrlSYSTEM.Set(5, True)

        varSUBMENU_03_01_SECT_03_01.SelectedIndex = -1
        varSUBMENU_03_01_SECT_03_02.Text = ""
        varSUBMENU_03_01_SECT_03_03.Text = ""
        varSUBMENU_03_01_SECT_03_04.Text = ""
        ' False converts to CheckState.Unchecked.
        varSUBMENU_03_01_SECT_03_05.CheckState = False
        varSUBMENU_03_01_SECT_03_06.CheckState = False
        varSUBMENU_03_01_SECT_03_07.CheckState = False
        varSUBMENU_03_01_SECT_03_08.CheckState = False

        ctrlSYSTEM.Set(5, False)

        grbSUBMENU_03_01_SECT_03.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Each label takes its text from INTERFACE_CaricaStringa and keeps the string number in Tag,
    ''' as the other labels here do.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_03_01_SECT_03()

        lblSUBMENU_03_01_SECT_03_01.Text = INTERFACE_CaricaStringa(207)
        lblSUBMENU_03_01_SECT_03_01.Tag = 207
        lblSUBMENU_03_01_SECT_03_02.Text = INTERFACE_CaricaStringa(208)
        lblSUBMENU_03_01_SECT_03_02.Tag = 208
        lblSUBMENU_03_01_SECT_03_03.Text = INTERFACE_CaricaStringa(209)
        lblSUBMENU_03_01_SECT_03_03.Tag = 209
        lblSUBMENU_03_01_SECT_03_04.Text = INTERFACE_CaricaStringa(211)
        lblSUBMENU_03_01_SECT_03_04.Tag = 211

    End Sub

    ''' <summary>
    ''' Turns the eight input fields of section 3 on or off together and leaves the labels as they
    ''' are.
    ''' </summary>
    Public Sub INTERFACE_Abilitazione_SUBMENU_03_01_SECT_03(ByVal Abilitato As Boolean)

        varSUBMENU_03_01_SECT_03_01.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_02.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_03.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_04.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_05.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_06.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_07.Enabled = Abilitato
        varSUBMENU_03_01_SECT_03_08.Enabled = Abilitato

    End Sub

    ''' <summary>
    ''' Lets only digits and Backspace (character code 8) through. Any other key is dropped by
    ''' clearing KeyChar and marking it handled. Text that arrives without a key press, such as a
    ''' paste, is not filtered here; the TextChanged handlers parse it with Val, which reads only
    ''' the leading digits.
    ''' </summary>
    Private Sub varSUBMENU_03_01_SECT_03_xx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles varSUBMENU_03_01_SECT_03_02.KeyPress, varSUBMENU_03_01_SECT_03_03.KeyPress

        If InStr("1234567890", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Nothing
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Choosing a kind resets the code field and the four check boxes, and sets how many digits the
    ''' code may have: 6 for index 0 and 10 for index 1, which fits any 32-bit value. The flag keeps
    ''' those resets from firing the other handlers. Any other index changes nothing.
    ''' </summary>
    Private Sub varSUBMENU_03_01_SECT_03_01_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles varSUBMENU_03_01_SECT_03_01.SelectedIndexChanged

        If ctrlSYSTEM.Get(5) Then Exit Sub

        If varSUBMENU_03_01_SECT_03_01.SelectedIndex = 0 Then
            ctrlSYSTEM.Set(5, True)
            varSUBMENU_03_01_SECT_03_02.Text = ""
            varSUBMENU_03_01_SECT_03_02.MaxLength = 6
            varSUBMENU_03_01_SECT_03_05.CheckState = False
            varSUBMENU_03_01_SECT_03_06.CheckState = False
            varSUBMENU_03_01_SECT_03_07.CheckState = False
            varSUBMENU_03_01_SECT_03_08.CheckState = False
            ctrlSYSTEM.Set(5, False)
        ElseIf varSUBMENU_03_01_SECT_03_01.SelectedIndex = 1 Then
            ctrlSYSTEM.Set(5, True)
            varSUBMENU_03_01_SECT_03_02.Text = ""
            varSUBMENU_03_01_SECT_03_02.MaxLength = 10
            varSUBMENU_03_01_SECT_03_05.CheckState = False
            varSUBMENU_03_01_SECT_03_06.CheckState = False
            varSUBMENU_03_01_SECT_03_07.CheckState = False
            varSUBMENU_03_01_SECT_03_08.CheckState = False
            ctrlSYSTEM.Set(5, False)
        End If

    End Sub

    ''' <summary>
    ''' Acts only for kind 1 and non-empty text. A value of 0 is selected whole so that the next
    ''' digit replaces it, and anything above 4294967294 is cut back to that number, so typing
    ''' 4294967299 leaves 4294967294 selected. Setting Text under the flag keeps this handler from
    ''' running again on its own change.
    ''' </summary>
    Private Sub varSUBMENU_03_01_SECT_03_02_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles varSUBMENU_03_01_SECT_03_02.TextChanged

        If ctrlSYSTEM.Get(5) Then Exit Sub
        If varSUBMENU_03_01_SECT_03_01.SelectedIndex <> 1 Then Exit Sub
        If varSUBMENU_03_01_SECT_03_02.Text = "" Then Exit Sub

        ctrlSYSTEM.Set(5, True)

        If Val(varSUBMENU_03_01_SECT_03_02.Text) = 0 Then
            varSUBMENU_03_01_SECT_03_02.SelectAll()
        ElseIf Val(varSUBMENU_03_01_SECT_03_02.Text) > 4294967294L Then
            varSUBMENU_03_01_SECT_03_02.Text = "4294967294"
            varSUBMENU_03_01_SECT_03_02.SelectAll()
        End If

        ctrlSYSTEM.Set(5, False)

    End Sub

    ''' <summary>
    ''' Caps the number at 1000: typing 1500 turns the field into 1000 with the text selected.
    ''' Values up to 1000 are left alone.
    ''' </summary>
    Private Sub varSUBMENU_03_01_SECT_03_03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles varSUBMENU_03_01_SECT_03_03.TextChanged

        If ctrlSYSTEM.Get(5) Then Exit Sub
        If varSUBMENU_03_01_SECT_03_03.Text = "" Then Exit Sub

        ctrlSYSTEM.Set(5, True)
        Dim Numero_Utente As Integer = Val(varSUBMENU_03_01_SECT_03_03.Text)

        If Numero_Utente > 1000 Then
            Numero_Utente = 1000
            varSUBMENU_03_01_SECT_03_03.Text = Numero_Utente.ToString
            varSUBMENU_03_01_SECT_03_03.SelectAll()
        End If
        ctrlSYSTEM.Set(5, False)

    End Sub

    ''' <summary>
    ''' For kind 1 the four boxes act like radio buttons. The box whose Tag equals its group index
    ''' is checked and the rest are unchecked, even if the click had just unticked it. For that to
    ''' be the clicked box, each Tag must convert with CInt to its position in varCheck, _05 at 0
    ''' through _08 at 3. For any other kind the boxes are independent.
    ''' </summary>
    Private Sub varSUBMENU_03_01_SECT_03_xx_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles varSUBMENU_03_01_SECT_03_08.CheckStateChanged, varSUBMENU_03_01_SECT_03_07.CheckStateChanged, varSUBMENU_03_01_SECT_03_06.CheckStateChanged, varSUBMENU_03_01_SECT_03_05.CheckStateChanged

        If ctrlSYSTEM.Get(5) Then Exit Sub

        Dim chkTemp As CheckBox = sender
        Dim varCheck(3) As CheckBox

        varCheck(0) = varSUBMENU_03_01_SECT_03_05
        varCheck(1) = varSUBMENU_03_01_SECT_03_06
        varCheck(2) = varSUBMENU_03_01_SECT_03_07
        varCheck(3) = varSUBMENU_03_01_SECT_03_08

        If varSUBMENU_03_01_SECT_03_01.SelectedIndex <> -1 Then
            If varSUBMENU_03_01_SECT_03_01.SelectedIndex = 1 Then
                ctrlSYSTEM.Set(5, True)
                For Gruppo As Integer = 0 To 3
                    If Not (Gruppo = CInt(chkTemp.Tag)) Then
                        varCheck(Gruppo).CheckState = CheckState.Unchecked
                    Else
                        varCheck(Gruppo).CheckState = CheckState.Checked
                    End If
                Next
                ctrlSYSTEM.Set(5, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets up the events page. Each of the 86016 slots of RCQ500W00_Eventi_FLASH and
    ''' tmpRCQ500W00_Eventi_FLASH becomes a zeroed 16-byte record and both counts go to 0, so the
    ''' outer arrays must already have at least 86016 elements. Page 04_01 is then built and shown.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_04()

        panelSUBMENU_04.SuspendLayout()

        lblSUBMENU_04.Text = INTERFACE_CaricaStringa(18)
        lblSUBMENU_04.Tag = 18

        lblSUBMENU_04_MENU_01.Text = INTERFACE_CaricaStringa(181)
        lblSUBMENU_04_MENU_01.Tag = 181
        lblSUBMENU_04_MENU_01.BackColor = Color.Transparent
        lblSUBMENU_04_MENU_01.ForeColor = Color.DimGray

        lblSUBMENU_04_MENU_02.Text = INTERFACE_CaricaStringa(23)
        lblSUBMENU_04_MENU_02.Tag = 23
        lblSUBMENU_04_MENU_02.BackColor = Color.Transparent
        lblSUBMENU_04_MENU_02.ForeColor = Color.DimGray

        lblSUBMENU_04_COMANDI_01.Text = INTERFACE_CaricaStringa(195)   'Aggiorna Eventi
        lblSUBMENU_04_COMANDI_01.Tag = 195

        lblSUBMENU_04_COMANDI_02.Text = INTERFACE_CaricaStringa(117)
        lblSUBMENU_04_COMANDI_02.Tag = 117

        'inizializza lista degli eventi
        For Index As Integer = 0 To 86015
            ReDim RCQ500W00_Eventi_FLASH(Index)(15)
            Array.Clear(RCQ500W00_Eventi_FLASH(Index), 0, 16)
            RCQ500W00_Eventi_FLASH_NUM = 0
            ReDim tmpRCQ500W00_Eventi_FLASH(Index)(15)
            Array.Clear(tmpRCQ500W00_Eventi_FLASH(Index), 0, 16)
            tmpRCQ500W00_Eventi_FLASH_NUM = 0
        Next

        'avvia gestione lista eventi
        INTERFACE_Inizializza_SUBMENU_04_01()

        ' Both pages sit at the point (520, 90), so they overlay each other and visibility alone
        ' decides which one is seen.
        panelSUBMENU_04_01.BorderStyle = BorderStyle.None
        panelSUBMENU_04_01.Location = New Point(520, 90)
        panelSUBMENU_04_01.Visible = True

        panelSUBMENU_04_02.BorderStyle = BorderStyle.None
        panelSUBMENU_04_02.Location = New Point(520, 90)
        panelSUBMENU_04_02.Visible = False

        panelSUBMENU_04.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Leaves the events page for the main menu. Hiding the tabs fires their VisibleChanged
    ''' handlers, which return an active tab label to the inactive colours.
    ''' </summary>
    Private Sub pictSUBMENU_04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictSUBMENU_04.Click

        panelSUBMENU_04_01.Visible = False
        panelSUBMENU_04_02.Visible = False
        panelSUBMENU_04.Visible = False
        panelMENU.Visible = True

    End Sub

    ''' <summary>
    ''' A Transparent background marks the inactive tab, so a click on the tab already shown does
    ''' nothing. Otherwise the page is rebuilt before it is shown: the counters and the newest event
    ''' are read again, the filters are cleared and the list is rebuilt.
    ''' </summary>
    Private Sub lblSUBMENU_04_MENU_01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_MENU_01.Click

        If lblSUBMENU_04_MENU_01.BackColor = Color.Transparent Then
            INTERFACE_Inizializza_SUBMENU_04_01()
            panelSUBMENU_04_02.Visible = False
            panelSUBMENU_04_01.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Same rule for the second tab, which INTERFACE_Inizializza_SUBMENU_04_02 prepares before it
    ''' is shown.
    ''' </summary>
    Private Sub lblSUBMENU_04_MENU_02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_MENU_02.Click

        If lblSUBMENU_04_MENU_02.BackColor = Color.Transparent Then
            INTERFACE_Inizializza_SUBMENU_04_02()
            panelSUBMENU_04_01.Visible = False
            panelSUBMENU_04_02.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' LOAD command. On the events tab it reads every event from the device into
    ''' RCQ500W00_Eventi_FLASH while timerCICLO is stopped and the page is disabled, so no tick or
    ''' click runs during the read. Command 5F/A8 is sent before the read and 5F/A9 after it, with
    ''' the wait panel shown in between. On the second tab the command does nothing.
    ''' </summary>
    Private Sub lblSUBMENU_04_COMANDI_01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_COMANDI_01.Click

        If panelSUBMENU_04_01.Visible Then
            timerCICLO.Enabled = False
            panelSUBMENU_04.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            panelSUBMENU_00.BringToFront()
            panelSUBMENU_00.Visible = True
            ' Refresh paints the wait panel now, before the blocking read holds up the form.
            panelSUBMENU_00.Refresh()
            RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
            RCQ500W00_Eventi_FULL_READ(True)
            RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
            panelSUBMENU_00.Visible = False
            panelSUBMENU_00.SendToBack()
            ' The criteria are cleared first, so the rebuild that follows lists every loaded
            ' event.
            INTERFACE_Inizializza_SUBMENU_04_01_SECT_02()
            INTERFACE_Caricamento_SUBMENU_04_01_SECT_03()
            progressPRINCIPALE.Hide()
            Me.Cursor = Cursors.Default
            panelSUBMENU_04.Enabled = True
            timerCICLO.Enabled = True
        ElseIf panelSUBMENU_04_02.Visible Then

        End If


    End Sub

    ''' <summary>
    ''' EXPORT command on the events tab. It needs loaded events and a non-empty list, and when the
    ''' list shows fewer rows than were loaded, a NO to the question stops it. Once a CSV file is
    ''' chosen, an existing file brings a second question whose NO only sets PC_Esporta_Mode back to
    ''' False; the export runs either way. It is bracketed by the same 5F/A8 and 5F/A9 commands as
    ''' LOAD, and its result is shown after the page and the timer are back.
    ''' </summary>
    Private Sub lblSUBMENU_04_COMANDI_02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_COMANDI_02.Click
        Dim Risposta As Integer

        If panelSUBMENU_04_01.Visible Then

            If RCQ500W00_Eventi_FLASH_NUM = 0 Then Exit Sub
            If listSUBMENU_04_01_SECT_03.VirtualListSize = 0 Then Exit Sub
            If Not RCQ500W00_Eventi_FLASH_NUM = listSUBMENU_04_01_SECT_03.VirtualListSize Then
                MESSAGE_Testo = INTERFACE_CaricaStringa(245)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                vbMessage.ShowDialog()
                If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub
            End If

            If RCQ500W00_ESPORTA_SelezionaFile_CSV() Then
                PC_Esporta_Mode = True
                If File.Exists(FileToDownload) Then
                    MESSAGE_Testo = INTERFACE_CaricaStringa(250)
                    MESSAGE_Comando_01 = INTERFACE_CaricaStringa(251)
                    MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                    MESSAGE_Comando_03 = INTERFACE_CaricaStringa(252)
                    MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                    vbMessage.ShowDialog()
                    If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then PC_Esporta_Mode = False
                End If
                timerCICLO.Enabled = False
                panelSUBMENU_04.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                panelSUBMENU_EXP.BringToFront()
                panelSUBMENU_EXP.Visible = True
                RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
                Risposta = RCQ500W00_ESPORTA_ListaEVENTI(True)
                RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)
                panelSUBMENU_EXP.Visible = False
                panelSUBMENU_EXP.SendToBack()
                progressPRINCIPALE.Hide()
                Me.Cursor = Cursors.Default
                panelSUBMENU_04.Enabled = True
                timerCICLO.Enabled = True

                RCQ500W00_ESPORTA_VisializzaEsito(Risposta)
            End If

        ElseIf panelSUBMENU_04_02.Visible Then

        End If

    End Sub

    ''' <summary>
    ''' Hover turns a command label DimGray and MouseLeave restores DarkGray. The sender is cast to
    ''' Label, so only labels may be wired to these handlers.
    ''' </summary>
    Private Sub lblSUBMENU_04_COMANDI_xx_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_COMANDI_02.MouseEnter, lblSUBMENU_04_COMANDI_01.MouseEnter
        Dim Label As Label

        Label = sender
        Label.ForeColor = Color.DimGray

    End Sub

    Private Sub lblSUBMENU_04_COMANDI_xx_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_COMANDI_02.MouseLeave, lblSUBMENU_04_COMANDI_01.MouseLeave
        Dim label As Label

        label = sender
        label.ForeColor = Color.DarkGray

    End Sub

    ''' <summary>
    ''' Lays out the events tab and builds its four sections, each by its Inizializza routine and
    ''' then its Caricamento routine. The order matters. The section 3 rebuild reads the filter
    ''' controls that section 2 has just cleared, and section 4 fetches the newest event by the
    ''' ATS_Eventi_TOTALI that section 1 has just read.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_04_01()


        panelSUBMENU_04_01.SuspendLayout()

        lblSUBMENU_04_COMANDI_01.Visible = True
        lblSUBMENU_04_COMANDI_02.Visible = True
        splitSUBMENU_04_01_01.SplitterDistance = 135
        splitSUBMENU_04_01_02.SplitterDistance = 260
        splitSUBMENU_04_01_02.SplitterWidth = 20
        splitSUBMENU_04_01_02.IsSplitterFixed = True
        splitSUBMENU_04_01_03.SplitterDistance = 295
        splitSUBMENU_04_01_03.SplitterWidth = 20
        splitSUBMENU_04_01_03.IsSplitterFixed = True

        grbSUBMENU_04_01_SECT_01.Text = INTERFACE_CaricaStringa(189)
        grbSUBMENU_04_01_SECT_01.Tag = 189
        INTERFACE_Inizializza_SUBMENU_04_01_SECT_01()
        INTERFACE_Caricamento_SUBMENU_04_01_SECT_01()

        grbSUBMENU_04_01_SECT_02.Text = INTERFACE_CaricaStringa(190)
        grbSUBMENU_04_01_SECT_02.Tag = 190
        INTERFACE_Inizializza_SUBMENU_04_01_SECT_02()
        INTERFACE_Caricamento_SUBMENU_04_01_SECT_02()

        grbSUBMENU_04_01_SECT_03.Text = INTERFACE_CaricaStringa(181)
        grbSUBMENU_04_01_SECT_03.Tag = 181
        INTERFACE_Inizializza_SUBMENU_04_01_SECT_03()
        INTERFACE_Caricamento_SUBMENU_04_01_SECT_03()

        grbSUBMENU_04_01_SECT_04.Text = INTERFACE_CaricaStringa(194)
        grbSUBMENU_04_01_SECT_04.Tag = 194
        INTERFACE_Inizializza_SUBMENU_04_01_SECT_04()
        INTERFACE_Caricamento_SUBMENU_04_01_SECT_04()

        panelSUBMENU_04_01.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Active means orange with white text and inactive means transparent with DimGray; the
    ''' Transparent test in lblSUBMENU_04_MENU_01_Click depends on this pairing.
    ''' </summary>
    Private Sub panelSUBMENU_04_01_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelSUBMENU_04_01.VisibleChanged

        If panelSUBMENU_04_01.Visible Then
            lblSUBMENU_04_MENU_01.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_04_MENU_01.ForeColor = Color.White
        Else
            lblSUBMENU_04_MENU_01.BackColor = Color.Transparent
            lblSUBMENU_04_MENU_01.ForeColor = Color.DimGray
        End If

    End Sub

    Private Sub panelSUBMENU_04_02_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelSUBMENU_04_02.VisibleChanged

        ' The same colours mark the active tab for lblSUBMENU_04_MENU_02_Click.
        If panelSUBMENU_04_02.Visible Then
            lblSUBMENU_04_MENU_02.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_04_MENU_02.ForeColor = Color.White
        Else
            lblSUBMENU_04_MENU_02.BackColor = Color.Transparent
            lblSUBMENU_04_MENU_02.ForeColor = Color.DimGray
        End If

    End Sub

    ''' <summary>
    ''' Sets the three captions and blanks the values, which
    ''' INTERFACE_Caricamento_SUBMENU_04_01_SECT_01 fills next.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_04_01_SECT_01()

        grbSUBMENU_04_01_SECT_01.SuspendLayout()

        lblSUBMENU_04_01_SECT_01_01.Text = INTERFACE_CaricaStringa(191)
        lblSUBMENU_04_01_SECT_01_01.Tag = 191
        lblSUBMENU_04_01_SECT_01_02.Text = INTERFACE_CaricaStringa(192)
        lblSUBMENU_04_01_SECT_01_02.Tag = 192
        lblSUBMENU_04_01_SECT_01_03.Text = INTERFACE_CaricaStringa(193)
        lblSUBMENU_04_01_SECT_01_03.Tag = 193
        lblSUBMENU_04_01_SECT_01_01_VAL.Text = ""
        lblSUBMENU_04_01_SECT_01_02_VAL.Text = ""
        lblSUBMENU_04_01_SECT_01_03_VAL.Text = ""

        grbSUBMENU_04_01_SECT_01.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Reads ATS_Eventi_TOTALI with command 0 and ATS_Eventi_PROGRESSIVO with command 58 hex. Each
    ''' value is 32 bits in bytes 14 to 17 of SERIALE_DATA_Buffer_RX, least significant byte first.
    ''' If command 0 fails, all three values show "-" and ATS_Eventi_TOTALI keeps its old value; if
    ''' only the second command fails, just the third label shows "-".
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_04_01_SECT_01()

        If Not RCQ500W00_SendCommand(0, 0, 0, 100) Then
            lblSUBMENU_04_01_SECT_01_01_VAL.Text = "-"
            lblSUBMENU_04_01_SECT_01_02_VAL.Text = "-"
            lblSUBMENU_04_01_SECT_01_03_VAL.Text = "-"
        Else
            ATS_Eventi_TOTALI = 0
            ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or SERIALE_DATA_Buffer_RX(14)
            ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or (CUInt(SERIALE_DATA_Buffer_RX(15)) << 8)
            ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or (CUInt(SERIALE_DATA_Buffer_RX(16)) << 16)
            ATS_Eventi_TOTALI = ATS_Eventi_TOTALI Or (CUInt(SERIALE_DATA_Buffer_RX(17)) << 24)
            ' Capped at the 86016 event slots, which also keeps the percentage within 100.
            If ATS_Eventi_TOTALI > 86016 Then ATS_Eventi_TOTALI = 86016
            lblSUBMENU_04_01_SECT_01_01_VAL.Text = ATS_Eventi_TOTALI.ToString
            ' CInt rounds to the nearest integer, with halves going to even: 43008 events give 50
            ' %, and 430 events give 0.4999, hence 0.
            lblSUBMENU_04_01_SECT_01_02_VAL.Text = CInt((ATS_Eventi_TOTALI * 100) / 86016).ToString & " %"
            ' A non-empty log never shows 0 %, so 430 events read as 1 %.
            If lblSUBMENU_04_01_SECT_01_02_VAL.Text = "0 %" And ATS_Eventi_TOTALI > 0 Then lblSUBMENU_04_01_SECT_01_02_VAL.Text = "1 %"
            If Not RCQ500W00_SendCommand(&H58, 0, 0, 100) Then
                lblSUBMENU_04_01_SECT_01_03_VAL.Text = "-"
            Else
                ATS_Eventi_PROGRESSIVO = 0
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or SERIALE_DATA_Buffer_RX(14)
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or (CUInt(SERIALE_DATA_Buffer_RX(15)) << 8)
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or (CUInt(SERIALE_DATA_Buffer_RX(16)) << 16)
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or (CUInt(SERIALE_DATA_Buffer_RX(17)) << 24)
                lblSUBMENU_04_01_SECT_01_03_VAL.Text = ATS_Eventi_PROGRESSIVO.ToString
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs with a reply already in SERIALE_DATA_Buffer_RX whose bytes 14 to 17 hold the total,
    ''' laid out as in command 0; nothing is sent to get it. The labels are refreshed and command 58
    ''' hex is sent only when the capped total differs from ATS_Eventi_TOTALI.
    ''' </summary>
    Public Sub INTERFACE_Aggiornamento_SUBMENU_04_01_SECT_01()
        Dim Eventi_Letti As UInt32

        Eventi_Letti = 0
        Eventi_Letti = Eventi_Letti Or SERIALE_DATA_Buffer_RX(14)
        Eventi_Letti = Eventi_Letti Or (CUInt(SERIALE_DATA_Buffer_RX(15)) << 8)
        Eventi_Letti = Eventi_Letti Or (CUInt(SERIALE_DATA_Buffer_RX(16)) << 16)
        Eventi_Letti = Eventi_Letti Or (CUInt(SERIALE_DATA_Buffer_RX(17)) << 24)

        If Eventi_Letti > 86016 Then Eventi_Letti = 86016

        If Not (Eventi_Letti = ATS_Eventi_TOTALI) Then
            ATS_Eventi_TOTALI = Eventi_Letti
            lblSUBMENU_04_01_SECT_01_01_VAL.Text = ATS_Eventi_TOTALI.ToString
            lblSUBMENU_04_01_SECT_01_02_VAL.Text = CInt((ATS_Eventi_TOTALI * 100) / 86016).ToString & " %"
            If lblSUBMENU_04_01_SECT_01_02_VAL.Text = "0 %" And Eventi_Letti > 0 Then lblSUBMENU_04_01_SECT_01_02_VAL.Text = "1 %"
            If Not RCQ500W00_SendCommand(&H58, 0, 0, 100) Then
                lblSUBMENU_04_01_SECT_01_03_VAL.Text = "-"
            Else
                ATS_Eventi_PROGRESSIVO = 0
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or SERIALE_DATA_Buffer_RX(14)
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or (CUInt(SERIALE_DATA_Buffer_RX(15)) << 8)
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or (CUInt(SERIALE_DATA_Buffer_RX(16)) << 16)
                ATS_Eventi_PROGRESSIVO = ATS_Eventi_PROGRESSIVO Or (CUInt(SERIALE_DATA_Buffer_RX(17)) << 24)
                lblSUBMENU_04_01_SECT_01_03_VAL.Text = ATS_Eventi_PROGRESSIVO.ToString
            End If
        End If

    End Sub

    Public Sub INTERFACE_Inizializza_SUBMENU_04_01_SECT_02()

        grbSUBMENU_04_01_SECT_02.SuspendLayout()

        ' Every criterion is cleared. The combo items stay: the LOAD command calls this routine
        ' without INTERFACE_Caricamento_SUBMENU_04_01_SECT_02.
        ' The day criterion is on only while the box of the date picker is ticked. Unticked, the
        ' picker shows no date.
        filterSUBMENU_04_01_SECT_02_01.ShowCheckBox = True
        filterSUBMENU_04_01_SECT_02_01.Format = DateTimePickerFormat.Custom
        filterSUBMENU_04_01_SECT_02_01.Checked = False
        filterSUBMENU_04_01_SECT_02_01.CustomFormat = " "
        ' -1 and empty text are what INTERFACE_Caricamento_SUBMENU_04_01_SECT_03 reads as no
        ' criterion for channel, code and type.
        filterSUBMENU_04_01_SECT_02_02.SelectedIndex = -1
        filterSUBMENU_04_01_SECT_02_03.Text = ""
        filterSUBMENU_04_01_SECT_02_04.SelectedIndex = -1

        grbSUBMENU_04_01_SECT_02.ResumeLayout()

    End Sub

    Public Sub INTERFACE_Caricamento_SUBMENU_04_01_SECT_02()

        lblSUBMENU_04_01_SECT_02_01.Text = INTERFACE_CaricaStringa(196)
        lblSUBMENU_04_01_SECT_02_01.Tag = 196
        lblSUBMENU_04_01_SECT_02_02.Text = INTERFACE_CaricaStringa(197)
        lblSUBMENU_04_01_SECT_02_02.Tag = 197
        lblSUBMENU_04_01_SECT_02_03.Text = INTERFACE_CaricaStringa(198)
        lblSUBMENU_04_01_SECT_02_03.Tag = 198
        lblSUBMENU_04_01_SECT_02_04.Text = INTERFACE_CaricaStringa(199)
        lblSUBMENU_04_01_SECT_02_04.Tag = 199

        lblSUBMENU_04_01_SECT_02_CMD_01.Text = INTERFACE_CaricaStringa(25)    'Applica filtro
        lblSUBMENU_04_01_SECT_02_CMD_01.Tag = 25
        lblSUBMENU_04_01_SECT_02_CMD_02.Text = INTERFACE_CaricaStringa(127)   'Azzera filtro
        lblSUBMENU_04_01_SECT_02_CMD_02.Tag = 127

        ' Channel item k stands for bit k of event byte 5, and the type items for the values of
        ' event byte 0. These texts are the same in every language.
        filterSUBMENU_04_01_SECT_02_02.DropDownStyle = ComboBoxStyle.DropDownList
        ' Clearing first keeps repeated calls from adding the entries twice.
        filterSUBMENU_04_01_SECT_02_02.Items.Clear()
        filterSUBMENU_04_01_SECT_02_02.Items.AddRange(New String() {"CH A", "CH B", "CH C", "CH D"})
        ' A code has at most 10 digits (32 bits).
        filterSUBMENU_04_01_SECT_02_03.MaxLength = 10
        ' DropDownList allows no typed text, so SelectedIndex is either -1 or an item. Type
        ' indexes 0 to 2 are the cases of the filter's Select Case, where S500 and DKS each accept
        ' both their ENA and DIS event types.
        filterSUBMENU_04_01_SECT_02_04.DropDownStyle = ComboBoxStyle.DropDownList
        filterSUBMENU_04_01_SECT_02_04.Items.Clear()
        filterSUBMENU_04_01_SECT_02_04.Items.AddRange(New String() {"S500", "DKS", "AUTO"})

    End Sub

    Private Sub filterSUBMENU_04_01_SECT_02_01_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles filterSUBMENU_04_01_SECT_02_01.ValueChanged, filterSUBMENU_04_01_SECT_02_01.MouseUp

        ' The date is shown only while the day criterion is ticked. Only
        ' lblSUBMENU_04_01_SECT_02_CMD_01 applies the filter. Under Mono a click on the box raises
        ' no ValueChanged, hence MouseUp as well.
        If filterSUBMENU_04_01_SECT_02_01.Checked Then
            filterSUBMENU_04_01_SECT_02_01.CustomFormat = "dd/MM/yyyy"
        Else
            filterSUBMENU_04_01_SECT_02_01.CustomFormat = " "
        End If

    End Sub

    ''' <summary>
    ''' Same digit and Backspace filter as the numeric fields of section 3.
    ''' </summary>
    Private Sub filterSUBMENU_04_01_SECT_02_03_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles filterSUBMENU_04_01_SECT_02_03.KeyPress

        If InStr("1234567890", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Nothing
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Apply only rebuilds the list from the current criteria; no device command is sent.
    ''' </summary>
    Private Sub lblSUBMENU_04_01_SECT_02_CMD_01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_01_SECT_02_CMD_01.Click

        INTERFACE_Caricamento_SUBMENU_04_01_SECT_03()

    End Sub

    ''' <summary>
    ''' Reset clears the criteria and rebuilds, so the list shows every loaded event again.
    ''' </summary>
    Private Sub lblSUBMENU_04_01_SECT_02_CMD_02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_01_SECT_02_CMD_02.Click

        INTERFACE_Inizializza_SUBMENU_04_01_SECT_02()
        INTERFACE_Caricamento_SUBMENU_04_01_SECT_03()

    End Sub

    ''' <summary>
    ''' Same hover colours as the command labels at the top of the page.
    ''' </summary>
    Private Sub lblSUBMENU_04_01_SECT_02_CMD_xx_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_01_SECT_02_CMD_01.MouseEnter, lblSUBMENU_04_01_SECT_02_CMD_02.MouseEnter
        Dim Label As Label

        Label = sender
        Label.ForeColor = Color.DimGray

    End Sub

    Private Sub lblSUBMENU_04_01_SECT_02_CMD_xx_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSUBMENU_04_01_SECT_02_CMD_01.MouseLeave, lblSUBMENU_04_01_SECT_02_CMD_02.MouseLeave
        Dim Label As Label

        Label = sender
        Label.ForeColor = Color.DarkGray

    End Sub

    ''' <summary>
    ''' The list must already have at least seven columns, since indexes 0 to 6 are set; their
    ''' widths sum to 530 pixels.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_04_01_SECT_03()

        grbSUBMENU_04_01_SECT_03.SuspendLayout()

        'colonne: numero, giorno, ora, canale, codice, tipo, esito
        listSUBMENU_04_01_SECT_03.Columns(0).Width = 55
        listSUBMENU_04_01_SECT_03.Columns(1).Width = 90
        listSUBMENU_04_01_SECT_03.Columns(2).Width = 70
        listSUBMENU_04_01_SECT_03.Columns(3).Width = 70
        listSUBMENU_04_01_SECT_03.Columns(4).Width = 100
        listSUBMENU_04_01_SECT_03.Columns(5).Width = 55
        listSUBMENU_04_01_SECT_03.Columns(6).Width = 90

        ' The rows come from listSUBMENU_04_01_SECT_0x_RetrieveVirtualItem. The list stays empty
        ' until INTERFACE_Caricamento_SUBMENU_04_01_SECT_03 sets its size.
        listSUBMENU_04_01_SECT_03.VirtualMode = True
        listSUBMENU_04_01_SECT_03.SelectedIndices.Clear()
        listSUBMENU_04_01_SECT_03.VirtualListSize = 0
        listSUBMENU_04_01_SECT_03.MultiSelect = False

        grbSUBMENU_04_01_SECT_03.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Copies the loaded events that meet every filter criterion, oldest first, into
    ''' tmpRCQ500W00_Eventi_FLASH and shows them. With no criterion all RCQ500W00_Eventi_FLASH_NUM
    ''' events are shown, which is how the export tells an unfiltered list.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_04_01_SECT_03()
        Dim Codice As UInt32
        ' Formatted once as two-digit day, month and year with the invariant culture, so the
        ' digits do not depend on system settings. The text is built even when the box is unticked
        ' but compared only when it is ticked.
        Dim Giorno As String = filterSUBMENU_04_01_SECT_02_01.Value.ToString("ddMMyy", Globalization.CultureInfo.InvariantCulture)

        tmpRCQ500W00_Eventi_FLASH_NUM = 0
        ' A failed criterion skips the event with Continue For, so the criteria combine with AND,
        ' and an empty criterion lets every event through.
        For Index As Integer = 0 To RCQ500W00_Eventi_FLASH_NUM - 1
            Dim Evento() As Byte = RCQ500W00_Eventi_FLASH(Index)
            ' Bytes 10 to 12 hold day, month and year as BCD, so their hex digits read as ddMMyy.
            If filterSUBMENU_04_01_SECT_02_01.Checked AndAlso Hex(Evento(10)).PadLeft(2, "0") & Hex(Evento(11)).PadLeft(2, "0") & Hex(Evento(12)).PadLeft(2, "0") <> Giorno Then Continue For
            ' Passes when the chosen bit of byte 5 is set, whatever the other bits are. Byte 5 =
            ' 05 hex (bits 0 and 2) passes for CH A and CH C but not for CH B.
            If filterSUBMENU_04_01_SECT_02_02.SelectedIndex <> -1 AndAlso (Evento(5) And (1 << filterSUBMENU_04_01_SECT_02_02.SelectedIndex)) = 0 Then Continue For
            ' The same little-endian code as in column 4: bytes 39 30 00 00 hex give 12345.
            Codice = Evento(1) Or (CUInt(Evento(2)) << 8) Or (CUInt(Evento(3)) << 16) Or (CUInt(Evento(4)) << 24)
            ' Val turns the typed code into a number. With up to 10 digits, anything above
            ' 4294967295 matches no event.
            If filterSUBMENU_04_01_SECT_02_03.Text <> "" AndAlso Val(filterSUBMENU_04_01_SECT_02_03.Text) <> Codice Then Continue For
            ' Index -1 matches no Case, so with no type chosen every type passes.
            Select Case filterSUBMENU_04_01_SECT_02_04.SelectedIndex
                Case 0 : If Evento(0) <> FLASH_EVENTO_TYPE_S500_ENA And Evento(0) <> FLASH_EVENTO_TYPE_S500_DIS Then Continue For
                Case 1 : If Evento(0) <> FLASH_EVENTO_TYPE_DKS_ENA And Evento(0) <> FLASH_EVENTO_TYPE_DKS_DIS Then Continue For
                Case 2 : If Evento(0) <> FLASH_EVENTO_TYPE_AUTO Then Continue For
            End Select
            ' The target slot must already be a 16-byte array, as INTERFACE_Inizializza_SUBMENU_04
            ' allocates. Matches are packed from index 0 in their original order.
            Array.Copy(Evento, tmpRCQ500W00_Eventi_FLASH(tmpRCQ500W00_Eventi_FLASH_NUM), 16)
            tmpRCQ500W00_Eventi_FLASH_NUM += 1
        Next

        listSUBMENU_04_01_SECT_03.SelectedIndices.Clear()
        ' The virtual size is the number of matches, so RetrieveVirtualItem is asked only for rows
        ' 0 to that count minus 1.
        listSUBMENU_04_01_SECT_03.VirtualListSize = tmpRCQ500W00_Eventi_FLASH_NUM
        ' With at least one match, the list scrolls back to the first row.
        If tmpRCQ500W00_Eventi_FLASH_NUM > 0 Then listSUBMENU_04_01_SECT_03.Items(0).EnsureVisible()
        listSUBMENU_04_01_SECT_03.Refresh()

    End Sub

    ''' <summary>
    ''' Builds the rows of both event lists. The event list reads the filtered copy
    ''' tmpRCQ500W00_Eventi_FLASH; the last-event list has one row, the slot read by
    ''' INTERFACE_Caricamento_SUBMENU_04_01_SECT_04. The export writes columns 0 to 5.
    ''' </summary>
    Private Sub listSUBMENU_04_01_SECT_0x_RetrieveVirtualItem(ByVal sender As Object, ByVal e As RetrieveVirtualItemEventArgs) Handles listSUBMENU_04_01_SECT_03.RetrieveVirtualItem, listSUBMENU_04_01_SECT_04.RetrieveVirtualItem
        Dim Evento() As Byte
        Dim Numero As Integer
        Dim Canale As String = ""
        Dim Tipo As String = "-"
        Dim Esito As String = "-"
        Dim item As New ListViewItem

        ' For the last-event list, the row number is the stored event number and the bytes come
        ' from slot number - 1 of the full array, not from the filtered copy. Its size is 1 only
        ' while that number is at least 1, so the index is never negative.
        If sender Is listSUBMENU_04_01_SECT_04 Then
            Numero = CInt(UltimoEvento_SUBMENU_04_01_SECT_04)
            Evento = RCQ500W00_Eventi_FLASH(Numero - 1)
        Else
            ' Here the number is the 1-based position in the filtered list, not the event's
            ' position among all loaded events.
            Numero = e.ItemIndex + 1
            Evento = tmpRCQ500W00_Eventi_FLASH(e.ItemIndex)
        End If

        '--> CANALE: bit k of byte 5 is channel k (CH A = bit 0).
        For Bit As Integer = 0 To 3
            ' Only bits 0 to 3 count. Byte 5 = 0B hex sets bits 0, 1 and 3, giving "CH ABD", and
            ' no set bit gives "-".
            If (Evento(5) And (1 << Bit)) <> 0 Then Canale &= "ABCD".Chars(Bit)
        Next
        If Canale = "" Then Canale = "-" Else Canale = "CH " & Canale

        '--> TIPO ed ESITO: byte 0.
        Select Case Evento(0)
            Case FLASH_EVENTO_TYPE_S500_ENA : Tipo = "S500" : Esito = INTERFACE_CaricaStringa(128)
            Case FLASH_EVENTO_TYPE_S500_DIS : Tipo = "S500" : Esito = INTERFACE_CaricaStringa(129)
            Case FLASH_EVENTO_TYPE_DKS_ENA : Tipo = "DKS" : Esito = INTERFACE_CaricaStringa(128)
            Case FLASH_EVENTO_TYPE_DKS_DIS : Tipo = "DKS" : Esito = INTERFACE_CaricaStringa(129)
            Case FLASH_EVENTO_TYPE_AUTO : Tipo = "AUTO"
        End Select

        item.Text = Numero.ToString
        ' Without this the list draws every subitem in the row's colours and ignores the
        ' per-column ForeColor set below.
        item.UseItemStyleForSubItems = False
        ' Day and time are BCD, printed with Hex as in the last-access column of the user lists.
        item.SubItems.Add(Hex(Evento(10)).PadLeft(2, "0") & "/" & Hex(Evento(11)).PadLeft(2, "0") & "/20" & Hex(Evento(12)).PadLeft(2, "0"))
        item.SubItems.Add(Hex(Evento(13)).PadLeft(2, "0") & ":" & Hex(Evento(14)).PadLeft(2, "0") & ":" & Hex(Evento(15)).PadLeft(2, "0"))
        item.SubItems.Add(Canale)
        item.SubItems.Add((Evento(1) Or (CUInt(Evento(2)) << 8) Or (CUInt(Evento(3)) << 16) Or (CUInt(Evento(4)) << 24)).ToString)
        item.SubItems.Add(Tipo)
        item.SubItems.Add(Esito)
        ' Set values are orange and "-" is DimGray, as in the user lists.
        For Each Colonna As Integer In New Integer() {3, 5, 6}
            If item.SubItems(Colonna).Text = "-" Then
                item.SubItems(Colonna).ForeColor = Color.DimGray
            Else
                item.SubItems(Colonna).ForeColor = Color.FromArgb(238, 118, 22)
            End If
        Next

        ' e.Item must be set on every call, since a virtual list has no stored items to fall back
        ' on.
        e.Item = item

    End Sub

    ' Number of the event shown in the last-event list (index + 1); 0 while none is shown.
    Private UltimoEvento_SUBMENU_04_01_SECT_04 As UInt32

    ''' <summary>
    ''' The one-row list stays empty until INTERFACE_Caricamento_SUBMENU_04_01_SECT_04 sets its
    ''' size.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_04_01_SECT_04()

        grbSUBMENU_04_01_SECT_04.SuspendLayout()

        ' Same columns as the event list, whose handler also builds this list's row.
        listSUBMENU_04_01_SECT_04.Columns(0).Width = 55
        listSUBMENU_04_01_SECT_04.Columns(1).Width = 90
        listSUBMENU_04_01_SECT_04.Columns(2).Width = 70
        listSUBMENU_04_01_SECT_04.Columns(3).Width = 70
        listSUBMENU_04_01_SECT_04.Columns(4).Width = 100
        listSUBMENU_04_01_SECT_04.Columns(5).Width = 55
        listSUBMENU_04_01_SECT_04.Columns(6).Width = 90

        listSUBMENU_04_01_SECT_04.VirtualMode = True
        listSUBMENU_04_01_SECT_04.VirtualListSize = 0

        grbSUBMENU_04_01_SECT_04.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Reads the newest event, number ATS_Eventi_TOTALI at index ATS_Eventi_TOTALI - 1, into its
    ''' slot of RCQ500W00_Eventi_FLASH and shows it. With no event, or if the read fails, the list
    ''' is empty and the number stays 0, so the next update tries again.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_04_01_SECT_04()

        listSUBMENU_04_01_SECT_04.VirtualListSize = 0
        UltimoEvento_SUBMENU_04_01_SECT_04 = 0
        If ATS_Eventi_TOTALI > 0 AndAlso RCQ500W00_Evento_FLASH_READ(CInt(ATS_Eventi_TOTALI) - 1, 1) Then
            UltimoEvento_SUBMENU_04_01_SECT_04 = ATS_Eventi_TOTALI
            listSUBMENU_04_01_SECT_04.VirtualListSize = 1
        End If
        ' Refresh makes the list rebuild its row through RetrieveVirtualItem from the newly read
        ' slot.
        listSUBMENU_04_01_SECT_04.Refresh()

    End Sub

    ''' <summary>
    ''' Runs on each PAIR tick right after INTERFACE_Aggiornamento_SUBMENU_04_01_SECT_01, which has
    ''' refreshed ATS_Eventi_TOTALI and may have replaced the reply buffer, so only the total is
    ''' used here. The panel is asked again only when the total has changed.
    ''' </summary>
    Public Sub INTERFACE_Aggiornamento_SUBMENU_04_01_SECT_04()

        ' Any change triggers a reload. That includes a total that has dropped to 0, which empties
        ' the list.
        If Not (ATS_Eventi_TOTALI = UltimoEvento_SUBMENU_04_01_SECT_04) Then
            INTERFACE_Caricamento_SUBMENU_04_01_SECT_04()
        End If

    End Sub

End Class
