''' <summary>
''' Screen 6, Info (contacts, links handed to the desktop opener), and the PIN screens: enable, change,
''' disable, wrong PIN down to the blocked screen, a wrong unlock code and the reset. Every PIN test
''' leaves the panel with the PIN disabled and 5 attempts.
''' </summary>
<Collection("Programma")>
Public Class Schermata06PinTests

    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

#Region " Screen 6 "

    <Fact>
    Public Sub Info_MostraContatti_EFrecciaIndietro()
        Menu()
        Clicca(F.pictMENU_06)
        Dim etichette As Label() = {F.lblSUBMENU_06_01_01, F.lblSUBMENU_06_01_02, F.lblSUBMENU_06_01_03, F.lblSUBMENU_06_01_05, F.lblSUBMENU_06_01_07, F.lblSUBMENU_06_01_08_CMD, F.lblSUBMENU_06_01_09_CMD}
        Assert.Equal(Enumerable.Range(89, 7).Select(Function(n) S(n)), P.Leggi(Function() etichette.Select(Function(l) l.Text).ToArray()))
        Assert.True(P.Leggi(Function() F.panelSUBMENU_06_01.Visible AndAlso Not F.panelMENU.Visible))
        Clicca(F.pictSUBMENU_06)
        Assert.True(P.Leggi(Function() F.panelMENU.Visible AndAlso Not F.panelSUBMENU_06.Visible))
    End Sub

    <Fact>
    Public Sub Info_MailSitiEManuale_PassatiAllApritore()
        ' A stand-in for xdg-open, first on PATH, notes each address it is given.
        Dim cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "s3-apritore-" & Guid.NewGuid().ToString("N"))
        Dim aperti As String = IO.Path.Combine(cartella, "aperti.txt")
        IO.Directory.CreateDirectory(cartella)
        IO.File.WriteAllText(IO.Path.Combine(cartella, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> '" & aperti & "'" & vbLf)
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("chmod", "+x """ & IO.Path.Combine(cartella, "xdg-open") & """") With {.UseShellExecute = False}).WaitForExit()
        Dim percorso As String = Environment.GetEnvironmentVariable("PATH")
        Dim manuale As String = F.DirectoryLavoro & "\" & "ZVL622_00.pdf"
        IO.File.Delete(manuale)
        Try
            Environment.SetEnvironmentVariable("PATH", cartella & ":" & percorso)
            Menu()
            Clicca(F.pictMENU_06)
            For Each c As Control In {F.lblSUBMENU_06_01_08_CMD, F.lblSUBMENU_06_01_09_CMD, F.pictSUBMENU_06_01, F.pictSUBMENU_06_02, F.pictSUBMENU_06_03}
                Clicca(c)
            Next
            P.Attendi(Function() IO.File.Exists(aperti) AndAlso IO.File.ReadAllLines(aperti).Length = 5, 30, "the opener")
            Dim atteso As String() = {"mailto:" & S(94), S(95), "https://www.facebook.com/examplecompany/", "https://www.linkedin.com/company/example-company/", manuale}
            Assert.Equal(atteso.OrderBy(Function(a) a), IO.File.ReadAllLines(aperti).OrderBy(Function(a) a))
            ' The manual is written from the resources into the working folder.
            Assert.StartsWith("%PDF", IO.File.ReadAllText(manuale))
            Clicca(F.pictSUBMENU_06)
        Finally
            Environment.SetEnvironmentVariable("PATH", percorso)
        End Try
    End Sub

#End Region

#Region " PIN "

    <Fact>
    Public Sub Pin_Abilita_PoiAllaConnessioneChiedePin()
        Try
            Stato()
            Clicca(F.lblSUBMENU_01_04_SECT_04_02)
            Assert.True(P.Leggi(Function() F.panelSUBMENU_XX_PINENA.Visible))
            ' PIN and confirmation must match.
            Cifre("PINENA_CTRL_01", "1234")
            Cifre("PINENA_CTRL_02", "1235")
            Assert.Equal(S(283), Conferma(F.lblSUBMENU_XX_PINENA_CMD_02))
            Cifre("PINENA_CTRL_02", "1234")
            Assert.Equal(S(292), Conferma(F.lblSUBMENU_XX_PINENA_CMD_02))
            ' The program connects again and now asks for the PIN; the right one unlocks the menu.
            P.Attendi(Function() F.panelSUBMENU_XX_PININS.Visible, 60, "the PIN request")
            Assert.Equal(Cursors.No, P.Leggi(Function() F.pictMENU_01.Cursor))
            P.Esegui(Sub() Tasti("1234" & vbCr))
            AttendiSblocco()
        Finally
            Ripristina()
        End Try
    End Sub

    <Fact>
    Public Sub Pin_Cambia_SoloConPinAttuale()
        Try
            Menu()
            Assert.True(P.Leggi(Function() F.RCQ500W00_Pin_SAVE("1234")))
            Stato()
            Clicca(F.lblSUBMENU_01_04_SECT_04_01)
            Assert.True(P.Leggi(Function() F.panelSUBMENU_XX_PINMOD.Visible))
            Cifre("PINMOD_CTRL_01", "1111")
            Cifre("PINMOD_CTRL_02", "5678")
            Cifre("PINMOD_CTRL_03", "5678")
            Assert.Equal(S(282), Conferma(F.lblSUBMENU_XX_PINMOD_CMD_02))
            Cifre("PINMOD_CTRL_01", "1234")
            Cifre("PINMOD_CTRL_02", "5678")
            Cifre("PINMOD_CTRL_03", "5678")
            Assert.Equal(S(285), Conferma(F.lblSUBMENU_XX_PINMOD_CMD_02))
            P.Attendi(Function() F.panelSUBMENU_XX_PININS.Visible, 60, "the PIN request")
            Assert.True(P.Leggi(Function() F.RCQ500W00_Pin_VERIFY("5678")))
        Finally
            Ripristina()
        End Try
    End Sub

    <Fact>
    Public Sub Pin_Disabilita_SoloConPinAttuale()
        Try
            Menu()
            Assert.True(P.Leggi(Function() F.RCQ500W00_Pin_SAVE("1234")))
            Stato()
            Clicca(F.lblSUBMENU_01_04_SECT_04_02)
            Assert.True(P.Leggi(Function() F.panelSUBMENU_XX_PINDIS.Visible AndAlso Not F.panelSUBMENU_XX_PINENA.Visible))
            Cifre("PINDIS_CTRL_01", "9999")
            Assert.Equal(S(282), Conferma(F.lblSUBMENU_XX_PINDIS_CMD_02))
            Cifre("PINDIS_CTRL_01", "1234")
            Assert.Equal(S(291), Conferma(F.lblSUBMENU_XX_PINDIS_CMD_02))
            Assert.True(P.Leggi(Function() Not F.panelSUBMENU_XX_PINDIS.Visible AndAlso F.panelSUBMENU_01.Enabled))
            Assert.True(P.Leggi(Function() F.RCQ500W00_Pin_VERIFY("0000")))
        Finally
            Ripristina()
        End Try
    End Sub

    <Fact>
    Public Sub PinErrato_ScalaTentativi_Blocca_CodiceErrato_Reset()
        Try
            Menu()
            Assert.True(P.Leggi(Function() F.RCQ500W00_Pin_SAVE("1234")))
            Riconnetti()
            P.Attendi(Function() F.panelSUBMENU_XX_PININS.Visible, 60, "the PIN request")
            ' Each wrong PIN costs an attempt; the fifth blocks: only reset or unlock code, no Cancel.
            For n As Integer = 4 To 1 Step -1
                P.Esegui(Sub() Tasti("9999" & vbCr))
                Assert.Equal(S(254) & n, P.Leggi(Function() F.lblSUBMENU_XX_PININS_REPORT.Text))
            Next
            P.Esegui(Sub() Tasti("9999" & vbCr))
            Assert.True(P.Leggi(Function() F.panelSUBMENU_XX_PINFOR.Visible AndAlso Not F.panelSUBMENU_XX_PININS.Visible AndAlso Not F.lblSUBMENU_XX_PINFOR_CANC_CMD.Visible))
            Assert.Equal(0, P.Leggi(Function() If(F.RCQ500W00_PinTent_READ(), CInt(CyraTix.RCQ500W00_PIN_Tentativi), -1)))
            ' A wrong unlock code goes back to the blocked screen.
            Clicca(F.lblSUBMENU_XX_PINFOR_OPT2_CMD)
            Assert.True(P.Leggi(Function() F.panelSUBMENU_XX_PINSBL.Visible AndAlso F.lblSUBMENU_XX_PINSBL_CTRL_08.Text.Length = 2))
            P.Esegui(Sub() Tasti(New String("0"c, 16)))
            P.Avvia(Sub() Tasti(vbCr))
            Assert.Equal(S(270), P.Rispondi("OK"))
            Assert.True(P.Leggi(Function() F.panelSUBMENU_XX_PINFOR.Visible AndAlso Not F.panelSUBMENU_XX_PINSBL.Visible))
            ' The reset: the panel is back to no PIN and 5 attempts, and the menu unlocks.
            P.Avvia(Sub() Programma.Clicca(F.lblSUBMENU_XX_PINFOR_OPT1_CMD))
            Assert.Equal(S(264), P.Rispondi("YES"))
            AttendiSblocco()
            Assert.True(P.Leggi(Function() F.RCQ500W00_Pin_VERIFY("0000") AndAlso F.RCQ500W00_PinTent_READ() AndAlso CyraTix.RCQ500W00_PIN_Tentativi = 5))
        Finally
            ' The reset also emptied the panel: a new stand-in as tests/run starts it, then a new connection.
            RiavviaPannello(P, "")
            AttendiSblocco()
        End Try
    End Sub

#End Region

#Region " Helpers "

    Private Function S(n As Integer) As String
        Return F.INTERFACE_CaricaStringa(n)
    End Function

    Private Sub Clicca(controllo As Control)
        P.Esegui(Sub() Programma.Clicca(controllo))
    End Sub

    ''' <summary>Waits until the panel is connected and the main menu unlocked.</summary>
    Private Sub AttendiSblocco()
        P.AttendiPannello(240)
        P.Attendi(Function() F.pictMENU_01.Cursor = Cursors.Hand AndAlso Not F.panelSUBMENU_XX_PININS.Visible, 240, "the menu to unlock")
    End Sub

    ''' <summary>Back to the main menu once the panel is connected and the menu unlocked.</summary>
    Private Sub Menu()
        AttendiSblocco()
        MenuPrincipale(P)
        Assert.True(P.Leggi(Function() F.panelMENU.Visible))
    End Sub

    ''' <summary>Screen 1, STATUS tab, where the PIN commands are.</summary>
    Private Sub Stato()
        Menu()
        Clicca(F.pictMENU_01)
        Clicca(F.lblSUBMENU_01_MENU_04)
        Assert.True(P.Leggi(Function() F.panelSUBMENU_01_04.Visible))
    End Sub

    ''' <summary>Types four digits in the four boxes txtSUBMENU_XX_(gruppo)_01..04.</summary>
    Private Sub Cifre(gruppo As String, cifre As String)
        P.Esegui(Sub()
                     For i As Integer = 0 To 3
                         Programma.Evento(P.Controllo("txtSUBMENU_XX_" & gruppo & "_0" & (i + 1)), "OnKeyPress", New KeyPressEventArgs(cifre(i)))
                     Next
                 End Sub)
    End Sub

    ''' <summary>Clicks a PIN command that answers with a message; returns its text.</summary>
    Private Function Conferma(comando As Control) As String
        P.Avvia(Sub() Programma.Clicca(comando))
        Return P.Rispondi("OK")
    End Function


    ''' <summary>Keys typed on the main window (KeyPreview), on the UI thread.</summary>
    Private Sub Tasti(testo As String)
        For Each c As Char In testo
            Programma.Evento(F, "OnKeyPress", New KeyPressEventArgs(c))
        Next
    End Sub

    ''' <summary>The cycle starts again from FIND, as the program does after a PIN change.</summary>
    Private Sub Riconnetti()
        P.Esegui(Sub()
                     CyraTix.ctrlCICLO.Set(0, True)
                     CyraTix.CICLO_Task_CODE = 1
                 End Sub)
        P.Attendi(Function() CyraTix.CICLO_Task_CODE <> 3, 30, "the cycle to restart")
    End Sub

    ''' <summary>PIN disabled and 5 attempts on the panel; a new connection if a PIN screen or a locked menu is left.</summary>
    Private Sub Ripristina()
        P.Esegui(Sub()
                     F.RCQ500W00_Pin_SAVE("0000")
                     CyraTix.RCQ500W00_PIN_Tentativi = 5
                     F.RCQ500W00_PinTent_SAVE()
                 End Sub)
        If P.Leggi(Function() F.pictMENU_01.Cursor <> Cursors.Hand OrElse Not F.panelSUBMENU_01.Enabled OrElse
                       {F.panelSUBMENU_XX_PININS, F.panelSUBMENU_XX_PINFOR, F.panelSUBMENU_XX_PINSBL, F.panelSUBMENU_XX_PINMOD, F.panelSUBMENU_XX_PINENA, F.panelSUBMENU_XX_PINDIS}.Any(Function(p) p.Visible)) Then
            Riconnetti()
        End If
        AttendiSblocco()
    End Sub


#End Region

End Class
