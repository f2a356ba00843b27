' Handles the eighth-slot toggle and the combo refreshes of section _05_02_SECT_03, then builds
' and runs the _05_03 panel: a four-row virtual channel list, an edit group with two state/offset
' rows, and eight day labels. Picking channels in the list decodes today's two 32-bit records from
' RCQ500W00_Utenti_ASTRO into the edit group. It also reloads section 03 for each day label
' painted white. Changing a combo or numeric writes the value back into the same byte arrays, for
' every selected channel and all 366 day entries. Numbered flags in ctrlSYSTEM (6 and 5) are
' raised while code fills controls, so the matching change handlers skip their refresh or
' write-back until the flag is cleared.
Imports System.Management
Imports System.IO.Ports

Partial Public Class vbPrincipale
    Inherits Form

#Region "SUBMENU_05_02_SECT_03"

    ''' <summary>
    ''' The label's own text is both caption and state: "+" appends slot 8 after slot 7, and "-"
    ''' removes it again and hands the remove button back to slot 7.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_08_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_08.Click
        If lblSUBMENU_05_02_SECT_03_CMD_08.Text = "+" Then
            ' Slot 8 takes slot 7's scrollbar value plus one, so it can only be added while slot 7
            ' is below its maximum. At the maximum the click does nothing.
            If hsbSUBMENU_05_02_SECT_03_07.Value <> hsbSUBMENU_05_02_SECT_03_07.Maximum Then
                ' Flag 6 stays raised while the slot controls are filled, so the combo handlers
                ' below skip their refresh. A single refresh runs at the end instead.
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_08.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_08.Enabled = True
                ' With DAY_08 painted white the new slot starts at item 0. Otherwise it takes the
                ' other choice from slot 7: slot 7 at 0 gives 1, and anything else gives 0.
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_08.Enabled = True
                ' Example: slot 7 at 40 puts slot 8 at 41, so slots stay in ascending order.
                hsbSUBMENU_05_02_SECT_03_08.Value = hsbSUBMENU_05_02_SECT_03_07.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_08.Enabled = True
                ' Blanking slot 7's button leaves only the last active slot removable; the "-"
                ' branch restores it.
                lblSUBMENU_05_02_SECT_03_CMD_07.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_08.Text = "-"
                lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_08.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_08.ForeColor = Color.Silver
            ' Index -1 leaves slot 8 with no selection while it is disabled.
            cmbSUBMENU_05_02_SECT_03_08.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_08.Enabled = False
            hsbSUBMENU_05_02_SECT_03_08.Enabled = False
            hsbSUBMENU_05_02_SECT_03_08.Value = 0
            ' The reset value depends on DAY_08's colour: white gives "01 " plus string 151 with
            ' Tag 1, otherwise "00 : 00" with Tag 0. Tag carries the number that goes with the
            ' text.
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_08.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_08.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_08.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_08.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_08.Enabled = False
            ' Slot 7 is the last slot again, so it gets back its "-" button.
            lblSUBMENU_05_02_SECT_03_CMD_07.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_08.Text = "+"
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Each of the eight combo handlers refreshes the section only when flag 6 is down, so changes
    ''' made by code while the flag is raised cause no repeated refreshes.
    ''' </summary>
    Private Sub cmbSUBMENU_05_02_SECT_03_01_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_01.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_02_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_02.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_03_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_03.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_04_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_04.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_05_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_05.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_06_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_06.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_07_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_07.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_02_SECT_03_08_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_02_SECT_03_08.SelectedIndexChanged
        If ctrlSYSTEM.Get(6) = False Then
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub

#End Region

#Region "SUBMENU_05_03"

    ''' <summary>
    ''' Fills the _05_03 panel in order: command captions, splitter geometry, then sections 01, 02
    ''' and 03. Section 02 ends up disabled and blank, since no channel is selected yet.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_03()

        ' Layout is suspended for the whole batch and resumed once at the end, so each property
        ' change does not trigger its own relayout.
        panelSUBMENU_05_03.SuspendLayout()

        '***** SUBMENU_05_COMANDI *****

        lblSUBMENU_05_COMANDI_01.Text = (INTERFACE_CaricaStringa(115))
        ' Each Tag stores the same string index passed to INTERFACE_CaricaStringa, keeping the
        ' numeric key next to the loaded text.
        lblSUBMENU_05_COMANDI_01.Tag = 115
        lblSUBMENU_05_COMANDI_02.Text = (INTERFACE_CaricaStringa(127))
        lblSUBMENU_05_COMANDI_02.Tag = 127
        lblSUBMENU_05_COMANDI_03.Text = (INTERFACE_CaricaStringa(118))
        lblSUBMENU_05_COMANDI_03.Tag = 118
        lblSUBMENU_05_COMANDI_04.Text = (INTERFACE_CaricaStringa(116))
        lblSUBMENU_05_COMANDI_04.Tag = 116
        lblSUBMENU_05_COMANDI_05.Text = (INTERFACE_CaricaStringa(117))
        lblSUBMENU_05_COMANDI_05.Tag = 117

        lblSUBMENU_05_COMANDI_01.Visible = True
        lblSUBMENU_05_COMANDI_02.Visible = True
        lblSUBMENU_05_COMANDI_03.Visible = True
        lblSUBMENU_05_COMANDI_04.Visible = True
        lblSUBMENU_05_COMANDI_05.Visible = True

        '***** SUBMENU_05_03_01 *****

        splitSUBMENU_05_03_01.SplitterDistance = 165

        '***** SUBMENU_05_03_02 *****

        splitSUBMENU_05_03_02.SplitterDistance = 130
        ' A wide, fixed splitter stops the user from resizing the two halves.
        splitSUBMENU_05_03_02.SplitterWidth = 20
        splitSUBMENU_05_03_02.IsSplitterFixed = True

        '***** SUBMENU_05_03_SECT_01 *****

        grbSUBMENU_05_03_SECT_01.Text = (INTERFACE_CaricaStringa(169))
        grbSUBMENU_05_03_SECT_01.Tag = 169

        INTERFACE_Caricamento_SUBMENU_05_03_SECT_01()
        ' The list is configured after its load call and before section 02 is reset.
        INTERFACE_Inizializza_SUBMENU_05_03_SECT_01()

        '***** SUBMENU_05_03_SECT_02 *****

        grbSUBMENU_05_03_SECT_02.Text = (INTERFACE_CaricaStringa(170))
        grbSUBMENU_05_03_SECT_02.Tag = 170

        grbSUBMENU_05_03_SECT_02_ALBA.Text = (INTERFACE_CaricaStringa(171))
        grbSUBMENU_05_03_SECT_02_ALBA.Tag = 171

        grbSUBMENU_05_03_SECT_02_TRAM.Text = (INTERFACE_CaricaStringa(172))
        grbSUBMENU_05_03_SECT_02_TRAM.Tag = 172

        grbSUBMENU_05_03_SECT_02_LOCA.Text = (INTERFACE_CaricaStringa(173))
        grbSUBMENU_05_03_SECT_02_LOCA.Tag = 173

        ' Both combos get the same two entries (strings 174 and 175). Positions 0 and 1 stand for
        ' state codes 1 and 2 in the stored records.
        cmbSUBMENU_05_03_SECT_02_ALBA.Items.Clear()
        cmbSUBMENU_05_03_SECT_02_ALBA.Items.Add(INTERFACE_CaricaStringa(174))
        cmbSUBMENU_05_03_SECT_02_ALBA.Items.Add(INTERFACE_CaricaStringa(175))

        cmbSUBMENU_05_03_SECT_02_TRAM.Items.Clear()
        cmbSUBMENU_05_03_SECT_02_TRAM.Items.Add(INTERFACE_CaricaStringa(174))
        cmbSUBMENU_05_03_SECT_02_TRAM.Items.Add(INTERFACE_CaricaStringa(175))

        lblSUBMENU_05_03_SECT_02_LOCA_03.Text = (INTERFACE_CaricaStringa(176))
        lblSUBMENU_05_03_SECT_02_LOCA_03.Tag = 176

        lblSUBMENU_05_03_SECT_02_LOCA_04.Text = (INTERFACE_CaricaStringa(177))
        lblSUBMENU_05_03_SECT_02_LOCA_04.Tag = 177

        lblSUBMENU_05_03_SECT_02_LOCA_05.Text = (INTERFACE_CaricaStringa(178))
        lblSUBMENU_05_03_SECT_02_LOCA_05.Tag = 178

        ' Enable False with Full True disables and blanks every edit control until a channel is
        ' picked.
        INTERFACE_Inizializza_SUBMENU_05_03_SECT_02(False, True)

        '***** SUBMENU_05_03_SECT_03 *****

        grbSUBMENU_05_03_SECT_03.Text = (INTERFACE_CaricaStringa(110))
        grbSUBMENU_05_03_SECT_03.Tag = 110

        ' DAY_01 to DAY_08 correspond to the day numbers 1 to 8 that the list handlers pass to the
        ' section 03 loader.
        lblSUBMENU_05_03_SECT_03_DAY_01.Text = (INTERFACE_CaricaStringa(119))
        lblSUBMENU_05_03_SECT_03_DAY_01.Tag = 119
        lblSUBMENU_05_03_SECT_03_DAY_02.Text = (INTERFACE_CaricaStringa(120))
        lblSUBMENU_05_03_SECT_03_DAY_02.Tag = 120
        lblSUBMENU_05_03_SECT_03_DAY_03.Text = (INTERFACE_CaricaStringa(121))
        lblSUBMENU_05_03_SECT_03_DAY_03.Tag = 121
        lblSUBMENU_05_03_SECT_03_DAY_04.Text = (INTERFACE_CaricaStringa(122))
        lblSUBMENU_05_03_SECT_03_DAY_04.Tag = 122
        lblSUBMENU_05_03_SECT_03_DAY_05.Text = (INTERFACE_CaricaStringa(123))
        lblSUBMENU_05_03_SECT_03_DAY_05.Tag = 123
        lblSUBMENU_05_03_SECT_03_DAY_06.Text = (INTERFACE_CaricaStringa(124))
        lblSUBMENU_05_03_SECT_03_DAY_06.Tag = 124
        lblSUBMENU_05_03_SECT_03_DAY_07.Text = (INTERFACE_CaricaStringa(125))
        lblSUBMENU_05_03_SECT_03_DAY_07.Tag = 125
        lblSUBMENU_05_03_SECT_03_DAY_08.Text = (INTERFACE_CaricaStringa(126))
        lblSUBMENU_05_03_SECT_03_DAY_08.Tag = 126

        ' The day section is set up last, after its labels have their captions.
        INTERFACE_Inizializza_SUBMENU_05_03_SECT_03()

        panelSUBMENU_05_03.ResumeLayout()

        ' Focus goes to the first command label, so no editing control holds it when the panel
        ' opens.
        lblSUBMENU_05_COMANDI_01.Select()

    End Sub

    ''' <summary>
    ''' Marks menu entry 03 as active (orange background, white text) while the panel is shown, and
    ''' dims it when the panel is hidden.
    ''' </summary>
    Private Sub panelSUBMENU_05_03_VisibleChanged(sender As Object, e As EventArgs) Handles panelSUBMENU_05_03.VisibleChanged
        If panelSUBMENU_05_03.Visible Then
            lblSUBMENU_05_MENU_03.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_05_MENU_03.ForeColor = Color.White
        Else
            lblSUBMENU_05_MENU_03.BackColor = Color.Transparent
            lblSUBMENU_05_MENU_03.ForeColor = Color.DimGray
        End If
    End Sub

#Region "SUBMENU_05_03_SECT_01"

    ''' <summary>
    ''' Configures the channel list for virtual mode with exactly four rows and single selection,
    ''' scrolled to the top with nothing selected.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_03_SECT_01()

        grbSUBMENU_05_03_SECT_01.SuspendLayout()

        listSUBMENU_05_03_SECT_01.Columns(0).Width = 110

        listSUBMENU_05_03_SECT_01.VirtualMode = True
        ' In virtual mode the ListView keeps no items of its own. Rows 0 to 3 are requested from
        ' RetrieveVirtualItem on demand, so the size must match the cases that handler covers.
        listSUBMENU_05_03_SECT_01.VirtualListSize = 4

        listSUBMENU_05_03_SECT_01.SelectedIndices.Clear()

        ' Reading Items(0) in virtual mode also goes through RetrieveVirtualItem. EnsureVisible
        ' scrolls the first row into view.
        listSUBMENU_05_03_SECT_01.Items(0).EnsureVisible()

        ' With MultiSelect False, selection changes reach SelectedIndexChanged, and the range
        ' handler below does nothing.
        listSUBMENU_05_03_SECT_01.MultiSelect = False

        grbSUBMENU_05_03_SECT_01.ResumeLayout()

    End Sub

    Public Sub INTERFACE_Caricamento_SUBMENU_05_03_SECT_01()

    End Sub

    ''' <summary>
    ''' Supplies a fixed caption for each of the four rows. The row index is the channel index used
    ''' as the first dimension of RCQ500W00_Utenti_ASTRO.
    ''' </summary>
    Private Sub listSUBMENU_05_03_SECT_01_RetrieveVirtualItem(sender As Object, e As RetrieveVirtualItemEventArgs) Handles listSUBMENU_05_03_SECT_01.RetrieveVirtualItem

        If e.ItemIndex = 0 Then
            e.Item = New ListViewItem("CHA - TA - OUT1")
        ElseIf e.ItemIndex = 1 Then
            e.Item = New ListViewItem("CHB - TC - OUT2")
        ElseIf e.ItemIndex = 2 Then
            e.Item = New ListViewItem("CHC - TD - OUT3")
        ElseIf e.ItemIndex = 3 Then
            e.Item = New ListViewItem("CHD - TL - OUT4")
        End If

    End Sub

    ''' <summary>
    ''' Loads the edit group from the selected channel and reloads section 03 for each day label
    ''' painted white. Flag 5 stays raised throughout, so the combo and numeric handlers do not
    ''' write the loaded values back into the arrays.
    ''' </summary>
    Private Sub listSUBMENU_05_03_SECT_01_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listSUBMENU_05_03_SECT_01.SelectedIndexChanged

        ' Deselecting also raises this event with no selection; the controls then keep their last
        ' values.
        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count <> 0 Then

            ctrlSYSTEM.Set(5, True)

            ' Only the first selected index feeds the display.
            Dim IndexAntenna As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices(0)

            INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(IndexAntenna)
            ' Each DAY label is checked on its own, so any mix of the eight days can be reloaded,
            ' each with its number 1 to 8.
            If lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 1, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 2, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 3, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 4, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 5, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 6, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 7, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 8, listSUBMENU_05_03_SECT_01.MultiSelect)
            End If

            ctrlSYSTEM.Set(5, False)

        End If

    End Sub

    ''' <summary>
    ''' Range selections in a virtual list arrive through this event. It acts only when MultiSelect
    ''' is True, and it fills the controls from the first entry of SelectedIndices even when several
    ''' channels are selected, while edits apply to all of them.
    ''' </summary>
    Private Sub listSUBMENU_05_03_SECT_01_VirtualItemsSelectionRangeChanged(sender As Object, e As ListViewVirtualItemsSelectionRangeChangedEventArgs) Handles listSUBMENU_05_03_SECT_01.VirtualItemsSelectionRangeChanged

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count <> 0 Then

            If listSUBMENU_05_03_SECT_01.MultiSelect Then

                ctrlSYSTEM.Set(5, True)

                ' Both branches load from the first selected channel and pass True to the day
                ' loader.
                If listSUBMENU_05_03_SECT_01.SelectedIndices.Count > 1 Then

                    Dim IndexAntenna As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices(0)

                    INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(IndexAntenna)
                    If lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 1, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 2, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 3, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 4, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 5, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 6, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 7, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 8, True)
                    End If

                Else

                    Dim IndexAntenna As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices(0)

                    INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(IndexAntenna)
                    If lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 1, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 2, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 3, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 4, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 5, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 6, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 7, True)
                    End If
                    If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(IndexAntenna, 8, True)
                    End If

                End If

                ctrlSYSTEM.Set(5, False)

            End If

        End If

    End Sub

#End Region

#Region "SUBMENU_05_03_SECT_02"

    ''' <summary>
    ''' Enable sets the enabled state of every edit control in the group. Full additionally clears
    ''' their contents. Flag 5 is raised around the clearing, so the value handlers do not write the
    ''' blanks into the arrays.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_03_SECT_02(ByVal Enable As Boolean, ByVal Full As Boolean)

        grbSUBMENU_05_03_SECT_02.SuspendLayout()
        ctrlSYSTEM.Set(5, True)

        cmbSUBMENU_05_03_SECT_02_ALBA.Enabled = Enable
        numSUBMENU_05_03_SECT_02_ALBA.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_ALBA_01.Enabled = Enable
        cmbSUBMENU_05_03_SECT_02_TRAM.Enabled = Enable
        numSUBMENU_05_03_SECT_02_TRAM.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_TRAM_01.Enabled = Enable
        numSUBMENU_05_03_SECT_02_LOCA_01.Enabled = Enable
        numSUBMENU_05_03_SECT_02_LOCA_02.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_LOCA_01.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_LOCA_02.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_LOCA_03.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_LOCA_04.Enabled = Enable
        lblSUBMENU_05_03_SECT_02_LOCA_05.Enabled = Enable

        If Full = True Then

            ' Index -1 is how state code 0 is shown, so a cleared combo matches an empty record.
            cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = -1
            numSUBMENU_05_03_SECT_02_ALBA.Value = 0
            lblSUBMENU_05_03_SECT_02_ALBA_01.Text = "-"
            cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = -1
            numSUBMENU_05_03_SECT_02_TRAM.Value = 0
            lblSUBMENU_05_03_SECT_02_TRAM_01.Text = "-"
            ' Clearing the numerics' Text instead of Value leaves the boxes visibly empty.
            numSUBMENU_05_03_SECT_02_LOCA_01.Text = ""
            numSUBMENU_05_03_SECT_02_LOCA_02.Text = ""
            lblSUBMENU_05_03_SECT_02_LOCA_01.Text = "-"
            lblSUBMENU_05_03_SECT_02_LOCA_02.Text = "-"

        End If

        ctrlSYSTEM.Set(5, False)
        grbSUBMENU_05_03_SECT_02.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Decodes today's two 4-byte records for channel Canale: bytes 0 to 3 feed the ALBA row and
    ''' bytes 4 to 7 the TRAM row. It does not raise flag 5 itself; the list handlers raise it
    ''' before calling.
    ''' </summary>
    Public Sub INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(ByVal Canale As Integer)
        Dim Indici As UInt32, Ora As Byte, SecOfDay As Integer, TimeH As Integer, TimeM As Integer
        Dim Stato As Byte

        ' DayOfYear runs from 1, so Oggi is 0 to 365. This matches the 0 To 365 loops in the
        ' write-back handlers.
        Dim Oggi As Integer = Now.DayOfYear - 1

        '***** Alba *****

        Indici = 0UI Or CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(0) And &HFFUI) _
            Or (CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(1)) << 8) And &HFFFFFF00UI _
            Or (CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(2)) << 16) And &HFFFF0000UI _
            Or (CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(3)) << 24) And &HFF000000UI

        ' The bytes are assembled little-endian: byte 3 is an offset byte, bits 20 to 21 (bits 4
        ' to 5 of byte 2) are the state, and the low 20 bits are seconds of the day. Example:
        ' bytes &H60 &H54 &H10 &H87 give &H87105460, so Ora 135, Stato 1, SecOfDay 21600.
        Ora = Indici >> 24
        Stato = (Indici >> 20) And &H3UI
        SecOfDay = Indici And &HFFFFFUI

        ' State 1 selects item 0 and state 2 selects item 1; codes 0 and 3 leave no selection.
        If Stato = 0 Then
            cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = -1
        ElseIf Stato = 1 Then
            cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = 0
        ElseIf Stato = 2 Then
            cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = 1
        Else
            cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = -1
        End If

        ' Offset bytes above 240 are treated as 120, which means a zero offset.
        If Ora > 240 Then Ora = 120

        ' The offset in minutes is Ora minus 120, between -120 and +120. Example: Ora 135 gives
        ' +15.
        numSUBMENU_05_03_SECT_02_ALBA.Value = Ora - 120
        ' The minute offset is converted to seconds and added. Example: 21600 + 15 × 60 = 22500.
        SecOfDay += CInt(numSUBMENU_05_03_SECT_02_ALBA.Value * 60)

        ' Only a result strictly inside one day is shown. A zero time, or one pushed past either
        ' end of the day by the offset, shows "-". Example: 22500 s is 375 min, displayed as
        ' "06:15".
        If SecOfDay > 0 AndAlso SecOfDay < 86400 Then
            SecOfDay = SecOfDay \ 60
            TimeH = SecOfDay \ 60
            TimeM = SecOfDay Mod 60
            lblSUBMENU_05_03_SECT_02_ALBA_01.Text = TimeH.ToString.PadLeft(2, "0") & ":" & TimeM.ToString.PadLeft(2, "0")
        Else
            lblSUBMENU_05_03_SECT_02_ALBA_01.Text = "-"
        End If

        '***** Tram *****

        Indici = 0UI Or CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(4) And &HFFUI) _
           Or (CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(5)) << 8) And &HFFFFFF00UI _
           Or (CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(6)) << 16) And &HFFFF0000UI _
           Or (CUInt(RCQ500W00_Utenti_ASTRO(Canale)(Oggi)(7)) << 24) And &HFF000000UI

        ' Same decoding as above, applied to bytes 4 to 7.
        Ora = Indici >> 24
        Stato = (Indici >> 20) And &H3UI
        SecOfDay = Indici And &HFFFFFUI

        If Stato = 0 Then
            cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = -1
        ElseIf Stato = 1 Then
            cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = 0
        ElseIf Stato = 2 Then
            cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = 1
        Else
            cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = -1
        End If

        If Ora > 240 Then Ora = 120

        numSUBMENU_05_03_SECT_02_TRAM.Value = Ora - 120
        SecOfDay += CInt(numSUBMENU_05_03_SECT_02_TRAM.Value * 60)

        If SecOfDay > 0 AndAlso SecOfDay < 86400 Then
            SecOfDay = SecOfDay \ 60
            TimeH = SecOfDay \ 60
            TimeM = SecOfDay Mod 60
            lblSUBMENU_05_03_SECT_02_TRAM_01.Text = TimeH.ToString.PadLeft(2, "0") & ":" & TimeM.ToString.PadLeft(2, "0")
        Else
            lblSUBMENU_05_03_SECT_02_TRAM_01.Text = "-"
        End If

    End Sub

    ''' <summary>
    ''' Shared by both combos, and the sender's Tag selects the record. (Tag &lt;&lt; 2) + 2 is byte
    ''' 2 for Tag 0 and byte 6 for Tag 1, the state bytes the loader reads for ALBA and TRAM.
    ''' </summary>
    Private Sub cmbSUBMENU_05_03_SECT_02_xx_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndexChanged, cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndexChanged
        Dim Valore As Byte, Sender_Comb As ComboBox

        If ctrlSYSTEM.Get(5) = False Then

            Sender_Comb = CType(sender, ComboBox)

            ' With no channel selected there is nowhere to store the choice, so both combos are
            ' cleared and focus moves away.
            If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then
                cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = -1
                cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = -1
                lblSUBMENU_05_COMANDI_02.Select()
                Exit Sub
            End If

            Valore = 0

            ' The inverse of the loader's mapping: no selection gives 0, item 0 gives 1, item 1
            ' gives 2.
            If Sender_Comb.SelectedIndex = -1 Then
                Valore = 0
            ElseIf Sender_Comb.SelectedIndex = 0 Then
                Valore = 1
            ElseIf Sender_Comb.SelectedIndex = 1 Then
                Valore = 2
            End If

            ' Each selected channel gets the same state on all 366 day entries.
            For Each IndexAntenna As Integer In listSUBMENU_05_03_SECT_01.SelectedIndices

                For Index As Integer = 0 To 365

                    ' Clears bits 4 to 5 (mask &H30) and then ORs in the state shifted by 4,
                    ' leaving the seconds nibble intact. Example: byte &H15 with state 2 becomes
                    ' &H05, then &H25.
                    RCQ500W00_Utenti_ASTRO(IndexAntenna)(Index)((CType(Sender_Comb.Tag, Integer) << 2) + 2) = (RCQ500W00_Utenti_ASTRO(IndexAntenna)(Index)((CType(Sender_Comb.Tag, Integer) << 2) + 2)) And Not &H30
                    RCQ500W00_Utenti_ASTRO(IndexAntenna)(Index)((CType(Sender_Comb.Tag, Integer) << 2) + 2) = RCQ500W00_Utenti_ASTRO(IndexAntenna)(Index)((CType(Sender_Comb.Tag, Integer) << 2) + 2) Or (CByte(Valore << 4) And &H30)

                Next

            Next

            ' Focus leaves the combo once the value is stored.
            lblSUBMENU_05_COMANDI_02.Select()

        End If

    End Sub

    ''' <summary>
    ''' Stores the minute offset plus 120 (&amp;H78) into byte (Tag &lt;&lt; 2) + 3 (byte 3 or 7),
    ''' on every day entry of each selected channel. Example: -15 is stored as 105, which the loader
    ''' reads back as -15.
    ''' </summary>
    Private Sub numSUBMENU_05_03_SECT_02_xx_ValueChanged(sender As Object, e As EventArgs) Handles numSUBMENU_05_03_SECT_02_TRAM.ValueChanged, numSUBMENU_05_03_SECT_02_ALBA.ValueChanged
        Dim Valore As Byte, Sender_Num As NumericUpDown

        If ctrlSYSTEM.Get(5) = False Then

            Sender_Num = CType(sender, NumericUpDown)

            ' Without a selected channel both offsets return to 0 and nothing is written.
            If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then
                numSUBMENU_05_03_SECT_02_ALBA.Value = 0
                numSUBMENU_05_03_SECT_02_TRAM.Value = 0
                lblSUBMENU_05_COMANDI_02.Select()
                Exit Sub
            End If

            Valore = Sender_Num.Value + &H78

            For Each IndexAntenna As Integer In listSUBMENU_05_03_SECT_01.SelectedIndices

                For Index As Integer = 0 To 365

                    RCQ500W00_Utenti_ASTRO(IndexAntenna)(Index)((CType(Sender_Num.Tag, Integer) << 2) + 3) = Valore

                Next

            Next

            ' Reloads from the first selected channel, so the displayed time reflects the new
            ' offset.
            INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(listSUBMENU_05_03_SECT_01.SelectedIndices(0))

            lblSUBMENU_05_COMANDI_02.Select()

        End If

    End Sub

#End Region

#End Region

End Class
