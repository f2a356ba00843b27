' Drives two pages of a settings menu on this partial form class and sets up the header of a
' third. The first page mirrors bits of bytes 3 and 12 of ATM_MEMORIA_Buffer as six two-state
' labels. A click on one of them rereads the configuration, copies the first 32 bytes into
' AFM_MEMORIA_Buffer, flips one bit there, saves, and redraws the page from a fresh read. The
' second page holds action labels that send single commands through RCQ500W00_SendCommand, run an
' export or import with the timerCICLO cycle paused, or open PIN panels depending on whether the
' code "0000" verifies. Each label's Tag keeps the string index its text was loaded from, and the
' first page's hover handlers read that Tag to choose colours.
Option Strict On
Option Explicit On

Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports System.Net.NetworkInformation

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the six option rows from the configuration just read, so it serves both when the
    ''' page opens and after each click that changes a setting. Each row gets a title and a
    ''' description from the string table and a command label whose text is string 46 or 47; the
    ''' chosen index is also written to Tag because the hover handlers decide colours from it. The
    ''' bit polarity is not uniform: rows 1, 3 and 4 show 47 when their bit is set, while rows 2, 5
    ''' and 6 show 46 when set.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_01_03()

        ' The generic command labels of SUBMENU_01 are hidden on this page, because every row here
        ' is saved as soon as it is clicked.
        lblSUBMENU_01_COMANDI_01.Visible = False
        lblSUBMENU_01_COMANDI_02.Visible = False

        '==========================================================================================================================

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        RCQ500W00_ParamCONFIG_READ(False)

        '==========================================================================================================================

        ' RILEVAMENTO CARTA 06
        lblSUBMENU_01_03_SECT_01.Text = INTERFACE_CaricaStringa(38)
        ' The Tag duplicates the string index passed to INTERFACE_CaricaStringa, keeping the
        ' numeric key next to the displayed text.
        lblSUBMENU_01_03_SECT_01.Tag = 38
        lblSUBMENU_01_03_SECT_01_01.Text = INTERFACE_CaricaStringa(39)
        lblSUBMENU_01_03_SECT_01_01.Tag = 39

        ' Bit 0 of byte 3. Example: byte 3 = &H05 gives &H05 And &H1 = 1, so the label shows
        ' string 47, left aligned in DarkGray; &H04 gives 0 and shows string 46, right aligned in
        ' Gray. Alignment and colour always follow the chosen string, so the text sits on opposite
        ' sides of the label for the two states.
        If (ATM_MEMORIA_Buffer(3) And &H1) = 1 Then
            lblSUBMENU_01_03_SECT_01_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_01_03_SECT_01_CMD.Tag = 47
            lblSUBMENU_01_03_SECT_01_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_01_03_SECT_01_CMD.ForeColor = Color.DarkGray
        Else
            lblSUBMENU_01_03_SECT_01_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_01_03_SECT_01_CMD.Tag = 46
            lblSUBMENU_01_03_SECT_01_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_01_03_SECT_01_CMD.ForeColor = Color.Gray
        End If

        '==========================================================================================================================

        ' TRAP CARTA 06
        lblSUBMENU_01_03_SECT_02.Text = INTERFACE_CaricaStringa(40)
        lblSUBMENU_01_03_SECT_02.Tag = 40
        lblSUBMENU_01_03_SECT_02_01.Text = INTERFACE_CaricaStringa(41)
        lblSUBMENU_01_03_SECT_02_01.Tag = 41

        ' Bit 1 of byte 3, compared with 2 because And keeps the bit at its own weight. Here a set
        ' bit selects string 46, the reverse of the first row, so the same bit value is displayed
        ' differently from row to row.
        If (ATM_MEMORIA_Buffer(3) And &H2) = 2 Then
            lblSUBMENU_01_03_SECT_02_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_01_03_SECT_02_CMD.Tag = 46
            lblSUBMENU_01_03_SECT_02_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_01_03_SECT_02_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_03_SECT_02_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_01_03_SECT_02_CMD.Tag = 47
            lblSUBMENU_01_03_SECT_02_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_01_03_SECT_02_CMD.ForeColor = Color.DarkGray
        End If

        '==========================================================================================================================

        ' INTERFACCIA MAG STRAIGHT
        lblSUBMENU_01_03_SECT_03.Text = INTERFACE_CaricaStringa(42)
        lblSUBMENU_01_03_SECT_03.Tag = 42
        lblSUBMENU_01_03_SECT_03_01.Text = INTERFACE_CaricaStringa(43)
        lblSUBMENU_01_03_SECT_03_01.Tag = 43

        ' Bit 2 of byte 3, with the same polarity as the first row: set gives 47, clear gives 46.
        If (ATM_MEMORIA_Buffer(3) And &H4) = 4 Then
            lblSUBMENU_01_03_SECT_03_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_01_03_SECT_03_CMD.Tag = 47
            lblSUBMENU_01_03_SECT_03_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_01_03_SECT_03_CMD.ForeColor = Color.DarkGray
        Else
            lblSUBMENU_01_03_SECT_03_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_01_03_SECT_03_CMD.Tag = 46
            lblSUBMENU_01_03_SECT_03_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_01_03_SECT_03_CMD.ForeColor = Color.Gray
        End If

        '==========================================================================================================================

        ' FEEDING SPECCHIO
        lblSUBMENU_01_03_SECT_04.Text = INTERFACE_CaricaStringa(44)
        lblSUBMENU_01_03_SECT_04.Tag = 44
        lblSUBMENU_01_03_SECT_04_01.Text = INTERFACE_CaricaStringa(45)
        lblSUBMENU_01_03_SECT_04_01.Tag = 45

        ' Bit 3 of byte 3 (mask &H8). Example: byte 3 = &H0C has both bit 2 and bit 3 set, so rows
        ' 3 and 4 both show string 47.
        If (ATM_MEMORIA_Buffer(3) And &H8) = 8 Then
            lblSUBMENU_01_03_SECT_04_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_01_03_SECT_04_CMD.Tag = 47
            lblSUBMENU_01_03_SECT_04_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_01_03_SECT_04_CMD.ForeColor = Color.DarkGray
        Else
            lblSUBMENU_01_03_SECT_04_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_01_03_SECT_04_CMD.Tag = 46
            lblSUBMENU_01_03_SECT_04_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_01_03_SECT_04_CMD.ForeColor = Color.Gray
        End If

        '==========================================================================================================================

        ' RIPOSATORE CARTA
        lblSUBMENU_01_03_SECT_05.Text = INTERFACE_CaricaStringa(179)
        lblSUBMENU_01_03_SECT_05.Tag = 179
        lblSUBMENU_01_03_SECT_05_01.Text = INTERFACE_CaricaStringa(180)
        lblSUBMENU_01_03_SECT_05_01.Tag = 180

        ' This row reads bit 0 of byte 12 instead of byte 3, and a set bit means string 46. Its
        ' click handler sends a command rather than saving this bit, so what is shown here depends
        ' on the value the next configuration read returns.
        If (ATM_MEMORIA_Buffer(12) And &H1) = 1 Then
            lblSUBMENU_01_03_SECT_05_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_01_03_SECT_05_CMD.Tag = 46
            lblSUBMENU_01_03_SECT_05_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_01_03_SECT_05_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_03_SECT_05_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_01_03_SECT_05_CMD.Tag = 47
            lblSUBMENU_01_03_SECT_05_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_01_03_SECT_05_CMD.ForeColor = Color.DarkGray
        End If

        '==========================================================================================================================

        ' ACCENSIONE SELETTIVA FONTE LUMINOSA
        lblSUBMENU_01_03_SECT_06.Text = INTERFACE_CaricaStringa(293)
        lblSUBMENU_01_03_SECT_06.Tag = 293
        lblSUBMENU_01_03_SECT_06_01.Text = INTERFACE_CaricaStringa(294)
        lblSUBMENU_01_03_SECT_06_01.Tag = 294

        ' Bit 4 of byte 12; the comparison is with &H10 rather than 1 because the masked value
        ' keeps the bit's weight. Example: byte 12 = &H11 passes both this test and row 5's test,
        ' so both rows show string 46.
        If (ATM_MEMORIA_Buffer(12) And &H10) = &H10 Then
            lblSUBMENU_01_03_SECT_06_CMD.Text = INTERFACE_CaricaStringa(46)
            lblSUBMENU_01_03_SECT_06_CMD.Tag = 46
            lblSUBMENU_01_03_SECT_06_CMD.TextAlign = ContentAlignment.MiddleRight
            lblSUBMENU_01_03_SECT_06_CMD.ForeColor = Color.Gray
        Else
            lblSUBMENU_01_03_SECT_06_CMD.Text = INTERFACE_CaricaStringa(47)
            lblSUBMENU_01_03_SECT_06_CMD.Tag = 47
            lblSUBMENU_01_03_SECT_06_CMD.TextAlign = ContentAlignment.MiddleLeft
            lblSUBMENU_01_03_SECT_06_CMD.ForeColor = Color.DarkGray
        End If

        '==========================================================================================================================

    End Sub

    ''' <summary>
    ''' Highlights this page's tab in SUBMENU_01 with an orange background and white text while the
    ''' panel is visible, and returns it to transparent with DimGray text when the panel is hidden.
    ''' </summary>
    Private Sub panelSUBMENU_01_03_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelSUBMENU_01_03.VisibleChanged
        If panelSUBMENU_01_03.Visible = True Then
            ' Inizializzazione menu principale
            lblSUBMENU_01_MENU_03.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_01_MENU_03.ForeColor = Color.White

        Else
            lblSUBMENU_01_MENU_03.BackColor = Color.Transparent
            lblSUBMENU_01_MENU_03.ForeColor = Color.DimGray

        End If
    End Sub

    ''' <summary>
    ''' The hover colour depends on which string the label currently shows, read back from Tag. For
    ''' 46, Gray darkens to DimGray; anything else (47, or a missing Tag that CInt turns into 0)
    ''' goes from DarkGray to Gray. The cast assumes the sender is a Label, which holds for every
    ''' control listed in Handles.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_xx_CMD_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_01_03_SECT_04_CMD.MouseEnter, lblSUBMENU_01_03_SECT_03_CMD.MouseEnter, lblSUBMENU_01_03_SECT_02_CMD.MouseEnter, lblSUBMENU_01_03_SECT_01_CMD.MouseEnter, lblSUBMENU_01_03_SECT_05_CMD.MouseEnter, lblSUBMENU_01_03_SECT_06_CMD.MouseEnter
        Dim myLabel As Label
        myLabel = CType(sender, Label)
        If CInt(myLabel.Tag) = 46 Then
            myLabel.ForeColor = Color.DimGray
        Else
            myLabel.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Restores the resting colours set by INTERFACE_Inizializza_SUBMENU_01_03, again keyed on Tag
    ''' 46, so entering and then leaving a label brings it back to the look it had after the page
    ''' was built.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_xx_CMD_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_01_03_SECT_04_CMD.MouseLeave, lblSUBMENU_01_03_SECT_03_CMD.MouseLeave, lblSUBMENU_01_03_SECT_02_CMD.MouseLeave, lblSUBMENU_01_03_SECT_01_CMD.MouseLeave, lblSUBMENU_01_03_SECT_05_CMD.MouseLeave, lblSUBMENU_01_03_SECT_06_CMD.MouseLeave
        Dim myLabel As Label
        myLabel = CType(sender, Label)
        If CInt(myLabel.Tag) = 46 Then
            myLabel.ForeColor = Color.Gray
        Else
            myLabel.ForeColor = Color.DarkGray
        End If
    End Sub

    ''' <summary>
    ''' The configuration is reread first so the toggle applies to the latest values, and
    ''' ATM_MEMORIA_Buffer is copied into AFM_MEMORIA_Buffer so that its 32 bytes match the read
    ''' except for the edited bit. If the read fails nothing changes. If the save fails the page is
    ''' not redrawn and keeps showing the old state.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_01_CMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_01_03_SECT_01_CMD.Click

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        If (RCQ500W00_ParamCONFIG_READ(False) = True) Then

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' Modifico i parametri richiesti
            If (AFM_MEMORIA_Buffer(3) And &H1) = 1 Then
                ' Clears bit 0 and keeps the others: &H05 And &HFE = &H04. CType is needed because
                ' And on a Byte and an Integer literal yields Integer, which Option Strict On will
                ' not narrow implicitly.
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) And &HFE), Byte)
            Else
                ' Sets bit 0: &H04 Or &H1 = &H05.
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) Or &H1), Byte)
            End If

            ' Aggiornamento Configurazione
            If (RCQ500W00_ParamCONFIG_SAVE(False) = True) Then

                ' Refresh del menu
                INTERFACE_Inizializza_SUBMENU_01_03()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same read, copy, toggle, save and refresh sequence as the first row, on bit 1 of byte 3; the
    ''' mask &amp;HFD has every bit set except bit 1.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_02_CMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_01_03_SECT_02_CMD.Click

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        If (RCQ500W00_ParamCONFIG_READ(False) = True) Then

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' Modifico i parametri richiesti
            If (AFM_MEMORIA_Buffer(3) And &H2) = 2 Then
                ' Example: &H03 And &HFD = &H01, leaving bit 0 untouched.
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) And &HFD), Byte)
            Else
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) Or &H2), Byte)
            End If

            ' Aggiornamento Configurazione
            If (RCQ500W00_ParamCONFIG_SAVE(False) = True) Then

                ' Refresh del menu
                INTERFACE_Inizializza_SUBMENU_01_03()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Toggles bit 2 of byte 3 by the same sequence; &amp;HFB clears only that bit, for example
    ''' &amp;H07 becomes &amp;H03.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_03_CMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_01_03_SECT_03_CMD.Click

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        If (RCQ500W00_ParamCONFIG_READ(False) = True) Then

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' Modifico i parametri richiesti
            If (AFM_MEMORIA_Buffer(3) And &H4) = 4 Then
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) And &HFB), Byte)
            Else
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) Or &H4), Byte)
            End If

            ' Aggiornamento Configurazione
            If (RCQ500W00_ParamCONFIG_SAVE(False) = True) Then

                ' Refresh del menu
                INTERFACE_Inizializza_SUBMENU_01_03()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Toggles bit 3 of byte 3; &amp;HF7 clears only that bit, so &amp;H0F becomes &amp;H07, and Or
    ''' &amp;H8 turns &amp;H07 back into &amp;H0F.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_04_CMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_01_03_SECT_04_CMD.Click

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        If (RCQ500W00_ParamCONFIG_READ(False) = True) Then

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' Modifico i parametri richiesti
            If (AFM_MEMORIA_Buffer(3) And &H8) = 8 Then
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) And &HF7), Byte)
            Else
                AFM_MEMORIA_Buffer(3) = CType((AFM_MEMORIA_Buffer(3) Or &H8), Byte)
            End If

            ' Aggiornamento Configurazione
            If (RCQ500W00_ParamCONFIG_SAVE(False) = True) Then

                ' Refresh del menu
                INTERFACE_Inizializza_SUBMENU_01_03()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike the other rows, this one does not edit and save the configuration block. It reads bit
    ''' 0 of byte 12, sends command &amp;H53 when the bit is set or &amp;H52 when it is clear, and
    ''' then calls RCQ500W00_Caricamento_DST(True). The page is redrawn whether or not the command
    ''' succeeded.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_05_CMD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSUBMENU_01_03_SECT_05_CMD.Click

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        If (RCQ500W00_ParamCONFIG_READ(False) = True) Then

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' Modifico i parametri richiesti
            If (AFM_MEMORIA_Buffer(12) And &H1) = 1 Then
                RCQ500W00_SendCommand(&H53, 0, 0, 100)
            Else
                RCQ500W00_SendCommand(&H52, 0, 0, 100)
            End If

            ' Caricamento Configurazione
            RCQ500W00_Caricamento_DST(True)

            ' Refresh del menu
            INTERFACE_Inizializza_SUBMENU_01_03()

        End If
    End Sub

    ''' <summary>
    ''' Toggles bit 4 of byte 12 through the save path, like rows 1 to 4 but on a different byte.
    ''' Example: byte 12 = &amp;H11 becomes &amp;H11 And &amp;HEF = &amp;H01, and &amp;H01 becomes
    ''' &amp;H01 Or &amp;H10 = &amp;H11.
    ''' </summary>
    Private Sub lblSUBMENU_01_03_SECT_06_CMD_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_03_SECT_06_CMD.Click

        '----- LETTURA PARAMETRI DI CONFIGURAZIONE -----
        If (RCQ500W00_ParamCONFIG_READ(False) = True) Then

            '----- COPIO LA CONFIGURAZIONE ATTUALE -----
            System.Array.Copy(ATM_MEMORIA_Buffer, 0, AFM_MEMORIA_Buffer, 0, 32)

            ' Modifico i parametri richiesti
            If (AFM_MEMORIA_Buffer(12) And &H10) = &H10 Then
                AFM_MEMORIA_Buffer(12) = CType((AFM_MEMORIA_Buffer(12) And &HEF), Byte)
            Else
                AFM_MEMORIA_Buffer(12) = CType((AFM_MEMORIA_Buffer(12) Or &H10), Byte)
            End If

            ' Aggiornamento Configurazione
            If (RCQ500W00_ParamCONFIG_SAVE(False) = True) Then
                ' Refresh del menu
                INTERFACE_Inizializza_SUBMENU_01_03()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills the accessory, parameter, pickup and PIN sections with static text from the string
    ''' table. Unlike SUBMENU_01_03 it reads no configuration, so the labels carry no state between
    ''' clicks. All action labels start DarkGray, the colour the hover handlers return them to on
    ''' leave.
    ''' </summary>
    Public Sub INTERFACE_Inizializza_SUBMENU_01_04()

        lblSUBMENU_01_COMANDI_01.Visible = False
        lblSUBMENU_01_COMANDI_02.Visible = False

        ' paragrafo 01 MODULI ACCESSORI
        lblSUBMENU_01_04_SECT_01.Text = INTERFACE_CaricaStringa(27)
        lblSUBMENU_01_04_SECT_01.Tag = 27

        lblSUBMENU_01_04_SECT_01_01.Text = INTERFACE_CaricaStringa(28)
        lblSUBMENU_01_04_SECT_01_01.Tag = 28
        lblSUBMENU_01_04_SECT_01_01.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_01_02.Text = INTERFACE_CaricaStringa(29)
        lblSUBMENU_01_04_SECT_01_02.Tag = 29
        lblSUBMENU_01_04_SECT_01_02.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_01_03.Text = INTERFACE_CaricaStringa(30)
        lblSUBMENU_01_04_SECT_01_03.Tag = 30
        lblSUBMENU_01_04_SECT_01_03.ForeColor = Color.DarkGray

        ' paragrafo 02 APERTURA PARAMETRI
        lblSUBMENU_01_04_SECT_02.Text = INTERFACE_CaricaStringa(31)
        lblSUBMENU_01_04_SECT_02.Tag = 31

        lblSUBMENU_01_04_SECT_02_01.Text = INTERFACE_CaricaStringa(32)
        lblSUBMENU_01_04_SECT_02_01.Tag = 32
        lblSUBMENU_01_04_SECT_02_01.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_02_02.Text = INTERFACE_CaricaStringa(33)
        lblSUBMENU_01_04_SECT_02_02.Tag = 33
        lblSUBMENU_01_04_SECT_02_02.ForeColor = Color.DarkGray

        ' paragrafo 03 SERVIZIO PICK UP
        lblSUBMENU_01_04_SECT_03.Text = INTERFACE_CaricaStringa(34)
        lblSUBMENU_01_04_SECT_03.Tag = 34

        lblSUBMENU_01_04_SECT_03_01.Text = INTERFACE_CaricaStringa(35)
        lblSUBMENU_01_04_SECT_03_01.Tag = 35
        lblSUBMENU_01_04_SECT_03_01.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_03_02.Text = INTERFACE_CaricaStringa(36)
        lblSUBMENU_01_04_SECT_03_02.Tag = 36
        lblSUBMENU_01_04_SECT_03_02.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_03_03.Text = INTERFACE_CaricaStringa(68)
        lblSUBMENU_01_04_SECT_03_03.Tag = 68
        lblSUBMENU_01_04_SECT_03_03.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_03_04.Text = INTERFACE_CaricaStringa(132)
        lblSUBMENU_01_04_SECT_03_04.Tag = 132
        lblSUBMENU_01_04_SECT_03_04.ForeColor = Color.DarkGray

        ' paragrafo 04 CODICE PIN
        lblSUBMENU_01_04_SECT_04.Text = INTERFACE_CaricaStringa(271)
        lblSUBMENU_01_04_SECT_04.Tag = 271

        lblSUBMENU_01_04_SECT_04_01.Text = INTERFACE_CaricaStringa(272)
        lblSUBMENU_01_04_SECT_04_01.Tag = 272
        lblSUBMENU_01_04_SECT_04_01.ForeColor = Color.DarkGray
        lblSUBMENU_01_04_SECT_04_02.Text = INTERFACE_CaricaStringa(286)
        lblSUBMENU_01_04_SECT_04_02.Tag = 286
        lblSUBMENU_01_04_SECT_04_02.ForeColor = Color.DarkGray

    End Sub

    ''' <summary>
    ''' Same tab highlighting as panelSUBMENU_01_03_VisibleChanged, applied to this page's tab.
    ''' </summary>
    Private Sub panelSUBMENU_01_04_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelSUBMENU_01_04.VisibleChanged
        If panelSUBMENU_01_04.Visible = True Then
            ' Inizializzazione menu principale
            lblSUBMENU_01_MENU_04.BackColor = Color.FromArgb(238, 118, 22)
            lblSUBMENU_01_MENU_04.ForeColor = Color.White
        Else
            lblSUBMENU_01_MENU_04.BackColor = Color.Transparent
            lblSUBMENU_01_MENU_04.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Every action label on this page gets a plain hover effect from DarkGray to Gray, with no Tag
    ''' check because none of these labels has two states.
    ''' </summary>
    Private Sub lblSUBMENU_01_04_SECT_xx_xx_MouseEnter(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_03_03.MouseEnter, lblSUBMENU_01_04_SECT_03_02.MouseEnter, lblSUBMENU_01_04_SECT_03_01.MouseEnter, lblSUBMENU_01_04_SECT_02_02.MouseEnter, lblSUBMENU_01_04_SECT_02_01.MouseEnter, lblSUBMENU_01_04_SECT_01_03.MouseEnter, lblSUBMENU_01_04_SECT_01_02.MouseEnter, lblSUBMENU_01_04_SECT_01_01.MouseEnter, lblSUBMENU_01_04_SECT_03_04.MouseEnter, lblSUBMENU_01_04_SECT_04_01.MouseEnter, lblSUBMENU_01_04_SECT_04_02.MouseEnter
        Dim myLabel As Label
        myLabel = CType(sender, Label)
        myLabel.ForeColor = Color.Gray
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_xx_xx_MouseLeave(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_03_03.MouseLeave, lblSUBMENU_01_04_SECT_03_02.MouseLeave, lblSUBMENU_01_04_SECT_03_01.MouseLeave, lblSUBMENU_01_04_SECT_02_02.MouseLeave, lblSUBMENU_01_04_SECT_02_01.MouseLeave, lblSUBMENU_01_04_SECT_01_03.MouseLeave, lblSUBMENU_01_04_SECT_01_02.MouseLeave, lblSUBMENU_01_04_SECT_01_01.MouseLeave, lblSUBMENU_01_04_SECT_03_04.MouseLeave, lblSUBMENU_01_04_SECT_04_01.MouseLeave, lblSUBMENU_01_04_SECT_04_02.MouseLeave
        Dim myLabel As Label
        myLabel = CType(sender, Label)
        myLabel.ForeColor = Color.DarkGray
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_01_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_01_01.Click
        ' Sends command &H5F with sub-code &HA7. On success the label turns orange; in either case
        ' it then shows a wait cursor for one second before going back to DarkGray with the hand
        ' cursor.
        If RCQ500W00_SendCommand(&H5F, &HA7, 0, 100) = True Then
            lblSUBMENU_01_04_SECT_01_01.ForeColor = Color.FromArgb(238, 118, 22)
        End If
        lblSUBMENU_01_04_SECT_01_01.Cursor = Cursors.WaitCursor
        ' Refresh forces the new colour and cursor to paint now, because Thread.Sleep blocks the
        ' UI thread and no paint would be handled during that second.
        lblSUBMENU_01_04_SECT_01_01.Refresh()
        Thread.Sleep(1000)
        lblSUBMENU_01_04_SECT_01_01.Cursor = Cursors.Hand
        lblSUBMENU_01_04_SECT_01_01.ForeColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Exports the configuration to a file. Cancelling the file selection returns before anything
    ''' is disabled, so the cycle keeps running. Otherwise timerCICLO and panelSUBMENU_01 are
    ''' disabled for the whole export, which stops timer ticks and clicks on the menu while it is in
    ''' progress.
    ''' </summary>
    Private Sub lblSUBMENU_01_04_SECT_01_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_01_02.Click
        Dim RetValue As Integer

        If RCQ500W00_ESPORTA_SelezionaFile_CRD() = False Then
            Exit Sub
        End If

        '----- Elimino il CICLO PRINCIPALE -----
        timerCICLO.Enabled = False
        panelSUBMENU_01.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        '------------------------------------------------------------------------------------------------------------------------------------
        ' ESECUZIONE RIPRISTINO
        '------------------------------------------------------------------------------------------------------------------------------------

        '----- Premessa -----
        panelSUBMENU_EXP.BringToFront()
        panelSUBMENU_EXP.Visible = True

        '----- Comando -----
        RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
        ' Command &H5F &HA8 is sent before the export and &HA9 after it, bracketing the operation.
        ' &HA9 is sent whatever RetValue holds, and the result code is kept for display until the
        ' UI has been restored.
        RetValue = RCQ500W00_ESPORTA_Configurazione(True)
        RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)

        '----- Chiusura -----
        panelSUBMENU_EXP.Visible = False
        panelSUBMENU_EXP.SendToBack()
        progressPRINCIPALE.Hide()
        Me.Cursor = Cursors.Default

        '------------------------------------------------------------------------------------------------------------------------------------
        ' VISUALIZZAZIONE ESITO
        '------------------------------------------------------------------------------------------------------------------------------------

        '----- Abilito il CICLO PRINCIPALE -----
        panelSUBMENU_01.Enabled = True
        ' The cycle and panel are restored before RCQ500W00_ESPORTA_VisializzaEsito is called, so
        ' the outcome is shown with the menu already unlocked.
        timerCICLO.Enabled = True
        RCQ500W00_ESPORTA_VisializzaEsito(RetValue)

    End Sub

    ''' <summary>
    ''' Import counterpart of the export handler, with the same pause of timerCICLO and
    ''' panelSUBMENU_01 and the same &amp;HA8/&amp;HA9 bracket. panelSUBMENU_IMP is brought to the
    ''' front instead of panelSUBMENU_EXP, and the outcome is shown with a second argument of False.
    ''' </summary>
    Private Sub lblSUBMENU_01_04_SECT_01_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_01_03.Click
        Dim RetValue As Integer

        If RCQ500W00_IMPORTA_SelezionaFile() = False Then
            Exit Sub
        End If

        '----- Elimino il CICLO PRINCIPALE -----
        timerCICLO.Enabled = False
        panelSUBMENU_01.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        '------------------------------------------------------------------------------------------------------------------------------------
        ' ESECUZIONE RIPRISTINO
        '------------------------------------------------------------------------------------------------------------------------------------

        '----- Premessa -----
        panelSUBMENU_IMP.BringToFront()
        panelSUBMENU_IMP.Visible = True

        '----- Comando -----
        RCQ500W00_SendCommand(&H5F, &HA8, 0, 100)
        RetValue = RCQ500W00_IMPORTA_Configurazione(True)
        RCQ500W00_SendCommand(&H5F, &HA9, 0, 100)

        '----- Chiusura -----
        panelSUBMENU_IMP.Visible = False
        panelSUBMENU_IMP.SendToBack()
        progressPRINCIPALE.Hide()
        Me.Cursor = Cursors.Default

        '------------------------------------------------------------------------------------------------------------------------------------
        ' VISUALIZZAZIONE ESITO
        '------------------------------------------------------------------------------------------------------------------------------------

        '----- Abilito il CICLO PRINCIPALE -----
        panelSUBMENU_01.Enabled = True
        timerCICLO.Enabled = True
        RCQ500W00_IMPORTA_VisializzaEsito(RetValue, False)

    End Sub

    Private Sub lblSUBMENU_01_04_SECT_02_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_02_01.Click
        ' Fills the shared MESSAGE_* fields and then opens vbMessage; slot 2 gets string 0 while
        ' slots 1 and 3 get strings 133 and 134. Only MSG_RESP_NO aborts, so any other response
        ' goes on to command &H5F &HAF with third argument &H61, followed by the same one-second
        ' feedback as the other action labels.
        MESSAGE_Testo = INTERFACE_CaricaStringa(37)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()
        If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub

        If RCQ500W00_SendCommand(&H5F, &HAF, &H61, 100) = True Then
            lblSUBMENU_01_04_SECT_02_01.ForeColor = Color.FromArgb(238, 118, 22)
        End If
        lblSUBMENU_01_04_SECT_02_01.Cursor = Cursors.WaitCursor
        lblSUBMENU_01_04_SECT_02_01.Refresh()
        Thread.Sleep(1000)
        lblSUBMENU_01_04_SECT_02_01.Cursor = Cursors.Hand
        lblSUBMENU_01_04_SECT_02_01.ForeColor = Color.DarkGray
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_02_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_02_02.Click
        ' Starts GEST_Upload_START with True; no confirmation and no cycle pause happen in this
        ' handler.
        GEST_Upload_START(True)
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_03_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_03_01.Click
        ' Command &H5F &HA3, with the usual orange-on-success colour and one-second wait cursor.
        If RCQ500W00_SendCommand(&H5F, &HA3, 0, 100) = True Then
            lblSUBMENU_01_04_SECT_03_01.ForeColor = Color.FromArgb(238, 118, 22)
        End If
        lblSUBMENU_01_04_SECT_03_01.Cursor = Cursors.WaitCursor
        lblSUBMENU_01_04_SECT_03_01.Refresh()
        Thread.Sleep(1000)
        lblSUBMENU_01_04_SECT_03_01.Cursor = Cursors.Hand
        lblSUBMENU_01_04_SECT_03_01.ForeColor = Color.DarkGray
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_03_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_03_02.Click
        ' Same pattern with sub-code &HA2.
        If RCQ500W00_SendCommand(&H5F, &HA2, 0, 100) = True Then
            lblSUBMENU_01_04_SECT_03_02.ForeColor = Color.FromArgb(238, 118, 22)
        End If
        lblSUBMENU_01_04_SECT_03_02.Cursor = Cursors.WaitCursor
        lblSUBMENU_01_04_SECT_03_02.Refresh()
        Thread.Sleep(1000)
        lblSUBMENU_01_04_SECT_03_02.Cursor = Cursors.Hand
        lblSUBMENU_01_04_SECT_03_02.ForeColor = Color.DarkGray
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_03_03_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_03_03.Click
        ' Sends &H51 with zero arguments. It is the only command on this page whose first argument
        ' is not &H5F.
        If RCQ500W00_SendCommand(&H51, 0, 0, 100) = True Then
            lblSUBMENU_01_04_SECT_03_03.ForeColor = Color.FromArgb(238, 118, 22)
        End If
        lblSUBMENU_01_04_SECT_03_03.Cursor = Cursors.WaitCursor
        lblSUBMENU_01_04_SECT_03_03.Refresh()
        Thread.Sleep(1000)
        lblSUBMENU_01_04_SECT_03_03.Cursor = Cursors.Hand
        lblSUBMENU_01_04_SECT_03_03.ForeColor = Color.DarkGray
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_03_04_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_03_04.Click
        ' After a YES/NO confirmation using string 146, sends &H5F &HAD with 20000 as the last
        ' argument instead of the 100 used elsewhere. The whole submenu is disabled and the form
        ' shows a wait cursor during the call. It then calls ctrlCICLO.Set(0, True) and sets
        ' CICLO_Task_CODE to 1 whatever the command returned.
        MESSAGE_Testo = INTERFACE_CaricaStringa(146)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        vbMessage.ShowDialog()
        If MESSAGE_Response = MSG_RESP.MSG_RESP_NO Then Exit Sub

        'carto tappo
        Me.Cursor = Cursors.WaitCursor
        ' Me.Refresh repaints the form before the blocking call, so the wait state is drawn while
        ' the UI thread is busy.
        Me.Refresh()
        panelSUBMENU_01.Enabled = False
        If RCQ500W00_SendCommand(&H5F, &HAD, 0, 20000) = True Then
            lblSUBMENU_01_04_SECT_03_04.ForeColor = Color.FromArgb(238, 118, 22)
        End If
        Me.Cursor = Cursors.Default
        Me.Refresh()
        panelSUBMENU_01.Enabled = True
        ' CARICAMENTO DATI CONFIGURAZIONE
        ctrlCICLO.Set(0, True)
        CICLO_Task_CODE = 1
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_04_01_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_04_01.Click
        ' verifico il PIN
        If RCQ500W00_Pin_VERIFY("0000") = True Then
            ' pin enabled default codice "0000"
            MESSAGE_Testo = INTERFACE_CaricaStringa(287)
            MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
            MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
            MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
            MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
            ' Puts the main form on top before the modal message opens.
            Me.BringToFront()
            vbMessage.ShowDialog()
        Else
            ' pin disabled
            panelSUBMENU_01.Enabled = False
            panelSUBMENU_XX_PINMOD.BringToFront()
            INTERFACE_Inizializza_SUBMENU_XX_PINMOD()
            panelSUBMENU_XX_PINMOD.Visible = True
        End If
    End Sub

    Private Sub lblSUBMENU_01_04_SECT_04_02_Click(sender As Object, e As EventArgs) Handles lblSUBMENU_01_04_SECT_04_02.Click
        ' Chooses between two PIN panels using the same "0000" check and stores the outcome in the
        ' shared field RCQ500W00_PIN_Config_MODE. The field is True when "0000" fails, which leads
        ' to PINDIS, and False when it verifies, which leads to PINENA. It is reset to False first
        ' so a True from an earlier visit cannot carry over. panelSUBMENU_01 is disabled in both
        ' branches and is not re-enabled by this method.
        panelSUBMENU_01.Enabled = False
        RCQ500W00_PIN_Config_MODE = False
        If (RCQ500W00_Pin_VERIFY("0000") = False) Then
            RCQ500W00_PIN_Config_MODE = True
        End If

        If RCQ500W00_PIN_Config_MODE = True Then
            ' Abilitazione MODIFICA CODICE => DISBILITAZIONE PIN
            panelSUBMENU_XX_PINDIS.BringToFront()
            INTERFACE_Inizializza_SUBMENU_XX_PINDIS()
            panelSUBMENU_XX_PINDIS.Visible = True
        Else
            ' Abilitazione SETTAGGIO CODICE => ABILITAZIONE PIN
            panelSUBMENU_XX_PINENA.BringToFront()
            INTERFACE_Inizializza_SUBMENU_XX_PINENA()
            panelSUBMENU_XX_PINENA.Visible = True
        End If
    End Sub

    Public Sub INTERFACE_Inizializza_SUBMENU_02()

        ' SuspendLayout and ResumeLayout bracket the whole setup so the panel lays out once at the
        ' end instead of after each text change.
        panelSUBMENU_02.SuspendLayout()
        '==========================================================================================================================
        ' Menu SUBMENU_02
        lblSUBMENU_02.Text = INTERFACE_CaricaStringa(16)         ' Pagina menu interaz.PC
        ' Title, one tab label and five command labels each get a string from the table, with the
        ' index mirrored in Tag as on the other pages.
        lblSUBMENU_02.Tag = 16
        ' Inizializzazione menu principale
        lblSUBMENU_02_MENU_01.Text = INTERFACE_CaricaStringa(222)     ' Pagina menu 01 COMANDI
        lblSUBMENU_02_MENU_01.Tag = 222
        lblSUBMENU_02_MENU_01.BackColor = Color.Transparent
        lblSUBMENU_02_MENU_01.ForeColor = Color.DimGray
        ' Inizializzazione comandi
        lblSUBMENU_02_COMANDI_01.Text = INTERFACE_CaricaStringa(115)   ' Comandi 01 INDIETRO
        lblSUBMENU_02_COMANDI_01.Tag = 115
        lblSUBMENU_02_COMANDI_02.Text = INTERFACE_CaricaStringa(127)   ' Comandi 02
        lblSUBMENU_02_COMANDI_02.Tag = 127
        lblSUBMENU_02_COMANDI_03.Text = INTERFACE_CaricaStringa(118)   ' Comandi 03 SALVA
        lblSUBMENU_02_COMANDI_03.Tag = 118
        lblSUBMENU_02_COMANDI_04.Text = INTERFACE_CaricaStringa(116)   ' Comandi 04 < >
        lblSUBMENU_02_COMANDI_04.Tag = 116
        lblSUBMENU_02_COMANDI_05.Text = INTERFACE_CaricaStringa(117)   ' Comandi 05
        lblSUBMENU_02_COMANDI_05.Tag = 117
        '==========================================================================================================================

        INTERFACE_Inizializza_SUBMENU_02_01()
        ' After its contents are built, the first inner page is shown without a border at fixed
        ' client coordinates (520, 90) inside SUBMENU_02.
        panelSUBMENU_02_01.BorderStyle = BorderStyle.None
        panelSUBMENU_02_01.Location = New Point(520, 90)
        panelSUBMENU_02_01.Visible = True

        panelSUBMENU_02.ResumeLayout()

    End Sub

End Class
