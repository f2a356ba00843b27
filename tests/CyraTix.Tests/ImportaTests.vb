''' <summary>
''' The four .crd importers as the user runs them: export, change the data, IMPORT (and APPLY where
''' the screen has it) give the panel the exported data again; a bad file shows its own message.
''' </summary>
<Collection("Programma")>
Public Class ImportaTests

    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale
    Private Fatto As Boolean

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

    <Fact>
    Public Sub Configurazione_EsportaCambiaImporta_RitornaIlProtocollo()
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_02)
        Dim attivo As Integer = ProtocolloAttivo()
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_04)
        Dim file As String = Esporta(F.lblSUBMENU_01_04_SECT_01_02)
        CambiaProtocollo(attivo)
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_04)
        Assert.Equal(Testo(236), Importa(F.lblSUBMENU_01_04_SECT_01_03, file))
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_02)
        Assert.Equal(attivo, ProtocolloAttivo())
    End Sub

    <Fact>
    Public Sub CodiciS500_EsportaCancellaImportaApplica_PannelloRiaveICodici()
        Apri(F.pictMENU_02)
        Dim codici = Function() Dati(CyraTix.RCQ500W00_Utenti_S500, CyraTix.RCQ500W00_Utenti_INFO_S500)
        P.Esegui(Sub()
                     CyraTix.RCQ500W00_Utenti_S500(0) = {&H39, &H30, &H1, 0, 5, 1, 0, 0}
                     CyraTix.RCQ500W00_Utenti_INFO_S500(0) = Text.Encoding.ASCII.GetBytes("IMPORTA S500    ")
                     CyraTix.RCQ500W00_Utenti_S500(1) = {&H3A, &H30, &H1, 0, 8, 1, 0, 0}
                     F.RCQ500W00_Lista_UTENTI_S500_SAVE(False)
                 End Sub)
        Dim esportati As Byte() = codici()
        Dim file As String = Esporta(F.lblSUBMENU_02_COMANDI_05, True)
        Conferma(F.lblSUBMENU_02_COMANDI_02, 224)
        Assert.NotEqual(esportati, codici())
        Assert.Equal(Testo(244), Importa(F.lblSUBMENU_02_COMANDI_04, file))
        Assert.False(P.Leggi(Function() F.pictSUBMENU_02.Enabled))
        Conferma(F.lblSUBMENU_02_COMANDI_05, 226)
        P.Esegui(Sub() F.RCQ500W00_Lista_UTENTI_S500_READ(False))
        Assert.Equal(esportati, codici())
    End Sub

    <Fact>
    Public Sub UtentiDKS_EsportaCancellaImportaApplica_PannelloRiaveGliUtenti()
        Apri(F.pictMENU_03)
        Dim utenti = Function() Dati(CyraTix.RCQ500W00_Utenti_DKS, CyraTix.RCQ500W00_Utenti_INFO_DKS, CyraTix.RCQ500W00_Utenti_DKS_SERVICE)
        P.Esegui(Sub()
                     CyraTix.RCQ500W00_Utenti_DKS(0) = {0, 0, 0, &H78, &H56, &H34, &H12, 1}
                     CyraTix.RCQ500W00_Utenti_INFO_DKS(0) = Text.Encoding.ASCII.GetBytes("IMPORTA DKS     ")
                     CyraTix.RCQ500W00_Utenti_DKS_SERVICE(1) = {&H40, &HE2, &H1, 0}
                     F.RCQ500W00_Lista_UTENTI_DKS_SAVE(False)
                 End Sub)
        Dim esportati As Byte() = utenti()
        Dim file As String = Esporta(F.lblSUBMENU_03_COMANDI_05, True)
        Conferma(F.lblSUBMENU_03_COMANDI_02, 202)
        P.Esegui(Sub()
                     Programma.Clicca(F.lblSUBMENU_03_COMANDI_03)
                     F.txtSUBMENU_03_01_SECT_01_02.Text = "654321"
                 End Sub)
        Conferma(F.lblSUBMENU_03_COMANDI_05, 204)
        Assert.NotEqual(esportati, utenti())
        Assert.Equal(Testo(244), Importa(F.lblSUBMENU_03_COMANDI_04, file))
        Assert.Equal({"123456", "False"}, P.Leggi(Function() {F.txtSUBMENU_03_01_SECT_01_02.Text, F.pictSUBMENU_03.Enabled.ToString()}))
        Conferma(F.lblSUBMENU_03_COMANDI_05, 204)
        P.Esegui(Sub() F.RCQ500W00_Lista_UTENTI_DKS_READ(False))
        Assert.Equal(esportati, utenti())
    End Sub

    <Fact>
    Public Sub ProgrammazioneUtente_EsportaCambiaImportaApplica_PannelloRiaveLUtente()
        Apri(F.pictMENU_05, F.lblSUBMENU_05_MENU_02)
        ScriviUtente0(New Byte() {&H34, &H12, 0, &H15}, {4, 3, 2, 1})
        Dim esportati As Byte() = Utente0()
        Dim file As String = Esporta(F.lblSUBMENU_05_COMANDI_05)
        ScriviUtente0(Enumerable.Repeat(CByte(&HFF), 32).ToArray(), {1, 2, 3, 4})
        Assert.NotEqual(esportati, Utente0())
        Assert.Equal(Testo(244), Importa(F.lblSUBMENU_05_COMANDI_04, file))
        Conferma(F.lblSUBMENU_05_COMANDI_05, 139)
        P.Esegui(Sub()
                     F.RCQ500W00_Utente_UTENTE_READ(0)
                     F.RCQ500W00_Utente_QUANOTIX_READ(0, 8)
                 End Sub)
        Assert.Equal(esportati, Utente0())
    End Sub

    ''' <summary>A file of another kind, a truncated file and a file with one data byte changed, each
    ''' against the parameters import: each shows its own text and the configuration stays as it was.</summary>
    <Fact>
    Public Sub Importa_FileErrati_MessaggioProprio_PannelloInvariato()
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_02)
        Dim attivo As Integer = ProtocolloAttivo()
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_04)
        Dim buono As Byte() = IO.File.ReadAllBytes(Esporta(F.lblSUBMENU_01_04_SECT_01_02))
        Dim altro As String = Nuovo()
        P.Esegui(Sub()
                     CyraTix.FileToDownload = altro
                     F.RCQ500W00_ESPORTA_CRD_CodiciS500(False)
                 End Sub)
        Dim alterato As Byte() = buono.ToArray()
        alterato(16) = alterato(16) Xor CByte(1)
        Dim corto As String = Nuovo(), cambiato As String = Nuovo()
        IO.File.WriteAllBytes(corto, buono.Take(buono.Length - 1).ToArray())
        IO.File.WriteAllBytes(cambiato, alterato)
        CambiaProtocollo(attivo)
        Dim prima As Byte() = Configurazione()
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_04)
        For Each caso In {Tuple.Create(altro, 241), Tuple.Create(corto, 239), Tuple.Create(cambiato, 240)}
            Assert.Equal(Testo(caso.Item2), Importa(F.lblSUBMENU_01_04_SECT_01_03, caso.Item1))
            Assert.Equal(prima, Configurazione())
        Next
    End Sub

    ' ---- helpers ----

    ''' <summary>Back to the main menu from wherever the program is, then opens a screen (and a tab).</summary>
    Private Sub Apri(menu As PictureBox, Optional scheda As Label = Nothing)
        P.AttendiPannello()
        Dim menus = {F.pictMENU_01, F.pictMENU_02, F.pictMENU_03, F.pictMENU_04, F.pictMENU_05}
        P.Attendi(Function() menus.All(Function(m) m.Cursor = Cursors.Hand), 180, "the menu to unlock")
        P.Esegui(Sub()
                     For Each indietro In {F.pictSUBMENU_01, F.pictSUBMENU_02, F.pictSUBMENU_03, F.pictSUBMENU_04, F.pictSUBMENU_05, F.pictSUBMENU_06}
                         If indietro.Parent.Visible Then Programma.Clicca(indietro)
                     Next
                     Programma.Clicca(menu)
                     If scheda IsNot Nothing Then Programma.Clicca(scheda)
                 End Sub)
    End Sub

    ''' <summary>Clicks an EXPORT command (on screens 02/03 choosing BACKUP .crd first), confirms, saves
    ''' to a new file and checks the success text; returns the file.</summary>
    Private Function Esporta(comando As Label, Optional scelta As Boolean = False) As String
        Dim file As String = Nuovo()
        Clic(comando)
        If scelta Then P.RispondiMessaggio("YES")
        Assert.Equal(Testo(232), P.RispondiMessaggio("YES"))
        P.RispondiFile(file)
        Assert.Equal(Testo(233), P.RispondiMessaggio("OK", 120))
        AttendiFine()
        Return file
    End Function

    ''' <summary>Clicks an IMPORT command, confirms, opens the file; returns the outcome text.</summary>
    Private Function Importa(comando As Label, file As String) As String
        Clic(comando)
        Assert.Equal(Testo(234), P.RispondiMessaggio("YES"))
        P.RispondiFile(file)
        Dim esito As String = P.RispondiMessaggio("OK", 120)
        AttendiFine()
        Return esito
    End Function

    ''' <summary>Clicks a command that asks for confirmation (text domanda), answers YES and waits for its job.</summary>
    Private Sub Conferma(comando As Label, domanda As Integer)
        Clic(comando)
        Assert.Equal(Testo(domanda), P.RispondiMessaggio("YES"))
        AttendiFine()
    End Sub

    ''' <summary>Clicks a command whose handler opens dialogs; Fatto turns True once the handler has returned.</summary>
    Private Sub Clic(comando As Label)
        Fatto = False
        P.Avvia(Sub()
                    Try
                        Programma.Clicca(comando)
                    Finally
                        Fatto = True
                    End Try
                End Sub)
    End Sub

    ''' <summary>Waits until the handler started by Clic has returned (its job runs DoEvents, so the
    ''' test's calls must not run inside it).</summary>
    Private Sub AttendiFine()
        P.Attendi(Function() Fatto, 600, "the command to end")
    End Sub

    ''' <summary>Index of the protocol row marked ACTIVE (Tag 48) on the PROTOCOL tab.</summary>
    Private Function ProtocolloAttivo() As Integer
        Return P.Leggi(Function() Array.FindIndex(Righe(), Function(r) CInt(r.Tag) = 48))
    End Function

    ''' <summary>Chooses on the PROTOCOL tab a protocol other than attivo.</summary>
    Private Sub CambiaProtocollo(attivo As Integer)
        Apri(F.pictMENU_01, F.lblSUBMENU_01_MENU_02)
        P.Esegui(Sub() Programma.Clicca(Righe()(If(attivo = 0, 1, 0))))
        Assert.NotEqual(attivo, ProtocolloAttivo())
    End Sub

    Private Function Righe() As Label()
        Return {F.lblSUBMENU_01_02_PROT_01_CMD, F.lblSUBMENU_01_02_PROT_02_CMD, F.lblSUBMENU_01_02_PROT_03_CMD, F.lblSUBMENU_01_02_PROT_04_CMD, F.lblSUBMENU_01_02_PROT_05_CMD, F.lblSUBMENU_01_02_PROT_06_CMD, F.lblSUBMENU_01_02_PROT_07_CMD, F.lblSUBMENU_01_02_PROT_08_CMD, F.lblSUBMENU_01_02_PROT_09_CMD, F.lblSUBMENU_01_02_PROT_10_CMD, F.lblSUBMENU_01_02_PROT_11_CMD, F.lblSUBMENU_01_02_PROT_12_CMD, F.lblSUBMENU_01_02_PROT_13_CMD, F.lblSUBMENU_01_02_PROT_14_CMD, F.lblSUBMENU_01_02_PROT_15_CMD}
    End Function

    ''' <summary>The 32 configuration bytes read from the panel.</summary>
    Private Function Configurazione() As Byte()
        Return P.Leggi(Function()
                           Assert.True(F.RCQ500W00_ParamCONFIG_READ(False))
                           Return CyraTix.ATM_MEMORIA_Buffer.Take(32).ToArray()
                       End Function)
    End Function

    ''' <summary>User 0 (record 0 as given, records 1-7 empty) and its four outputs, written to the panel.</summary>
    Private Sub ScriviUtente0(record0 As Byte(), uscite As Byte())
        P.Esegui(Sub()
                     For r As Integer = 0 To 7
                         CyraTix.RCQ500W00_Utenti_UTENTE(0)(r) = New Byte(31) {}
                     Next
                     Array.Copy(record0, CyraTix.RCQ500W00_Utenti_UTENTE(0)(0), record0.Length)
                     CyraTix.RCQ500W00_Utenti_QUANOTIX(0) = uscite
                     Assert.True(F.RCQ500W00_Utente_UTENTE_WRITE(0) And F.RCQ500W00_Utente_QUANOTIX_WRITE(0, 8))
                 End Sub)
    End Sub

    Private Function Utente0() As Byte()
        Return P.Leggi(Function() CyraTix.RCQ500W00_Utenti_UTENTE(0).SelectMany(Function(r) r).Concat(CyraTix.RCQ500W00_Utenti_QUANOTIX(0)).ToArray())
    End Function

    ''' <summary>The program's in-memory tables, one after the other.</summary>
    Private Function Dati(ParamArray tabelle As Byte()()()) As Byte()
        Return P.Leggi(Function() tabelle.SelectMany(Function(t) t.SelectMany(Function(r) r)).ToArray())
    End Function

    Private Function Testo(indice As Integer) As String
        Return P.Leggi(Function() F.INTERFACE_CaricaStringa(indice))
    End Function

    Private Function Nuovo() As String
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), Guid.NewGuid().ToString("N") & ".crd")
    End Function

End Class
