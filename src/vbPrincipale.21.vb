' Manages a chain of up to eight schedule rows in one submenu section, where each row has an event
' label, a combo box, a scroll bar and a timer label. The CMD labels act as buttons whose text
' ("+", "-" or empty) sets what a click does. A "+" activates the next row and turns the button
' into "-". A "-" clears that row again. Only the newest active row shows "-", and every row above
' it has its button cleared, so rows are added and removed strictly in order. Each click wraps its
' control changes in ctrlSYSTEM.Set(6, True/False) and then calls
' INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03.
Option Explicit On

Imports System.Math

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region "CTRLSYSTEM (COMMAND, TMR_INT)"
#End Region

#Region "DEFINIZIONE VARIABILI"
#End Region

#Region "SUBMENU_05_02_SECT_03"


    ''' <summary>
    ''' Shows the hand cursor only when the label currently reads "+" or "-", the two texts the
    ''' click handlers act on; a cleared label keeps the default cursor, so the pointer hints
    ''' whether a click will do anything.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_04_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_04.MouseEnter
        If lblSUBMENU_05_02_SECT_03_CMD_04.Text = "+" OrElse lblSUBMENU_05_02_SECT_03_CMD_04.Text = "-" Then
            lblSUBMENU_05_02_SECT_03_CMD_04.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_02_SECT_03_CMD_04.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same hover rule for CMD_05, whose text is set to "+" by CMD_04's add branch and cleared
    ''' again when row 4 is removed or row 5 is activated and locks it.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_05_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_05.MouseEnter
        If lblSUBMENU_05_02_SECT_03_CMD_05.Text = "+" OrElse lblSUBMENU_05_02_SECT_03_CMD_05.Text = "-" Then
            lblSUBMENU_05_02_SECT_03_CMD_05.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_02_SECT_03_CMD_05.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same hover rule for CMD_06; its text follows rows 5 and 6 in the same way as the other
    ''' buttons in the chain.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_06_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_06.MouseEnter
        If lblSUBMENU_05_02_SECT_03_CMD_06.Text = "+" OrElse lblSUBMENU_05_02_SECT_03_CMD_06.Text = "-" Then
            lblSUBMENU_05_02_SECT_03_CMD_06.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_02_SECT_03_CMD_06.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same hover rule for CMD_07.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_07_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_07.MouseEnter
        If lblSUBMENU_05_02_SECT_03_CMD_07.Text = "+" OrElse lblSUBMENU_05_02_SECT_03_CMD_07.Text = "-" Then
            lblSUBMENU_05_02_SECT_03_CMD_07.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_02_SECT_03_CMD_07.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same hover rule for CMD_08, the last button; only CMD_07's handler gives it a "+" or clears
    ''' it.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_08_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_08.MouseEnter
        If lblSUBMENU_05_02_SECT_03_CMD_08.Text = "+" OrElse lblSUBMENU_05_02_SECT_03_CMD_08.Text = "-" Then
            lblSUBMENU_05_02_SECT_03_CMD_08.Cursor = Cursors.Hand
        Else
            lblSUBMENU_05_02_SECT_03_CMD_08.Cursor = Cursors.Default
        End If
    End Sub
#Region "EVENTO : CLICK (TMR_STD)"
    ''' <summary>
    ''' Toggles the first row. Unlike the later rows, adding it needs no scroll-bar check and starts
    ''' from fixed values (combo index 0, bar value 0), which the later rows then build on.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_01.Click
        If lblSUBMENU_05_02_SECT_03_CMD_01.Text = "+" Then
            ' Flag 6 stays set for every control change below and is cleared before the refresh
            ' call, in both branches and in every handler in this section.
            ctrlSYSTEM.Set(6, True)
            ' The orange fore colour marks an active row; the remove branch sets it back to
            ' Silver.
            lblSUBMENU_05_02_SECT_03_EVE_01.ForeColor = Color.FromArgb(238, 118, 22)
            cmbSUBMENU_05_02_SECT_03_01.Enabled = True
            ' Row 1 always starts at combo index 0 and bar value 0, whatever the DAY_08 mode.
            cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 0
            hsbSUBMENU_05_02_SECT_03_01.Enabled = True
            hsbSUBMENU_05_02_SECT_03_01.Value = 0
            lblSUBMENU_05_02_SECT_03_TMR_01.Enabled = True
            ' Row 1's button becomes "-" so the next click removes it, and CMD_02 gets "+" and is
            ' enabled so a second row can be added.
            lblSUBMENU_05_02_SECT_03_CMD_01.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_02.Text = "+"
            lblSUBMENU_05_02_SECT_03_CMD_02.Enabled = True
            ctrlSYSTEM.Set(6, False)
            ' Runs after flag 6 is cleared, so it sees the finished state of the row.
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_01.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_01.ForeColor = Color.Silver
            ' Index -1 clears the combo selection, so a removed row keeps no value.
            cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_01.Enabled = False
            hsbSUBMENU_05_02_SECT_03_01.Enabled = False
            hsbSUBMENU_05_02_SECT_03_01.Value = 0
            ' DAY_08's white fore colour selects the mode. In that mode the timer label is reset
            ' to "01 " plus string 151 with Tag 1; otherwise it is reset to "00 : 00" with Tag 0.
            ' Tag holds the number that matches the leading part of the text.
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_01.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_01.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_01.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_01.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_01.Enabled = False
            lblSUBMENU_05_02_SECT_03_CMD_01.Text = "+"
            ' CMD_02 is cleared and disabled so no second row can be added while row 1 is
            ' inactive.
            lblSUBMENU_05_02_SECT_03_CMD_02.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_02.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Toggles row 2. CMD_03 to CMD_07 repeat this pattern with every index shifted by one: add
    ''' checks the previous bar, fills row n from row n-1 and hands "+" to the next button; remove
    ''' undoes that and gives "-" back to the previous button.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_02.Click
        If lblSUBMENU_05_02_SECT_03_CMD_02.Text = "+" Then
            ' A new row is added only if the previous bar is below its own Maximum, because the
            ' new bar starts one step higher. If the previous bar is at Maximum, the click does
            ' nothing and flag 6 is not touched.
            If hsbSUBMENU_05_02_SECT_03_01.Value <> hsbSUBMENU_05_02_SECT_03_01.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_02.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_02.Enabled = True
                ' In DAY_08 white mode every combo starts at index 0. Otherwise the new combo
                ' takes the opposite of the previous one: a previous index of 0 gives 1, and any
                ' other index, including 1, gives 0. For example, rows set 0, 1, 0 make row 4
                ' start at 1.
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_02_SECT_03_01.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_02.Enabled = True
                ' The new bar starts one above the previous one. For example, previous value 5
                ' gives 6. This keeps the starting values rising along the chain.
                hsbSUBMENU_05_02_SECT_03_02.Value = hsbSUBMENU_05_02_SECT_03_01.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_02.Enabled = True
                ' Clearing CMD_01's text makes its clicks match neither branch, so row 1 cannot be
                ' removed while row 2 exists. It stays Enabled but becomes inert.
                lblSUBMENU_05_02_SECT_03_CMD_01.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_02.Text = "-"
                lblSUBMENU_05_02_SECT_03_CMD_03.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_03.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_02.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_02.ForeColor = Color.Silver
            ' As in row 1, the selection is cleared before the combo is disabled, and the bar is
            ' reset to 0.
            cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_02.Enabled = False
            hsbSUBMENU_05_02_SECT_03_02.Enabled = False
            hsbSUBMENU_05_02_SECT_03_02.Value = 0
            ' The same DAY_08 mode test chooses the reset text and Tag for this row's timer label.
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_02.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_02.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_02.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_02.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_02.Enabled = False
            ' CMD_01 gets "-" back so row 1 becomes the removable last row again, and CMD_02
            ' returns to "+" so row 2 can be added anew.
            lblSUBMENU_05_02_SECT_03_CMD_01.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_02.Text = "+"
            ' CMD_03 is cleared and disabled because row 3 can no longer follow an inactive row 2.
            lblSUBMENU_05_02_SECT_03_CMD_03.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_03.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Row 3: same add and remove rules as row 2, one position further along the chain.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_03.Click
        If lblSUBMENU_05_02_SECT_03_CMD_03.Text = "+" Then
            ' Compares bar 2 against its own Maximum before bar 3 is set to one more than it.
            If hsbSUBMENU_05_02_SECT_03_02.Value <> hsbSUBMENU_05_02_SECT_03_02.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_03.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_03.Enabled = True
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0
                Else
                    ' Alternates against row 2's combo unless DAY_08 is white.
                    If cmbSUBMENU_05_02_SECT_03_02.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_03.Enabled = True
                ' For example, bars 0, 1 in rows 1–2 give row 3 a starting value of 2 when each
                ' row is added with the previous bar untouched.
                hsbSUBMENU_05_02_SECT_03_03.Value = hsbSUBMENU_05_02_SECT_03_02.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_03.Enabled = True
                ' Locks row 2 by clearing its button text; only row 3 can now be removed.
                lblSUBMENU_05_02_SECT_03_CMD_02.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_03.Text = "-"
                lblSUBMENU_05_02_SECT_03_CMD_04.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_04.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_03.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_03.ForeColor = Color.Silver
            cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_03.Enabled = False
            hsbSUBMENU_05_02_SECT_03_03.Enabled = False
            hsbSUBMENU_05_02_SECT_03_03.Value = 0
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_03.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_03.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_03.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_03.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_03.Enabled = False
            lblSUBMENU_05_02_SECT_03_CMD_02.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_03.Text = "+"
            ' Row 4 can no longer be added until row 3 is active again.
            lblSUBMENU_05_02_SECT_03_CMD_04.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_04.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Row 4, driven by the same pattern; the "+" on CMD_04 comes from CMD_03's add branch.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_04.Click
        If lblSUBMENU_05_02_SECT_03_CMD_04.Text = "+" Then
            ' Blocked when bar 3 is already at its Maximum.
            If hsbSUBMENU_05_02_SECT_03_03.Value <> hsbSUBMENU_05_02_SECT_03_03.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_04.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_04.Enabled = True
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0
                Else
                    ' Alternation reads row 3's combo, so a chain added outside DAY_08 white mode
                    ' usually alternates 0, 1, 0, 1.
                    If cmbSUBMENU_05_02_SECT_03_03.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_04.Enabled = True
                hsbSUBMENU_05_02_SECT_03_04.Value = hsbSUBMENU_05_02_SECT_03_03.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_04.Enabled = True
                ' Row 3's button is emptied so it matches no click branch and shows the default
                ' cursor on hover.
                lblSUBMENU_05_02_SECT_03_CMD_03.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_04.Text = "-"
                lblSUBMENU_05_02_SECT_03_CMD_05.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_05.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_04.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_04.ForeColor = Color.Silver
            cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_04.Enabled = False
            hsbSUBMENU_05_02_SECT_03_04.Enabled = False
            hsbSUBMENU_05_02_SECT_03_04.Value = 0
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_04.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_04.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_04.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_04.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_04.Enabled = False
            lblSUBMENU_05_02_SECT_03_CMD_03.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_04.Text = "+"
            lblSUBMENU_05_02_SECT_03_CMD_05.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_05.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Row 5 follows the same rules, reading row 4's bar and combo.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_05_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_05.Click
        If lblSUBMENU_05_02_SECT_03_CMD_05.Text = "+" Then
            ' The guard uses bar 4's Maximum; the value written below is bar 4 plus one.
            If hsbSUBMENU_05_02_SECT_03_04.Value <> hsbSUBMENU_05_02_SECT_03_04.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_05.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_05.Enabled = True
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_02_SECT_03_04.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_05.Enabled = True
                ' Keeps row 5's starting value strictly above row 4's.
                hsbSUBMENU_05_02_SECT_03_05.Value = hsbSUBMENU_05_02_SECT_03_04.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_05.Enabled = True
                lblSUBMENU_05_02_SECT_03_CMD_04.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_05.Text = "-"
                lblSUBMENU_05_02_SECT_03_CMD_06.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_06.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_05.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_05.ForeColor = Color.Silver
            cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_05.Enabled = False
            hsbSUBMENU_05_02_SECT_03_05.Enabled = False
            hsbSUBMENU_05_02_SECT_03_05.Value = 0
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_05.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_05.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_05.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_05.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_05.Enabled = False
            lblSUBMENU_05_02_SECT_03_CMD_04.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_05.Text = "+"
            lblSUBMENU_05_02_SECT_03_CMD_06.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_06.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Row 6, same pattern, reading row 5's controls.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_06_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_06.Click
        If lblSUBMENU_05_02_SECT_03_CMD_06.Text = "+" Then
            If hsbSUBMENU_05_02_SECT_03_05.Value <> hsbSUBMENU_05_02_SECT_03_05.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_06.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_06.Enabled = True
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0
                Else
                    If cmbSUBMENU_05_02_SECT_03_05.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_06.Enabled = True
                ' For example, bar 5 at 9 makes row 6 start at 10.
                hsbSUBMENU_05_02_SECT_03_06.Value = hsbSUBMENU_05_02_SECT_03_05.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_06.Enabled = True
                lblSUBMENU_05_02_SECT_03_CMD_05.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_06.Text = "-"
                lblSUBMENU_05_02_SECT_03_CMD_07.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_07.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_06.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_06.ForeColor = Color.Silver
            cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_06.Enabled = False
            hsbSUBMENU_05_02_SECT_03_06.Enabled = False
            hsbSUBMENU_05_02_SECT_03_06.Value = 0
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_06.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_06.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_06.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_06.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_06.Enabled = False
            lblSUBMENU_05_02_SECT_03_CMD_05.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_06.Text = "+"
            lblSUBMENU_05_02_SECT_03_CMD_07.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_07.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
    ''' <summary>
    ''' Row 7 is the last row these handlers add from; its add branch arms CMD_08 for an eighth row.
    ''' </summary>
    Private Sub lblSUBMENU_05_02_SECT_03_CMD_07_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_02_SECT_03_CMD_07.Click
        If lblSUBMENU_05_02_SECT_03_CMD_07.Text = "+" Then
            ' Blocked when bar 6 is already at its Maximum.
            If hsbSUBMENU_05_02_SECT_03_06.Value <> hsbSUBMENU_05_02_SECT_03_06.Maximum Then
                ctrlSYSTEM.Set(6, True)
                lblSUBMENU_05_02_SECT_03_EVE_07.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_02_SECT_03_07.Enabled = True
                If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0
                Else
                    ' Alternates against row 6's combo when DAY_08 is not white.
                    If cmbSUBMENU_05_02_SECT_03_06.SelectedIndex = 0 Then
                        cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 1
                    Else
                        cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = 0
                    End If
                End If
                hsbSUBMENU_05_02_SECT_03_07.Enabled = True
                hsbSUBMENU_05_02_SECT_03_07.Value = hsbSUBMENU_05_02_SECT_03_06.Value + 1
                lblSUBMENU_05_02_SECT_03_TMR_07.Enabled = True
                lblSUBMENU_05_02_SECT_03_CMD_06.Text = ""
                lblSUBMENU_05_02_SECT_03_CMD_07.Text = "-"
                ' CMD_08 gets "+" and is enabled only here; its hover handler above then shows the
                ' hand cursor.
                lblSUBMENU_05_02_SECT_03_CMD_08.Text = "+"
                lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = True
                ctrlSYSTEM.Set(6, False)
                INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
            End If
        ElseIf lblSUBMENU_05_02_SECT_03_CMD_07.Text = "-" Then
            ctrlSYSTEM.Set(6, True)
            lblSUBMENU_05_02_SECT_03_EVE_07.ForeColor = Color.Silver
            cmbSUBMENU_05_02_SECT_03_07.SelectedIndex = -1
            cmbSUBMENU_05_02_SECT_03_07.Enabled = False
            hsbSUBMENU_05_02_SECT_03_07.Enabled = False
            hsbSUBMENU_05_02_SECT_03_07.Value = 0
            If lblSUBMENU_05_02_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_02_SECT_03_TMR_07.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_02_SECT_03_TMR_07.Tag = 1
            Else
                lblSUBMENU_05_02_SECT_03_TMR_07.Text = "00 : 00"
                lblSUBMENU_05_02_SECT_03_TMR_07.Tag = 0
            End If
            lblSUBMENU_05_02_SECT_03_TMR_07.Enabled = False
            lblSUBMENU_05_02_SECT_03_CMD_06.Text = "-"
            lblSUBMENU_05_02_SECT_03_CMD_07.Text = "+"
            ' CMD_08 is emptied and disabled, matching how every other remove branch disarms the
            ' button after it.
            lblSUBMENU_05_02_SECT_03_CMD_08.Text = ""
            lblSUBMENU_05_02_SECT_03_CMD_08.Enabled = False
            ctrlSYSTEM.Set(6, False)
            INTERFACE_Aggiornamento_SUBMENU_05_02_SECT_03()
        End If
    End Sub
#End Region
#End Region
End Class
