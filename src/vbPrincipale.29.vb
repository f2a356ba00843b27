' Two WinForms panels of the main form are handled here. The first shows the shared string
' RCQ500W00_PIN_STRING_Sblock split into eight two-character label blocks that highlight as it
' grows. When the string has at least 16 characters it is checked with RCQ500W00_PinBlock_VERIFY,
' which either resets and saves the attempt counter and PIN and starts a task, or shows an error
' and switches to the PINFOR panel. The second panel has three groups of four one-digit boxes that
' show "*" while the real digits go into the parallel _STR arrays, and an eye picture reveals them
' while pressed. INTERFACE_Inizializza_SUBMENU_XX_PINMOD must run before any key is typed, because
' the key handlers index the _TXT arrays that it fills.
Imports System.Management.ManagementObject
Imports System.IO.Ports

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

#Region "INTERFACE - SUBMENU_XX_PINSBL"

    ''' <summary>
    ''' Redraws the eight labels from RCQ500W00_PIN_STRING_Sblock and must be called after that
    ''' string changes. Label i shows characters 2i and 2i+1, so "ABCDE" gives "AB", "CD", "E" and
    ''' empty text on labels 3 to 7. The label holding the last character gets orange text. If that
    ''' label holds only one character, it also gets a light gray background. If it holds a full
    ''' pair, the following label gets the gray background. Earlier labels turn dim gray.
    ''' </summary>
    Public Sub INTERFACE_Aggiornamento_SUBMENU_XX_PINSBL()

        ' Index order matches pair position in the string, so label i always maps to substring
        ' offset i * 2.
        Dim dummyBlock(7) As Label_DblBuffered
        dummyBlock(0) = lblSUBMENU_XX_PINSBL_SBLK_01
        dummyBlock(1) = lblSUBMENU_XX_PINSBL_SBLK_02
        dummyBlock(2) = lblSUBMENU_XX_PINSBL_SBLK_03
        dummyBlock(3) = lblSUBMENU_XX_PINSBL_SBLK_04
        dummyBlock(4) = lblSUBMENU_XX_PINSBL_SBLK_05
        dummyBlock(5) = lblSUBMENU_XX_PINSBL_SBLK_06
        dummyBlock(6) = lblSUBMENU_XX_PINSBL_SBLK_07
        dummyBlock(7) = lblSUBMENU_XX_PINSBL_SBLK_08

        For cicloBlock As Integer = 0 To 7

            ' Three text cases: no character at offset 2i gives an empty label, two or more
            ' remaining characters give the pair, and exactly one remaining character gives it
            ' alone. This avoids Substring running past the end.
            If RCQ500W00_PIN_STRING_Sblock.Length <= (cicloBlock * 2) Then

                dummyBlock(cicloBlock).Text = ""

            ElseIf RCQ500W00_PIN_STRING_Sblock.Length > (cicloBlock * 2) + 1 Then

                dummyBlock(cicloBlock).Text = RCQ500W00_PIN_STRING_Sblock.Substring(cicloBlock * 2, 2)

            Else

                dummyBlock(cicloBlock).Text = RCQ500W00_PIN_STRING_Sblock.Substring(cicloBlock * 2, 1)

            End If

            ' Colours change only for labels that hold at least one character. Labels past the end
            ' of the string keep whatever colours they had before, including a gray background set
            ' by an earlier pass.
            If RCQ500W00_PIN_STRING_Sblock.Length >= (cicloBlock * 2) + 1 Then

                ' Length 5 at i = 2 gives 5 = 2*2+1, so label 2 has a half-filled pair and gets
                ' orange text on gray.
                If RCQ500W00_PIN_STRING_Sblock.Length = (cicloBlock * 2) + 1 Then

                    dummyBlock(cicloBlock).ForeColor = Color.FromArgb(&HEE, &H76, &H16)
                    dummyBlock(cicloBlock).BackColor = Color.FromArgb(&HE0, &HE0, &HE0)

                ElseIf RCQ500W00_PIN_STRING_Sblock.Length = (cicloBlock * 2) + 2 Then

                    dummyBlock(cicloBlock).ForeColor = Color.FromArgb(&HEE, &H76, &H16)
                    dummyBlock(cicloBlock).BackColor = Color.Transparent
                    ' The last label has no successor, so the shading step is skipped at index 7
                    ' to stay inside the array.
                    If cicloBlock < 7 Then
                        dummyBlock(cicloBlock + 1).BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
                    End If

                Else

                    dummyBlock(cicloBlock).ForeColor = Color.DimGray
                    dummyBlock(cicloBlock).BackColor = Color.Transparent

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Hover feedback shared by both command labels of this panel. MouseLeave restores dark gray.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINSBL_CMD_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINSBL_CMD_02.MouseEnter, lblSUBMENU_XX_PINSBL_CMD_01.MouseEnter
        CType(sender, Label).ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_XX_PINSBL_CMD_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINSBL_CMD_02.MouseLeave, lblSUBMENU_XX_PINSBL_CMD_01.MouseLeave
        CType(sender, Label).ForeColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Hides this panel and brings the PINFOR panel forward, the same switch that
    ''' INTERFACE_Errore_SUBMENU_XX_PINSBL performs after a failed check.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINSBL_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINSBL_CMD_01.Click
        panelSUBMENU_XX_PINSBL.SendToBack()
        panelSUBMENU_XX_PINSBL.Visible = False
        panelSUBMENU_XX_PINFOR.BringToFront()
        panelSUBMENU_XX_PINFOR.Visible = True
    End Sub

    Private Sub lblSUBMENU_XX_PINSBL_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINSBL_CMD_02.Click
        INTERFACE_Convalida_SUBMENU_XX_PINSBL()
    End Sub

    ''' <summary>
    ''' Does nothing unless the string holds at least 16 characters, which fills all eight
    ''' two-character labels. Shorter input is ignored silently, with no message.
    ''' </summary>
    Public Sub INTERFACE_Convalida_SUBMENU_XX_PINSBL()

        If RCQ500W00_PIN_STRING_Sblock.Length >= 16 Then

            ' A failed verification shows the error text and leaves this panel. Nothing is saved
            ' on that path.
            If RCQ500W00_PinBlock_VERIFY() = False Then

                INTERFACE_Errore_SUBMENU_XX_PINSBL()

            Else

                ' The counter is set to 5 before the parameterless RCQ500W00_PinTent_SAVE call, so
                ' the reset value is the one stored.
                RCQ500W00_PIN_Tentativi = 5

                RCQ500W00_PinTent_SAVE()

                ' On success the PIN is stored as "0000". The bit 0 of ctrlCICLO is then set and
                ' CICLO_Task_CODE becomes 1, in that order, after both saves.
                RCQ500W00_Pin_SAVE("0000")

                ctrlCICLO.Set(0, True)

                CICLO_Task_CODE = 1

            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows string-table entry 270 through INTERFACE_Visualizza_ERRORE, then performs the same
    ''' panel switch as the back command.
    ''' </summary>
    Public Sub INTERFACE_Errore_SUBMENU_XX_PINSBL()
        'PIN ERRATO

        INTERFACE_Visualizza_ERRORE(INTERFACE_CaricaStringa(270))

        panelSUBMENU_XX_PINSBL.SendToBack()
        panelSUBMENU_XX_PINSBL.Visible = False
        panelSUBMENU_XX_PINFOR.BringToFront()
        panelSUBMENU_XX_PINFOR.Visible = True

    End Sub

#End Region

#Region "INTERFACE - SUBMENU_XX_PINMOD"

    ''' <summary>
    ''' Prepares the PIN-change panel between SuspendLayout and ResumeLayout so the many property
    ''' changes are laid out once. Each caption comes from INTERFACE_CaricaStringa and its index is
    ''' kept in Tag. For each of the three groups it empties the four boxes and the matching _STR
    ''' digits, binds the _TXT array to the boxes, and resets the eye image. Focus then goes to the
    ''' first box.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_XX_PINMOD()

        panelSUBMENU_XX_PINMOD.SuspendLayout()

        'PIN 
        lblSUBMENU_XX_PINMOD_TITLE.Text = INTERFACE_CaricaStringa(273)
        lblSUBMENU_XX_PINMOD_TITLE.Tag = 273
        'Per proteggere il sistema da manomissioni il gestore può modificare il PIN originale. Inserire il nuovo PIN:
        lblSUBMENU_XX_PINMOD_SUBTITLE.Text = INTERFACE_CaricaStringa(274)
        lblSUBMENU_XX_PINMOD_SUBTITLE.Tag = 274
        'Indietro
        lblSUBMENU_XX_PINMOD_CMD_01.Text = INTERFACE_CaricaStringa(26)
        lblSUBMENU_XX_PINMOD_CMD_01.Tag = 26
        'Avanti
        lblSUBMENU_XX_PINMOD_CMD_02.Text = INTERFACE_CaricaStringa(118)
        lblSUBMENU_XX_PINMOD_CMD_02.Tag = 118
        'NUOVO PIN
        grbSUBMENU_XX_PINMOD_CTRL_01.Text = INTERFACE_CaricaStringa(278)
        grbSUBMENU_XX_PINMOD_CTRL_01.Tag = 278
        txtSUBMENU_XX_PINMOD_CTRL_01_01.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_01_02.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_01_03.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_01_04.Text = ""
        ' The _STR arrays hold the real digit for each box, because the box itself only ever
        ' receives "*". An empty string marks a position not yet filled.
        RCQ500W00_PIN_Modify_01_STR(0) = ""
        RCQ500W00_PIN_Modify_01_STR(1) = ""
        RCQ500W00_PIN_Modify_01_STR(2) = ""
        RCQ500W00_PIN_Modify_01_STR(3) = ""
        ' The _TXT arrays let the key handlers move focus by index instead of by control name.
        RCQ500W00_PIN_Modify_01_TXT(0) = txtSUBMENU_XX_PINMOD_CTRL_01_01
        RCQ500W00_PIN_Modify_01_TXT(1) = txtSUBMENU_XX_PINMOD_CTRL_01_02
        RCQ500W00_PIN_Modify_01_TXT(2) = txtSUBMENU_XX_PINMOD_CTRL_01_03
        RCQ500W00_PIN_Modify_01_TXT(3) = txtSUBMENU_XX_PINMOD_CTRL_01_04
        pictSUBMENU_XX_PINMOD_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        'RIPETERE NUOVO PIN
        grbSUBMENU_XX_PINMOD_CTRL_02.Text = INTERFACE_CaricaStringa(279)
        grbSUBMENU_XX_PINMOD_CTRL_02.Tag = 279
        txtSUBMENU_XX_PINMOD_CTRL_02_01.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_02_02.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_02_03.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_02_04.Text = ""
        RCQ500W00_PIN_Modify_02_STR(0) = ""
        RCQ500W00_PIN_Modify_02_STR(1) = ""
        RCQ500W00_PIN_Modify_02_STR(2) = ""
        RCQ500W00_PIN_Modify_02_STR(3) = ""
        RCQ500W00_PIN_Modify_02_TXT(0) = txtSUBMENU_XX_PINMOD_CTRL_02_01
        RCQ500W00_PIN_Modify_02_TXT(1) = txtSUBMENU_XX_PINMOD_CTRL_02_02
        RCQ500W00_PIN_Modify_02_TXT(2) = txtSUBMENU_XX_PINMOD_CTRL_02_03
        RCQ500W00_PIN_Modify_02_TXT(3) = txtSUBMENU_XX_PINMOD_CTRL_02_04
        pictSUBMENU_XX_PINMOD_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        ' VECCHIO PIN
        grbSUBMENU_XX_PINMOD_CTRL_03.Text = INTERFACE_CaricaStringa(280)
        grbSUBMENU_XX_PINMOD_CTRL_03.Tag = 280
        txtSUBMENU_XX_PINMOD_CTRL_03_01.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_03_02.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_03_03.Text = ""
        txtSUBMENU_XX_PINMOD_CTRL_03_04.Text = ""
        RCQ500W00_PIN_Modify_03_STR(0) = ""
        RCQ500W00_PIN_Modify_03_STR(1) = ""
        RCQ500W00_PIN_Modify_03_STR(2) = ""
        RCQ500W00_PIN_Modify_03_STR(3) = ""
        RCQ500W00_PIN_Modify_03_TXT(0) = txtSUBMENU_XX_PINMOD_CTRL_03_01
        RCQ500W00_PIN_Modify_03_TXT(1) = txtSUBMENU_XX_PINMOD_CTRL_03_02
        RCQ500W00_PIN_Modify_03_TXT(2) = txtSUBMENU_XX_PINMOD_CTRL_03_03
        RCQ500W00_PIN_Modify_03_TXT(3) = txtSUBMENU_XX_PINMOD_CTRL_03_04
        pictSUBMENU_XX_PINMOD_CTRL_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI

        txtSUBMENU_XX_PINMOD_CTRL_01_01.Focus()

        panelSUBMENU_XX_PINMOD.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Each box's Tag must convert with CInt to 0 to 3, its position inside the group. That value
    ''' indexes both _STR and _TXT.
    ''' </summary>
    Private Sub txtSUBMENU_XX_PINMOD_CTRL_01_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUBMENU_XX_PINMOD_CTRL_01_04.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_01_03.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_01_02.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_01_01.KeyPress

        Dim NUMERO_txt As Integer = CInt(CType(sender, TextBox).Tag)

        ' Only digits and backspace pass. Setting Handled for anything else stops the box from
        ' receiving that character.
        If ("0123456789" & ControlChars.Back.ToString).IndexOf(e.KeyChar) = -1 Then

            e.Handled = True

        Else

            ' Backspace clears the stored digit and is left unhandled, so the box also deletes its
            ' displayed "*".
            If e.KeyChar = ControlChars.Back.ToString Then

                RCQ500W00_PIN_Modify_01_STR(NUMERO_txt) = ""

            Else

                RCQ500W00_PIN_Modify_01_STR(NUMERO_txt) = e.KeyChar
                ' Replacing KeyChar before the box processes it means the box shows "*" while the
                ' real digit stays only in the array. Typing 7 in box 3 stores "7" at index 3,
                ' shows "*", and focus jumps to the first box of the second group.
                e.KeyChar = "*"c

                If NUMERO_txt < 3 Then

                    RCQ500W00_PIN_Modify_01_TXT(NUMERO_txt + 1).Focus()

                Else

                    RCQ500W00_PIN_Modify_02_TXT(0).Focus()

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Selecting existing text on focus makes the next keystroke replace the "*" instead of adding
    ''' after it. Empty boxes need no selection.
    ''' </summary>
    Private Sub txtSUBMENU_XX_PINMOD_CTRL_01_xx_GotFocus(sender As Object, e As EventArgs) Handles txtSUBMENU_XX_PINMOD_CTRL_01_04.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_01_03.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_01_02.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_01_01.GotFocus

        With CType(sender, TextBox)

            If .Text.Length > 0 Then
                .SelectAll()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same rules as the first group, writing into the _02 arrays. After its fourth box, focus
    ''' chains on to the first box of the third group.
    ''' </summary>
    Private Sub txtSUBMENU_XX_PINMOD_CTRL_02_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUBMENU_XX_PINMOD_CTRL_02_04.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_02_03.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_02_02.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_02_01.KeyPress

        Dim NUMERO_txt As Integer = CInt(CType(sender, TextBox).Tag)

        If ("0123456789" & ControlChars.Back.ToString).IndexOf(e.KeyChar) = -1 Then

            e.Handled = True

        Else

            If e.KeyChar = ControlChars.Back.ToString Then

                RCQ500W00_PIN_Modify_02_STR(NUMERO_txt) = ""

            Else

                RCQ500W00_PIN_Modify_02_STR(NUMERO_txt) = e.KeyChar
                e.KeyChar = "*"c

                If NUMERO_txt < 3 Then

                    RCQ500W00_PIN_Modify_02_TXT(NUMERO_txt + 1).Focus()

                Else

                    RCQ500W00_PIN_Modify_03_TXT(0).Focus()

                End If

            End If

        End If

    End Sub

    Private Sub txtSUBMENU_XX_PINMOD_CTRL_02_xx_GotFocus(sender As Object, e As EventArgs) Handles txtSUBMENU_XX_PINMOD_CTRL_02_04.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_02_03.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_02_02.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_02_01.GotFocus

        With CType(sender, TextBox)

            If .Text.Length > 0 Then
                .SelectAll()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same rules for the third group. After its last box, focus moves to the forward command
    ''' label, ending the entry sequence.
    ''' </summary>
    Private Sub txtSUBMENU_XX_PINMOD_CTRL_03_xx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSUBMENU_XX_PINMOD_CTRL_03_04.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_03_03.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_03_02.KeyPress, txtSUBMENU_XX_PINMOD_CTRL_03_01.KeyPress

        Dim NUMERO_txt As Integer = CInt(CType(sender, TextBox).Tag)

        If ("0123456789" & ControlChars.Back.ToString).IndexOf(e.KeyChar) = -1 Then

            e.Handled = True

        Else

            If e.KeyChar = ControlChars.Back.ToString Then

                RCQ500W00_PIN_Modify_03_STR(NUMERO_txt) = ""

            Else

                RCQ500W00_PIN_Modify_03_STR(NUMERO_txt) = e.KeyChar
                e.KeyChar = "*"c

                If NUMERO_txt < 3 Then

                    RCQ500W00_PIN_Modify_03_TXT(NUMERO_txt + 1).Focus()

                Else

                    lblSUBMENU_XX_PINMOD_CMD_02.Focus()

                End If

            End If

        End If

    End Sub

    Private Sub txtSUBMENU_XX_PINMOD_CTRL_03_xx_GotFocus(sender As Object, e As EventArgs) Handles txtSUBMENU_XX_PINMOD_CTRL_03_04.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_03_03.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_03_02.GotFocus, txtSUBMENU_XX_PINMOD_CTRL_03_01.GotFocus

        With CType(sender, TextBox)

            If .Text.Length > 0 Then
                .SelectAll()
            End If

        End With

    End Sub

    ''' <summary>
    ''' While the button is held, the eye picture changes and the stored digits are copied into the
    ''' boxes. Setting Text does not raise KeyPress, so the arrays stay unchanged.
    ''' </summary>
    Private Sub pictSUBMENU_XX_PINMOD_CTRL_01_MouseDown(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_01.MouseDown
        pictSUBMENU_XX_PINMOD_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_NO
        txtSUBMENU_XX_PINMOD_CTRL_01_01.Text = RCQ500W00_PIN_Modify_01_STR(0)
        txtSUBMENU_XX_PINMOD_CTRL_01_02.Text = RCQ500W00_PIN_Modify_01_STR(1)
        txtSUBMENU_XX_PINMOD_CTRL_01_03.Text = RCQ500W00_PIN_Modify_01_STR(2)
        txtSUBMENU_XX_PINMOD_CTRL_01_04.Text = RCQ500W00_PIN_Modify_01_STR(3)
    End Sub

    Private Sub pictSUBMENU_XX_PINMOD_CTRL_02_MouseDown(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_02.MouseDown
        pictSUBMENU_XX_PINMOD_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_NO
        txtSUBMENU_XX_PINMOD_CTRL_02_01.Text = RCQ500W00_PIN_Modify_02_STR(0)
        txtSUBMENU_XX_PINMOD_CTRL_02_02.Text = RCQ500W00_PIN_Modify_02_STR(1)
        txtSUBMENU_XX_PINMOD_CTRL_02_03.Text = RCQ500W00_PIN_Modify_02_STR(2)
        txtSUBMENU_XX_PINMOD_CTRL_02_04.Text = RCQ500W00_PIN_Modify_02_STR(3)
    End Sub

    Private Sub pictSUBMENU_XX_PINMOD_CTRL_03_MouseDown(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_03.MouseDown
        pictSUBMENU_XX_PINMOD_CTRL_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_NO
        txtSUBMENU_XX_PINMOD_CTRL_03_01.Text = RCQ500W00_PIN_Modify_03_STR(0)
        txtSUBMENU_XX_PINMOD_CTRL_03_02.Text = RCQ500W00_PIN_Modify_03_STR(1)
        txtSUBMENU_XX_PINMOD_CTRL_03_03.Text = RCQ500W00_PIN_Modify_03_STR(2)
        txtSUBMENU_XX_PINMOD_CTRL_03_04.Text = RCQ500W00_PIN_Modify_03_STR(3)
    End Sub

    ''' <summary>
    ''' On release, every box that holds something is set back to a single "*". Empty boxes stay
    ''' empty, so the mask still shows which positions are filled.
    ''' </summary>
    Private Sub pictSUBMENU_XX_PINMOD_CTRL_01_MouseUp(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_01.MouseUp
        pictSUBMENU_XX_PINMOD_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        If txtSUBMENU_XX_PINMOD_CTRL_01_01.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_01.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_01_02.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_02.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_01_03.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_03.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_01_04.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_04.Text = "*"
    End Sub

    Private Sub pictSUBMENU_XX_PINMOD_CTRL_02_MouseUp(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_02.MouseUp
        pictSUBMENU_XX_PINMOD_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        If txtSUBMENU_XX_PINMOD_CTRL_02_01.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_01.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_02_02.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_02.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_02_03.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_03.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_02_04.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_04.Text = "*"
    End Sub

    Private Sub pictSUBMENU_XX_PINMOD_CTRL_03_MouseUp(sender As Object, e As MouseEventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_03.MouseUp
        pictSUBMENU_XX_PINMOD_CTRL_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        If txtSUBMENU_XX_PINMOD_CTRL_03_01.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_01.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_03_02.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_02.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_03_03.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_03.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_03_04.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_04.Text = "*"
    End Sub

    ''' <summary>
    ''' Masks again when the pointer leaves the picture, so moving off while the button is still
    ''' held does not leave the digits showing.
    ''' </summary>
    Private Sub pictSUBMENU_XX_PINMOD_CTRL_01_MouseLeave(sender As Object, e As EventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_01.MouseLeave
        pictSUBMENU_XX_PINMOD_CTRL_01.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        If txtSUBMENU_XX_PINMOD_CTRL_01_01.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_01.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_01_02.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_02.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_01_03.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_03.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_01_04.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_01_04.Text = "*"
    End Sub

    Private Sub pictSUBMENU_XX_PINMOD_CTRL_02_MouseLeave(sender As Object, e As EventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_02.MouseLeave
        pictSUBMENU_XX_PINMOD_CTRL_02.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        If txtSUBMENU_XX_PINMOD_CTRL_02_01.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_01.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_02_02.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_02.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_02_03.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_03.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_02_04.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_02_04.Text = "*"
    End Sub

    Private Sub pictSUBMENU_XX_PINMOD_CTRL_03_MouseLeave(sender As Object, e As EventArgs) Handles pictSUBMENU_XX_PINMOD_CTRL_03.MouseLeave
        pictSUBMENU_XX_PINMOD_CTRL_03.BackgroundImage = My.Resources.QUANOTIX_MPI_Eye_SI
        If txtSUBMENU_XX_PINMOD_CTRL_03_01.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_01.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_03_02.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_02.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_03_03.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_03.Text = "*"
        If txtSUBMENU_XX_PINMOD_CTRL_03_04.Text <> "" Then txtSUBMENU_XX_PINMOD_CTRL_03_04.Text = "*"
    End Sub

    Private Sub lblSUBMENU_XX_PINMOD_CMD_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINMOD_CMD_01.MouseEnter, lblSUBMENU_XX_PINMOD_CMD_02.MouseEnter
        CType(sender, Label).ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_XX_PINMOD_CMD_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINMOD_CMD_01.MouseLeave, lblSUBMENU_XX_PINMOD_CMD_02.MouseLeave
        CType(sender, Label).ForeColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Back hides this panel and re-enables panelSUBMENU_01. The typed digits stay in the _STR
    ''' arrays until INTERFACE_Inizializza_SUBMENU_XX_PINMOD empties them.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINMOD_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINMOD_CMD_01.Click
        panelSUBMENU_XX_PINMOD.SendToBack()
        panelSUBMENU_XX_PINMOD.Visible = False
        panelSUBMENU_01.Enabled = True
    End Sub

#End Region

End Class
