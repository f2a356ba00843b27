''' <summary>
''' Screen 5, programming timer: the MODE, USER and CHANNEL tabs, opened from the main menu with the
''' panel stand-in on the other end. The USER and CHANNEL tabs name their controls alike but for
''' "05_02"/"05_03", so a test of both takes the tab (2 USER, 3 CHANNEL) as its value. Edits made in
''' memory only are discarded at the end; rows written to the panel are the test's own.
''' </summary>
<Collection("Programma")>
Public Class Schermata05Tests

    Private Const CAMPI As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
    Private Shared ReadOnly Arancio As Drawing.Color = Drawing.Color.FromArgb(238, 118, 22)
    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

    <Fact>
    Public Sub Modo_SceltaModo_SalvataNelPannello()
        Apri(1)
        Dim prima As Byte() = Configurazione()
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_05_01_SECT_03_CMD))
        Assert.Equal(3, Configurazione()(4) And &HF)
        Assert.Equal({"47", "47", "46"}, P.Leggi(Function() {F.lblSUBMENU_05_01_SECT_01_CMD.Tag, F.lblSUBMENU_05_01_SECT_02_CMD.Tag, F.lblSUBMENU_05_01_SECT_03_CMD.Tag}.Select(Function(t) CStr(t)).ToArray()))
        ' A click on the mode that is on turns every mode off.
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_05_01_SECT_03_CMD))
        Assert.Equal(0, Configurazione()(4) And &HF)
        P.Esegui(Sub()
                     Array.Copy(prima, CyraTix.AFM_MEMORIA_Buffer, 32)
                     F.RCQ500W00_ParamCONFIG_SAVE(False)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Modo_MouseSopraModo5_CambiaColore()
        Apri(1)
        P.Esegui(Sub() Solleva(F.lblSUBMENU_05_01_SECT_05_CMD, "OnMouseEnter", EventArgs.Empty))
        Assert.Equal(Drawing.Color.Gray, P.Leggi(Function() F.lblSUBMENU_05_01_SECT_05_CMD.ForeColor))
        P.Esegui(Sub() Solleva(F.lblSUBMENU_05_01_SECT_05_CMD, "OnMouseLeave", EventArgs.Empty))
        Assert.Equal(Drawing.Color.DarkGray, P.Leggi(Function() F.lblSUBMENU_05_01_SECT_05_CMD.ForeColor))
    End Sub

    <Fact>
    Public Sub Utente_SelezionaUtente_MostraUsciteEPianoSettimanale()
        Apri(2)
        Dim uscite = P.Leggi(Function() CyraTix.RCQ500W00_Utenti_QUANOTIX(1996))
        Dim lunedi = P.Leggi(Function() CyraTix.RCQ500W00_Utenti_UTENTE(1996)(0))
        ' As read from a panel: CH A..D to outputs 2, 1, none, 4; on Monday one ENABLED event at 08:00.
        P.Esegui(Sub()
                     CyraTix.RCQ500W00_Utenti_QUANOTIX(1996) = New Byte() {2, 1, 255, 4}
                     CyraTix.RCQ500W00_Utenti_UTENTE(1996)(0) = Evento(480, 1, 0, 1).Concat(Vuoto(28)).ToArray()
                 End Sub)
        Seleziona(2, 1996)
        Assert.Equal({1, 0, -1, 3}, P.Leggi(Function() {F.cmbSUBMENU_05_02_SECT_02_01, F.cmbSUBMENU_05_02_SECT_02_02, F.cmbSUBMENU_05_02_SECT_02_03, F.cmbSUBMENU_05_02_SECT_02_04}.Select(Function(c) c.SelectedIndex).ToArray()))
        Assert.Equal("CHB - TC - OUT2", P.Leggi(Function() F.cmbSUBMENU_05_02_SECT_02_01.Text))
        Assert.Equal({"08 : 00", F.INTERFACE_CaricaStringa(128)}, P.Leggi(Function() {F.lblSUBMENU_05_02_SECT_03_TMR_01.Text, F.cmbSUBMENU_05_02_SECT_03_01.Text}))
        Assert.Equal({Arancio, Drawing.Color.Silver}, P.Leggi(Function() {F.lblSUBMENU_05_02_SECT_03_EVE_01.ForeColor, F.lblSUBMENU_05_02_SECT_03_EVE_02.ForeColor}))
        P.Esegui(Sub()
                     CyraTix.RCQ500W00_Utenti_QUANOTIX(1996) = uscite
                     CyraTix.RCQ500W00_Utenti_UTENTE(1996)(0) = lunedi
                 End Sub)
    End Sub

    <Fact>
    Public Sub Canale_SelezionaCanale_MostraAlbaTramontoEPianoSettimanale()
        Apri(3)
        Dim oggi As Integer = Now.DayOfYear - 1
        Dim astro = P.Leggi(Function() CyraTix.RCQ500W00_Utenti_ASTRO(0)(oggi))
        Dim lunedi = P.Leggi(Function() CyraTix.RCQ500W00_Utenti_CANALE(0)(0))
        ' Today's dawn at 07:00 with action ENABLED and 15 minutes' delay, no dusk; one event on Monday.
        P.Esegui(Sub()
                     CyraTix.RCQ500W00_Utenti_ASTRO(0)(oggi) = BitConverter.GetBytes(25200UI Or 1UI << 20 Or 135UI << 24).Concat(Vuoto(4)).ToArray()
                     CyraTix.RCQ500W00_Utenti_CANALE(0)(0) = Evento(480, 1, 0, 1).Concat(Vuoto(28)).ToArray()
                 End Sub)
        Seleziona(3, 0)
        Assert.Equal({"07:15", "15", F.INTERFACE_CaricaStringa(174), "-"}, P.Leggi(Function() {F.lblSUBMENU_05_03_SECT_02_ALBA_01.Text, CStr(F.numSUBMENU_05_03_SECT_02_ALBA.Value), F.cmbSUBMENU_05_03_SECT_02_ALBA.Text, F.lblSUBMENU_05_03_SECT_02_TRAM_01.Text}))
        Assert.Equal({"08 : 00", F.INTERFACE_CaricaStringa(128)}, P.Leggi(Function() {F.lblSUBMENU_05_03_SECT_03_TMR_01.Text, F.cmbSUBMENU_05_03_SECT_03_01.Text}))
        P.Esegui(Sub()
                     CyraTix.RCQ500W00_Utenti_ASTRO(0)(oggi) = astro
                     CyraTix.RCQ500W00_Utenti_CANALE(0)(0) = lunedi
                 End Sub)
    End Sub

    <Theory, InlineData(2), InlineData(3)>
    Public Sub Modifica_ApreLaModificaConIComandiDiEdizione(scheda As Integer)
        Apri(scheda)
        Modifica()
        Assert.Equal({"140", "141", "26", "25"}, P.Leggi(Function() {F.lblSUBMENU_05_COMANDI_01.Tag, F.lblSUBMENU_05_COMANDI_02.Tag, F.lblSUBMENU_05_COMANDI_04.Tag, F.lblSUBMENU_05_COMANDI_05.Tag}.Select(Function(t) CStr(t)).ToArray()))
        Assert.False(P.Leggi(Function() F.lblSUBMENU_05_COMANDI_03.Visible OrElse F.pictSUBMENU_05.Enabled))
        Assert.True(P.Leggi(Function() Lista(scheda).MultiSelect AndAlso C("lblSUBMENU_05_0{0}_SECT_03_CMD_01", scheda).Enabled))
        ' The other tabs don't leave an edit.
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_05_MENU_01))
        Assert.True(P.Leggi(Function() C("panelSUBMENU_05_0{0}", scheda).Visible))
        Annulla()
    End Sub

    <Theory, InlineData(2), InlineData(3)>
    Public Sub PiuMeno_ScriveGliEventiDelGiorno(scheda As Integer)
        Apri(scheda)
        Modifica()
        Seleziona(scheda, 1)
        P.Esegui(Sub()
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_DAY_02", scheda))
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_01", scheda))
                     Scorri(C("hsbSUBMENU_05_0{0}_SECT_03_01", scheda), 480)
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_02", scheda))
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_03", scheda))
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_03", scheda))
                 End Sub)
        ' Tuesday: 08:00 ENABLED and 08:01 DISABLED (a third event added and removed again).
        Assert.Equal(Evento(480, 1, 0, 2).Concat(Evento(481, 2, 1, 2)).Concat(Vuoto(24)), P.Leggi(Function() Piano(scheda, 1)(1)))
        Assert.Equal("08 : 01", P.Leggi(Function() C("lblSUBMENU_05_0{0}_SECT_03_TMR_02", scheda).Text))
        Annulla()
    End Sub

    <Fact>
    Public Sub Utente_SceltaUscita_ScrittaPerGliUtentiScelti()
        Apri(2)
        Modifica()
        Seleziona(2, 1994, 1995)
        P.Esegui(Sub() F.cmbSUBMENU_05_02_SECT_02_02.SelectedIndex = 3)
        Assert.Equal({4, 4}, P.Leggi(Function() {CInt(CyraTix.RCQ500W00_Utenti_QUANOTIX(1994)(1)), CInt(CyraTix.RCQ500W00_Utenti_QUANOTIX(1995)(1))}))
        Annulla()
    End Sub

    <Fact>
    Public Sub Canale_AlbaTramonto_AzioneEScostamentoPerOgniGiorno()
        Apri(3)
        Modifica()
        Seleziona(3, 2)
        P.Esegui(Sub()
                     F.cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = 1
                     F.numSUBMENU_05_03_SECT_02_TRAM.Value = -30
                 End Sub)
        ' Dusk of all 366 days: action DISABLED (bits 4-5 of byte 6 = 2) and offset -30 (byte 7 = 120 - 30).
        Assert.True(P.Leggi(Function() CyraTix.RCQ500W00_Utenti_ASTRO(2).All(Function(g) (g(6) >> 4 And 3) = 2 AndAlso g(7) = 90)))
        Annulla()
    End Sub

    <Fact>
    Public Sub Canale_Calcola_OrariAstronomiciConLeAzioniDiOgniCanale()
        Apri(3)
        Modifica()
        ' CH A: dawn and dusk DISABLED; CH B: dawn and dusk ENABLED.
        For Each canale In {0, 1}
            Seleziona(3, canale)
            P.Esegui(Sub()
                         F.cmbSUBMENU_05_03_SECT_02_ALBA.SelectedIndex = 1 - canale
                         F.cmbSUBMENU_05_03_SECT_02_TRAM.SelectedIndex = 1 - canale
                     End Sub)
        Next
        P.Esegui(AddressOf Calcola)
        Assert.Matches("^\d\d:\d\d$", P.Leggi(Function() F.lblSUBMENU_05_03_SECT_02_LOCA_01.Text))
        Assert.Matches("^\d\d:\d\d$", P.Leggi(Function() F.lblSUBMENU_05_03_SECT_02_ALBA_01.Text))
        Assert.Equal({2, 2, 1, 1}, P.Leggi(Function() {0, 1}.SelectMany(Function(c) {2, 6}.Select(Function(b) CInt(CyraTix.RCQ500W00_Utenti_ASTRO(c)(100)(b) >> 4 And 3))).ToArray()))
        ' Day 1 at 45 N 9 E: sunrise at about 07:03 UT, stored in the PC's local time of that day.
        Dim alba As Integer = P.Leggi(Function() CyraTix.RCQ500W00_Utenti_ASTRO(0)(0)(0) Or CInt(CyraTix.RCQ500W00_Utenti_ASTRO(0)(0)(1)) << 8 Or (CyraTix.RCQ500W00_Utenti_ASTRO(0)(0)(2) And &HF) << 16)
        Dim attesa As Integer = (7 + TimeZone.CurrentTimeZone.GetUtcOffset(New Date(Now.Year, 1, 2)).Hours) * 3600 + 3 * 60
        Assert.InRange(alba, attesa - 300, attesa + 300)
        Annulla()
    End Sub

    <Theory, InlineData(2, 142), InlineData(3, 164)>
    Public Sub Cancella_SvuotaLeRigheScelte(scheda As Integer, messaggio As Integer)
        Apri(scheda)
        Modifica()
        Seleziona(scheda, 2)
        P.Esegui(Sub()
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_01", scheda))
                     Uscita(scheda).SelectedIndex = 0
                 End Sub)
        Assert.Equal(F.INTERFACE_CaricaStringa(messaggio), Conferma(F.lblSUBMENU_05_COMANDI_01))
        Assert.True(P.Leggi(Function() Piano(scheda, 2).All(Function(g) g.All(Function(b) b = 255))))
        Assert.Equal({-1, -1}, P.Leggi(Function() {C("cmbSUBMENU_05_0{0}_SECT_03_01", scheda).SelectedIndex, Uscita(scheda).SelectedIndex}))
        Annulla()
    End Sub

    <Theory, InlineData(2, 143), InlineData(3, 166)>
    Public Sub Clona_CopiaLaPrimaRigaEPoiIlGiorno(scheda As Integer, messaggio As Integer)
        Apri(scheda)
        Modifica()
        Seleziona(scheda, 1)
        P.Esegui(Sub() Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_01", scheda)))
        Seleziona(scheda, 1, 3)
        Assert.Equal(F.INTERFACE_CaricaStringa(messaggio), Conferma(F.lblSUBMENU_05_COMANDI_02))
        Assert.Equal(P.Leggi(Function() Piano(scheda, 1)), P.Leggi(Function() Piano(scheda, 3)))
        ' One row selected: Monday is copied to the other days of the week.
        Seleziona(scheda, 3)
        Assert.Equal(F.INTERFACE_CaricaStringa(150), Conferma(F.lblSUBMENU_05_COMANDI_02))
        Assert.True(P.Leggi(Function() Piano(scheda, 3).Take(7).All(Function(g) g.SequenceEqual(Evento(0, 1, 0, 1).Concat(Vuoto(28))))))
        ' No row selected: the copy does nothing.
        Seleziona(scheda)
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_05_COMANDI_02))
        Annulla()
    End Sub

    <Theory, InlineData(2, 138), InlineData(3, 167)>
    Public Sub Annulla_RipristinaEdEsceDallaModifica(scheda As Integer, messaggio As Integer)
        Apri(scheda)
        Dim prima As Byte() = P.Leggi(Function() Piano(scheda, 2)(0).ToArray())
        Modifica()
        Seleziona(scheda, 2)
        P.Esegui(Sub() Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_01", scheda)))
        Assert.NotEqual(prima, P.Leggi(Function() Piano(scheda, 2)(0)))
        Assert.Equal(F.INTERFACE_CaricaStringa(messaggio), Annulla())
        Assert.Equal(prima, P.Leggi(Function() Piano(scheda, 2)(0)))
        Assert.Equal({"115", "False", "True"}, P.Leggi(Function() {CStr(F.lblSUBMENU_05_COMANDI_01.Tag), CStr(Lista(scheda).MultiSelect), CStr(F.pictSUBMENU_05.Enabled)}))
    End Sub

    <Theory, InlineData(2, 139, 136), InlineData(3, 168, 163)>
    Public Sub Applica_PoiRefreshRileggeLaProgrammazioneDalPannello(scheda As Integer, applica As Integer, refresh As Integer)
        Apri(scheda)
        Modifica()
        Seleziona(scheda, 1)
        P.Esegui(Sub()
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_DAY_03", scheda))
                     Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_CMD_01", scheda))
                     Scorri(C("hsbSUBMENU_05_0{0}_SECT_03_01", scheda), 600)
                     Uscita(scheda).SelectedIndex = 1
                     If scheda = 3 Then Calcola()
                 End Sub)
        Assert.Equal(F.INTERFACE_CaricaStringa(applica), Conferma(F.lblSUBMENU_05_COMANDI_05))
        ' Memory no longer as on the panel, so only a read from the panel shows Wednesday's event.
        P.Esegui(Sub() Piano(scheda, 1)(2) = Vuoto(32))
        Assert.Equal(F.INTERFACE_CaricaStringa(refresh), Conferma(F.lblSUBMENU_05_COMANDI_01))
        Seleziona(scheda, 1)
        P.Esegui(Sub() Programma.Clicca(C("lblSUBMENU_05_0{0}_SECT_03_DAY_03", scheda)))
        Assert.Equal({"10 : 00", F.INTERFACE_CaricaStringa(128), "1"}, P.Leggi(Function() {C("lblSUBMENU_05_0{0}_SECT_03_TMR_01", scheda).Text, C("cmbSUBMENU_05_0{0}_SECT_03_01", scheda).Text, CStr(Uscita(scheda).SelectedIndex)}))
    End Sub

    <Theory, InlineData(2, 137), InlineData(3, 165)>
    Public Sub CancellaTutto_SvuotaIlPannello(scheda As Integer, messaggio As Integer)
        Apri(scheda)
        ' Row 3 on the panel first gets a Monday event, written with the program's own routine.
        Assert.True(P.Leggi(Function()
                                Piano(scheda, 3)(0) = Evento(480, 1, 0, 1).Concat(Vuoto(28)).ToArray()
                                Return If(scheda = 2, F.RCQ500W00_Utente_UTENTE_WRITE(3), F.RCQ500W00_Utente_CANALE_WRITE(3))
                            End Function))
        Assert.Equal(F.INTERFACE_CaricaStringa(messaggio), Conferma(F.lblSUBMENU_05_COMANDI_02))
        Assert.Equal(Vuoto(32), P.Leggi(Function() Piano(scheda, 3)(0)))
    End Sub

    <Fact>
    Public Sub Canale_EsportaPoiImporta_RiportaIlFileInModifica()
        Apri(3)
        Dim file As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "canali.crd")
        Dim fatto = Avvia(F.lblSUBMENU_05_COMANDI_05)
        Assert.Equal(F.INTERFACE_CaricaStringa(232), P.RispondiMessaggio("YES"))
        P.RispondiFile(file)
        Assert.Equal(F.INTERFACE_CaricaStringa(233), P.RispondiMessaggio("OK", 120))
        P.Attendi(fatto)
        Assert.Equal(13328, New IO.FileInfo(file).Length)
        Dim pannello As Byte() = P.Leggi(Function() CyraTix.RCQ500W00_Utenti_CANALE(0)(0).ToArray())
        P.Esegui(Sub() CyraTix.RCQ500W00_Utenti_CANALE(0)(0)(0) = CByte(pannello(0) Xor &H5A))
        fatto = Avvia(F.lblSUBMENU_05_COMANDI_04)
        Assert.Equal(F.INTERFACE_CaricaStringa(234), P.RispondiMessaggio("YES"))
        P.RispondiFile(file)
        Assert.Equal(F.INTERFACE_CaricaStringa(244), P.RispondiMessaggio("OK"))
        P.Attendi(fatto)
        Assert.Equal(pannello, P.Leggi(Function() CyraTix.RCQ500W00_Utenti_CANALE(0)(0)))
        Assert.Equal("26", P.Leggi(Function() CStr(F.lblSUBMENU_05_COMANDI_04.Tag)))
        Conferma(F.lblSUBMENU_05_COMANDI_05)
    End Sub

    ''' <summary>Goes from wherever the program is to the main menu, then screen 5 and its tab.</summary>
    Private Sub Apri(scheda As Integer)
        P.AttendiPannello(120)
        P.Attendi(Function() F.pictMENU_05.Cursor = Cursors.Hand, 180, "the menu to unlock")
        ' An edit left open (DISCARD showing) blocks the way back: discard it first.
        If P.Leggi(Function() F.panelSUBMENU_05.Visible AndAlso CInt(F.lblSUBMENU_05_COMANDI_04.Tag) = 26) Then Annulla()
        MenuPrincipale(P)
        P.Esegui(Sub()
                     Programma.Clicca(F.pictMENU_05)
                     Programma.Clicca(C("lblSUBMENU_05_MENU_0{0}", scheda))
                 End Sub)
        ' A read cut short (the panel slow to answer) left rows unread: REFRESH reads them again.
        If scheda > 1 AndAlso P.Leggi(Function() Enumerable.Range(0, If(scheda = 2, 2000, 4)).Any(Function(r) Piano(scheda, r) Is Nothing OrElse Piano(scheda, r).Contains(Nothing))) Then Conferma(F.lblSUBMENU_05_COMANDI_01)
    End Sub

    ''' <summary>CALCULATE of the sunrise/sunset table for latitude 45, longitude 9.</summary>
    Private Sub Calcola()
        F.numSUBMENU_05_03_SECT_02_LOCA_01.Value = 45
        F.numSUBMENU_05_03_SECT_02_LOCA_02.Value = 9
        Programma.Clicca(F.lblSUBMENU_05_03_SECT_02_LOCA_05)
    End Sub

    Private Sub Modifica()
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_05_COMANDI_03))
    End Sub

    ''' <summary>Leaves edit mode with DISCARD and its CONFIRM; returns the message text.</summary>
    Private Function Annulla() As String
        Return Conferma(F.lblSUBMENU_05_COMANDI_04)
    End Function

    ''' <summary>Clicks a command as the user does, without waiting; the function returned tells
    ''' when its handler has returned (the dialogs it shows answered meanwhile).</summary>
    Private Function Avvia(comando As Control) As Func(Of Boolean)
        Dim fatto As Boolean = False
        P.Avvia(Sub()
                    Programma.Clicca(comando)
                    fatto = True
                End Sub)
        Return Function() fatto
    End Function

    ''' <summary>Clicks a command, answers CONFIRM to its message and waits for the job to end.</summary>
    Private Function Conferma(comando As Control) As String
        Dim fatto = Avvia(comando)
        Conferma = P.RispondiMessaggio("YES")
        P.Attendi(fatto, 300, "the job to end")
    End Function

    Private Sub Seleziona(scheda As Integer, ParamArray righe As Integer())
        P.Esegui(Sub()
                     Lista(scheda).SelectedIndices.Clear()
                     For Each r In righe
                         Lista(scheda).Items(r).Selected = True
                     Next
                 End Sub)
    End Sub

    ''' <summary>The form's control named nome, with {0} replaced by n.</summary>
    Private Function C(nome As String, n As Integer) As Object
        Return P.Controllo(String.Format(nome, n))
    End Function

    ''' <summary>The first combo of section 2: CH A's output (USER), the dawn action (CHANNEL).</summary>
    Private Function Uscita(scheda As Integer) As ComboBox
        Return If(scheda = 2, F.cmbSUBMENU_05_02_SECT_02_01, F.cmbSUBMENU_05_03_SECT_02_ALBA)
    End Function

    Private Function Lista(scheda As Integer) As ListView
        Return C("listSUBMENU_05_0{0}_SECT_01", scheda)
    End Function

    ''' <summary>The weekly plan in memory (8 days of 32 bytes) of user or channel riga.</summary>
    Private Shared Function Piano(scheda As Integer, riga As Integer) As Byte()()
        Return If(scheda = 2, CyraTix.RCQ500W00_Utenti_UTENTE(riga), CyraTix.RCQ500W00_Utenti_CANALE(riga))
    End Function

    ''' <summary>The panel's configuration, read as the program reads it.</summary>
    Private Function Configurazione() As Byte()
        Return P.Leggi(Function() If(F.RCQ500W00_ParamCONFIG_READ(False), CyraTix.ATM_MEMORIA_Buffer.Take(32).ToArray(), Nothing))
    End Function

    ''' <summary>One stored event: time in minutes, type (1 ENABLED, 2 DISABLED), its place and the day's count.</summary>
    Private Shared Function Evento(minuti As Integer, tipo As Integer, indice As Integer, numero As Integer) As Byte()
        Return BitConverter.GetBytes(CUInt(minuti * 60) Or CUInt(tipo) << 20 Or CUInt(indice) << 24 Or CUInt(numero) << 28)
    End Function

    Private Shared Function Vuoto(n As Integer) As Byte()
        Return Enumerable.Repeat(CByte(255), n).ToArray()
    End Function

    ''' <summary>Drags a slider to valore and lets it go, as the user does.</summary>
    Private Shared Sub Scorri(barra As ScrollBar, valore As Integer)
        barra.Value = valore
        Solleva(barra, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, valore))
    End Sub

    Private Shared Sub Solleva(controllo As Control, metodo As String, argomenti As EventArgs)
        controllo.GetType().GetMethod(metodo, CAMPI).Invoke(controllo, {argomenti})
    End Sub

End Class
