''' <summary>
''' Screen 2, the S500 codes: read, last events, delete all, edit mode (add, remove, channels,
''' descriptions, cancel, save) and the CSV export (the CRD export and import are in ImportaTests);
''' then the screen-3 back arrow and tab, and the hover on protocol row 14 of screen 1.
''' </summary>
<Collection("Programma")>
Public Class Schermata02Tests

    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

#Region " Screen 2 "

    <Fact>
    Public Sub Leggi_MostraCodiciDelPannello()
        Apri()
        SalvaSulPannello("71001")
        ' The list in memory forgets the code; the read brings it back from the panel.
        Dimentica()
        Assert.Null(Riga("71001"))
        Assert.Equal({F.INTERFACE_CaricaStringa(223), F.INTERFACE_CaricaStringa(227)}, P.Chiedi(Comando(1), "YES", "NO"))
        Assert.Equal({"S500", "71001", "x", "-", "-", "-", "SCHERMATA02"}, Riga("71001").Skip(1).Take(7))
    End Sub

    <Fact>
    Public Sub UltimoEvento_MostraDataPerCodice()
        ' The panel stand-in runs with --events: its events belong to 100001-100003 (none to 71002).
        Apri()
        SalvaSulPannello("100001", "3")
        SalvaSulPannello("71002")
        P.Chiedi(Comando(1), "YES", "YES")
        P.Attendi(Function() F.panelSUBMENU_02.Enabled, 600, "the events to load")
        Dim quando As Date = Date.ParseExact(Riga("100003")(8), "dd/MM/yyyy - HH:mm:ss", Nothing)
        Assert.InRange(Date.Now - quando, TimeSpan.Zero, TimeSpan.FromHours(2))
        Assert.Equal("-", Riga("71002")(8))
    End Sub

    <Fact>
    Public Sub CancellaTutti_SvuotaIlPannello()
        Apri()
        SalvaSulPannello("71003")
        Assert.Equal({F.INTERFACE_CaricaStringa(224)}, P.Chiedi(Comando(2), "YES"))
        P.Attendi(Function() F.panelSUBMENU_02.Enabled, 120, "the codes to be deleted")
        ' The list shows what the panel holds once cleared: no code at all.
        Assert.True(P.Leggi(Function() Enumerable.Range(0, 1000).All(Function(i) F.listSUBMENU_02_01_SECT_01.Items(i).SubItems(2).Text = "-")))
    End Sub

    <Fact>
    Public Sub Modifica_CambiaComandi()
        Apri()
        Clicca(Comando(3))
        Assert.Equal({210, 213, 26, 25}, P.Leggi(Function() {1, 2, 4, 5}.Select(Function(n) CInt(Comando(n).Tag)).ToArray()))
        Assert.False(P.Leggi(Function() Comando(3).Visible OrElse F.pictSUBMENU_02.Enabled))
        Assert.True(P.Leggi(Function() F.listSUBMENU_02_01_SECT_01.MultiSelect AndAlso F.varSUBMENU_02_01_SECT_02_01.Enabled))
        Annulla()
    End Sub

    <Fact>
    Public Sub Aggiungi_SoloCifre_LimitiENuoviCodici()
        Apri()
        Clicca(Comando(3))
        ' Start code and quantity take digits only, and are held to 4294967294 and 1000.
        Assert.Equal({False, True, False}, P.Leggi(Function() {"7", "a", ChrW(8)}.Select(Function(c) Programma.Tasto(F.varSUBMENU_02_01_SECT_02_02, c)).ToArray()))
        P.Esegui(Sub()
                     F.varSUBMENU_02_01_SECT_02_01.Text = "9999999999"
                     F.varSUBMENU_02_01_SECT_02_02.Text = "5000"
                 End Sub)
        Assert.Equal({"4294967294", "1000"}, P.Leggi(Function() {F.varSUBMENU_02_01_SECT_02_01.Text, F.varSUBMENU_02_01_SECT_02_02.Text}))
        Assert.EndsWith(":2.", Aggiungi("72001", "2", "NUOVI"))
        Assert.Equal({"S500", "72002", "x", "-", "-", "-", "NUOVI"}, Riga("72002").Skip(1).Take(7))
        ' Codes already in the list are skipped.
        Assert.EndsWith(":1.", Aggiungi("72002", "2", "NUOVI"))
        ' A run past the top code: 4294967294 is added, the two codes beyond it are skipped.
        Assert.EndsWith(":1.", Aggiungi("4294967294", "3", ""))
        Annulla()
    End Sub

    <Fact>
    Public Sub Togli_SvuotaLeRigheSelezionate()
        Apri()
        Clicca(Comando(3))
        Aggiungi("73001", "2", "")
        Seleziona("73001")
        Clicca(Comando(2))
        Assert.Null(Riga("73001"))
        Assert.NotNull(Riga("73002"))
        Annulla()
    End Sub

    <Fact>
    Public Sub ClicDestro_CambiaCanale_UltimoResta()
        Apri()
        Clicca(Comando(3))
        Aggiungi("74001", "1", "")
        Seleziona("74001")
        ' Right clicks on CH2, then CH1, then CH2 again: CH2 is the only channel left and stays.
        For Each colonna As Integer In {4, 3, 4}
            Mouse("OnMouseClick", "74001", colonna, MouseButtons.Right, 1)
        Next
        Assert.Equal({"-", "x", "-", "-"}, Riga("74001").Skip(3).Take(4))
        Annulla()
    End Sub

    <Fact>
    Public Sub DoppioClic_ModificaDescrizione()
        Apri()
        Clicca(Comando(3))
        Aggiungi("75001", "1", "VECCHIA")
        Seleziona("75001")
        Mouse("OnMouseDoubleClick", "75001", 7, MouseButtons.Left, 2)
        Dim editor As TextBox = F.listSUBMENU_02_01_SECT_01_TextEdit
        Assert.Equal("VECCHIA", P.Leggi(Function() If(editor.Visible, editor.Text, Nothing)))
        Assert.True(P.Leggi(Function() editor.Focused))
        P.Esegui(Sub()
                     editor.Text = "NUOVA"
                     Programma.Evento(editor, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                 End Sub)
        Assert.Equal("NUOVA", Riga("75001")(7))
        Assert.False(P.Leggi(Function() editor.Visible))
        Annulla()
    End Sub

    <Fact>
    Public Sub Annulla_RipristinaLaLista()
        Apri()
        Clicca(Comando(3))
        Aggiungi("76001", "1", "")
        Assert.Equal(F.INTERFACE_CaricaStringa(225), Annulla())
        Assert.Null(Riga("76001"))
        Assert.Equal(115, P.Leggi(Function() CInt(Comando(1).Tag)))
        Assert.True(P.Leggi(Function() F.pictSUBMENU_02.Enabled))
    End Sub

    <Fact>
    Public Sub Applica_ScriveSulPannello()
        Apri()
        Assert.Equal(F.INTERFACE_CaricaStringa(226), SalvaSulPannello("77001"))
        Assert.NotNull(Riga("77001"))
        ' The panel holds the code: a fresh read of its list finds it.
        Dimentica()
        P.Esegui(Sub() F.RCQ500W00_Lista_UTENTI_S500_READ(False))
        Assert.Equal({"S500", "77001", "x", "-", "-", "-", "SCHERMATA02"}, Riga("77001").Skip(1).Take(7))
    End Sub

    <Fact>
    Public Sub Esporta_CSV_UnaRigaPerCodice()
        Apri()
        SalvaSulPannello("79001")
        Dim file As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "codici-s500.csv")
        ' EXPORT, EXCEL (.csv): the choice, the confirmation, the file, the outcome.
        Assert.Equal({F.INTERFACE_CaricaStringa(295), F.INTERFACE_CaricaStringa(232)}, P.Chiedi(Comando(5), "OK", "YES"))
        P.RispondiFile(file)
        Assert.Equal(F.INTERFACE_CaricaStringa(233), P.Rispondi("OK", 120))
        Dim righe As String() = IO.File.ReadAllText(file).Split({ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
        Dim n As Integer = P.Leggi(Function() Enumerable.Range(0, 1000).First(Function(i) F.listSUBMENU_02_01_SECT_01.Items(i).SubItems(2).Text = "79001")) + 1
        Assert.Contains(n & ",79001,x,,,,SCHERMATA02", righe)
    End Sub

    <Fact>
    Public Sub Messaggio_TreComandi_NoAnnulla()
        Apri()
        ' EXPORT asks with all three commands: CRD (YES), EXCEL (OK), CANCEL (NO, response 2) after which nothing follows.
        P.Avvia(Sub() Programma.Clicca(Comando(5)))
        P.Attendi(Function() Application.OpenForms.OfType(Of CyraTix.vbMessage)().Any(Function(m) m.Visible AndAlso m.My_Opacity = 0.99D), 30, "the message")
        Assert.Equal({296, 297, 134}.Select(Function(n) F.INTERFACE_CaricaStringa(n)), P.Leggi(Function()
                                                                                                  Dim m = Application.OpenForms.OfType(Of CyraTix.vbMessage)().First()
                                                                                                  Return {m.lblMESSAGE_CMD_YES, m.lblMESSAGE_CMD_OK, m.lblMESSAGE_CMD_NO}.Where(Function(c) c.Visible).Select(Function(c) c.Text).ToArray()
                                                                                              End Function))
        Assert.Equal(F.INTERFACE_CaricaStringa(295), P.Rispondi("NO"))
        Assert.Equal({2, 1}, P.Leggi(Function() {CInt(CyraTix.MESSAGE_Response), Application.OpenForms.Cast(Of Form)().Count(Function(f) f.Visible)}))
    End Sub

#End Region

#Region " Screen 3 back arrow and tab, screen 1 protocol row 14 "

    <Fact>
    Public Sub Schermata03_FrecciaEScheda()
        Menu()
        Clicca(F.pictMENU_03)
        ' With its page closed (the tab then transparent) the tab opens it again.
        P.Esegui(Sub() F.panelSUBMENU_03_01.Visible = False)
        Clicca(F.lblSUBMENU_03_MENU_01)
        Assert.True(P.Leggi(Function() F.panelSUBMENU_03_01.Visible AndAlso F.lblSUBMENU_03_MENU_01.BackColor <> Drawing.Color.Transparent))
        Clicca(F.pictSUBMENU_03)
        Assert.True(P.Leggi(Function() F.panelMENU.Visible AndAlso Not F.panelSUBMENU_03.Visible))
    End Sub

    <Fact>
    Public Sub Schermata01_Protocollo14_Evidenziato()
        Menu()
        Clicca(F.pictMENU_01)
        Clicca(F.lblSUBMENU_01_MENU_02)
        Dim riga As Label = F.lblSUBMENU_01_02_PROT_14_CMD
        Dim prima As Drawing.Color = P.Leggi(Function() riga.ForeColor)
        P.Esegui(Sub() Programma.Evento(riga, "OnMouseEnter", EventArgs.Empty))
        Assert.NotEqual(prima, P.Leggi(Function() riga.ForeColor))
        P.Esegui(Sub() Programma.Evento(riga, "OnMouseLeave", EventArgs.Empty))
        Assert.Equal(prima, P.Leggi(Function() riga.ForeColor))
        Clicca(F.pictSUBMENU_01)
    End Sub

#End Region

#Region " Helpers "

    ''' <summary>Back to the main menu once the panel is connected and the menu unlocked.</summary>
    Private Sub Menu()
        P.AttendiPannello(120)
        P.Attendi(Function() F.pictMENU_02.Cursor = Cursors.Hand, 120, "the menu to unlock")
        If P.Leggi(Function() F.panelSUBMENU_02.Visible AndAlso CInt(Comando(4).Tag) = 26) Then Annulla()
        MenuPrincipale(P)
        Assert.True(P.Leggi(Function() F.panelMENU.Visible))
    End Sub

    ''' <summary>Screen 2 open, not in edit mode.</summary>
    Private Sub Apri()
        If Not P.Leggi(Function() F.panelSUBMENU_02.Visible AndAlso F.panelSUBMENU_02.Enabled AndAlso CInt(Comando(1).Tag) = 115) Then
            Menu()
            Clicca(F.pictMENU_02)
        End If
        Assert.True(P.Leggi(Function() F.panelSUBMENU_02_01.Visible))
    End Sub

    Private Function Comando(n As Integer) As Label
        Return {F.lblSUBMENU_02_COMANDI_01, F.lblSUBMENU_02_COMANDI_02, F.lblSUBMENU_02_COMANDI_03, F.lblSUBMENU_02_COMANDI_04, F.lblSUBMENU_02_COMANDI_05}(n - 1)
    End Function

    Private Sub Clicca(controllo As Control)
        P.Esegui(Sub() Programma.Clicca(controllo))
    End Sub



    ''' <summary>In edit mode: adds quantita codes from codice with CH1; returns the closing message.</summary>
    Private Function Aggiungi(codice As String, quantita As String, descrizione As String) As String
        P.Esegui(Sub()
                     F.varSUBMENU_02_01_SECT_02_01.Text = codice
                     F.varSUBMENU_02_01_SECT_02_02.Text = quantita
                     F.varSUBMENU_02_01_SECT_02_03.Text = descrizione
                     F.varSUBMENU_02_01_SECT_02_04.Checked = True
                 End Sub)
        Return P.Chiedi(Comando(1), "OK")(0)
    End Function

    Private Function Annulla() As String
        Return P.Chiedi(Comando(4), "YES")(0)
    End Function

    ''' <summary>Adds the codes with CH1 and description SCHERMATA02 and writes the list to the panel.</summary>
    Private Function SalvaSulPannello(codice As String, Optional quantita As String = "1") As String
        Clicca(Comando(3))
        Aggiungi(codice, quantita, "SCHERMATA02")
        Dim testo As String = P.Chiedi(Comando(5), "YES")(0)
        P.Attendi(Function() F.panelSUBMENU_02.Enabled AndAlso CInt(Comando(1).Tag) = 115, 120, "the list to be written")
        Return testo
    End Function

    ''' <summary>The program's list in memory loses every code (the panel keeps them).</summary>
    Private Sub Dimentica()
        P.Esegui(Sub()
                     For i As Integer = 0 To 999 : Array.Clear(CyraTix.RCQ500W00_Utenti_S500(i), 0, 8) : Next
                     F.listSUBMENU_02_01_SECT_01.Refresh()
                 End Sub)
    End Sub

    Private Function Riga(codice As String) As String()
        Return RigaDelCodice(P, F.listSUBMENU_02_01_SECT_01, codice)
    End Function

    Private Sub Seleziona(codice As String)
        SelezionaCodici(P, F.listSUBMENU_02_01_SECT_01, codice)
    End Sub

    Private Sub Mouse(metodo As String, codice As String, colonna As Integer, tasto As MouseButtons, clic As Integer)
        P.Esegui(MouseSulCodice(F.listSUBMENU_02_01_SECT_01, metodo, codice, colonna, tasto, clic))
    End Sub


#End Region

End Class
