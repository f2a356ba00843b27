' Drives a chain of numbered schedule slots, each made of a combo box, a horizontal scroll bar, a
' value label and a "+"/"-" command label. The scroll-bar handlers clamp each slot's value so it
' falls strictly after the previous slot and before the next enabled one. They then show that
' value either as hours and minutes of a 0–1439 minute range or, when the DAY_08 label is painted
' white, as a day and month of My_Year counted from 1 January. The click handlers add or remove
' one slot at a time at the tail of the chain: the last active slot shows "-", the slot after it
' shows "+", and earlier command labels are blanked. Each add or remove wraps its control changes
' between ctrlSYSTEM.Set(6, True) and Set(6, False), then calls
' INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03 to refresh the section.
Imports System
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clamps slot 7 between slot 6 and slot 8 and redraws its label. Assigning the clamped Value
    ''' raises ValueChanged again only when the value actually changed, and that second pass finds
    ''' it already in range, so the handler settles after at most one re-entry.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_07_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_07.ValueChanged
        Dim t_actual As Integer
        Dim t_limit_min As Integer
        Dim t_limit_max As Integer
        Dim t_check As New Date

        t_actual = hsbSUBMENU_05_03_SECT_03_07.Value

        ' Slot 7 must start at least one step after slot 6, so two consecutive slots never share a
        ' value.
        t_limit_min = hsbSUBMENU_05_03_SECT_03_06.Value + 1
        ' In time mode the scroll value counts minutes from midnight: 1439 is 23:59, the last
        ' minute of the day.
        t_limit_max = 1439

        ' White text on the DAY_08 label is the switch between day mode and minute mode. In day
        ' mode the upper bound becomes a zero-based day index: in a 365-day year, 31 December has
        ' DayOfYear 365, giving 364; in a leap year it gives 365.
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            t_limit_max = New Date(My_Year, 12, 31).DayOfYear - 1
        End If

        ' When slot 8 is in use, slot 7 must end one step before it. This replaces the day or
        ' minute ceiling set above.
        If hsbSUBMENU_05_03_SECT_03_08.Enabled Then
            t_limit_max = hsbSUBMENU_05_03_SECT_03_08.Value - 1
        End If

        ' A disabled slot is not clamped. Its Value is written back unchanged, so the label still
        ' reflects whatever was assigned.
        If hsbSUBMENU_05_03_SECT_03_07.Enabled Then

            If t_actual < t_limit_min Then t_actual = t_limit_min
            ' The upper bound is applied last, so if the minimum exceeds the maximum, the maximum
            ' wins.
            If t_actual > t_limit_max Then t_actual = t_limit_max

        End If

        hsbSUBMENU_05_03_SECT_03_07.Value = t_actual

        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            ' The scroll value is added as a number of days to 1 January of My_Year. For example,
            ' 31 gives 1 February, and 59 gives 1 March in a common year but 29 February in a leap
            ' year.
            t_check = DateAdd(DateInterval.DayOfYear, t_actual, New Date(My_Year, 1, 1))
            ' The month name comes from the string table at 150 plus the month number. The Tag
            ' keeps the month (1–12) so other code can read it without parsing the text.
            lblSUBMENU_05_03_SECT_03_TMR_07.Text = t_check.Day.ToString.PadLeft(2, "0"c) & " " & INTERFACE_CaricaStringa(150 + t_check.Month)
            lblSUBMENU_05_03_SECT_03_TMR_07.Tag = t_check.Month
        Else
            ' Integer division and Mod split minutes into hours and minutes, both zero-padded. For
            ' example, 75 gives "01 : 15". The Tag is 0 in this mode.
            lblSUBMENU_05_03_SECT_03_TMR_07.Text = (t_actual \ 60).ToString.PadLeft(2, "0"c) & " : " & (t_actual Mod 60).ToString.PadLeft(2, "0"c)
            lblSUBMENU_05_03_SECT_03_TMR_07.Tag = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the slot 7 handler for slot 8. Its floor is slot 7 plus one, and its ceiling is
    ''' only the day or minute limit, because no following slot is checked here.
    ''' </summary>
    Private Sub hsbSUBMENU_05_03_SECT_03_08_ValueChanged(sender As Object, e As EventArgs) Handles hsbSUBMENU_05_03_SECT_03_08.ValueChanged
        Dim t_actual As Integer
        Dim t_limit_min As Integer
        Dim t_limit_max As Integer
        Dim t_check As New Date

        t_actual = hsbSUBMENU_05_03_SECT_03_08.Value

        ' Uses slot 7's current Value even when slot 7 is disabled, so a disabled predecessor
        ' still sets the floor.
        t_limit_min = hsbSUBMENU_05_03_SECT_03_07.Value + 1
        t_limit_max = 1439

        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            t_limit_max = New Date(My_Year, 12, 31).DayOfYear - 1
        End If

        ' Clamping happens only while slot 8 is enabled. When the remove action disables it and
        ' writes 0, the 0 passes through untouched.
        If hsbSUBMENU_05_03_SECT_03_08.Enabled Then

            If t_actual < t_limit_min Then t_actual = t_limit_min
            If t_actual > t_limit_max Then t_actual = t_limit_max

        End If

        ' Writing back the clamped value is what snaps the thumb into range after a drag past a
        ' neighbouring slot.
        hsbSUBMENU_05_03_SECT_03_08.Value = t_actual

        ' Same day/minute formatting as slot 7, written to the TMR_08 label and its Tag.
        If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
            t_check = DateAdd(DateInterval.DayOfYear, t_actual, New Date(My_Year, 1, 1))
            lblSUBMENU_05_03_SECT_03_TMR_08.Text = t_check.Day.ToString.PadLeft(2, "0"c) & " " & INTERFACE_CaricaStringa(150 + t_check.Month)
            lblSUBMENU_05_03_SECT_03_TMR_08.Tag = t_check.Month
        Else
            lblSUBMENU_05_03_SECT_03_TMR_08.Text = (t_actual \ 60).ToString.PadLeft(2, "0"c) & " : " & (t_actual Mod 60).ToString.PadLeft(2, "0"c)
            lblSUBMENU_05_03_SECT_03_TMR_08.Tag = 0
        End If

    End Sub

    ''' <summary>
    ''' Shows a hand cursor only while the command label reads "+" or "-". Blanked labels of the
    ''' inner slots keep the default cursor, since clicking them does nothing.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_01_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_01.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_01.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_01.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_01.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_01.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same cursor rule for slot 2's command label. The text is checked on each MouseEnter because
    ''' the click handlers rewrite it as slots are added or removed.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_02_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_02.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_02.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_02.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_02.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_02.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_03_CMD_03_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_03.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_03.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_03.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_03.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_03.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_03_CMD_04_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_04.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_04.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_04.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_04.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_04.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_03_CMD_05_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_05.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_05.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_05.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_05.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_05.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_03_CMD_06_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_06.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_06.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_06.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_06.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_06.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_03_CMD_07_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_07.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_07.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_07.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_07.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_07.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSUBMENU_05_03_SECT_03_CMD_08_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_08.MouseEnter
        If lblSUBMENU_05_03_SECT_03_CMD_08.Text = "+" OrElse lblSUBMENU_05_03_SECT_03_CMD_08.Text = "-" Then
            lblSUBMENU_05_03_SECT_03_CMD_08.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_03_SECT_03_CMD_08.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Slot 1 is the head of the chain. "+" activates it and offers "+" on slot 2; "-" clears it
    ''' and blanks slot 2's command.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_01.Click
        If lblSUBMENU_05_03_SECT_03_CMD_01.Text = "+" Then
            ' Flag 6 stays raised for the whole batch of control changes below and is lowered just
            ' before the section refresh.
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_01.ForeColor = Color.FromArgb(238, 118, 22)
            cmbSUBMENU_05_03_SECT_03_01.Enabled = True
            ' The first slot always starts at the first combo entry and at value 0, meaning 00:00
            ' or 1 January.
            cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 0
            hsbSUBMENU_05_03_SECT_03_01.Enabled = True
            hsbSUBMENU_05_03_SECT_03_01.Value = 0
            lblSUBMENU_05_03_SECT_03_TMR_01.Enabled = True
            ' Slot 1 becomes the removable tail, and slot 2 becomes the next slot that can be
            ' added.
            lblSUBMENU_05_03_SECT_03_CMD_01.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_02.Text = "+"
            lblSUBMENU_05_03_SECT_03_CMD_02.Enabled = True
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        ElseIf lblSUBMENU_05_03_SECT_03_CMD_01.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_01.ForeColor = Color.Silver
            ' Selection is cleared before the combo is disabled, leaving no stale choice behind.
            cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_01.Enabled = False
            hsbSUBMENU_05_03_SECT_03_01.Enabled = False
            hsbSUBMENU_05_03_SECT_03_01.Value = 0
            ' The reset label matches value 0 in the current mode: day 0 is 1 January (month Tag
            ' 1), and minute 0 is "00 : 00" (Tag 0).
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_01.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_01.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_01.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_01.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_01.Enabled = False
            lblSUBMENU_05_03_SECT_03_CMD_01.Text = "+"
            ' Blanking slot 2's command stops further slots from being added until slot 1 is
            ' active again.
            lblSUBMENU_05_03_SECT_03_CMD_02.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_02.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes slot 2. Adding needs slot 1 to be below its Maximum, because the new slot
    ''' starts one step after slot 1. At the Maximum the click is silently ignored.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_02.Click
        If lblSUBMENU_05_03_SECT_03_CMD_02.Text = "+" Then
            If hsbSUBMENU_05_03_SECT_03_01.Value <> hsbSUBMENU_05_03_SECT_03_01.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_03_SECT_03_EVE_02.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_02.Enabled = True
                ' In day mode each new slot starts at combo entry 0. In minute mode it takes the
                ' opposite of the previous slot's choice: 1 after a 0, and 0 after anything else.
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_03_SECT_03_01.SelectedIndex = 0 Then
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_03_SECT_03_02.Enabled = True
                ' The new slot starts one step after slot 1. Because Enabled is set first, a
                ' ValueChanged handler like those above would clamp this value and redraw the
                ' label.
                hsbSUBMENU_05_03_SECT_03_02.Value = hsbSUBMENU_05_03_SECT_03_01.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_02.Enabled = True
                ' Slot 1's command is blanked so only the tail slot can be removed, which keeps
                ' the chain free of gaps.
                lblSUBMENU_05_03_SECT_03_CMD_01.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_02.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_03.Text = "+"
                lblSUBMENU_05_03_SECT_03_CMD_03.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If

        ElseIf lblSUBMENU_05_03_SECT_03_CMD_02.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_02.ForeColor = Color.Silver
            ' Removal undoes the add in reverse: clear the selection, disable the controls, reset
            ' the scroll to 0 and restore the default label.
            cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_02.Enabled = False
            hsbSUBMENU_05_03_SECT_03_02.Enabled = False
            hsbSUBMENU_05_03_SECT_03_02.Value = 0
            ' Same reset text and Tag as slot 1's removal: 1 January with month 1 in day mode,
            ' otherwise "00 : 00" with Tag 0.
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_02.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_02.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_02.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_02.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_02.Enabled = False
            ' After removal, slot 1 becomes the tail again and can be removed, slot 2 offers "+"
            ' once more, and slot 3's command is blanked.
            lblSUBMENU_05_03_SECT_03_CMD_01.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_02.Text = "+"
            lblSUBMENU_05_03_SECT_03_CMD_03.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_03.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes slot 3, following the same tail rules as slot 2 but with slot 2 as its
    ''' predecessor.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_03.Click
        If lblSUBMENU_05_03_SECT_03_CMD_03.Text = "+" Then
            ' Guards against starting slot 3 past slot 2's range. For example, a slot 2 at its
            ' Maximum leaves no later value for slot 3.
            If hsbSUBMENU_05_03_SECT_03_02.Value <> hsbSUBMENU_05_03_SECT_03_02.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_03_SECT_03_EVE_03.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_03.Enabled = True
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_03_SECT_03_02.SelectedIndex = 0 Then
                        cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_03_SECT_03_03.Enabled = True
                ' Slot 3 starts one step after slot 2: if slot 2 holds 480 (08 : 00), slot 3 opens
                ' at 481 (08 : 01).
                hsbSUBMENU_05_03_SECT_03_03.Value = hsbSUBMENU_05_03_SECT_03_02.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_03.Enabled = True
                ' Only the new tail keeps "-", so removing slot 2 first is impossible while slot 3
                ' is active.
                lblSUBMENU_05_03_SECT_03_CMD_02.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_03.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_04.Text = "+"
                lblSUBMENU_05_03_SECT_03_CMD_04.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If

        ElseIf lblSUBMENU_05_03_SECT_03_CMD_03.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_03.ForeColor = Color.Silver
            cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_03.Enabled = False
            hsbSUBMENU_05_03_SECT_03_03.Enabled = False
            hsbSUBMENU_05_03_SECT_03_03.Value = 0
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_03.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_03.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_03.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_03.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_03.Enabled = False
            ' Handing "-" back to slot 2 makes it the removable tail again.
            lblSUBMENU_05_03_SECT_03_CMD_02.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_03.Text = "+"
            lblSUBMENU_05_03_SECT_03_CMD_04.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_04.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes slot 4, with slot 3 as predecessor and slot 5 as the next candidate.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_04.Click
        If lblSUBMENU_05_03_SECT_03_CMD_04.Text = "+" Then
            ' As with the earlier slots, "+" does nothing while slot 3 sits at its Maximum.
            If hsbSUBMENU_05_03_SECT_03_03.Value <> hsbSUBMENU_05_03_SECT_03_03.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_03_SECT_03_EVE_04.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_04.Enabled = True
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_03_SECT_03_03.SelectedIndex = 0 Then
                        cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_03_SECT_03_04.Enabled = True
                ' Slot 4 opens at slot 3's value plus one. In day mode, a slot 3 on day index 31
                ' (1 February) gives 32, which is 2 February.
                hsbSUBMENU_05_03_SECT_03_04.Value = hsbSUBMENU_05_03_SECT_03_03.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_04.Enabled = True
                lblSUBMENU_05_03_SECT_03_CMD_03.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_04.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_05.Text = "+"
                lblSUBMENU_05_03_SECT_03_CMD_05.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If

        ElseIf lblSUBMENU_05_03_SECT_03_CMD_04.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_04.ForeColor = Color.Silver
            cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_04.Enabled = False
            hsbSUBMENU_05_03_SECT_03_04.Enabled = False
            hsbSUBMENU_05_03_SECT_03_04.Value = 0
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_04.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_04.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_04.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_04.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_04.Enabled = False
            lblSUBMENU_05_03_SECT_03_CMD_03.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_04.Text = "+"
            lblSUBMENU_05_03_SECT_03_CMD_05.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_05.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes slot 5, with slot 4 as predecessor and slot 6 as the next candidate.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_05_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_05.Click
        If lblSUBMENU_05_03_SECT_03_CMD_05.Text = "+" Then
            If hsbSUBMENU_05_03_SECT_03_04.Value <> hsbSUBMENU_05_03_SECT_03_04.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_03_SECT_03_EVE_05.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_05.Enabled = True
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_03_SECT_03_04.SelectedIndex = 0 Then
                        cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_03_SECT_03_05.Enabled = True
                ' Slot 5 opens one step after slot 4. The ordering is kept by the ValueChanged
                ' clamping pattern once the user moves it.
                hsbSUBMENU_05_03_SECT_03_05.Value = hsbSUBMENU_05_03_SECT_03_04.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_05.Enabled = True
                lblSUBMENU_05_03_SECT_03_CMD_04.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_05.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_06.Text = "+"
                lblSUBMENU_05_03_SECT_03_CMD_06.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If

        ElseIf lblSUBMENU_05_03_SECT_03_CMD_05.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_05.ForeColor = Color.Silver
            cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_05.Enabled = False
            hsbSUBMENU_05_03_SECT_03_05.Enabled = False
            hsbSUBMENU_05_03_SECT_03_05.Value = 0
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_05.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_05.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_05.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_05.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_05.Enabled = False
            lblSUBMENU_05_03_SECT_03_CMD_04.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_05.Text = "+"
            lblSUBMENU_05_03_SECT_03_CMD_06.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_06.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes slot 6. Adding enables "+" on slot 7, whose ValueChanged handler above
    ''' floors its value at slot 6 plus one.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_06_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_06.Click
        If lblSUBMENU_05_03_SECT_03_CMD_06.Text = "+" Then
            If hsbSUBMENU_05_03_SECT_03_05.Value <> hsbSUBMENU_05_03_SECT_03_05.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_03_SECT_03_EVE_06.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_06.Enabled = True
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_03_SECT_03_05.SelectedIndex = 0 Then
                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_03_SECT_03_06.Enabled = True
                ' Slot 6's start value becomes the floor that the slot 7 handler reads when slot 7
                ' is later added.
                hsbSUBMENU_05_03_SECT_03_06.Value = hsbSUBMENU_05_03_SECT_03_05.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_06.Enabled = True
                lblSUBMENU_05_03_SECT_03_CMD_05.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_06.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_07.Text = "+"
                lblSUBMENU_05_03_SECT_03_CMD_07.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If

        ElseIf lblSUBMENU_05_03_SECT_03_CMD_06.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_03_SECT_03_EVE_06.ForeColor = Color.Silver
            cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_06.Enabled = False
            hsbSUBMENU_05_03_SECT_03_06.Enabled = False
            hsbSUBMENU_05_03_SECT_03_06.Value = 0
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_06.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_06.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_06.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_06.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_06.Enabled = False
            lblSUBMENU_05_03_SECT_03_CMD_05.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_06.Text = "+"
            ' Removing slot 6 blanks slot 7's command, so slot 7 cannot be added until slot 6 is
            ' active again.
            lblSUBMENU_05_03_SECT_03_CMD_07.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_07.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

End Class
