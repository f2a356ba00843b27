' Handles part of the main form's interface: adding and removing the last two event rows of one
' settings section, the information panel with its links and bundled PDF, and the PIN entry
' screens with their recovery options. The row buttons and the combo-box handlers share flag 6 of
' ctrlSYSTEM, which mutes the combo handlers while rows are rewritten so that the section is
' redrawn only once, at the end. The PIN screens move in a fixed path: entry, then the
' forgotten-PIN choices after a request or after the attempts run out, then the unlock panel. They
' share RCQ500W00_PIN_Request and RCQ500W00_PIN_Tentativi, and the counter is saved after every
' change.
Imports System.IO
Imports System.IO.Ports
Imports System.Management

Imports ClassProgressBar
Imports ClassLED
Imports ClassCRC16XMODEM
Imports ClassCRC16TABLE
Imports ClassKNVM
Imports ClassQuanoTix
Imports ClassControl
Imports ClassTime
Imports CyraTix.vbPrincipale.CMD_Status

Partial Public Class vbPrincipale
    Inherits Form

    ''' <summary>
    ''' Row 7's button works as "+" to add the row and "-" to remove it. Only the last active row
    ''' ever shows "-", so rows are added and removed strictly in order: adding 7 blanks row 6's
    ''' button and offers "+" on row 8, and removing 7 puts that back.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_07_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_07.Click
        If lblSUBMENU_05_03_SECT_03_CMD_07.Text = "+" Then
            ' Row 7's slider starts one above row 6's, so when row 6 already sits at its maximum
            ' the add is ignored; otherwise setting the ScrollBar value above Maximum would throw.
            ' Example: row 6 at 10 gives row 7 the value 11.
            If hsbSUBMENU_05_03_SECT_03_06.Value <> hsbSUBMENU_05_03_SECT_03_06.Maximum Then
                ' Raising flag 6 makes the SelectedIndexChanged handlers skip their refresh while
                ' SelectedIndex is set below; the flag is lowered before the single explicit
                ' refresh.
                ctrlSYSTEM.Set(6, True)

                lblSUBMENU_05_03_SECT_03_EVE_07.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_07.Enabled = True
                ' When DAY_08 is drawn white the new row's combo starts at 0. Otherwise it takes
                ' the opposite choice of row 6: row 6 at 0 gives row 7 index 1, and any other
                ' index gives 0.
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0
                ElseIf cmbSUBMENU_05_03_SECT_03_06.SelectedIndex = 0 Then
                    cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 1
                Else
                    cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0
                End If
                hsbSUBMENU_05_03_SECT_03_07.Enabled = True
                hsbSUBMENU_05_03_SECT_03_07.Value = hsbSUBMENU_05_03_SECT_03_06.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_07.Enabled = True

                lblSUBMENU_05_03_SECT_03_CMD_06.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_07.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_08.Text = "+"
                lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = True

                ctrlSYSTEM.Set(6, False)

                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If
        ElseIf lblSUBMENU_05_03_SECT_03_CMD_07.Text = "-" Then
            ' Removal puts the row back in its unused state: orange label to silver, combo emptied
            ' with -1 and disabled, slider at 0 and disabled.
            ctrlSYSTEM.Set(6, True)

            lblSUBMENU_05_03_SECT_03_EVE_07.ForeColor = Color.Silver
            cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_07.Enabled = False
            hsbSUBMENU_05_03_SECT_03_07.Enabled = False
            hsbSUBMENU_05_03_SECT_03_07.Value = 0
            ' The idle timer text and Tag depend on the same DAY_08 colour test: white gives "01 "
            ' plus string 151 with Tag 1, otherwise "00 : 00" with Tag 0.
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_07.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_07.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_07.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_07.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_07.Enabled = False

            ' Row 6 gets "-" back, since it is the last active row again, and row 8 loses its
            ' button entirely.
            lblSUBMENU_05_03_SECT_03_CMD_06.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_07.Text = "+"
            lblSUBMENU_05_03_SECT_03_CMD_08.Text = ""
            lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = False

            ctrlSYSTEM.Set(6, False)

            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Row 8 is the last row, so adding it offers no further "+". Its button becomes "-", and row
    ''' 7's button is blanked so that only row 8 can be removed.
    ''' </summary>
    Private Sub lblSUBMENU_05_03_SECT_03_CMD_08_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_05_03_SECT_03_CMD_08.Click
        If lblSUBMENU_05_03_SECT_03_CMD_08.Text = "+" Then
            ' Same maximum guard as row 7: row 8's slider starts at row 7's value plus one, so 20
            ' on row 7 gives 21 on row 8.
            If hsbSUBMENU_05_03_SECT_03_07.Value <> hsbSUBMENU_05_03_SECT_03_07.Maximum Then
                ctrlSYSTEM.Set(6, True)

                lblSUBMENU_05_03_SECT_03_EVE_08.ForeColor = Color.FromArgb(238, 118, 22)
                cmbSUBMENU_05_03_SECT_03_08.Enabled = True
                ' Same default rule as row 7: index 0 when DAY_08 is white, otherwise the opposite
                ' of row 7's choice.
                If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                    cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 0
                ElseIf cmbSUBMENU_05_03_SECT_03_07.SelectedIndex = 0 Then
                    cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 1
                Else
                    cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = 0
                End If
                hsbSUBMENU_05_03_SECT_03_08.Enabled = True
                hsbSUBMENU_05_03_SECT_03_08.Value = hsbSUBMENU_05_03_SECT_03_07.Value + 1
                lblSUBMENU_05_03_SECT_03_TMR_08.Enabled = True

                lblSUBMENU_05_03_SECT_03_CMD_07.Text = ""
                lblSUBMENU_05_03_SECT_03_CMD_08.Text = "-"
                lblSUBMENU_05_03_SECT_03_CMD_08.Enabled = True

                ctrlSYSTEM.Set(6, False)

                INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
            End If
        ElseIf lblSUBMENU_05_03_SECT_03_CMD_08.Text = "-" Then
            ' Removing row 8 resets it exactly as row 7 is reset. Row 7 takes "-" back, and row
            ' 8's button returns to "+" and stays enabled for a new add.
            ctrlSYSTEM.Set(6, True)

            lblSUBMENU_05_03_SECT_03_EVE_08.ForeColor = Color.Silver
            cmbSUBMENU_05_03_SECT_03_08.SelectedIndex = -1
            cmbSUBMENU_05_03_SECT_03_08.Enabled = False
            hsbSUBMENU_05_03_SECT_03_08.Enabled = False
            hsbSUBMENU_05_03_SECT_03_08.Value = 0
            If lblSUBMENU_05_03_SECT_03_DAY_08.ForeColor = Color.White Then
                lblSUBMENU_05_03_SECT_03_TMR_08.Text = "01 " & INTERFACE_CaricaStringa(151)
                lblSUBMENU_05_03_SECT_03_TMR_08.Tag = 1
            Else
                lblSUBMENU_05_03_SECT_03_TMR_08.Text = "00 : 00"
                lblSUBMENU_05_03_SECT_03_TMR_08.Tag = 0
            End If
            lblSUBMENU_05_03_SECT_03_TMR_08.Enabled = False

            lblSUBMENU_05_03_SECT_03_CMD_07.Text = "-"
            lblSUBMENU_05_03_SECT_03_CMD_08.Text = "+"

            ctrlSYSTEM.Set(6, False)

            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Each combo handler refreshes the section only for user changes. While flag 6 is raised by
    ''' the row buttons, the programmatic SelectedIndex changes pass without a refresh.
    ''' </summary>
    Private Sub cmbSUBMENU_05_03_SECT_03_01_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_01.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_02_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_02.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_03_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_03.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_04_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_04.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_05_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_05.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_06_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_06.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_07_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_07.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    Private Sub cmbSUBMENU_05_03_SECT_03_08_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSUBMENU_05_03_SECT_03_08.SelectedIndexChanged
        If Not ctrlSYSTEM.Get(6) Then
            INTERFACE_Aggiornamento_SUBMENU_05_03_SECT_03()
        End If
    End Sub

    ''' <summary>
    ''' Fills the information panel with localized texts. Each Tag records the string number passed
    ''' to INTERFACE_CaricaStringa next to the text it produced.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_06()
        ' SuspendLayout and ResumeLayout batch the text and position changes into one layout pass.
        panelSUBMENU_06.SuspendLayout()

        lblSUBMENU_06.Text = INTERFACE_CaricaStringa(20)
        lblSUBMENU_06.Tag = 20

        lblSUBMENU_06_01_01.Text = INTERFACE_CaricaStringa(89)
        lblSUBMENU_06_01_01.Tag = 89
        lblSUBMENU_06_01_02.Text = INTERFACE_CaricaStringa(90)
        lblSUBMENU_06_01_02.Tag = 90
        lblSUBMENU_06_01_03.Text = INTERFACE_CaricaStringa(91)
        lblSUBMENU_06_01_03.Tag = 91
        lblSUBMENU_06_01_05.Text = INTERFACE_CaricaStringa(92)
        lblSUBMENU_06_01_05.Tag = 92
        lblSUBMENU_06_01_07.Text = INTERFACE_CaricaStringa(93)
        lblSUBMENU_06_01_07.Tag = 93
        lblSUBMENU_06_01_08_CMD.Text = INTERFACE_CaricaStringa(94)
        lblSUBMENU_06_01_08_CMD.Tag = 94
        lblSUBMENU_06_01_09_CMD.Text = INTERFACE_CaricaStringa(95)
        lblSUBMENU_06_01_09_CMD.Tag = 95

        ' The inner panel is placed at a fixed point in the outer panel and shown without a
        ' border.
        panelSUBMENU_06_01.BorderStyle = BorderStyle.None
        panelSUBMENU_06_01.Location = New Point(520, 90)

        panelSUBMENU_06_01.Visible = True

        panelSUBMENU_06.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Clicking the picture closes the information panel and brings the main menu back.
    ''' </summary>
    Private Sub pictSUBMENU_06_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_06.Click
        panelSUBMENU_06.Visible = False
        panelMENU.Visible = True
    End Sub

    ''' <summary>
    ''' The label shows the mail address loaded from string 94, so the mailto address is whatever
    ''' that string holds.
    ''' </summary>
    Private Sub lblSUBMENU_06_01_08_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_06_01_08_CMD.Click
        INTERFACE_Apri_Collegamento("mailto:" & lblSUBMENU_06_01_08_CMD.Text)
    End Sub

    ''' <summary>
    ''' The label text from string 95 is used directly as the address to open.
    ''' </summary>
    Private Sub lblSUBMENU_06_01_09_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_06_01_09_CMD.Click
        INTERFACE_Apri_Collegamento(lblSUBMENU_06_01_09_CMD.Text)
    End Sub

    Private Sub pictSUBMENU_06_01_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_06_01.Click
        INTERFACE_Apri_Collegamento("https://www.facebook.com/examplecompany/")
    End Sub

    Private Sub pictSUBMENU_06_02_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_06_02.Click
        INTERFACE_Apri_Collegamento("https://www.linkedin.com/company/example-company/")
    End Sub

    ''' <summary>
    ''' Writes the PDF embedded in the resources to the working directory and opens it with the
    ''' default viewer. The file is written only when missing, so an existing file with that name is
    ''' opened as it is.
    ''' </summary>
    Private Sub pictSUBMENU_06_03_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_06_03.Click
        Try
            ' The wait cursor covers the file write. The hand cursor is restored before opening,
            ' and in the Catch block, so any exception from writing or opening ends the click with
            ' no message.
            pictSUBMENU_06_03.Cursor = Cursors.WaitCursor

            If Not File.Exists(DirectoryLavoro & "\" & "ZVL622_00.pdf") Then
                Dim streamPDF As Byte() = My.Resources.zvl622_00

                ' FileMode.Create creates the file, or truncates one that appears between the
                ' check and this call, and the Using block closes it before the viewer opens it.
                Using fsSource As FileStream = New FileStream(DirectoryLavoro & "\" & "ZVL622_00.pdf", FileMode.Create)
                    fsSource.Write(streamPDF, 0, streamPDF.Length)
                End Using

            End If

            pictSUBMENU_06_03.Cursor = Cursors.Hand
            INTERFACE_Apri_Collegamento(DirectoryLavoro & "\" & "ZVL622_00.pdf")
        Catch ex As Exception
            pictSUBMENU_06_03.Cursor = Cursors.Hand
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Opens an address (mail, web page or file) with the desktop's default program. Under Mono the
    ''' shell start refuses addresses and documents, so they go to the desktop opener xdg-open.
    ''' </summary>
    Private Sub INTERFACE_Apri_Collegamento(ByVal Indirizzo As String)
        Try
            System.Diagnostics.Process.Start(Indirizzo)
        Catch ex As System.ComponentModel.Win32Exception
            ' The address is wrapped in quotes so that a path with spaces reaches xdg-open as one
            ' argument.
            System.Diagnostics.Process.Start("xdg-open", """" & Indirizzo & """")
        End Try
    End Sub

    ''' <summary>
    ''' Link labels get an underline while the pointer is over them and lose it on leave. The sender
    ''' must be a Label_DblBuffered, or the cast throws.
    ''' </summary>
    Private Sub lblSUBMENU_06_01_XX_CMD_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_06_01_08_CMD.MouseEnter, lblSUBMENU_06_01_09_CMD.MouseEnter
        CType(sender, Label_DblBuffered).Font = New Font("Calibri", 12.0, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub lblSUBMENU_06_01_XX_CMD_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_06_01_08_CMD.MouseLeave, lblSUBMENU_06_01_09_CMD.MouseLeave
        CType(sender, Label_DblBuffered).Font = New Font("Calibri", 12.0, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Prepares the PIN entry screen: report hidden, the four mask boxes empty, the typed PIN
    ''' cleared and five attempts granted in memory. The counter is not saved here.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_XX_PININS()
        lblSUBMENU_XX_PININS_TITLE.Text = INTERFACE_CaricaStringa(253)
        lblSUBMENU_XX_PININS_TITLE.Tag = 253

        lblSUBMENU_XX_PININS_REPORT.Text = INTERFACE_CaricaStringa(254)
        lblSUBMENU_XX_PININS_REPORT.Tag = 254
        lblSUBMENU_XX_PININS_REPORT.Visible = False

        lblSUBMENU_XX_PININS_CODE_01.Text = ""
        lblSUBMENU_XX_PININS_CODE_02.Text = ""
        lblSUBMENU_XX_PININS_CODE_03.Text = ""
        lblSUBMENU_XX_PININS_CODE_04.Text = ""

        lblSUBMENU_XX_PININS_CMD_01.Text = INTERFACE_CaricaStringa(255)
        lblSUBMENU_XX_PININS_CMD_01.Tag = 255
        lblSUBMENU_XX_PININS_CMD_02.Text = INTERFACE_CaricaStringa(256)
        lblSUBMENU_XX_PININS_CMD_02.Tag = 256

        RCQ500W00_PIN_Request = ""
        RCQ500W00_PIN_Tentativi = 5
    End Sub

    ''' <summary>
    ''' Shows one asterisk per typed character for the first four characters. A PIN of 2 characters
    ''' shows boxes 1 and 2, and a fifth character changes nothing on screen.
    ''' </summary>
    Public Sub INTERFACE_Aggiornamento_SUBMENU_XX_PININS()
        If RCQ500W00_PIN_Request.Length > 0 Then lblSUBMENU_XX_PININS_CODE_01.Text = "*" Else lblSUBMENU_XX_PININS_CODE_01.Text = ""
        If RCQ500W00_PIN_Request.Length > 1 Then lblSUBMENU_XX_PININS_CODE_02.Text = "*" Else lblSUBMENU_XX_PININS_CODE_02.Text = ""
        If RCQ500W00_PIN_Request.Length > 2 Then lblSUBMENU_XX_PININS_CODE_03.Text = "*" Else lblSUBMENU_XX_PININS_CODE_03.Text = ""
        If RCQ500W00_PIN_Request.Length > 3 Then lblSUBMENU_XX_PININS_CODE_04.Text = "*" Else lblSUBMENU_XX_PININS_CODE_04.Text = ""
    End Sub

    Private Sub lblSUBMENU_XX_PININS_CMD_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PININS_CMD_01.MouseEnter, lblSUBMENU_XX_PININS_CMD_02.MouseEnter
        CType(sender, Label).ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_XX_PININS_CMD_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PININS_CMD_01.MouseLeave, lblSUBMENU_XX_PININS_CMD_02.MouseLeave
        CType(sender, Label).ForeColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' The first button leaves PIN entry for the forgotten-PIN screen with its cancel button
    ''' visible, so the user can come back.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PININS_CMD_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PININS_CMD_01.Click
        panelSUBMENU_XX_PININS.SendToBack()
        panelSUBMENU_XX_PININS.Visible = False

        panelSUBMENU_XX_PINFOR.BringToFront()
        INTERFACE_Inizializza_SUBMENU_XX_PINFOR(True)
        panelSUBMENU_XX_PINFOR.Visible = True
    End Sub

    Private Sub lblSUBMENU_XX_PININS_CMD_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PININS_CMD_02.Click
        INTERFACE_Convalida_SUBMENU_XX_PININS()
    End Sub

    ''' <summary>
    ''' Acts only once at least four characters are typed; shorter input is ignored without a
    ''' message. A wrong PIN goes to the error routine. A right one resets the counter to 5 and
    ''' saves it before anything else.
    ''' </summary>
    Public Sub INTERFACE_Convalida_SUBMENU_XX_PININS()
        If RCQ500W00_PIN_Request.Length >= 4 Then
            If Not RCQ500W00_Pin_VERIFY(RCQ500W00_PIN_Request) Then
                INTERFACE_Errore_SUBMENU_XX_PININS()
                Exit Sub
            End If
            RCQ500W00_PIN_Tentativi = 5
            RCQ500W00_PinTent_SAVE()

            panelSUBMENU_XX_PININS.Visible = False
            panelSUBMENU_XX_PININS.SendToBack()

            ' The cycle timer and the menu stay disabled for the whole exchange, and the busy
            ' panel and wait cursor stay on screen. They are restored only after the second
            ' command returns.
            timerCICLO.Enabled = False

            panelMENU.Enabled = False

            Me.Cursor = Cursors.WaitCursor

            panelSUBMENU_00.BringToFront()
            panelSUBMENU_00.Visible = True

            ' The full read runs between two commands with the same first argument, and this order
            ' is kept on every successful login.
            RCQ500W00_SendCommand(95, 168, 0, 100)
            RCQ500W00_Prog_FULL_READ(True)
            RCQ500W00_SendCommand(95, 169, 0, 100)

            panelSUBMENU_00.Visible = False
            panelSUBMENU_00.SendToBack()

            progressPRINCIPALE.Hide()

            Me.Cursor = Cursors.Default

            panelMENU.Enabled = True

            timerCICLO.Enabled = True

            ' After the read, every menu label is set to dim gray and every menu picture to the
            ' hand cursor.
            lblMENU_01.ForeColor = Color.DimGray
            lblMENU_02.ForeColor = Color.DimGray
            lblMENU_03.ForeColor = Color.DimGray
            lblMENU_04.ForeColor = Color.DimGray
            lblMENU_05.ForeColor = Color.DimGray
            lblMENU_06.ForeColor = Color.DimGray

            pictMENU_01.Cursor = Cursors.Hand
            pictMENU_02.Cursor = Cursors.Hand
            pictMENU_03.Cursor = Cursors.Hand
            pictMENU_04.Cursor = Cursors.Hand
            pictMENU_05.Cursor = Cursors.Hand
            pictMENU_06.Cursor = Cursors.Hand
        End If
    End Sub

    ''' <summary>
    ''' Handles a wrong PIN. If the stored counter cannot be read, an error with string 269 is shown
    ''' and the attempt is not counted.
    ''' </summary>
    Public Sub INTERFACE_Errore_SUBMENU_XX_PININS()
        If Not RCQ500W00_PinTent_READ() Then
            INTERFACE_Visualizza_ERRORE(INTERFACE_CaricaStringa(269))
            Exit Sub
        End If

        ' The counter is decremented and saved before the screen changes, so a restart cannot undo
        ' the failed attempt. Example: 5 becomes 4, and the report shows string 254 followed by
        ' "4".
        RCQ500W00_PIN_Tentativi -= 1
        RCQ500W00_PinTent_SAVE()

        ' Above zero, the mask boxes and the typed PIN are cleared for a new try. At zero, the
        ' forgotten-PIN screen opens without its cancel button, so entry cannot be resumed from
        ' there.
        If RCQ500W00_PIN_Tentativi > 0 Then
            lblSUBMENU_XX_PININS_REPORT.Text = INTERFACE_CaricaStringa(254) & RCQ500W00_PIN_Tentativi.ToString
            lblSUBMENU_XX_PININS_REPORT.Tag = 254
            lblSUBMENU_XX_PININS_REPORT.Visible = True

            lblSUBMENU_XX_PININS_CODE_01.Text = ""
            lblSUBMENU_XX_PININS_CODE_02.Text = ""
            lblSUBMENU_XX_PININS_CODE_03.Text = ""
            lblSUBMENU_XX_PININS_CODE_04.Text = ""

            RCQ500W00_PIN_Request = ""
        Else
            panelSUBMENU_XX_PININS.SendToBack()
            panelSUBMENU_XX_PININS.Visible = False

            panelSUBMENU_XX_PINFOR.BringToFront()
            INTERFACE_Inizializza_SUBMENU_XX_PINFOR(False)
            panelSUBMENU_XX_PINFOR.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the forgotten-PIN texts. Mode only sets the visibility of the cancel button: True when
    ''' the user came here by choice, False when the attempts ran out.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_XX_PINFOR(ByVal Mode As Boolean)
        lblSUBMENU_XX_PINFOR_TITLE.Text = INTERFACE_CaricaStringa(257)
        lblSUBMENU_XX_PINFOR_TITLE.Tag = 257

        lblSUBMENU_XX_PINFOR_SUBTITLE.Text = INTERFACE_CaricaStringa(265)
        lblSUBMENU_XX_PINFOR_SUBTITLE.Tag = 265

        lblSUBMENU_XX_PINFOR_OPT1_TITLE.Text = INTERFACE_CaricaStringa(258)
        lblSUBMENU_XX_PINFOR_OPT1_TITLE.Tag = 258
        lblSUBMENU_XX_PINFOR_OPT1_INFO.Text = INTERFACE_CaricaStringa(259)
        lblSUBMENU_XX_PINFOR_OPT1_INFO.Tag = 259
        lblSUBMENU_XX_PINFOR_OPT1_CMD.Text = INTERFACE_CaricaStringa(260)
        lblSUBMENU_XX_PINFOR_OPT1_CMD.Tag = 260

        lblSUBMENU_XX_PINFOR_OPT2_TITLE.Text = INTERFACE_CaricaStringa(261)
        lblSUBMENU_XX_PINFOR_OPT2_TITLE.Tag = 261
        lblSUBMENU_XX_PINFOR_OPT2_INFO.Text = INTERFACE_CaricaStringa(262)
        lblSUBMENU_XX_PINFOR_OPT2_INFO.Tag = 262
        lblSUBMENU_XX_PINFOR_OPT2_CMD.Text = INTERFACE_CaricaStringa(263)
        lblSUBMENU_XX_PINFOR_OPT2_CMD.Tag = 263

        lblSUBMENU_XX_PINFOR_CANC_CMD.Text = INTERFACE_CaricaStringa(26)
        lblSUBMENU_XX_PINFOR_CANC_CMD.Tag = 26
        lblSUBMENU_XX_PINFOR_CANC_CMD.Visible = Mode
    End Sub

    Private Sub lblSUBMENU_XX_PINFOR_xx_CMD_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINFOR_OPT1_CMD.MouseEnter, lblSUBMENU_XX_PINFOR_OPT2_CMD.MouseEnter, lblSUBMENU_XX_PINFOR_CANC_CMD.MouseEnter
        CType(sender, Label).ForeColor = Color.DimGray
    End Sub

    Private Sub lblSUBMENU_XX_PINFOR_xx_CMD_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINFOR_OPT1_CMD.MouseLeave, lblSUBMENU_XX_PINFOR_OPT2_CMD.MouseLeave, lblSUBMENU_XX_PINFOR_CANC_CMD.MouseLeave
        CType(sender, Label).ForeColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Asks for confirmation in a yes/no dialog. Any answer other than No proceeds: a device
    ''' command is sent, the attempt counter is saved as 5 and a new PIN is stored.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINFOR_OPT1_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINFOR_OPT1_CMD.Click
        MESSAGE_Testo = INTERFACE_CaricaStringa(264)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()

        If MESSAGE_Response <> MSG_RESP.MSG_RESP_NO Then
            ' Refresh paints the wait cursor before the blocking command, and the panel stays
            ' disabled until the command returns so it takes no clicks.
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            panelSUBMENU_XX_PINFOR.Enabled = False

            RCQ500W00_SendCommand(95, 173, 0, 20000)

            RCQ500W00_PIN_Tentativi = 5
            RCQ500W00_PinTent_SAVE()
            RCQ500W00_Pin_SAVE("0000")

            Me.Cursor = Cursors.Default
            Me.Refresh()

            panelSUBMENU_XX_PINFOR.Enabled = True

            ' Flag 0 of ctrlCICLO is raised and CICLO_Task_CODE is set to 1, which leaves the next
            ' step to the cycle code.
            ctrlCICLO.Set(0, True)
            CICLO_Task_CODE = 1
        End If

    End Sub

    Private Sub lblSUBMENU_XX_PINFOR_OPT2_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINFOR_OPT2_CMD.Click
        panelSUBMENU_XX_PINFOR.SendToBack()
        panelSUBMENU_XX_PINFOR.Visible = False

        panelSUBMENU_XX_PINSBL.BringToFront()
        INTERFACE_Inizializza_SUBMENU_XX_PINSBL()
        panelSUBMENU_XX_PINSBL.Visible = True
    End Sub

    ''' <summary>
    ''' Cancel goes back to PIN entry without clearing the characters already typed or touching the
    ''' counter.
    ''' </summary>
    Private Sub lblSUBMENU_XX_PINFOR_CANC_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_XX_PINFOR_CANC_CMD.Click
        panelSUBMENU_XX_PINFOR.SendToBack()
        panelSUBMENU_XX_PINFOR.Visible = False

        panelSUBMENU_XX_PININS.BringToFront()
        panelSUBMENU_XX_PININS.Visible = True
    End Sub

    ''' <summary>
    ''' Sets up the unlock screen. If RCQ500W00_PinBlock_GENERATE fails, an error is shown and the
    ''' user is sent back to the forgotten-PIN screen with nothing filled in.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_XX_PINSBL()
        lblSUBMENU_XX_PINSBL_TITLE.Text = INTERFACE_CaricaStringa(266)
        lblSUBMENU_XX_PINSBL_TITLE.Tag = 266

        grbSUBMENU_XX_PINSBL_CTRL.Text = INTERFACE_CaricaStringa(267)
        grbSUBMENU_XX_PINSBL_CTRL.Tag = 267

        grbSUBMENU_XX_PINSBL_SBLK.Text = INTERFACE_CaricaStringa(268)
        grbSUBMENU_XX_PINSBL_SBLK.Tag = 268

        lblSUBMENU_XX_PINSBL_CMD_01.Text = INTERFACE_CaricaStringa(134)
        lblSUBMENU_XX_PINSBL_CMD_01.Tag = 134
        lblSUBMENU_XX_PINSBL_CMD_02.Text = INTERFACE_CaricaStringa(263)
        lblSUBMENU_XX_PINSBL_CMD_02.Tag = 263

        If Not RCQ500W00_PinBlock_GENERATE() Then
            INTERFACE_Visualizza_ERRORE(INTERFACE_CaricaStringa(269))
            panelSUBMENU_XX_PINSBL.SendToBack()
            panelSUBMENU_XX_PINSBL.Visible = False

            panelSUBMENU_XX_PINFOR.BringToFront()
            panelSUBMENU_XX_PINFOR.Visible = True
            Exit Sub
        End If

        ' Each of the eight control bytes becomes two uppercase hex digits: 10 gives "A" from Hex,
        ' padded to "0A". Eight bytes make a 16-character string.
        Dim Index As Integer
        RCQ500W00_PIN_STRING_Sblock = ""
        For Index = 0 To 7
            RCQ500W00_PIN_STRING_Sblock &= Hex(RCQ500W00_PIN_BYTE_Control(Index)).PadLeft(2, "0"c)
        Next

        ' The same eight bytes are shown one per label, in order, as two-digit hex.
        lblSUBMENU_XX_PINSBL_CTRL_01.Text = Hex(RCQ500W00_PIN_BYTE_Control(0)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_02.Text = Hex(RCQ500W00_PIN_BYTE_Control(1)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_03.Text = Hex(RCQ500W00_PIN_BYTE_Control(2)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_04.Text = Hex(RCQ500W00_PIN_BYTE_Control(3)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_05.Text = Hex(RCQ500W00_PIN_BYTE_Control(4)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_06.Text = Hex(RCQ500W00_PIN_BYTE_Control(5)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_07.Text = Hex(RCQ500W00_PIN_BYTE_Control(6)).PadLeft(2, "0"c)
        lblSUBMENU_XX_PINSBL_CTRL_08.Text = Hex(RCQ500W00_PIN_BYTE_Control(7)).PadLeft(2, "0"c)

        ' The first eight entries of the unlock-code array, its string and its eight labels start
        ' empty, so no earlier code stays visible. The array must hold at least eight bytes, or
        ' Array.Clear throws.
        Array.Clear(RCQ500W00_PIN_BYTE_Sblock, 0, 8)
        RCQ500W00_PIN_STRING_Sblock = ""

        lblSUBMENU_XX_PINSBL_SBLK_01.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_02.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_03.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_04.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_05.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_06.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_07.Text = ""
        lblSUBMENU_XX_PINSBL_SBLK_08.Text = ""
    End Sub

End Class
