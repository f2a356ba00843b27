' Computes per-day astronomical times from entered coordinates and manages an eight-row event
' schedule panel on the main form. The location-label click copies the coordinates into the ASTRO_
' fields and calls ASTRO_Calcola_GIORNO twice per day slot. After each call it reads ASTRO_Time
' and packs it into the same bytes of all four RCQ500W00_Utenti_ASTRO entries, then refreshes
' today's labels and the section 02 detail. Section 03 is reset by
' INTERFACE_Inizializza_SUBMENU_05_03_SECT_03 through
' INTERFACE_Cancellazione_SUBMENU_05_03_SECT_03, which disables and empties every row.
' INTERFACE_Modifica_SUBMENU_05_03_SECT_03 then re-enables rows as a cascade, and since that step
' only turns controls on, it depends on the reset having run first.
Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

           '6:	        impedisce il refresh dei controlli della programmazione oraria durante le modifiche

#Region "LISTVIEW SUBMENU_05_03"

    Private Sub lblSUBMENU_05_03_SECT_02_LOCA_06_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_02_LOCA_05.Click
        ' Both numeric controls must show text; if either is blank nothing is recomputed, and the
        ' tables and labels keep their previous contents. The coordinates are stored in
        ' ASTRO_Latitudine and ASTRO_Longitudine before any ASTRO_Calcola_GIORNO call made by this
        ' handler.
        If numSUBMENU_05_03_SECT_02_LOCA_01.Text <> "" AndAlso numSUBMENU_05_03_SECT_02_LOCA_02.Text <> "" Then
            ASTRO_Latitudine = numSUBMENU_05_03_SECT_02_LOCA_01.Value
            ASTRO_Longitudine = numSUBMENU_05_03_SECT_02_LOCA_02.Value
            ' Giorno runs from 0 to 365, which gives 366 slots. The table is indexed by Giorno,
            ' while ASTRO_Calcola_GIORNO receives the 1-based day number Giorno + 1.
            For Giorno = 0 To 365
                ' ASTRO_Time is read straight after each successful call, so the call order
                ' matters: each write uses the result of the call just made. A False return skips
                ' the writes, and that day's bytes keep whatever they held before.
                If ASTRO_Calcola_GIORNO(Giorno + 1, True) = True Then
                    ' ASTRO_Time is split into 20 bits: bits 0–7 go to byte 0, bits 8–15 to byte
                    ' 1, and bits 16–19 to the low nibble of byte 2, whose high nibble is
                    ' preserved. For example, &H12345 gives &H45, &H23, and a byte 2 of &HA7
                    ' becomes &HA1.
                    RCQ500W00_Utenti_ASTRO(0)(Giorno)(0) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(0)(Giorno)(1) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(0)(Giorno)(2) = (RCQ500W00_Utenti_ASTRO(0)(Giorno)(2) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                    ' The same three bytes are written to entries 1, 2 and 3, so all four entries
                    ' always hold identical times for this slot. Any change to the packing has to
                    ' be repeated for every entry.
                    RCQ500W00_Utenti_ASTRO(1)(Giorno)(0) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(1)(Giorno)(1) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(1)(Giorno)(2) = (RCQ500W00_Utenti_ASTRO(1)(Giorno)(2) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                    RCQ500W00_Utenti_ASTRO(2)(Giorno)(0) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(2)(Giorno)(1) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(2)(Giorno)(2) = (RCQ500W00_Utenti_ASTRO(2)(Giorno)(2) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                    RCQ500W00_Utenti_ASTRO(3)(Giorno)(0) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(3)(Giorno)(1) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(3)(Giorno)(2) = (RCQ500W00_Utenti_ASTRO(3)(Giorno)(2) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                End If
                ' The False call's result uses the same layout in bytes 4–6, again keeping the
                ' high nibble of byte 6. Byte 3 is never touched here.
                If ASTRO_Calcola_GIORNO(Giorno + 1, False) = True Then
                    RCQ500W00_Utenti_ASTRO(0)(Giorno)(4) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(0)(Giorno)(5) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(0)(Giorno)(6) = (RCQ500W00_Utenti_ASTRO(0)(Giorno)(6) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                    RCQ500W00_Utenti_ASTRO(1)(Giorno)(4) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(1)(Giorno)(5) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(1)(Giorno)(6) = (RCQ500W00_Utenti_ASTRO(1)(Giorno)(6) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                    RCQ500W00_Utenti_ASTRO(2)(Giorno)(4) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(2)(Giorno)(5) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(2)(Giorno)(6) = (RCQ500W00_Utenti_ASTRO(2)(Giorno)(6) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                    RCQ500W00_Utenti_ASTRO(3)(Giorno)(4) = CByte(ASTRO_Time And &HFF)
                    RCQ500W00_Utenti_ASTRO(3)(Giorno)(5) = CByte((ASTRO_Time >> 8) And &HFF)
                    RCQ500W00_Utenti_ASTRO(3)(Giorno)(6) = (RCQ500W00_Utenti_ASTRO(3)(Giorno)(6) And &HF0) Or CByte((ASTRO_Time >> 16) And &HF)
                End If
            Next
            ' The label is set to "-" first, so a failed calculation for today shows a dash rather
            ' than a stale time. Hour and minute are zero-padded to two digits, so 7 and 5 display
            ' as "07:05".
            lblSUBMENU_05_03_SECT_02_LOCA_01.Text = "-"
            If ASTRO_Calcola_GIORNO(Now.DayOfYear, True) = True Then lblSUBMENU_05_03_SECT_02_LOCA_01.Text = ASTRO_Ora.ToString.PadLeft(2, "0"c) & ":" & ASTRO_Minuto.ToString.PadLeft(2, "0"c)
            lblSUBMENU_05_03_SECT_02_LOCA_02.Text = "-"
            If ASTRO_Calcola_GIORNO(Now.DayOfYear, False) = True Then lblSUBMENU_05_03_SECT_02_LOCA_02.Text = ASTRO_Ora.ToString.PadLeft(2, "0"c) & ":" & ASTRO_Minuto.ToString.PadLeft(2, "0"c)
            ' The section 02 detail is reloaded only when the list has a selection, using the
            ' first selected index, so it is rebuilt after the tables have been rewritten.
            If listSUBMENU_05_03_SECT_01.SelectedIndices.Count <> 0 Then INTERFACE_Caricamento_SUBMENU_05_03_SECT_02(listSUBMENU_05_03_SECT_01.SelectedIndices(0))
        End If
    End Sub

    ''' <summary>
    ''' Hover feedback: entering the clickable label darkens its text to DimGray, and leaving
    ''' restores DarkGray.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_02_LOCA_06_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_02_LOCA_05.MouseEnter
        lblSUBMENU_05_03_SECT_02_LOCA_05.ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_02_LOCA_06_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_02_LOCA_05.MouseLeave
        lblSUBMENU_05_03_SECT_02_LOCA_05.ForeColor = Color.DarkGray
    End Sub

#End Region

#Region "INTERFACE"

    ''' <summary>
    ''' Puts section 03 into its starting state: the first day label is highlighted and the rest are
    ''' plain. Event types are set with False, and every row is cleared in time-of-day mode. The
    ''' outer Suspend/ResumeLayout pair batches the layout work of both nested calls, because
    ''' WinForms performs layout only when the outermost ResumeLayout runs.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_05_03_SECT_03()
        grbSUBMENU_05_03_SECT_03.SuspendLayout()
        ' Only DAY_01 gets the orange background and white text. The other seven are reset to
        ' transparent with DimGray text, so exactly one day looks selected.
        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.White
        lblSUBMENU_05_03_SECT_03_DAY_02.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_03.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_04.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_05.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_06.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_07.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_08.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.DimGray
        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)
        ' Passing 1 selects the branch for values below 8, so the rows start as 00:00 timers with
        ' a minute range.
        INTERFACE_Cancellazione_SUBMENU_05_03_SECT_03(False, 1)
        grbSUBMENU_05_03_SECT_03.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Returns all eight event rows to an empty, disabled state. Type labels are greyed, combos are
    ''' cleared to no selection, and scrollbars go to 0. Command labels are disabled, hidden and
    ''' emptied. Giorno decides whether the rows become time-of-day timers (below 8) or day-count
    ''' timers (8 and above). Afterwards nothing is enabled, so
    ''' INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03 must run before the user can edit.
    ''' </summary>
    Public Sub INTERFACE_Cancellazione_SUBMENU_05_03_SECT_03(InModifica As Boolean, Giorno As Integer)
        grbSUBMENU_05_03_SECT_03.SuspendLayout()
        ' Flag 6 is raised before any selection or scrollbar value changes and is lowered only
        ' after the last reset step. The event handlers therefore see it for the whole reset.
        ctrlSYSTEM.Set(6, True)
        lblSUBMENU_05_03_SECT_03_EVE_01.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_02.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_03.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_04.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_05.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_06.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_07.ForeColor = Color.Silver
        lblSUBMENU_05_03_SECT_03_EVE_08.ForeColor = Color.Silver
        cmbSUBMENU_05_03_SECT_03_01.Enabled = False
        cmbSUBMENU_05_03_SECT_03_02.Enabled = False
        cmbSUBMENU_05_03_SECT_03_03.Enabled = False
        cmbSUBMENU_05_03_SECT_03_04.Enabled = False
        cmbSUBMENU_05_03_SECT_03_05.Enabled = False
        cmbSUBMENU_05_03_SECT_03_06.Enabled = False
        cmbSUBMENU_05_03_SECT_03_07.Enabled = False
        cmbSUBMENU_05_03_SECT_03_08.Enabled = False
        hsbSUBMENU_05_03_SECT_03_01.Enabled = False
        hsbSUBMENU_05_03_SECT_03_02.Enabled = False
        hsbSUBMENU_05_03_SECT_03_03.Enabled = False
        hsbSUBMENU_05_03_SECT_03_04.Enabled = False
        hsbSUBMENU_05_03_SECT_03_05.Enabled = False
        hsbSUBMENU_05_03_SECT_03_06.Enabled = False
        hsbSUBMENU_05_03_SECT_03_07.Enabled = False
        hsbSUBMENU_05_03_SECT_03_08.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_01.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_02.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_03.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_04.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_05.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_06.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_07.Enabled = False
        lblSUBMENU_05_03_SECT_03_TMR_08.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_01.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_02.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_03.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_04.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_05.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_06.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_07.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = False
        lblSUBMENU_05_03_SECT_03_CMD_01.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_02.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_03.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_04.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_05.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_06.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_07.Visible = False
        lblSUBMENU_05_03_SECT_03_CMD_08.Visible = False
        ' SelectedIndex -1 marks a row as unused. This is exactly the test
        ' INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03 uses to stop its cascade.
        cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = -1
        cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = -1
        ' Each Value is reset to 0 before Maximum is changed below, and 0 is valid under both the
        ' minute range and the day range.
        hsbSUBMENU_05_03_SECT_03_01.Value = 0
        hsbSUBMENU_05_03_SECT_03_02.Value = 0
        hsbSUBMENU_05_03_SECT_03_03.Value = 0
        hsbSUBMENU_05_03_SECT_03_04.Value = 0
        hsbSUBMENU_05_03_SECT_03_05.Value = 0
        hsbSUBMENU_05_03_SECT_03_06.Value = 0
        hsbSUBMENU_05_03_SECT_03_07.Value = 0
        hsbSUBMENU_05_03_SECT_03_08.Value = 0
        ' Values 1–7 give time-of-day rows with Tag 0, while 8 or more gives day-count rows with
        ' Tag 1. The Tag records which mode each timer label is in.
        If Giorno < 8 Then
            lblSUBMENU_05_03_SECT_03_TMR_01.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_01.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_02.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_02.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_03.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_03.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_04.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_04.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_05.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_05.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_06.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_06.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_07.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_07.Tag = 0
            lblSUBMENU_05_03_SECT_03_TMR_08.Text = "00 : 00"
            lblSUBMENU_05_03_SECT_03_TMR_08.Tag = 0
            ' 60 × 24 − 1 = 1439, so the scrollbar positions 0 to 1439 cover every minute from
            ' 00:00 to 23:59.
            hsbSUBMENU_05_03_SECT_03_01.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_02.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_03.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_04.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_05.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_06.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_07.Maximum = 60 * 24 - 1
            hsbSUBMENU_05_03_SECT_03_08.Maximum = 60 * 24 - 1
        Else
            ' In day mode each timer label starts at "01" followed by text 151 from
            ' INTERFACE_CaricaStringa, and its Tag is 1.
            lblSUBMENU_05_03_SECT_03_TMR_01.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_01.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_02.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_02.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_03.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_03.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_04.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_04.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_05.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_05.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_06.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_06.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_07.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_07.Tag = 1
            lblSUBMENU_05_03_SECT_03_TMR_08.Text = "01 " & INTERFACE_CaricaStringa(151)
            lblSUBMENU_05_03_SECT_03_TMR_08.Tag = 1
            ' The DayOfYear of 31 December in My_Year is 366 in a leap year and 365 otherwise. The
            ' range is therefore 0–365 or 0–364, one 0-based position per day of that year.
            hsbSUBMENU_05_03_SECT_03_01.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_02.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_03.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_04.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_05.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_06.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_07.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
            hsbSUBMENU_05_03_SECT_03_08.Maximum = (New DateTime(My_Year, 12, 31)).DayOfYear - 1
        End If
        ' The command labels lose their text as well as being hidden and disabled, so a later step
        ' must set text and visibility before they show anything.
        lblSUBMENU_05_03_SECT_03_CMD_01.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_02.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_03.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_04.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_05.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_06.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_07.Text = ""
        lblSUBMENU_05_03_SECT_03_CMD_08.Text = ""
        ctrlSYSTEM.Set(6, False)
        grbSUBMENU_05_03_SECT_03.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Runs the enabling cascade inside a layout suspension, so the many Enabled changes cause a
    ''' single layout pass.
    ''' </summary>
    Public Sub INTERFACE_Modifica_SUBMENU_05_03_SECT_03()
        grbSUBMENU_05_03_SECT_03.SuspendLayout()
        INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03()
        grbSUBMENU_05_03_SECT_03.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Enables the rows in order: row n becomes editable only when rows 1 to n all have a combo
    ''' selection. Each selected row also enables the next row's command label, so one empty slot
    ''' past the last filled row can be started. It only sets Enabled to True and never changes
    ''' Visible, so controls left disabled by the reset stay disabled.
    ''' </summary>
    Public Sub INTERFACE_Abilitazione_SUBMENU_05_03_SECT_03()
        ' CMD_01 is enabled unconditionally, so the first slot can be started even when every row
        ' is empty.
        lblSUBMENU_05_03_SECT_03_CMD_01.Enabled = True
        ' Example: rows 1 and 2 are selected and row 3 is empty. Rows 1–2 get their combo,
        ' scrollbar and timer enabled, CMD_01 to CMD_03 are enabled, and the cascade stops. A
        ' selected row 4 would stay disabled because of the gap at row 3.
        If cmbSUBMENU_05_03_SECT_03_01.SelectedIndex <> -1 Then
            cmbSUBMENU_05_03_SECT_03_01.Enabled = True
            hsbSUBMENU_05_03_SECT_03_01.Enabled = True
            lblSUBMENU_05_03_SECT_03_TMR_01.Enabled = True
            lblSUBMENU_05_03_SECT_03_CMD_01.Enabled = True
            lblSUBMENU_05_03_SECT_03_CMD_02.Enabled = True
            If cmbSUBMENU_05_03_SECT_03_02.SelectedIndex <> -1 Then
                cmbSUBMENU_05_03_SECT_03_02.Enabled = True
                hsbSUBMENU_05_03_SECT_03_02.Enabled = True
                lblSUBMENU_05_03_SECT_03_TMR_02.Enabled = True
                lblSUBMENU_05_03_SECT_03_CMD_02.Enabled = True
                lblSUBMENU_05_03_SECT_03_CMD_03.Enabled = True
                If cmbSUBMENU_05_03_SECT_03_03.SelectedIndex <> -1 Then
                    cmbSUBMENU_05_03_SECT_03_03.Enabled = True
                    hsbSUBMENU_05_03_SECT_03_03.Enabled = True
                    lblSUBMENU_05_03_SECT_03_TMR_03.Enabled = True
                    lblSUBMENU_05_03_SECT_03_CMD_03.Enabled = True
                    lblSUBMENU_05_03_SECT_03_CMD_04.Enabled = True
                    If cmbSUBMENU_05_03_SECT_03_04.SelectedIndex <> -1 Then
                        cmbSUBMENU_05_03_SECT_03_04.Enabled = True
                        hsbSUBMENU_05_03_SECT_03_04.Enabled = True
                        lblSUBMENU_05_03_SECT_03_TMR_04.Enabled = True
                        lblSUBMENU_05_03_SECT_03_CMD_04.Enabled = True
                        lblSUBMENU_05_03_SECT_03_CMD_05.Enabled = True
                        If cmbSUBMENU_05_03_SECT_03_05.SelectedIndex <> -1 Then
                            cmbSUBMENU_05_03_SECT_03_05.Enabled = True
                            hsbSUBMENU_05_03_SECT_03_05.Enabled = True
                            lblSUBMENU_05_03_SECT_03_TMR_05.Enabled = True
                            lblSUBMENU_05_03_SECT_03_CMD_05.Enabled = True
                            lblSUBMENU_05_03_SECT_03_CMD_06.Enabled = True
                            If cmbSUBMENU_05_03_SECT_03_06.SelectedIndex <> -1 Then
                                cmbSUBMENU_05_03_SECT_03_06.Enabled = True
                                hsbSUBMENU_05_03_SECT_03_06.Enabled = True
                                lblSUBMENU_05_03_SECT_03_TMR_06.Enabled = True
                                lblSUBMENU_05_03_SECT_03_CMD_06.Enabled = True
                                lblSUBMENU_05_03_SECT_03_CMD_07.Enabled = True
                                If cmbSUBMENU_05_03_SECT_03_07.SelectedIndex <> -1 Then
                                    cmbSUBMENU_05_03_SECT_03_07.Enabled = True
                                    hsbSUBMENU_05_03_SECT_03_07.Enabled = True
                                    lblSUBMENU_05_03_SECT_03_TMR_07.Enabled = True
                                    lblSUBMENU_05_03_SECT_03_CMD_07.Enabled = True
                                    lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = True
                                    ' Row 8 is the last, so its branch enables only its own
                                    ' command label and no further one.
                                    If cmbSUBMENU_05_03_SECT_03_08.SelectedIndex <> -1 Then
                                        cmbSUBMENU_05_03_SECT_03_08.Enabled = True
                                        hsbSUBMENU_05_03_SECT_03_08.Enabled = True
                                        lblSUBMENU_05_03_SECT_03_TMR_08.Enabled = True
                                        lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

#End Region

End Class
