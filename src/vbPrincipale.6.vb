' Supplies the main form's localized label text, a progress bar with a percentage readout, digit
' and hex entry for two code panels, and navigation from the main menu into the first submenu and
' its first page. All label text comes through INTERFACE_CaricaStringa, and each label's Tag
' records the string index it was filled from. Menu items 01–05 open only when CICLO_Task_CODE is
' 3 and their cursor is not Cursors.No; the cursor serves as the enabled flag. Page 01 of submenu
' 01 decodes ATM_MEMORIA_Buffer after RCQ500W00_GetSerialNumber and SERIALE_DATA_Buffer_RX after
' RCQ500W00_GetStatus, so each request must come before its decoding.
Imports System.IO.Ports
Imports System.IO.Directory

Imports System.Math

Imports System.Convert
Imports System.BitConverter

Imports System.Array
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Management

Partial Public Class vbPrincipale
    Inherits Form

    ''' <summary>
    ''' Picks entry Index from the table for the current language and drops its first 21 characters.
    ''' An entry shorter than 21 characters makes String.Remove throw, and so does an index past the
    ''' end of the table.
    ''' </summary>
    Public Function INTERFACE_CaricaStringa(Index As Integer) As String
        Return STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(Index).Remove(0, 21)
    End Function

    ''' <summary>
    ''' Puts the bar back to zero with the given Maximum and borrows the version label as an orange
    ''' percentage readout. Value is cleared before Maximum is set, so a smaller new Maximum never
    ''' sits below a leftover Value. Refresh repaints the label at once, because the caller may keep
    ''' the UI thread busy.
    ''' </summary>
    Public Sub PROGRESSBAR_Controllo_INIZIA(ByVal Massimo As Integer)
        progressPRINCIPALE.Style = ProgressBarStyle.Blocks
        progressPRINCIPALE.Value = 0
        progressPRINCIPALE.Maximum = Massimo
        progressPRINCIPALE.Show()
        lblINFO_Version.ForeColor = Color.FromArgb(238, 118, 22)
        lblINFO_Version.Text = "0 %"
        lblINFO_Version.Refresh()
    End Sub

    ''' <summary>
    ''' Adds Incremento only while the bar is below Maximum. Value plus Incremento must not pass
    ''' Maximum, since ProgressBar rejects values above it. The guard also keeps a Maximum of 0 from
    ''' reaching the division. For example, Value 3 of Maximum 8 gives 300 / 8 = 37.5, and CInt
    ''' rounds half to even, so the label reads "38 %". DoEvents lets the label repaint during a
    ''' long loop on the UI thread.
    ''' </summary>
    Public Sub PROGRESSBAR_Controllo_AGGIORNA(ByVal Incremento As Integer)
        If (progressPRINCIPALE.Value < progressPRINCIPALE.Maximum) Then
            progressPRINCIPALE.Value += Incremento
            lblINFO_Version.Text = CInt(CDbl(progressPRINCIPALE.Value * 100) / CDbl(progressPRINCIPALE.Maximum)).ToString + " %"
            My.Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Fills and hides the bar. The label stays visible in orange showing "100 %".
    ''' </summary>
    Public Sub PROGRESSBAR_Controllo_FINISCI()
        progressPRINCIPALE.Value = progressPRINCIPALE.Maximum
        lblINFO_Version.Text = "100 %"
        progressPRINCIPALE.Hide()
    End Sub

    Public Sub INTERFACE_Aggiornamento_TOOLTIP()
    End Sub

    ''' <summary>
    ''' Sends typed keys to whichever code panel is visible, and PININS is checked first if both are
    ''' visible. Rejected characters are marked Handled. Backspace and Enter pass the filter so they
    ''' can edit or submit.
    ''' </summary>
    Private Sub vbPrincipale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If (panelSUBMENU_XX_PININS.Visible) Then
            ' vbBack and vbCr are added to the allowed set, so IndexOf finds them and they reach
            ' the branches below.
            If ("0123456789" & vbBack & vbCr).IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            Else
                If (e.KeyChar = vbBack) Then
                    ' The length check stops Remove from throwing on an empty entry, so Backspace
                    ' on nothing is ignored.
                    If (RCQ500W00_PIN_Request.Length > 0) Then
                        RCQ500W00_PIN_Request = RCQ500W00_PIN_Request.Remove(RCQ500W00_PIN_Request.Length - 1, 1)
                        INTERFACE_Aggiornamento_SUBMENU_XX_PININS()
                    End If
                ElseIf (e.KeyChar = vbCr) Then
                    ' Enter passes the entry to validation whatever its length, even with fewer
                    ' than 4 digits.
                    INTERFACE_Convalida_SUBMENU_XX_PININS()
                ElseIf (RCQ500W00_PIN_Request.Length < 4) Then
                    RCQ500W00_PIN_Request += e.KeyChar
                    INTERFACE_Aggiornamento_SUBMENU_XX_PININS()
                End If
            End If
        ElseIf (panelSUBMENU_XX_PINSBL.Visible) Then
            ' The PINSBL panel takes hexadecimal characters in either case, plus Backspace and
            ' Enter.
            If ("0123456789ABCDEFabcdef" & vbBack & vbCr).IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            Else
                If (e.KeyChar = vbBack) Then
                    If (RCQ500W00_PIN_STRING_Sblock.Length > 0) Then
                        RCQ500W00_PIN_STRING_Sblock = RCQ500W00_PIN_STRING_Sblock.Remove(RCQ500W00_PIN_STRING_Sblock.Length - 1, 1)
                        INTERFACE_Aggiornamento_SUBMENU_XX_PINSBL()
                    End If
                ElseIf (e.KeyChar = vbCr) Then
                    INTERFACE_Convalida_SUBMENU_XX_PINSBL()
                ElseIf (RCQ500W00_PIN_STRING_Sblock.Length < 16) Then
                    RCQ500W00_PIN_STRING_Sblock += e.KeyChar
                    ' Upper-casing after each append keeps the stored entry in one case, so typing
                    ' "1a" stores "1A".
                    RCQ500W00_PIN_STRING_Sblock = RCQ500W00_PIN_STRING_Sblock.ToUpper
                    INTERFACE_Aggiornamento_SUBMENU_XX_PINSBL()
                End If
            End If
        End If
    End Sub

#Region "                                        INTERFACE MENU"
    ''' <summary>
    ''' Loads the six item captions from strings 15–20. Items 01–05 are greyed and get the No
    ''' cursor, which makes their click handlers do nothing. Only item 06 gets the Hand cursor and a
    ''' darker caption.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_MENU()
        lblMENU_01.Text = INTERFACE_CaricaStringa(15)
        lblMENU_01.Tag = 15

        lblMENU_02.Text = INTERFACE_CaricaStringa(16)
        lblMENU_02.Tag = 16

        lblMENU_03.Text = INTERFACE_CaricaStringa(17)
        lblMENU_03.Tag = 17

        lblMENU_04.Text = INTERFACE_CaricaStringa(18)
        lblMENU_04.Tag = 18

        lblMENU_05.Text = INTERFACE_CaricaStringa(19)
        lblMENU_05.Tag = 19

        lblMENU_06.Text = INTERFACE_CaricaStringa(20)
        lblMENU_06.Tag = 20

        lblMENU_01.ForeColor = Color.Silver
        lblMENU_02.ForeColor = Color.Silver
        lblMENU_03.ForeColor = Color.Silver
        lblMENU_04.ForeColor = Color.Silver
        lblMENU_05.ForeColor = Color.Silver
        lblMENU_06.ForeColor = Color.DimGray

        pictMENU_01.Cursor = Cursors.No
        pictMENU_02.Cursor = Cursors.No
        pictMENU_03.Cursor = Cursors.No
        pictMENU_04.Cursor = Cursors.No
        pictMENU_05.Cursor = Cursors.No
        pictMENU_06.Cursor = Cursors.Hand
    End Sub

    Private Sub pictMENU_01_Click(sender As Object, e As EventArgs) Handles pictMENU_01.Click
        ' Items 01–05 also need CICLO_Task_CODE to be 3, while item 06 checks only its cursor.
        If (CICLO_Task_CODE = 3) Then
            If (pictMENU_01.Cursor <> Cursors.No) Then
                panelMENU.Visible = False

                INTERFACE_Inizializza_SUBMENU_01()
                panelSUBMENU_01.Visible = True
            End If
        End If
    End Sub

    Private Sub pictMENU_02_Click(sender As Object, e As EventArgs) Handles pictMENU_02.Click
        If (CICLO_Task_CODE = 3) Then
            If (pictMENU_02.Cursor <> Cursors.No) Then
                panelMENU.Visible = False

                INTERFACE_Inizializza_SUBMENU_02()
                panelSUBMENU_02.Visible = True
            End If
        End If
    End Sub

    Private Sub pictMENU_03_Click(sender As Object, e As EventArgs) Handles pictMENU_03.Click
        If (CICLO_Task_CODE = 3) Then
            If (pictMENU_03.Cursor <> Cursors.No) Then
                panelMENU.Visible = False

                INTERFACE_Inizializza_SUBMENU_03()
                panelSUBMENU_03.Visible = True
            End If
        End If
    End Sub

    Private Sub pictMENU_04_Click(sender As Object, e As EventArgs) Handles pictMENU_04.Click
        If (CICLO_Task_CODE = 3) Then
            If (pictMENU_04.Cursor <> Cursors.No) Then
                panelMENU.Visible = False

                INTERFACE_Inizializza_SUBMENU_04()
                panelSUBMENU_04.Visible = True
            End If
        End If
    End Sub

    Private Sub pictMENU_05_Click(sender As Object, e As EventArgs) Handles pictMENU_05.Click
        If (CICLO_Task_CODE = 3) Then
            If (pictMENU_05.Cursor <> Cursors.No) Then
                panelMENU.Visible = False

                INTERFACE_Inizializza_SUBMENU_05()
                panelSUBMENU_05.Visible = True
            End If
        End If
    End Sub

    Private Sub pictMENU_06_Click(sender As Object, e As EventArgs) Handles pictMENU_06.Click
        ' Item 06 has no CICLO_Task_CODE check, so its submenu can open in any state.
        If (pictMENU_06.Cursor <> Cursors.No) Then
            panelMENU.Visible = False

            INTERFACE_Inizializza_SUBMENU_06()
            panelSUBMENU_06.Visible = True
        End If
    End Sub

#End Region
#Region "                                        INTERFACE SUBMENU_01"
    ''' <summary>
    ''' Loads the header (string 15, the same caption as menu item 01), four tab captions (21–24)
    ''' and two command captions (25–26). It resets each tab to the idle transparent and DimGray
    ''' look. All four page panels are stacked at (520, 90) with no border, and only page 01 is left
    ''' visible.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_01()
        lblSUBMENU_01.Text = INTERFACE_CaricaStringa(15)
        lblSUBMENU_01.Tag = 15

        lblSUBMENU_01_MENU_01.Text = INTERFACE_CaricaStringa(21)
        lblSUBMENU_01_MENU_01.Tag = 21
        lblSUBMENU_01_MENU_01.BackColor = Color.Transparent
        lblSUBMENU_01_MENU_01.ForeColor = Color.DimGray

        lblSUBMENU_01_MENU_02.Text = INTERFACE_CaricaStringa(22)
        lblSUBMENU_01_MENU_02.Tag = 22
        lblSUBMENU_01_MENU_02.BackColor = Color.Transparent
        lblSUBMENU_01_MENU_02.ForeColor = Color.DimGray

        lblSUBMENU_01_MENU_03.Text = INTERFACE_CaricaStringa(23)
        lblSUBMENU_01_MENU_03.Tag = 23
        lblSUBMENU_01_MENU_03.BackColor = Color.Transparent
        lblSUBMENU_01_MENU_03.ForeColor = Color.DimGray

        lblSUBMENU_01_MENU_04.Text = INTERFACE_CaricaStringa(24)
        lblSUBMENU_01_MENU_04.Tag = 24
        lblSUBMENU_01_MENU_04.BackColor = Color.Transparent
        lblSUBMENU_01_MENU_04.ForeColor = Color.DimGray

        lblSUBMENU_01_COMANDI_01.Text = INTERFACE_CaricaStringa(25)
        lblSUBMENU_01_COMANDI_01.Tag = 25

        lblSUBMENU_01_COMANDI_02.Text = INTERFACE_CaricaStringa(26)
        lblSUBMENU_01_COMANDI_02.Tag = 26

        ' Page 01 is filled with fresh data before it is shown. Its VisibleChanged handler then
        ' colours tab 01 when the panel's visibility changes.
        INTERFACE_Inizializza_SUBMENU_01_01()
        panelSUBMENU_01_01.BorderStyle = BorderStyle.None
        panelSUBMENU_01_01.Location = New Point(520, 90)
        panelSUBMENU_01_01.Visible = True

        panelSUBMENU_01_02.BorderStyle = BorderStyle.None
        panelSUBMENU_01_02.Location = New Point(520, 90)
        panelSUBMENU_01_02.Visible = False

        panelSUBMENU_01_03.BorderStyle = BorderStyle.None
        panelSUBMENU_01_03.Location = New Point(520, 90)
        panelSUBMENU_01_03.Visible = False

        panelSUBMENU_01_04.BorderStyle = BorderStyle.None
        panelSUBMENU_01_04.Location = New Point(520, 90)
        panelSUBMENU_01_04.Visible = False
    End Sub

    ''' <summary>
    ''' Going back hides every page and the submenu before showing the main menu. For page 01,
    ''' hiding the panel runs its VisibleChanged handler, which returns tab 01 to its idle colours.
    ''' </summary>
    Private Sub pictSUBMENU_01_Click(sender As Object, e As EventArgs) Handles pictSUBMENU_01.Click
        panelSUBMENU_01_01.Visible = False
        panelSUBMENU_01_02.Visible = False
        panelSUBMENU_01_03.Visible = False
        panelSUBMENU_01_04.Visible = False

        panelSUBMENU_01.Visible = False

        panelMENU.Visible = True
    End Sub

    Private Sub lblSUBMENU_01_MENU_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_MENU_01.Click
        ' A transparent background marks an unselected tab. Page 01's VisibleChanged handler turns
        ' tab 01 orange while its page is shown, so clicking the active tab does nothing.
        ' Otherwise the page is rebuilt, the others are hidden, and it is shown.
        If (lblSUBMENU_01_MENU_01.BackColor = Color.Transparent) Then
            INTERFACE_Inizializza_SUBMENU_01_01()

            panelSUBMENU_01_02.Visible = False
            panelSUBMENU_01_03.Visible = False
            panelSUBMENU_01_04.Visible = False
            panelSUBMENU_01_01.Visible = True
        End If
    End Sub

    Private Sub lblSUBMENU_01_MENU_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_MENU_02.Click
        ' Same pattern for page 02: it is rebuilt and shown only when its tab has the idle
        ' transparent background.
        If (lblSUBMENU_01_MENU_02.BackColor = Color.Transparent) Then
            INTERFACE_Inizializza_SUBMENU_01_02()

            panelSUBMENU_01_01.Visible = False
            panelSUBMENU_01_03.Visible = False
            panelSUBMENU_01_04.Visible = False
            panelSUBMENU_01_02.Visible = True
        End If
    End Sub

    Private Sub lblSUBMENU_01_MENU_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_MENU_03.Click
        ' Same pattern for page 03.
        If (lblSUBMENU_01_MENU_03.BackColor = Color.Transparent) Then
            INTERFACE_Inizializza_SUBMENU_01_03()

            panelSUBMENU_01_01.Visible = False
            panelSUBMENU_01_02.Visible = False
            panelSUBMENU_01_04.Visible = False
            panelSUBMENU_01_03.Visible = True
        End If
    End Sub

    Private Sub lblSUBMENU_01_MENU_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_MENU_04.Click
        ' Same pattern for page 04.
        If (lblSUBMENU_01_MENU_04.BackColor = Color.Transparent) Then
            INTERFACE_Inizializza_SUBMENU_01_04()

            panelSUBMENU_01_01.Visible = False
            panelSUBMENU_01_02.Visible = False
            panelSUBMENU_01_03.Visible = False
            panelSUBMENU_01_04.Visible = True
        End If
    End Sub

    Private Sub lblSUBMENU_01_COMANDI_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_COMANDI_01.Click

    End Sub

    Private Sub lblSUBMENU_01_COMANDI_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_COMANDI_02.Click

    End Sub

    ''' <summary>
    ''' Hides both command captions, asks for the serial number, and shows it as a decimal number.
    ''' It then asks for status and decodes it. The bytes decoded below are read from
    ''' ATM_MEMORIA_Buffer right after RCQ500W00_GetSerialNumber, so that call has to run first.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_01_01()
        Dim NUM_MATRICOLA_LOCALE As UInt32

        lblSUBMENU_01_COMANDI_01.Visible = False
        lblSUBMENU_01_COMANDI_02.Visible = False

        RCQ500W00_GetSerialNumber(False)

        lblSUBMENU_01_01_SECT_01.Text = INTERFACE_CaricaStringa(64)
        lblSUBMENU_01_01_SECT_01.Tag = 64

        NUM_MATRICOLA_LOCALE = 0
        ' Builds a 32-bit number from buffer bytes 0–3, lowest byte first. CUInt widens each
        ' element before it is shifted, because Visual Basic masks the shift count to the
        ' operand's width and a Byte shifted by 8 would not move. For example, bytes 0x39, 0x30,
        ' 0, 0 give 0x3039, which is 12345.
        NUM_MATRICOLA_LOCALE = (NUM_MATRICOLA_LOCALE Or (ATM_MEMORIA_Buffer(0) And &HFF))
        NUM_MATRICOLA_LOCALE = (NUM_MATRICOLA_LOCALE Or ((CUInt(ATM_MEMORIA_Buffer(1)) << 8) And &HFF00))
        NUM_MATRICOLA_LOCALE = (NUM_MATRICOLA_LOCALE Or ((CUInt(ATM_MEMORIA_Buffer(2)) << 16) And &HFF0000))
        NUM_MATRICOLA_LOCALE = (NUM_MATRICOLA_LOCALE Or ((CUInt(ATM_MEMORIA_Buffer(3)) << 24) And &HFF000000))

        lblSUBMENU_01_01_SECT_01_INF.Text = (NUM_MATRICOLA_LOCALE).ToString

        ' The status request must come before INTERFACE_Aggiornamento_SUBMENU_01_01, which reads
        ' SERIALE_DATA_Buffer_RX as the last reply left it.
        RCQ500W00_GetStatus()

        INTERFACE_Aggiornamento_SUBMENU_01_01()
    End Sub

    ''' <summary>
    ''' Orange with white text marks the active tab. Going back to transparent matters because tab
    ''' 01's click handler treats a transparent background as the unselected state.
    ''' </summary>
    Private Sub panelSUBMENU_01_01_VisibleChanged(sender As Object, e As EventArgs) Handles panelSUBMENU_01_01.VisibleChanged
        If (panelSUBMENU_01_01.Visible) Then
            lblSUBMENU_01_MENU_01.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_01_MENU_01.ForeColor = Color.White
        Else
            lblSUBMENU_01_MENU_01.BackColor = Color.Transparent
            lblSUBMENU_01_MENU_01.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Decodes the status reply in SERIALE_DATA_Buffer_RX into captions and values. Bytes 20–21 and
    ''' 18–19 are two 16-bit counts, each capped at 1000. Bytes 14–17 are a 32-bit count shown as a
    ''' percentage of 86016. Byte 25 holds eight on/off flags, and byte 26 chooses the last section.
    ''' </summary>
    Public Sub INTERFACE_Aggiornamento_SUBMENU_01_01()
        lblSUBMENU_01_01_SECT_02.Text = INTERFACE_CaricaStringa(65)
        lblSUBMENU_01_01_SECT_02.Tag = 65

        ATS_Utenti_S500 = 0
        ' Byte 20 is the low byte and byte 21 the high byte. For example, 0xE8 and 0x03 give 1000,
        ' while 0xE9 and 0x03 give 1001, which the cap below cuts to 1000.
        ATS_Utenti_S500 = (ATS_Utenti_S500 Or (SERIALE_DATA_Buffer_RX(20) And &HFFFF))
        ATS_Utenti_S500 = (ATS_Utenti_S500 Or ((CUShort(SERIALE_DATA_Buffer_RX(21)) << 8) And &HFF00))

        ' The cap keeps the display from ever going past "1000 / 1000".
        If (ATS_Utenti_S500 > 1000) Then
            ATS_Utenti_S500 = 1000
        End If

        lblSUBMENU_01_01_SECT_02_INF.Text = ATS_Utenti_S500.ToString + " / " + (1000).ToString

        lblSUBMENU_01_01_SECT_03.Text = INTERFACE_CaricaStringa(66)
        lblSUBMENU_01_01_SECT_03.Tag = 66

        ATS_Utenti_DKS = 0
        ' The second count uses the same layout, with byte 18 low and byte 19 high, and the same
        ' 1000 cap.
        ATS_Utenti_DKS = (ATS_Utenti_DKS Or (SERIALE_DATA_Buffer_RX(18) And &HFFFF))
        ATS_Utenti_DKS = (ATS_Utenti_DKS Or ((CUShort(SERIALE_DATA_Buffer_RX(19)) << 8) And &HFF00))

        If (ATS_Utenti_DKS > 1000) Then
            ATS_Utenti_DKS = 1000
        End If

        lblSUBMENU_01_01_SECT_03_INF.Text = ATS_Utenti_DKS.ToString + " / " + (1000).ToString

        lblSUBMENU_01_01_SECT_04.Text = INTERFACE_CaricaStringa(67)
        lblSUBMENU_01_01_SECT_04.Tag = 67

        ATS_Eventi_TOTALI = 0
        ' Bytes 14–17 form a 32-bit count, lowest byte first.
        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or (SERIALE_DATA_Buffer_RX(14) And &HFF))
        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or ((CUInt(SERIALE_DATA_Buffer_RX(15)) << 8) And &HFF00))
        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or ((CUInt(SERIALE_DATA_Buffer_RX(16)) << 16) And &HFF0000))
        ATS_Eventi_TOTALI = (ATS_Eventi_TOTALI Or ((CUInt(SERIALE_DATA_Buffer_RX(17)) << 24) And &HFF000000))

        ' Capping at 86016 keeps the percentage at 100 or less. For example, 43008 gives 4300800 /
        ' 86016 = 50, shown as "50 %".
        If (ATS_Eventi_TOTALI > 86016) Then
            ATS_Eventi_TOTALI = 86016
        End If

        lblSUBMENU_01_01_SECT_04_INF.Text = CInt((ATS_Eventi_TOTALI * 100) / 86016).ToString + " %"

        lblSUBMENU_01_01_SECT_05.Text = INTERFACE_CaricaStringa(69)
        lblSUBMENU_01_01_SECT_05.Tag = 69

        lblSUBMENU_01_01_SECT_05_01.Text = INTERFACE_CaricaStringa(70)
        lblSUBMENU_01_01_SECT_05_01.Tag = 70
        ' Flags 0x40, 0x20, 0x10 and 0x80 of byte 25 each choose string 83 when set or 82 when
        ' clear. The Tag records which string was used.
        If ((SERIALE_DATA_Buffer_RX(25) And &H40) = &H40) Then
            lblSUBMENU_01_01_SECT_05_01_INF.Text = INTERFACE_CaricaStringa(83)
            lblSUBMENU_01_01_SECT_05_01_INF.Tag = 83
        Else
            lblSUBMENU_01_01_SECT_05_01_INF.Text = INTERFACE_CaricaStringa(82)
            lblSUBMENU_01_01_SECT_05_01_INF.Tag = 82
        End If

        lblSUBMENU_01_01_SECT_05_02.Text = INTERFACE_CaricaStringa(71)
        lblSUBMENU_01_01_SECT_05_02.Tag = 71
        If ((SERIALE_DATA_Buffer_RX(25) And &H20) = &H20) Then
            lblSUBMENU_01_01_SECT_05_02_INF.Text = INTERFACE_CaricaStringa(83)
            lblSUBMENU_01_01_SECT_05_02_INF.Tag = 83
        Else
            lblSUBMENU_01_01_SECT_05_02_INF.Text = INTERFACE_CaricaStringa(82)
            lblSUBMENU_01_01_SECT_05_02_INF.Tag = 82
        End If

        lblSUBMENU_01_01_SECT_05_03.Text = INTERFACE_CaricaStringa(72)
        lblSUBMENU_01_01_SECT_05_03.Tag = 72
        If ((SERIALE_DATA_Buffer_RX(25) And &H10) = &H10) Then
            lblSUBMENU_01_01_SECT_05_03_INF.Text = INTERFACE_CaricaStringa(83)
            lblSUBMENU_01_01_SECT_05_03_INF.Tag = 83
        Else
            lblSUBMENU_01_01_SECT_05_03_INF.Text = INTERFACE_CaricaStringa(82)
            lblSUBMENU_01_01_SECT_05_03_INF.Tag = 82
        End If

        lblSUBMENU_01_01_SECT_05_04.Text = INTERFACE_CaricaStringa(73)
        lblSUBMENU_01_01_SECT_05_04.Tag = 73
        If ((SERIALE_DATA_Buffer_RX(25) And &H80) = &H80) Then
            lblSUBMENU_01_01_SECT_05_04_INF.Text = INTERFACE_CaricaStringa(83)
            lblSUBMENU_01_01_SECT_05_04_INF.Tag = 83
        Else
            lblSUBMENU_01_01_SECT_05_04_INF.Text = INTERFACE_CaricaStringa(82)
            lblSUBMENU_01_01_SECT_05_04_INF.Tag = 82
        End If

        lblSUBMENU_01_01_SECT_05_05.Text = INTERFACE_CaricaStringa(74)
        lblSUBMENU_01_01_SECT_05_05.Tag = 74
        ' The low four flags, 0x01 to 0x08, use a different pair of strings: 85 when set and 84
        ' when clear.
        If ((SERIALE_DATA_Buffer_RX(25) And &H1) = &H1) Then
            lblSUBMENU_01_01_SECT_05_05_INF.Text = INTERFACE_CaricaStringa(85)
            lblSUBMENU_01_01_SECT_05_05_INF.Tag = 85
        Else
            lblSUBMENU_01_01_SECT_05_05_INF.Text = INTERFACE_CaricaStringa(84)
            lblSUBMENU_01_01_SECT_05_05_INF.Tag = 84
        End If

        lblSUBMENU_01_01_SECT_05_06.Text = INTERFACE_CaricaStringa(75)
        lblSUBMENU_01_01_SECT_05_06.Tag = 75
        If ((SERIALE_DATA_Buffer_RX(25) And &H2) = &H2) Then
            lblSUBMENU_01_01_SECT_05_06_INF.Text = INTERFACE_CaricaStringa(85)
            lblSUBMENU_01_01_SECT_05_06_INF.Tag = 85
        Else
            lblSUBMENU_01_01_SECT_05_06_INF.Text = INTERFACE_CaricaStringa(84)
            lblSUBMENU_01_01_SECT_05_06_INF.Tag = 84
        End If

        lblSUBMENU_01_01_SECT_05_07.Text = INTERFACE_CaricaStringa(76)
        lblSUBMENU_01_01_SECT_05_07.Tag = 76
        If ((SERIALE_DATA_Buffer_RX(25) And &H4) = &H4) Then
            lblSUBMENU_01_01_SECT_05_07_INF.Text = INTERFACE_CaricaStringa(85)
            lblSUBMENU_01_01_SECT_05_07_INF.Tag = 85
        Else
            lblSUBMENU_01_01_SECT_05_07_INF.Text = INTERFACE_CaricaStringa(84)
            lblSUBMENU_01_01_SECT_05_07_INF.Tag = 84
        End If

        lblSUBMENU_01_01_SECT_05_08.Text = INTERFACE_CaricaStringa(77)
        lblSUBMENU_01_01_SECT_05_08.Tag = 77
        If ((SERIALE_DATA_Buffer_RX(25) And &H8) = &H8) Then
            lblSUBMENU_01_01_SECT_05_08_INF.Text = INTERFACE_CaricaStringa(85)
            lblSUBMENU_01_01_SECT_05_08_INF.Tag = 85
        Else
            lblSUBMENU_01_01_SECT_05_08_INF.Text = INTERFACE_CaricaStringa(84)
            lblSUBMENU_01_01_SECT_05_08_INF.Tag = 84
        End If

        lblSUBMENU_01_01_SECT_06.Text = INTERFACE_CaricaStringa(78)
        lblSUBMENU_01_01_SECT_06.Tag = 78

        lblSUBMENU_01_01_SECT_06_01.Text = INTERFACE_CaricaStringa(79)
        lblSUBMENU_01_01_SECT_06_01.Tag = 79

        lblSUBMENU_01_01_SECT_06_02.Text = INTERFACE_CaricaStringa(80)
        lblSUBMENU_01_01_SECT_06_02.Tag = 80

        lblSUBMENU_01_01_SECT_06_03.Text = INTERFACE_CaricaStringa(81)
        lblSUBMENU_01_01_SECT_06_03.Tag = 81

        ' The low seven bits of byte 26 must equal 8 for the three info fields to be queried.
        ' Otherwise the section shows string 88 and three dashes. When the value is 8, the high
        ' bit chooses the branch. For example, 0x88 gives string 87 and three queries, 0x08 gives
        ' string 86 and two queries, and 0x09 gives string 88.
        If ((SERIALE_DATA_Buffer_RX(26) And &H7F) = 8) Then
            If ((SERIALE_DATA_Buffer_RX(26) And &H80) = &H80) Then

                lblSUBMENU_01_01_SECT_06_INF.Text = INTERFACE_CaricaStringa(87)
                lblSUBMENU_01_01_SECT_06_INF.Tag = 87

                Dim TEMP As String = ""
                ' Each RCQ500W00_Bluetooth_GETINFO result, for selectors 1, 2 and 4, goes straight
                ' into its label.
                TEMP = RCQ500W00_Bluetooth_GETINFO(1)
                lblSUBMENU_01_01_SECT_06_01_INF.Text = TEMP

                Dim TEMP0000 As String = ""
                TEMP0000 = RCQ500W00_Bluetooth_GETINFO(2)
                lblSUBMENU_01_01_SECT_06_02_INF.Text = TEMP0000

                Dim TEMP0001 As String = ""
                TEMP0001 = RCQ500W00_Bluetooth_GETINFO(4)
                lblSUBMENU_01_01_SECT_06_03_INF.Text = TEMP0001
            Else

                lblSUBMENU_01_01_SECT_06_INF.Text = INTERFACE_CaricaStringa(86)
                lblSUBMENU_01_01_SECT_06_INF.Tag = 86

                Dim TEMP As String = ""
                TEMP = RCQ500W00_Bluetooth_GETINFO(1)
                lblSUBMENU_01_01_SECT_06_01_INF.Text = TEMP

                Dim TEMP0000 As String = ""
                TEMP0000 = RCQ500W00_Bluetooth_GETINFO(2)
                lblSUBMENU_01_01_SECT_06_02_INF.Text = TEMP0000

                ' With the high bit clear, selector 4 is not queried and the third field shows a
                ' dash.
                lblSUBMENU_01_01_SECT_06_03_INF.Text = "-"
            End If
        Else

            lblSUBMENU_01_01_SECT_06_INF.Text = INTERFACE_CaricaStringa(88)
            lblSUBMENU_01_01_SECT_06_INF.Tag = 88

            lblSUBMENU_01_01_SECT_06_01_INF.Text = "-"
            lblSUBMENU_01_01_SECT_06_02_INF.Text = "-"
            lblSUBMENU_01_01_SECT_06_03_INF.Text = "-"
        End If

    End Sub

#End Region
End Class
