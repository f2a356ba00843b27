''' <summary>
''' Screen 3, the DKS users: read, last events, delete all, edit mode (add KEY/RFID users, remove,
''' ports, descriptions, service codes, cancel, save), import and export.
''' </summary>
<Collection("Programma")>
Public Class Schermata03Tests

    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

    <Fact>
    Public Sub Leggi_MostraUtentiDelPannello()
        Apri()
        SalvaSulPannello("81001")
        ' The list in memory forgets the user; the read brings it back from the panel.
        Dimentica()
        Assert.Null(Riga("81001"))
        Assert.Equal({F.INTERFACE_CaricaStringa(201), F.INTERFACE_CaricaStringa(221)}, P.Chiedi(Comando(1), "YES", "NO"))
        Assert.Equal({"RFID", "81001", "x", "-", "-", "-", "SCHERMATA03"}, Riga("81001").Skip(1).Take(7))
    End Sub

    <Fact>
    Public Sub UltimoEvento_MostraDataPerUtente()
        ' The panel stand-in runs with --events: its events belong to codes 100001-100003.
        Apri()
        SalvaSulPannello("100001", "3")
        SalvaSulPannello("81002")
        P.Chiedi(Comando(1), "YES", "YES")
        P.Attendi(Function() F.panelSUBMENU_03.Enabled, 600, "the events to load")
        Dim quando As Date = Date.ParseExact(Riga("100003")(8), "dd/MM/yyyy - HH:mm:ss", Nothing)
        Assert.InRange(Date.Now - quando, TimeSpan.Zero, TimeSpan.FromHours(2))
        Assert.Equal("-", Riga("81002")(8))
    End Sub

    <Fact>
    Public Sub CancellaTutti_SvuotaIlPannello()
        Apri()
        SalvaSulPannello("81003")
        Assert.Equal({F.INTERFACE_CaricaStringa(202)}, P.Chiedi(Comando(2), "YES"))
        P.Attendi(Function() F.panelSUBMENU_03.Enabled, 120, "the users to be deleted")
        Assert.True(P.Leggi(Function() Enumerable.Range(0, 1000).All(Function(i) F.listSUBMENU_03_01_SECT_02.Items(i).SubItems(1).Text = "-")))
    End Sub

    <Fact>
    Public Sub Modifica_CambiaComandi()
        Apri()
        Clicca(Comando(3))
        Assert.Equal({210, 213, 26, 25}, P.Leggi(Function() {1, 2, 4, 5}.Select(Function(n) CInt(Comando(n).Tag)).ToArray()))
        Assert.False(P.Leggi(Function() Comando(3).Visible OrElse F.pictSUBMENU_03.Enabled))
        Assert.True(P.Leggi(Function() F.listSUBMENU_03_01_SECT_02.MultiSelect AndAlso F.txtSUBMENU_03_01_SECT_01_01.Enabled AndAlso F.varSUBMENU_03_01_SECT_03_01.Enabled))
        Annulla()
    End Sub

    <Fact>
    Public Sub Aggiungi_ChiaviERfid_LimitiEDoppioni()
        Apri()
        Clicca(Comando(3))
        ' No type chosen yet.
        Assert.Equal(F.INTERFACE_CaricaStringa(214), P.Chiedi(Comando(1), "OK")(0))
        ' KEY: six digits, 0 kept through its ':' nibble; any ports.
        Assert.EndsWith(F.INTERFACE_CaricaStringa(219) & "2.", Aggiungi(0, "1205", "2", "CHIAVI", 1, 3))
        Assert.Equal({"KEY", "1205", "x", "-", "x", "-", "CHIAVI"}, Riga("1205").Skip(1).Take(7))
        Assert.NotNull(Riga("1206"))
        Assert.EndsWith(F.INTERFACE_CaricaStringa(219) & "1.", Aggiungi(0, "1206", "2", "", 1))
        ' RFID: one port only (the last ticked), code held to 4294967294, quantity to 1000.
        P.Esegui(Sub()
                     F.varSUBMENU_03_01_SECT_03_01.SelectedIndex = 1
                     F.varSUBMENU_03_01_SECT_03_02.Text = "9999999999"
                     F.varSUBMENU_03_01_SECT_03_03.Text = "5000"
                 End Sub)
        Assert.Equal({"4294967294", "1000"}, P.Leggi(Function() {F.varSUBMENU_03_01_SECT_03_02.Text, F.varSUBMENU_03_01_SECT_03_03.Text}))
        Assert.EndsWith(F.INTERFACE_CaricaStringa(219) & "1.", Aggiungi(1, "4294967294", "1", "", 1, 2))
        Assert.Equal({"RFID", "4294967294", "-", "x", "-", "-"}, Riga("4294967294").Skip(1).Take(6))
        ' A run past the top code: 4294967293 is added, 4294967294 is there already, the next two are skipped.
        Assert.EndsWith(F.INTERFACE_CaricaStringa(219) & "1.", Aggiungi(1, "4294967293", "4", "", 1))
        Annulla()
    End Sub

    <Fact>
    Public Sub Togli_SvuotaLeRigheSelezionate()
        Apri()
        Clicca(Comando(3))
        Aggiungi(1, "83001", "2", "", 1)
        Seleziona("83001")
        Clicca(Comando(2))
        Assert.Null(Riga("83001"))
        Assert.NotNull(Riga("83002"))
        Annulla()
    End Sub

    <Fact>
    Public Sub ClicDestro_CambiaPorte_ChiaveERfid()
        Apri()
        Clicca(Comando(3))
        Aggiungi(0, "8401", "1", "", 1)
        Aggiungi(1, "84001", "1", "", 1)
        ' KEY: P2 is added, P1 removed, and P2, the last port left, stays.
        Seleziona("8401")
        For Each colonna As Integer In {4, 3, 4}
            P.Esegui(Mouse("OnMouseClick", "8401", colonna, MouseButtons.Right, 1))
        Next
        Assert.Equal({"-", "x", "-", "-"}, Riga("8401").Skip(3).Take(4))
        ' RFID: the clicked port replaces the one it had.
        Seleziona("84001")
        P.Esegui(Mouse("OnMouseClick", "84001", 5, MouseButtons.Right, 1))
        Assert.Equal({"-", "-", "x", "-"}, Riga("84001").Skip(3).Take(4))
        ' KEY and RFID users together: refused.
        Seleziona("8401", "84001")
        P.Avvia(Mouse("OnMouseClick", "8401", 6, MouseButtons.Right, 1))
        Assert.Equal(F.INTERFACE_CaricaStringa(220), P.Rispondi("OK"))
        Assert.Equal("-", Riga("8401")(6))
        Annulla()
    End Sub

    <Fact>
    Public Sub DoppioClic_ModificaDescrizione()
        Apri()
        Clicca(Comando(3))
        Aggiungi(1, "85001", "1", "VECCHIA", 1)
        Seleziona("85001")
        P.Esegui(Mouse("OnMouseDoubleClick", "85001", 7, MouseButtons.Left, 2))
        Dim editor As TextBox = F.listSUBMENU_03_01_SECT_02_TextEdit
        Assert.Equal("VECCHIA", P.Leggi(Function() If(editor.Visible, editor.Text, Nothing)))
        Assert.True(P.Leggi(Function() editor.Focused))
        P.Esegui(Sub()
                     editor.Text = "NUOVA"
                     Programma.Evento(editor, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                 End Sub)
        Assert.Equal("NUOVA", Riga("85001")(7))
        Assert.False(P.Leggi(Function() editor.Visible))
        Annulla()
    End Sub

    <Fact>
    Public Sub CodiciServizio_CifreLimitiESalvataggio()
        Apri()
        Clicca(Comando(3))
        Assert.Equal({False, True}, P.Leggi(Function() {"7"c, "a"c}.Select(Function(c) Programma.Tasto(F.txtSUBMENU_03_01_SECT_01_02, c)).ToArray()))
        ' CU01 as digits; 0 means no code (empty); CU02-06 are held to 4294967294.
        P.Esegui(Sub()
                     F.txtSUBMENU_03_01_SECT_01_01.Text = "12345"
                     F.txtSUBMENU_03_01_SECT_01_02.Text = "0"
                     F.txtSUBMENU_03_01_SECT_01_03.Text = "99999999999"
                 End Sub)
        Assert.Equal({"", "4294967294"}, Servizio(2, 3))
        Scrivi()
        Dimentica()
        P.Chiedi(Comando(1), "YES", "NO")
        Assert.Equal({"12345", "", "4294967294"}, Servizio(1, 2, 3))
        ' CU01 unset on the panel (its three bytes all FF) shows empty and stays unset.
        Dim nessuno As Byte() = {&HFF, &HFF, &HFF, 0}
        Clicca(Comando(3))
        P.Esegui(Sub() CyraTix.RCQ500W00_Utenti_DKS_SERVICE(0) = nessuno.ToArray())
        Scrivi()
        Dimentica()
        P.Chiedi(Comando(1), "YES", "NO")
        Assert.Equal({""}, Servizio(1))
        Assert.Equal(nessuno, P.Leggi(Function() CyraTix.RCQ500W00_Utenti_DKS_SERVICE(0)))
    End Sub

    <Fact>
    Public Sub Annulla_RipristinaLaLista()
        Apri()
        Clicca(Comando(3))
        Aggiungi(1, "86001", "1", "", 1)
        Assert.Equal(F.INTERFACE_CaricaStringa(203), Annulla())
        Assert.Null(Riga("86001"))
        Assert.Equal(115, P.Leggi(Function() CInt(Comando(1).Tag)))
        Assert.True(P.Leggi(Function() F.pictSUBMENU_03.Enabled))
    End Sub

    <Fact>
    Public Sub Applica_ScriveSulPannello()
        Apri()
        Assert.Equal(F.INTERFACE_CaricaStringa(204), SalvaSulPannello("87001"))
        Assert.NotNull(Riga("87001"))
        ' The panel holds the user: a fresh read of its list finds it.
        Dimentica()
        P.Esegui(Sub() F.RCQ500W00_Lista_UTENTI_DKS_READ(False))
        Assert.Equal({"RFID", "87001", "x", "-", "-", "-", "SCHERMATA03"}, Riga("87001").Skip(1).Take(7))
    End Sub

    <Fact>
    Public Sub Importa_RipristinaUtentiEsportati()
        Apri()
        SalvaSulPannello("88001")
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "s3-utenti-" & Guid.NewGuid().ToString("N") & ".crd")
        ' The CRD export (BACKUP); the list in memory then loses its users and the import brings them back.
        Esporta(file, "YES")
        Dimentica()
        Assert.Equal({F.INTERFACE_CaricaStringa(234)}, P.Chiedi(Comando(4), "YES"))
        P.RispondiFile(file)
        Assert.Equal(F.INTERFACE_CaricaStringa(244), P.Rispondi("OK", 120))
        Assert.Equal({"RFID", "88001", "x", "-", "-", "-", "SCHERMATA03"}, Riga("88001").Skip(1).Take(7))
        Assert.Equal(26, P.Leggi(Function() CInt(Comando(4).Tag)))
        Scrivi()
    End Sub

    <Fact>
    Public Sub Esporta_CSV_UnaRigaPerUtente()
        Apri()
        SalvaSulPannello("89001")
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "s3-utenti-" & Guid.NewGuid().ToString("N") & ".csv")
        Esporta(file, "OK")
        Dim righe As String() = IO.File.ReadAllText(file).Split({ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
        Dim n As Integer = P.Leggi(Function() Enumerable.Range(0, 1000).First(Function(i) F.listSUBMENU_03_01_SECT_02.Items(i).SubItems(2).Text = "89001")) + 1
        Assert.Contains(n & ",RFID,89001,x,,,,SCHERMATA03", righe)
    End Sub

#Region " Helpers "

    ''' <summary>Screen 3 open, not in edit mode, from wherever the program is.</summary>
    Private Sub Apri()
        If P.Leggi(Function() F.panelSUBMENU_03.Visible AndAlso F.panelSUBMENU_03.Enabled AndAlso CInt(Comando(4).Tag) = 26) Then Annulla()
        If Not P.Leggi(Function() F.panelSUBMENU_03.Visible AndAlso F.panelSUBMENU_03.Enabled) Then
            MenuPrincipale(P)
            Clicca(F.pictMENU_03)
        End If
        Assert.True(P.Leggi(Function() F.panelSUBMENU_03_01.Visible))
    End Sub

    Private Function Comando(n As Integer) As Label
        Return DirectCast(P.Controllo("lblSUBMENU_03_COMANDI_0" & n), Label)
    End Function

    Private Sub Clicca(controllo As Control)
        P.Esegui(Sub() Programma.Clicca(controllo))
    End Sub



    ''' <summary>In edit mode: adds quantita users of tipo (0 KEY, 1 RFID) from codice, clicking the ports given (1-4); returns the closing message.</summary>
    Private Function Aggiungi(tipo As Integer, codice As String, quantita As String, descrizione As String, ParamArray porte As Integer()) As String
        P.Esegui(Sub()
                     F.varSUBMENU_03_01_SECT_03_01.SelectedIndex = tipo
                     F.varSUBMENU_03_01_SECT_03_02.Text = codice
                     F.varSUBMENU_03_01_SECT_03_03.Text = quantita
                     F.varSUBMENU_03_01_SECT_03_04.Text = descrizione
                     For Each porta As Integer In porte
                         Programma.Clicca(P.Controllo("varSUBMENU_03_01_SECT_03_0" & (porta + 4)))
                     Next
                 End Sub)
        Return P.Chiedi(Comando(1), "OK")(0)
    End Function

    Private Function Annulla() As String
        Return P.Chiedi(Comando(4), "YES")(0)
    End Function

    ''' <summary>Adds RFID users on P1 with description SCHERMATA03 and writes the list to the panel.</summary>
    Private Function SalvaSulPannello(codice As String, Optional quantita As String = "1") As String
        Clicca(Comando(3))
        Aggiungi(1, codice, quantita, "SCHERMATA03", 1)
        Return Scrivi()
    End Function

    ''' <summary>In edit mode: APPLY, the list is written to the panel.</summary>
    Private Function Scrivi() As String
        Dim testo As String = P.Chiedi(Comando(5), "YES")(0)
        P.Attendi(Function() F.panelSUBMENU_03.Enabled AndAlso CInt(Comando(1).Tag) = 115, 120, "the list to be written")
        Return testo
    End Function

    ''' <summary>The program's lists in memory lose every user and service code (the panel keeps them).</summary>
    Private Sub Dimentica()
        P.Esegui(Sub()
                     For i As Integer = 0 To 999 : Array.Clear(CyraTix.RCQ500W00_Utenti_DKS(i), 0, 8) : Next
                     For i As Integer = 0 To 5 : Array.Clear(CyraTix.RCQ500W00_Utenti_DKS_SERVICE(i), 0, 4) : Next
                     F.listSUBMENU_03_01_SECT_02.Refresh()
                 End Sub)
    End Sub

    ''' <summary>Exports through command 5: "YES" = BACKUP (.crd), "OK" = EXCEL (.csv); waits for the outcome 233.</summary>
    Private Sub Esporta(file As String, formato As String)
        Assert.Equal({F.INTERFACE_CaricaStringa(295), F.INTERFACE_CaricaStringa(232)}, P.Chiedi(Comando(5), formato, "YES"))
        P.RispondiFile(file)
        Assert.Equal(F.INTERFACE_CaricaStringa(233), P.Rispondi("OK", 120))
    End Sub

    ''' <summary>Texts of the service code boxes CU0n.</summary>
    Private Function Servizio(ParamArray n As Integer()) As String()
        Return P.Leggi(Function() n.Select(Function(i) P.Controllo("txtSUBMENU_03_01_SECT_01_0" & i).Text).ToArray())
    End Function

    Private Function Riga(codice As String) As String()
        Return RigaDelCodice(P, F.listSUBMENU_03_01_SECT_02, codice)
    End Function

    Private Sub Seleziona(ParamArray codici As String())
        SelezionaCodici(P, F.listSUBMENU_03_01_SECT_02, codici)
    End Sub

    ''' <summary>A mouse event on the list, to run on the UI thread.</summary>
    Private Function Mouse(metodo As String, codice As String, colonna As Integer, tasto As MouseButtons, clic As Integer) As Action
        Return MouseSulCodice(F.listSUBMENU_03_01_SECT_02, metodo, codice, colonna, tasto, clic)
    End Function


#End Region

End Class
