''' <summary>
''' The program's own start: splash, main window with its fade in, main menu; then the panel stand-in
''' answers and the connection comes up. Also the main menu, the language flags, the firmware jobs the
''' panel asks for when it connects and the crash log.
''' </summary>
<Collection("Programma")>
Public Class AvvioTests

    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

    Private Function Testo(indice As Integer) As String
        Return P.Leggi(Function() F.INTERFACE_CaricaStringa(indice))
    End Function

    <Fact>
    Public Sub Avvio_MostraMenuPrincipale_SoloInfoAttivo()
        Assert.True(P.Leggi(Function() P.Principale.Visible))
        ' The main menu was shown, and until a panel answers only INFO (pictMENU_06) can be clicked;
        ' the others show Cursors.No.
        Assert.Equal({False, False, False, False, False, True}, P.MenuAvvio)
    End Sub

    <Fact>
    Public Sub Avvio_Splash_SfumaEChiude()
        ' The splash is the form's default instance on the program's thread: its Load made it
        ' transparent-capable, the fade reached 1 and timerLIFE closed it.
        Assert.Equal({True, True, False, True}, P.Leggi(Function()
                                                             Dim s = CyraTix.My.MyProject.Forms.vbSplash
                                                             Return {s.AllowTransparency, s.Opacity = 1.0R, s.Visible, s.pictSplash.Image IsNot Nothing}
                                                         End Function))
    End Sub

    <Fact>
    Public Sub Avvio_PannelloConnesso_RigaDiStato()
        P.AttendiPannello(180)
        ' The version shares its label with the progress of a full read ("100 %") until the next PAIR tick.
        P.Attendi(Function() F.lblINFO_Version.Text = "v2.3", 10, "the panel's version")
        Assert.Equal(Environment.GetEnvironmentVariable("PANEL_LINK"), P.Leggi(Function() F.lblINFO_Port.Text))
        ' The panel's clock, refreshed on every PAIR tick; the stand-in keeps the PC's time.
        P.Attendi(Function() F.lblINFO_Time.Text = Date.Now.ToString("HH:mm - dd/MM/yyyy"), 10, "the panel's time")
    End Sub

    <Fact>
    Public Sub Avvio_PannelloRisponde_MenuSbloccato()
        P.AttendiPannello()
        ' With no PIN set, the first PAIR tick reads the whole board and unlocks menus 01-05.
        P.Attendi(Function() {P.Principale.pictMENU_01, P.Principale.pictMENU_02, P.Principale.pictMENU_03, P.Principale.pictMENU_04, P.Principale.pictMENU_05, P.Principale.pictMENU_06}.All(Function(m) m.Cursor = Cursors.Hand), 120, "the menu to unlock")
        Assert.Equal(3, P.Leggi(Function() CyraTix.CICLO_Task_CODE))
    End Sub

    <Fact>
    Public Sub Menu_ApreOgniSchermataETorna()
        MenuPrincipale(P)
        Dim Voci = {F.pictMENU_01, F.pictMENU_02, F.pictMENU_03, F.pictMENU_04, F.pictMENU_05, F.pictMENU_06}
        Dim Schermate = {F.panelSUBMENU_01, F.panelSUBMENU_02, F.panelSUBMENU_03, F.panelSUBMENU_04, F.panelSUBMENU_05, F.panelSUBMENU_06}
        Dim Indietro = {F.pictSUBMENU_01, F.pictSUBMENU_02, F.pictSUBMENU_03, F.pictSUBMENU_04, F.pictSUBMENU_05, F.pictSUBMENU_06}
        For Each i In Enumerable.Range(0, 6)
            P.Esegui(Sub() Programma.Clicca(Voci(i)))
            Assert.Equal({True, False}, P.Leggi(Function() {Schermate(i).Visible, F.panelMENU.Visible}))
            P.Esegui(Sub() Programma.Clicca(Indietro(i)))
            Assert.Equal({False, True}, P.Leggi(Function() {Schermate(i).Visible, F.panelMENU.Visible}))
        Next
    End Sub

    <Fact>
    Public Sub Chiusura_ChiudeLaPortaSfumaEdEsce()
        MenuPrincipale(P)
        ' Closing stops the worker and the port at once, then the window fades out to 0 and the program exits.
        Assert.Equal({False, False, True}, P.Chiudi(Function() {CyraTix.commRCQ.IsOpen, CyraTix.SERIALE_Port_Open, F.Visible}))
        Assert.Equal({0D, 0R}, {F.My_Opacity, F.Opacity})
        ' The next tests need the program: it starts again as before and finds the panel.
        P.Parti()
        MenuPrincipale(P)
    End Sub

    <Fact>
    Public Sub Bandiere_RiscrivonoLeDidascalie()
        MenuPrincipale(P)
        Dim Bandiere = {F.pictFLAG_ITA, F.pictFLAG_ENG, F.pictFLAG_FRA, F.pictFLAG_DEU, F.pictFLAG_SPA, F.pictFLAG_OLA}
        Dim Iniziale As Integer = P.Leggi(Function() CyraTix.STRING_Lingua_CONFIG)
        Try
            For Each lingua In Enumerable.Range(0, 6)
                P.Esegui(Sub() Programma.Clicca(Bandiere(lingua)))
                ' The first caption and the last one INTERFACE_Aggiorna_Stringhe rewrites, in the flag's language.
                Assert.Equal({CyraTix.STRING_Map_SISTEMA(lingua)(15).Remove(0, 21), CyraTix.STRING_Map_SISTEMA(lingua)(P.Leggi(Function() CInt(F.lblSUBMENU_XX_PINDIS_CMD_02.Tag))).Remove(0, 21)},
                             P.Leggi(Function() {F.lblMENU_01.Text, F.lblSUBMENU_XX_PINDIS_CMD_02.Text}))
            Next
        Finally
            P.Esegui(Sub() Programma.Clicca(Bandiere(Iniziale)))
        End Try
    End Sub

    <Fact>
    Public Sub Firmware_VersioneVecchia_AggiornamentoForzato()
        MenuPrincipale(P)
        RiavviaPannello(P, "--version 0x22")
        Assert.Equal(Testo(144), P.RispondiMessaggio("YES", 120))
        Assert.Equal(Testo(12), P.RispondiMessaggio("OK", 600))
        MenuPrincipale(P)
        P.Attendi(Function() F.lblINFO_Version.Text = "v2.3", 10, "the version v2.3")
        ' The flash alignment before the update erased the stand-in's events: back to the stand-in tests/run starts.
        RiavviaPannello(P, "")
        MenuPrincipale(P)
    End Sub

    <Fact>
    Public Sub Firmware_BackupRichiestoDalPannello_FileRicaricabile()
        MenuPrincipale(P)
        Dim File As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "backup.crd")
        RiavviaPannello(P, "--backup")
        Assert.Equal(Testo(2), P.RispondiMessaggio("YES", 120))
        Assert.Equal(Testo(3), P.RispondiFile(File))
        Assert.Equal(Testo(6), P.RispondiMessaggio("OK", 600))
        ' The file is copied once the message has closed.
        MenuPrincipale(P)
        Dim Dati() As Byte = IO.File.ReadAllBytes(File)
        Assert.Equal(65536, Dati.Length)
        Assert.Equal("GORP", Text.Encoding.ASCII.GetString(Dati, 0, 4))
        ' What GEST_Upload_VERIFICA checks before an upload: bytes 4-7 hold the sum of the bytes from 8192 on.
        Assert.Equal(CLng(BitConverter.ToUInt32(Dati, 4)), Dati.Skip(8192).Sum(Function(b) CLng(b)))
    End Sub

    <Fact>
    Public Sub Firmware_AggiornamentoRichiestoDalPannello_Confermato()
        MenuPrincipale(P)
        RiavviaPannello(P, "--update --version 0x22")
        Assert.Equal(Testo(14), P.RispondiMessaggio("YES", 120))
        ' Told yes (175, 99), the stand-in drops its request and reports v2.3: the program connects
        ' again with no compatibility question.
        MenuPrincipale(P)
        P.Attendi(Function() F.lblINFO_Version.Text = "v2.3", 10, "the version v2.3")
    End Sub

    <Fact>
    Public Sub Crash_ScriveLogNellaCartellaCorrente()
        MenuPrincipale(P)
        ' The VB runtime passes the exceptions of the program's events (Application.ThreadException)
        ' to MyApplication.UnhandledException; one more handler keeps the program running. Under the
        ' test there are two MyApplication objects (the running one and My.Application of the UI
        ' thread), so the program's handler runs twice.
        Dim Eventi = DirectCast(GetType(Application).GetField("ThreadException", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), [Delegate])
        Dim Istanze = Eventi.GetInvocationList().Select(Function(d) d.Target).OfType(Of ApplicationServices.WindowsFormsApplicationBase)().Distinct().ToList()
        Dim Uscite As New List(Of Boolean)
        Dim Trattieni As ApplicationServices.UnhandledExceptionEventHandler = Sub(s, e)
                                                                                 Uscite.Add(e.ExitApplication)
                                                                                 e.ExitApplication = False
                                                                             End Sub
        Dim Prima = IO.Directory.GetFiles(".", "ERR_UTC_*.log")
        Istanze.ForEach(Sub(a) AddHandler a.UnhandledException, Trattieni)
        Try
            P.Avvia(Sub() Application.OnThreadException(New InvalidOperationException("prova F1")))
            Dim Titolo As String = Testo(247)
            P.Attendi(Function()
                          For Each Avviso In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Text = Titolo).ToList()
                              Avviso.Controls.OfType(Of Button)().Single().PerformClick()
                          Next
                          Return Uscite.Count = Istanze.Count
                      End Function, 30, "the crash message")
            Assert.All(Uscite, Sub(u) Assert.True(u))
            Dim Log = IO.Directory.GetFiles(".", "ERR_UTC_*.log").Except(Prima).ToList()
            Assert.NotEmpty(Log)
            Assert.All(Log, Sub(l) Assert.Contains("prova F1", IO.File.ReadAllText(l)))
            Log.ForEach(Sub(l) IO.File.Delete(l))
        Finally
            Istanze.ForEach(Sub(a) RemoveHandler a.UnhandledException, Trattieni)
        End Try
    End Sub

End Class

''' <summary>Navigation and panel stand-in helpers of AvvioTests and Schermata01Tests.</summary>
Friend Module Navigazione

    ''' <summary>Waits for the panel and the unlocked menu (a full read can be running) and for the last
    ''' message to fade out, then goes back to the main menu from whatever screen is open.</summary>
    Sub MenuPrincipale(P As Programma)
        Dim F = P.Principale
        P.Attendi(Function() Application.OpenForms.Count = 1, 10, "the messages to close")
        P.AttendiPannello(300)
        P.Attendi(Function() F.pictMENU_01.Cursor = Cursors.Hand, 300, "the menu to unlock")
        P.Esegui(Sub()
                     For Each Indietro In {F.pictSUBMENU_01, F.pictSUBMENU_02, F.pictSUBMENU_03, F.pictSUBMENU_04, F.pictSUBMENU_05, F.pictSUBMENU_06}
                         If Indietro.Parent.Visible Then Programma.Clicca(Indietro)
                     Next
                 End Sub)
    End Sub

    ''' <summary>Restarts the panel stand-in on its link as tests/run starts it, plus opzioni, and waits
    ''' until the program has found it again by itself. The script is found from the tests'
    ''' bin/Debug/net48.</summary>
    Sub RiavviaPannello(P As Programma, opzioni As String)
        ' FIND clears the port on the status line, then shows it again once the port is open.
        P.Esegui(Sub() P.Principale.lblINFO_Port.Text = "?")
        Using Riavvio = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Programma).Assembly.Location), "../../../../../stubs/panel/panel-up.sh"), Environment.GetEnvironmentVariable("PANEL_LINK") & " --events 300 " & opzioni) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Riavvio.StandardOutput.ReadToEnd()
            Riavvio.WaitForExit()
            Assert.Equal(0, Riavvio.ExitCode)
        End Using
        P.Attendi(Function() P.Principale.lblINFO_Port.Text <> "?", 60, "the program to open the port again")
    End Sub

    ''' <summary>Texts of the row of a code list (screens 02 and 03) whose code, in the third column, is codice; Nothing if none.</summary>
    Function RigaDelCodice(P As Programma, lista As ListView, codice As String) As String()
        Return P.Leggi(Function()
                           For i As Integer = 0 To 999
                               Dim r As ListViewItem = lista.Items(i)
                               If r.SubItems(2).Text = codice Then Return r.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
                           Next
                           Return Nothing
                       End Function)
    End Function

    Sub SelezionaCodici(P As Programma, lista As ListView, ParamArray codici As String())
        P.Esegui(Sub()
                     lista.SelectedIndices.Clear()
                     For Each codice As String In codici
                         lista.SelectedIndices.Add(Enumerable.Range(0, 1000).First(Function(n) lista.Items(n).SubItems(2).Text = codice))
                     Next
                     lista.Items(lista.SelectedIndices(0)).EnsureVisible()
                 End Sub)
    End Sub

    ''' <summary>A mouse event on a code list in the middle of column colonna of codice's row, to run on the UI thread.</summary>
    Function MouseSulCodice(lista As ListView, metodo As String, codice As String, colonna As Integer, tasto As MouseButtons, clic As Integer) As Action
        Return Sub()
                   Dim i As Integer = Enumerable.Range(0, 1000).First(Function(n) lista.Items(n).SubItems(2).Text = codice)
                   Dim x As Integer = Enumerable.Range(0, colonna).Sum(Function(c) lista.Columns(c).Width) + lista.Columns(colonna).Width \ 2
                   Dim y As Integer = lista.Items(i).Bounds.Top + lista.Items(i).Bounds.Height \ 2
                   Programma.Evento(lista, metodo, New MouseEventArgs(tasto, clic, x, y, 0))
               End Sub
    End Function

End Module
