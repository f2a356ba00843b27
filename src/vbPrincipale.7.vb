' Shows and changes one 4-bit selection held in element 2 of the configuration buffer, offered as
' fifteen rows on the SUBMENU_01_02 panel. INTERFACE_Inizializza_SUBMENU_01_02 reads the
' configuration with RCQ500W00_ParamCONFIG_READ. It then gives each row a caption and a command
' label whose Tag is 48 for the row whose code matches the low nibble of ATM_MEMORIA_Buffer(2),
' and 49 for every other row. That Tag is the state the rest of the code shares: the mouse
' handlers pick colours from it, and the click handlers ignore rows tagged 48. A click on another
' row rereads the configuration, copies 32 elements of ATM_MEMORIA_Buffer into AFM_MEMORIA_Buffer,
' writes that row's code into element 2, saves, redraws the panel and sends a command, each step
' running only after the previous one returned True.
Partial Public Class vbPrincipale
    Inherits Form

#Region "Parametri di Configurazione del ATM"

#Region "Gestione Interfaccia SUBMENU_01_02"

    ''' <summary>
    ''' Rebuilds the fifteen rows from freshly read values, and can be called again at any time, as
    ''' the click handlers do after a save. Each row compares the low nibble of
    ''' ATM_MEMORIA_Buffer(2) with its own fixed code. The codes 1 to 15 are each used by exactly
    ''' one row, in the order 1, 5, 13, 2, 10, 6, 14, 4, 12, 3, 11, 8, 15, 9, 7, so a low nibble of
    ''' 0 leaves every row tagged 49.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_01_02()

        ' Both command labels are hidden while this panel is set up, and nothing in this method
        ' shows them again.
        lblSUBMENU_01_COMANDI_01.Visible = False : lblSUBMENU_01_COMANDI_02.Visible = False
        ' Refreshes ATM_MEMORIA_Buffer before it is tested below. The Boolean result is not
        ' checked, so a failed read does not stop the rows from being drawn from the buffer as it
        ' then stands.
        RCQ500W00_ParamCONFIG_READ(False)

        ' The caption Tag stores the string index it was loaded with: 50 to 62 for rows 01 to 13,
        ' 200 for row 14 and 63 for row 15.
        lblSUBMENU_01_02_PROT_01.Text = INTERFACE_CaricaStringa(50) : lblSUBMENU_01_02_PROT_01.Tag = 50
        ' Only bits 0 to 3 take part in the test. With ATM_MEMORIA_Buffer(2) = &H21 the masked
        ' value is 1, so row 01 is marked whatever the upper nibble holds.
        If (ATM_MEMORIA_Buffer(2) And &HF) = 1 Then
            ' The marked row gets string 48, Tag 48, right alignment and Gray. The Tag is what the
            ' mouse and click handlers later test, so it must stay in step with the text.
            lblSUBMENU_01_02_PROT_01_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_01_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_01_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_01_CMD.ForeColor = Color.Gray
        Else
            ' Every unmarked row gets string 49, Tag 49, left alignment and DarkGray, which is the
            ' resting colour the MouseLeave handler restores.
            lblSUBMENU_01_02_PROT_01_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_01_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_01_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_01_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_02.Text = INTERFACE_CaricaStringa(51) : lblSUBMENU_01_02_PROT_02.Tag = 51
        ' Row 02 answers to code 5, so the order of the rows does not follow the order of the
        ' codes.
        If (ATM_MEMORIA_Buffer(2) And &HF) = 5 Then
            lblSUBMENU_01_02_PROT_02_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_02_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_02_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_02_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_02_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_02_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_02_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_02_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_03.Text = INTERFACE_CaricaStringa(52) : lblSUBMENU_01_02_PROT_03.Tag = 52
        ' Row 03 answers to code 13. A stored &HFD masks to 13 and marks this row.
        If (ATM_MEMORIA_Buffer(2) And &HF) = 13 Then
            lblSUBMENU_01_02_PROT_03_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_03_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_03_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_03_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_03_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_03_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_03_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_03_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_04.Text = INTERFACE_CaricaStringa(53) : lblSUBMENU_01_02_PROT_04.Tag = 53
        If (ATM_MEMORIA_Buffer(2) And &HF) = 2 Then
            lblSUBMENU_01_02_PROT_04_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_04_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_04_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_04_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_04_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_04_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_04_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_04_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_05.Text = INTERFACE_CaricaStringa(54) : lblSUBMENU_01_02_PROT_05.Tag = 54
        If (ATM_MEMORIA_Buffer(2) And &HF) = 10 Then
            lblSUBMENU_01_02_PROT_05_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_05_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_05_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_05_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_05_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_05_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_05_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_05_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_06.Text = INTERFACE_CaricaStringa(55) : lblSUBMENU_01_02_PROT_06.Tag = 55
        If (ATM_MEMORIA_Buffer(2) And &HF) = 6 Then
            lblSUBMENU_01_02_PROT_06_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_06_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_06_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_06_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_06_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_06_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_06_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_06_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_07.Text = INTERFACE_CaricaStringa(56) : lblSUBMENU_01_02_PROT_07.Tag = 56
        ' Row 07 answers to code 14, which needs three of the four low bits set (&HE).
        If (ATM_MEMORIA_Buffer(2) And &HF) = 14 Then
            lblSUBMENU_01_02_PROT_07_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_07_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_07_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_07_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_07_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_07_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_07_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_07_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_08.Text = INTERFACE_CaricaStringa(57) : lblSUBMENU_01_02_PROT_08.Tag = 57
        If (ATM_MEMORIA_Buffer(2) And &HF) = 4 Then
            lblSUBMENU_01_02_PROT_08_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_08_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_08_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_08_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_08_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_08_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_08_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_08_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_09.Text = INTERFACE_CaricaStringa(58) : lblSUBMENU_01_02_PROT_09.Tag = 58
        If (ATM_MEMORIA_Buffer(2) And &HF) = 12 Then
            lblSUBMENU_01_02_PROT_09_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_09_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_09_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_09_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_09_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_09_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_09_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_09_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_10.Text = INTERFACE_CaricaStringa(59) : lblSUBMENU_01_02_PROT_10.Tag = 59
        If (ATM_MEMORIA_Buffer(2) And &HF) = 3 Then
            lblSUBMENU_01_02_PROT_10_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_10_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_10_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_10_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_10_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_10_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_10_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_10_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_11.Text = INTERFACE_CaricaStringa(60) : lblSUBMENU_01_02_PROT_11.Tag = 60
        If (ATM_MEMORIA_Buffer(2) And &HF) = 11 Then
            lblSUBMENU_01_02_PROT_11_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_11_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_11_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_11_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_11_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_11_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_11_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_11_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_12.Text = INTERFACE_CaricaStringa(61) : lblSUBMENU_01_02_PROT_12.Tag = 61
        If (ATM_MEMORIA_Buffer(2) And &HF) = 8 Then
            lblSUBMENU_01_02_PROT_12_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_12_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_12_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_12_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_12_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_12_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_12_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_12_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_13.Text = INTERFACE_CaricaStringa(62) : lblSUBMENU_01_02_PROT_13.Tag = 62
        ' Row 13 answers to code 15, the largest value the &HF mask can produce.
        If (ATM_MEMORIA_Buffer(2) And &HF) = 15 Then
            lblSUBMENU_01_02_PROT_13_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_13_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_13_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_13_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_13_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_13_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_13_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_13_CMD.ForeColor = Color.DarkGray
        End If

        ' Row 14 loads its caption from index 200 instead of continuing the 50 to 63 run, and its
        ' Tag keeps that same index.
        lblSUBMENU_01_02_PROT_14.Text = INTERFACE_CaricaStringa(200) : lblSUBMENU_01_02_PROT_14.Tag = 200
        If (ATM_MEMORIA_Buffer(2) And &HF) = 9 Then
            lblSUBMENU_01_02_PROT_14_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_14_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_14_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_14_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_14_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_14_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_14_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_14_CMD.ForeColor = Color.DarkGray
        End If

        lblSUBMENU_01_02_PROT_15.Text = INTERFACE_CaricaStringa(63) : lblSUBMENU_01_02_PROT_15.Tag = 63
        ' Row 15 uses code 7, the last of the fifteen values, and completes the set 1 to 15.
        If (ATM_MEMORIA_Buffer(2) And &HF) = 7 Then
            lblSUBMENU_01_02_PROT_15_CMD.Text = INTERFACE_CaricaStringa(48) : lblSUBMENU_01_02_PROT_15_CMD.Tag = 48 : lblSUBMENU_01_02_PROT_15_CMD.TextAlign = ContentAlignment.MiddleRight : lblSUBMENU_01_02_PROT_15_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_02_PROT_15_CMD.Text = INTERFACE_CaricaStringa(49) : lblSUBMENU_01_02_PROT_15_CMD.Tag = 49 : lblSUBMENU_01_02_PROT_15_CMD.TextAlign = ContentAlignment.MiddleLeft : lblSUBMENU_01_02_PROT_15_CMD.ForeColor = Color.DarkGray
        End If

    End Sub

    ''' <summary>
    ''' Marks the menu entry for this panel. It uses an orange background with white text while the
    ''' panel is shown, and a transparent background with DimGray text while it is hidden.
    ''' </summary>
    Private Sub panelSUBMENU_01_02_VisibleChanged(sender As Object, e As EventArgs) Handles panelSUBMENU_01_02.VisibleChanged
        If panelSUBMENU_01_02.Visible Then
            lblSUBMENU_01_MENU_02.BackColor = Color.FromArgb(238, 118, 22) : lblSUBMENU_01_MENU_02.ForeColor = Color.White
        Else
            lblSUBMENU_01_MENU_02.BackColor = Color.Transparent : lblSUBMENU_01_MENU_02.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Hover feedback shared by all fifteen command labels. The sender is cast to Label, so only
    ''' Label controls can be wired to it.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_xx_CMD_MouseEnter(sender As Object, e As EventArgs) Handles _
        lblSUBMENU_01_02_PROT_01_CMD.MouseEnter, lblSUBMENU_01_02_PROT_02_CMD.MouseEnter, lblSUBMENU_01_02_PROT_03_CMD.MouseEnter, lblSUBMENU_01_02_PROT_04_CMD.MouseEnter, lblSUBMENU_01_02_PROT_05_CMD.MouseEnter, lblSUBMENU_01_02_PROT_06_CMD.MouseEnter, lblSUBMENU_01_02_PROT_07_CMD.MouseEnter, lblSUBMENU_01_02_PROT_08_CMD.MouseEnter, _
        lblSUBMENU_01_02_PROT_09_CMD.MouseEnter, lblSUBMENU_01_02_PROT_10_CMD.MouseEnter, lblSUBMENU_01_02_PROT_11_CMD.MouseEnter, lblSUBMENU_01_02_PROT_12_CMD.MouseEnter, lblSUBMENU_01_02_PROT_13_CMD.MouseEnter, lblSUBMENU_01_02_PROT_14_CMD.MouseEnter, lblSUBMENU_01_02_PROT_15_CMD.MouseEnter
        Dim ctlControl As Label
        ctlControl = CType(sender, Label)
        ' A label tagged 48 darkens from Gray to DimGray, and any other Tag brightens from
        ' DarkGray to Gray. CInt turns a Nothing Tag into 0, which takes the second branch.
        If CInt(ctlControl.Tag) = 48 Then
            ctlControl.ForeColor = Color.DimGray
        Else
            ctlControl.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Undoes MouseEnter by restoring the colours INTERFACE_Inizializza_SUBMENU_01_02 assigned. The
    ''' initializer and both handlers must agree on Gray for Tag 48 and DarkGray for all other tags.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_xx_CMD_MouseLeave(sender As Object, e As EventArgs) Handles _
        lblSUBMENU_01_02_PROT_01_CMD.MouseLeave, lblSUBMENU_01_02_PROT_02_CMD.MouseLeave, lblSUBMENU_01_02_PROT_03_CMD.MouseLeave, lblSUBMENU_01_02_PROT_04_CMD.MouseLeave, lblSUBMENU_01_02_PROT_05_CMD.MouseLeave, lblSUBMENU_01_02_PROT_06_CMD.MouseLeave, lblSUBMENU_01_02_PROT_07_CMD.MouseLeave, lblSUBMENU_01_02_PROT_08_CMD.MouseLeave, _
        lblSUBMENU_01_02_PROT_09_CMD.MouseLeave, lblSUBMENU_01_02_PROT_10_CMD.MouseLeave, lblSUBMENU_01_02_PROT_11_CMD.MouseLeave, lblSUBMENU_01_02_PROT_12_CMD.MouseLeave, lblSUBMENU_01_02_PROT_13_CMD.MouseLeave, lblSUBMENU_01_02_PROT_14_CMD.MouseLeave, lblSUBMENU_01_02_PROT_15_CMD.MouseLeave
        Dim ctlControl As Label
        ctlControl = CType(sender, Label)
        ' Tag 48 returns to Gray from DimGray, and any other Tag returns to DarkGray from Gray.
        If CInt(ctlControl.Tag) = 48 Then
            ctlControl.ForeColor = Color.Gray
        Else
            ctlControl.ForeColor = Color.DarkGray
        End If
    End Sub

    ''' <summary>
    ''' Selects row 01 by writing code 1. The handlers for rows 02 to 15 below follow the same
    ''' sequence and differ only in the label tested and the code written.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_01_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_01_CMD.Click
        ' A label tagged 48 is the row already selected, so a click on it does nothing: no read,
        ' save or command takes place.
        If CInt(lblSUBMENU_01_02_PROT_01_CMD.Tag) <> 48 Then
            ' Reading first brings ATM_MEMORIA_Buffer up to date, so the copy below carries the
            ' stored values of the other elements. A False result aborts, leaving both buffers and
            ' the panel unchanged.
            If RCQ500W00_ParamCONFIG_READ(False) Then
                ' Elements 0 to 31 are copied, and element 2 is then replaced by the bare code,
                ' which clears its upper nibble: a stored &H25 becomes 1. The save runs only on
                ' this prepared AFM_MEMORIA_Buffer.
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 1 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    ' Redrawing after a successful save rereads the configuration, so the new row
                    ' can show Tag 48 while the previously marked row reverts to 49.
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    ' The command is sent only after the save succeeds. A failed save skips both
                    ' the redraw and the command, so the panel keeps showing the old selection.
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 02 by writing code 5, using the same read, copy, save, redraw and command steps
    ''' as row 01.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_02_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_02_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_02_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 5 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 03 with code 13. On the redraw, row 03 is marked when the reread low nibble is
    ''' 13.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_03_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_03_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_03_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 13 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 04 with code 2. Clicking it while row 01 is marked moves the Tag 48 from row 01
    ''' to row 04 once the redraw runs.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_04_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_04_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_04_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 2 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 05 by writing code 10 (&amp;HA) into element 2 of AFM_MEMORIA_Buffer before the
    ''' save.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_05_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_05_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_05_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 10 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 06 with code 6, the one row whose position and code agree.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_06_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_06_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_06_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 6 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 07 with code 14. This handler does nothing while row 07 already carries Tag 48.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_07_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_07_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_07_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 14 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 08 by writing code 4, then saves, redraws and sends the same command as every
    ''' other row.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_08_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_08_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_08_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 4 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 09 with code 12 (&amp;HC), written over the whole of element 2.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_09_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_09_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_09_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 12 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 10 by writing code 3. A failed read or save stops the sequence at that step.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_10_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_10_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_10_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 3 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 11 with code 11, following the same read, copy, save, redraw and command order.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_11_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_11_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_11_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 11 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 12 by writing code 8, which sets only bit 3 of element 2.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_12_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_12_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_12_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 8 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 13 with code 15, the largest code any row writes.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_13_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_13_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_13_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 15 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 14 with code 9. Its caption uses string 200, but the command logic is identical
    ''' to the other rows.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_14_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_14_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_14_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 9 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects row 15 with code 7. This is the last handler, and together the fifteen handlers
    ''' write every value from 1 to 15 exactly once.
    ''' </summary>
    Private Sub lblSUBMENU_01_02_PROT_15_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_02_PROT_15_CMD.Click
        If CInt(lblSUBMENU_01_02_PROT_15_CMD.Tag) <> 48 Then
            If RCQ500W00_ParamCONFIG_READ(False) Then
                Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32) : AFM_MEMORIA_Buffer(2) = 7 : If RCQ500W00_ParamCONFIG_SAVE(False) Then
                    INTERFACE_Inizializza_SUBMENU_01_02()
                    RCQ500W00_SendCommand(95, 162, 0, 100)
                End If
            End If
        End If
    End Sub

#End Region

#End Region

End Class
