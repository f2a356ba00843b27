' Drives one panel of the main form: eight mutually exclusive day labels and a chain of horizontal
' scroll bars whose values are shown either as minutes of the day or as zero-based days of
' My_Year. Clicking a day label recolours all eight labels so only the clicked one is orange with
' white text, switches the event-type interface, and reloads the panel for the first selected list
' row with that day's number, 1 to 8. The highlight is also shared state: each ValueChanged
' handler treats the eighth label's white fore colour as the signal to work in days instead of
' minutes. Each bar's handler clamps its value between its neighbours, so enabled bars stay
' strictly increasing. It then writes the formatted value and a month tag into its paired TMR
' label. The EndScroll event of any of the eight bars hands over to
' INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03.
Partial Public Class vbPrincipale
    Inherits Form

    ''' <summary>
    ''' Day 1 handler. The eight click handlers differ in which label they highlight and in the day
    ''' number they pass to the loader. Only day 8 adds extra guards and passes True to the
    ''' event-type routine.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_01.Click

        ' With nothing selected in the list there is no record to load, so the click is ignored
        ' before any colour changes and the previous highlight stays as it was.
        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        ' Orange background with white text marks the active day, and every other label is reset
        ' to transparent with dim grey text, so exactly one of the eight is highlighted
        ' afterwards. The slider handlers read the day 8 label's fore colour, so resetting it here
        ' is what returns them to minutes mode.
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

        ' False for days 1 to 7; only the day 8 handler passes True.
        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)

        ' Only the first selected index is used, even when the list allows several selections. The
        ' list's MultiSelect flag is passed along unchanged as the loader's third argument.
        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        ' Example: with the third list row selected, this calls the loader with (2, 1,
        ' MultiSelect).
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 1, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 2 follows the same sequence as day 1, with label 2 highlighted and day number 2 passed
    ''' to the loader.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_02.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_02.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.White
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

        ' False, as for every day except 8, so the sliders are not put into year mode.
        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 2, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 3 follows the same sequence as day 1: an empty-selection guard, recolouring, then a load
    ''' with day number 3.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_03.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_02.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_03.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.White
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

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 3, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 4 follows the same sequence as day 1, passing day number 4.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_04.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_02.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_03.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_04.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.White
        lblSUBMENU_05_03_SECT_03_DAY_05.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_06.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_07.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_08.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.DimGray

        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 4, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 5 follows the same sequence as day 1, passing day number 5.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_05_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_05.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_02.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_03.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_04.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_05.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.White
        lblSUBMENU_05_03_SECT_03_DAY_06.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_07.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_08.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.DimGray

        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 5, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 6 follows the same sequence as day 1, passing day number 6.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_06_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_06.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_02.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_02.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_03.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_03.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_04.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_04.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_05.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_05.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_06.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_06.ForeColor = Color.White
        lblSUBMENU_05_03_SECT_03_DAY_07.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.DimGray
        lblSUBMENU_05_03_SECT_03_DAY_08.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.DimGray

        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 6, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 7 follows the same sequence as day 1, passing day number 7. It is the last day that
    ''' leaves the sliders in minutes mode.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_07_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_07.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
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
        lblSUBMENU_05_03_SECT_03_DAY_07.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_07.ForeColor = Color.White
        lblSUBMENU_05_03_SECT_03_DAY_08.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.DimGray

        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(False)

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 7, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Day 8 puts the sliders into year-long mode. For that reason it has two guards beyond the
    ''' empty-selection check and passes True to the event-type routine.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_DAY_08_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_DAY_08.Click

        If listSUBMENU_05_03_SECT_01.SelectedIndices.Count = 0 Then Return
        ' When either command label's Tag converts to 46, the click is ignored before any
        ' recolouring, so the sliders stay in whatever mode they were in.
        If CInt(lblSUBMENU_05_01_SECT_04_CMD.Tag) = 46 Then Return
        If CInt(lblSUBMENU_05_01_SECT_05_CMD.Tag) = 46 Then Return

        lblSUBMENU_05_03_SECT_03_DAY_01.BackColor = Color.Transparent
        lblSUBMENU_05_03_SECT_03_DAY_01.ForeColor = Color.DimGray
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
        ' Setting this label's fore colour to White is the exact condition the ValueChanged
        ' handlers test to switch from minutes to days of the year.
        lblSUBMENU_05_03_SECT_03_DAY_08.BackColor = Color.FromArgb(238, 118, 22)
        lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White

        ' True only here, matching the switch of the sliders to day-of-year values.
        INTERFACE_TipoEventi_SUBMENU_05_03_SECT_03(True)

        Dim RecordNumber As Integer = listSUBMENU_05_03_SECT_01.SelectedIndices.Item(0)
        ' Day number 8 is passed to the loader for the first selected row.
        INTERFACE_Caricamento_SUBMENU_05_03_SECT_03(RecordNumber, 8, listSUBMENU_05_03_SECT_01.MultiSelect)

    End Sub
    ''' <summary>
    ''' Shared by all eight bars. The sender is not inspected, so any bar finishing a scroll
    ''' triggers the same refresh.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_XX_Scroll(sender As Object, e As ScrollEventArgs) Handles hsbSUBMENU_05_03_SECT_03_01.Scroll,
                                                                                                   hsbSUBMENU_05_03_SECT_03_02.Scroll,
                                                                                                   hsbSUBMENU_05_03_SECT_03_03.Scroll,
                                                                                                   hsbSUBMENU_05_03_SECT_03_04.Scroll,
                                                                                                   hsbSUBMENU_05_03_SECT_03_05.Scroll,
                                                                                                   hsbSUBMENU_05_03_SECT_03_06.Scroll, hsbSUBMENU_05_03_SECT_03_07.Scroll, hsbSUBMENU_05_03_SECT_03_08.Scroll
        ' Only EndScroll is acted on, so the intermediate events of a drag or a held arrow do not
        ' call the refresh. The TMR labels are still kept current during the drag by the
        ' ValueChanged handlers.
        If e.Type = ScrollEventType.EndScroll Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Bar 01 is the first in the chain: its floor is fixed at 0 and its ceiling comes from bar 02
    ''' when that bar is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_01_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_01.ValueChanged

        Dim NewValue As Integer = hsbSUBMENU_05_03_SECT_03_01.Value
        Dim MinValue As Integer = 0
        ' 23 * 60 + 59 = 1439, the last minute of a day, is the default ceiling in minutes mode.
        Dim MaxValue As Integer = 23 * 60 + 59

        ' TIPOLOGIA EVENTO - 12 MESI
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            ' This is the zero-based day offset of 31 December: 364 in a common year and 365 in a
            ' leap year. It becomes the ceiling when the day 8 label is active.
            MaxValue = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If
        ' An enabled next bar overrides either ceiling, so this bar stays at least one below it.
        ' Example: with bar 02 at 600, dragging bar 01 to 700 gives a ceiling of 599, shown as 09
        ' : 59.
        If hsbSUBMENU_05_03_SECT_03_02.Enabled Then
            MaxValue = hsbSUBMENU_05_03_SECT_03_02.Value - 1
        End If

        ' Limits are applied only while this bar is enabled, and the bar's own Minimum and Maximum
        ' are not consulted. The floor is tested before the ceiling, so if the floor ends up above
        ' the ceiling, the ceiling wins.
        If hsbSUBMENU_05_03_SECT_03_01.Enabled Then
            If NewValue < MinValue Then NewValue = MinValue
            If NewValue > MaxValue Then NewValue = MaxValue
        End If

        ' Writing a clamped value back raises ValueChanged again, which re-runs this handler with
        ' a value already in range. When nothing was clamped, the value is unchanged and no
        ' further event fires.
        hsbSUBMENU_05_03_SECT_03_01.Value = NewValue

        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            ' In days mode the value is a day offset from 1 January of My_Year. Example: 59 in a
            ' common year is 1 March, so the text is "01 " followed by string 153 (150 plus month
            ' 3), and the Tag holds 3.
            Dim MyDate As Date = DateAdd(DateInterval.DayOfYear, NewValue, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_01.Text = $"{MyDate.Day.ToString.PadLeft(2, "0"c)} {INTERFACE_CaricaStringa(150 + MyDate.Month)}"
            lblSUBMENU_05_03_SECT_03_TMR_01.Tag = MyDate.Month
        Else
            ' Minutes mode example: 615 gives 615 \ 60 = 10 and 615 Mod 60 = 15, shown as "10 :
            ' 15" with Tag 0. A Tag of 0 therefore marks a time, while 1 to 12 marks a month.
            Dim MyHour As Integer = CInt(NewValue \ 60)
            Dim MyMinute As Integer = NewValue Mod 60
            lblSUBMENU_05_03_SECT_03_TMR_01.Text = $"{MyHour.ToString.PadLeft(2, "0"c)} : {MyMinute.ToString.PadLeft(2, "0"c)}"
            lblSUBMENU_05_03_SECT_03_TMR_01.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' Bar 02 follows bar 01's pattern: its floor is one above bar 01's value, and its ceiling is
    ''' one below bar 03 when bar 03 is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_02_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_02.ValueChanged

        Dim NewValue As Integer = hsbSUBMENU_05_03_SECT_03_02.Value
        Dim MinValue As Integer = 0
        Dim MaxValue As Integer = 23 * 60 + 59

        ' TIPOLOGIA EVENTO - 12 MESI
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            MaxValue = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If
        If hsbSUBMENU_05_03_SECT_03_03.Enabled Then
            MaxValue = hsbSUBMENU_05_03_SECT_03_03.Value - 1
        End If

        ' VALORE MINIMO
        MinValue = hsbSUBMENU_05_03_SECT_03_01.Value + 1

        ' The floor uses bar 01's value whether or not bar 01 is enabled. Example: bar 01 at 480
        ' forces bar 02 to at least 481, which displays as 08 : 01.
        If hsbSUBMENU_05_03_SECT_03_02.Enabled Then
            If NewValue < MinValue Then NewValue = MinValue
            If NewValue > MaxValue Then NewValue = MaxValue
        End If

        ' This re-entrant write works as for bar 01. A change here does not itself move bar 01 or
        ' bar 03; they are re-clamped only when their own values change.
        hsbSUBMENU_05_03_SECT_03_02.Value = NewValue

        ' Text and Tag go to TMR_02, the label paired with this bar, in the same format as bar 01.
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            Dim MyDate As Date = DateAdd(DateInterval.DayOfYear, NewValue, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_02.Text = $"{MyDate.Day.ToString.PadLeft(2, "0"c)} {INTERFACE_CaricaStringa(150 + MyDate.Month)}"
            lblSUBMENU_05_03_SECT_03_TMR_02.Tag = MyDate.Month
        Else
            Dim MyHour As Integer = CInt(NewValue \ 60)
            Dim MyMinute As Integer = NewValue Mod 60
            lblSUBMENU_05_03_SECT_03_TMR_02.Text = $"{MyHour.ToString.PadLeft(2, "0"c)} : {MyMinute.ToString.PadLeft(2, "0"c)}"
            lblSUBMENU_05_03_SECT_03_TMR_02.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' Bar 03 sits between bars 02 and 04 in the chain.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_03_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_03.ValueChanged

        Dim NewValue As Integer = hsbSUBMENU_05_03_SECT_03_03.Value
        Dim MinValue As Integer = 0
        Dim MaxValue As Integer = 23 * 60 + 59

        ' TIPOLOGIA EVENTO - 12 MESI
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            MaxValue = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If
        If hsbSUBMENU_05_03_SECT_03_04.Enabled Then
            MaxValue = hsbSUBMENU_05_03_SECT_03_04.Value - 1
        End If

        ' VALORE MINIMO
        MinValue = hsbSUBMENU_05_03_SECT_03_02.Value + 1

        ' The floor is bar 02's value plus 1. The ceiling is bar 04's value minus 1 when bar 04 is
        ' enabled, otherwise 1439 or the year-end offset.
        If hsbSUBMENU_05_03_SECT_03_03.Enabled Then
            If NewValue < MinValue Then NewValue = MinValue
            If NewValue > MaxValue Then NewValue = MaxValue
        End If

        ' A clamped value re-raises ValueChanged once and then settles.
        hsbSUBMENU_05_03_SECT_03_03.Value = NewValue

        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            Dim MyDate As Date = DateAdd(DateInterval.DayOfYear, NewValue, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_03.Text = $"{MyDate.Day.ToString.PadLeft(2, "0"c)} {INTERFACE_CaricaStringa(150 + MyDate.Month)}"
            lblSUBMENU_05_03_SECT_03_TMR_03.Tag = MyDate.Month
        Else
            Dim MyHour As Integer = CInt(NewValue \ 60)
            Dim MyMinute As Integer = NewValue Mod 60
            lblSUBMENU_05_03_SECT_03_TMR_03.Text = $"{MyHour.ToString.PadLeft(2, "0"c)} : {MyMinute.ToString.PadLeft(2, "0"c)}"
            lblSUBMENU_05_03_SECT_03_TMR_03.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' Bar 04 takes its floor from bar 03 and its ceiling from bar 05 when that bar is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_04_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_04.ValueChanged

        Dim NewValue As Integer = hsbSUBMENU_05_03_SECT_03_04.Value
        Dim MinValue As Integer = 0
        Dim MaxValue As Integer = 23 * 60 + 59

        ' TIPOLOGIA EVENTO - 12 MESI
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            MaxValue = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If
        If hsbSUBMENU_05_03_SECT_03_05.Enabled Then
            MaxValue = hsbSUBMENU_05_03_SECT_03_05.Value - 1
        End If

        ' VALORE MINIMO
        MinValue = hsbSUBMENU_05_03_SECT_03_03.Value + 1

        ' Example in days mode: bar 03 at 100 and bar 05 at 102 leave bar 04 exactly one legal
        ' value, 101.
        If hsbSUBMENU_05_03_SECT_03_04.Enabled Then
            If NewValue < MinValue Then NewValue = MinValue
            If NewValue > MaxValue Then NewValue = MaxValue
        End If

        hsbSUBMENU_05_03_SECT_03_04.Value = NewValue

        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            Dim MyDate As Date = DateAdd(DateInterval.DayOfYear, NewValue, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_04.Text = $"{MyDate.Day.ToString.PadLeft(2, "0"c)} {INTERFACE_CaricaStringa(150 + MyDate.Month)}"
            lblSUBMENU_05_03_SECT_03_TMR_04.Tag = MyDate.Month
        Else
            Dim MyHour As Integer = CInt(NewValue \ 60)
            Dim MyMinute As Integer = NewValue Mod 60
            lblSUBMENU_05_03_SECT_03_TMR_04.Text = $"{MyHour.ToString.PadLeft(2, "0"c)} : {MyMinute.ToString.PadLeft(2, "0"c)}"
            lblSUBMENU_05_03_SECT_03_TMR_04.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' Bar 05 takes its floor from bar 04 and its ceiling from bar 06 when that bar is enabled.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_05_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_05.ValueChanged

        Dim NewValue As Integer = hsbSUBMENU_05_03_SECT_03_05.Value
        Dim MinValue As Integer = 0
        Dim MaxValue As Integer = 23 * 60 + 59

        ' TIPOLOGIA EVENTO - 12 MESI
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            MaxValue = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If
        If hsbSUBMENU_05_03_SECT_03_06.Enabled Then
            MaxValue = hsbSUBMENU_05_03_SECT_03_06.Value - 1
        End If

        ' VALORE MINIMO
        MinValue = hsbSUBMENU_05_03_SECT_03_04.Value + 1

        If hsbSUBMENU_05_03_SECT_03_05.Enabled Then
            If NewValue < MinValue Then NewValue = MinValue
            If NewValue > MaxValue Then NewValue = MaxValue
        End If

        ' As in every bar, the display below uses the clamped value, so the label never shows a
        ' value that was rejected.
        hsbSUBMENU_05_03_SECT_03_05.Value = NewValue

        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            Dim MyDate As Date = DateAdd(DateInterval.DayOfYear, NewValue, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_05.Text = $"{MyDate.Day.ToString.PadLeft(2, "0"c)} {INTERFACE_CaricaStringa(150 + MyDate.Month)}"
            lblSUBMENU_05_03_SECT_03_TMR_05.Tag = MyDate.Month
        Else
            Dim MyHour As Integer = CInt(NewValue \ 60)
            Dim MyMinute As Integer = NewValue Mod 60
            lblSUBMENU_05_03_SECT_03_TMR_05.Text = $"{MyHour.ToString.PadLeft(2, "0"c)} : {MyMinute.ToString.PadLeft(2, "0"c)}"
            lblSUBMENU_05_03_SECT_03_TMR_05.Tag = 0
        End If

    End Sub
    ''' <summary>
    ''' Bar 06 takes its floor from bar 05 and its ceiling from bar 07 when bar 07 is enabled. Bar
    ''' 07 feeds this chain only as that ceiling, and bars 07 and 08 also trigger the EndScroll
    ''' refresh above.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_06_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_06.ValueChanged

        Dim NewValue As Integer = hsbSUBMENU_05_03_SECT_03_06.Value
        Dim MinValue As Integer = 0
        Dim MaxValue As Integer = 23 * 60 + 59

        ' TIPOLOGIA EVENTO - 12 MESI
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            MaxValue = New DateTime(My_Year, 12, 31).DayOfYear - 1
        End If
        If hsbSUBMENU_05_03_SECT_03_07.Enabled Then
            ' A disabled bar 07 leaves the ceiling at 1439 in minutes mode or at the year-end
            ' offset in days mode.
            MaxValue = hsbSUBMENU_05_03_SECT_03_07.Value - 1
        End If

        ' VALORE MINIMO
        MinValue = hsbSUBMENU_05_03_SECT_03_05.Value + 1

        If hsbSUBMENU_05_03_SECT_03_06.Enabled Then
            If NewValue < MinValue Then NewValue = MinValue
            If NewValue > MaxValue Then NewValue = MaxValue
        End If

        hsbSUBMENU_05_03_SECT_03_06.Value = NewValue

        ' Mode is read again from the day 8 label rather than carried over from the clamp step.
        ' Both tests see the same colour because nothing in between changes it.
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            Dim MyDate As Date = DateAdd(DateInterval.DayOfYear, NewValue, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_06.Text = $"{MyDate.Day.ToString.PadLeft(2, "0"c)} {INTERFACE_CaricaStringa(150 + MyDate.Month)}"
            lblSUBMENU_05_03_SECT_03_TMR_06.Tag = MyDate.Month
        Else
            Dim MyHour As Integer = CInt(NewValue \ 60)
            Dim MyMinute As Integer = NewValue Mod 60
            lblSUBMENU_05_03_SECT_03_TMR_06.Text = $"{MyHour.ToString.PadLeft(2, "0"c)} : {MyMinute.ToString.PadLeft(2, "0"c)}"
            lblSUBMENU_05_03_SECT_03_TMR_06.Tag = 0
        End If

    End Sub

End Class
