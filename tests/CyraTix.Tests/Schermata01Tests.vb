''' <summary>
''' Screen 1, system setup: overview, protocol, functions, daylight saving and the STATUS tab commands
''' (defaults, parameters to a file, firmware, restarts, clock, factory conditions).
''' </summary>
<Collection("Programma")>
Public Class Schermata01Tests

    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

    ''' <summary>From wherever the program is, into screen 1 on the given tab (1 OVERVIEW .. 4 STATUS).</summary>
    Private Sub Apri(scheda As Integer)
        MenuPrincipale(P)
        P.Esegui(Sub()
                     Programma.Clicca(F.pictMENU_01)
                     Programma.Clicca({F.lblSUBMENU_01_MENU_01, F.lblSUBMENU_01_MENU_02, F.lblSUBMENU_01_MENU_03, F.lblSUBMENU_01_MENU_04}(scheda - 1))
                 End Sub)
    End Sub

    Private Function Testo(indice As Integer) As String
        Return P.Leggi(Function() F.INTERFACE_CaricaStringa(indice))
    End Function

    ''' <summary>The panel's 32 configuration bytes, read through the program.</summary>
    Private Function Configurazione() As Byte()
        Return P.Leggi(Function() If(F.RCQ500W00_ParamCONFIG_READ(False), CyraTix.ATM_MEMORIA_Buffer.ToArray(), Nothing))
    End Function

    Private Function Etichetta(voce As Label) As Integer
        Return P.Leggi(Function() CInt(voce.Tag))
    End Function

    ''' <summary>Clicks a STATUS command (answering YES to its confirmation) and checks its flash: orange
    ''' once the panel has acknowledged, then back to dark gray.</summary>
    Private Sub Lampeggia(voce As Label, Optional conferma As Integer = 0)
        Dim Colori As New List(Of Integer)
        Dim Registra As EventHandler = Sub(s, e) Colori.Add(voce.ForeColor.ToArgb())
        P.Esegui(Sub() AddHandler voce.ForeColorChanged, Registra)
        P.Avvia(Sub() Programma.Clicca(voce))
        If conferma <> 0 Then Assert.Equal(Testo(conferma), P.RispondiMessaggio("YES"))
        Dim Arancio As Integer = Drawing.Color.FromArgb(238, 118, 22).ToArgb()
        P.Attendi(Function() Colori.SkipWhile(Function(c) c <> Arancio).Count() >= 2, 20, "the flash")
        P.Esegui(Sub() RemoveHandler voce.ForeColorChanged, Registra)
        ' Hover colours come before and after when the X pointer happens to rest where the label is shown.
        Assert.Equal({Arancio, Drawing.Color.DarkGray.ToArgb()}, Colori.SkipWhile(Function(c) c <> Arancio).Take(2))
    End Sub

    <Fact>
    Public Sub Panoramica_DatiDelPannello_AggiornatiDalCiclo()
        Apri(1)
        ' The stand-in's serial number is 1.
        Assert.Equal("1", P.Leggi(Function() F.lblSUBMENU_01_01_SECT_01_INF.Text))
        Dim Codici As String = P.Leggi(Function() F.lblSUBMENU_01_01_SECT_02_INF.Text)
        Assert.Matches("^\d+ / 1000$", Codici)
        P.Esegui(Sub() F.lblSUBMENU_01_01_SECT_02_INF.Text = "")
        P.Attendi(Function() F.lblSUBMENU_01_01_SECT_02_INF.Text = Codici, 5, "the PAIR tick to refresh the overview")
    End Sub

    <Fact>
    Public Sub Protocollo_OgniRiga_SalvaIlSuoCodice()
        Apri(2)
        Dim Righe = {F.lblSUBMENU_01_02_PROT_01_CMD, F.lblSUBMENU_01_02_PROT_02_CMD, F.lblSUBMENU_01_02_PROT_03_CMD, F.lblSUBMENU_01_02_PROT_04_CMD, F.lblSUBMENU_01_02_PROT_05_CMD,
                     F.lblSUBMENU_01_02_PROT_06_CMD, F.lblSUBMENU_01_02_PROT_07_CMD, F.lblSUBMENU_01_02_PROT_08_CMD, F.lblSUBMENU_01_02_PROT_09_CMD, F.lblSUBMENU_01_02_PROT_10_CMD,
                     F.lblSUBMENU_01_02_PROT_11_CMD, F.lblSUBMENU_01_02_PROT_12_CMD, F.lblSUBMENU_01_02_PROT_13_CMD, F.lblSUBMENU_01_02_PROT_14_CMD, F.lblSUBMENU_01_02_PROT_15_CMD}
        Dim Codici = {1, 5, 13, 2, 10, 6, 14, 4, 12, 3, 11, 8, 15, 9, 7}
        ' Row 1 (the default) last, so the panel is left as it was found.
        For Each r In Enumerable.Range(1, 14).Concat({0})
            P.Esegui(Sub() Programma.Clicca(Righe(r)))
            Assert.Equal(Codici(r), CInt(Configurazione()(2)))
            ' Only the chosen row shows ACTIVE (string 48).
            Assert.Equal(Enumerable.Range(0, 15).Select(Function(i) If(i = r, 48, 49)), Righe.Select(Function(l) Etichetta(l)))
        Next
    End Sub

    <Fact>
    Public Sub Funzioni_OgniComando_InverteIlSuoBit()
        Apri(3)
        For Each Funzione In {(F.lblSUBMENU_01_03_SECT_01_CMD, 3, 1), (F.lblSUBMENU_01_03_SECT_02_CMD, 3, 2), (F.lblSUBMENU_01_03_SECT_03_CMD, 3, 4), (F.lblSUBMENU_01_03_SECT_04_CMD, 3, 8), (F.lblSUBMENU_01_03_SECT_06_CMD, 12, &H10)}
            Dim Prima As Integer = Configurazione()(Funzione.Item2) And Funzione.Item3, Scritta As Integer = Etichetta(Funzione.Item1)
            P.Esegui(Sub() Programma.Clicca(Funzione.Item1))
            Assert.Equal(Prima Xor Funzione.Item3, Configurazione()(Funzione.Item2) And Funzione.Item3)
            ' ACTIVE (46) and INACTIVE (47) swap.
            Assert.Equal(93 - Scritta, Etichetta(Funzione.Item1))
            P.Esegui(Sub() Programma.Clicca(Funzione.Item1))
            Assert.Equal(Prima, Configurazione()(Funzione.Item2) And Funzione.Item3)
        Next
    End Sub

    <Fact>
    Public Sub OraLegale_Commuta()
        Apri(3)
        Dim Prima As Integer = Configurazione()(12) And 1
        For Each Attesa In {Prima Xor 1, Prima}
            P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_01_03_SECT_05_CMD))
            Assert.Equal(Attesa, Configurazione()(12) And 1)
            ' DST on shows ACTIVE (46).
            Assert.Equal(If(Attesa = 1, 46, 47), Etichetta(F.lblSUBMENU_01_03_SECT_05_CMD))
        Next
    End Sub

    <Fact>
    Public Sub ParametriDefault_RiportanoIlProtocollo()
        Apri(2)
        P.Esegui(Sub()
                     Programma.Clicca(F.lblSUBMENU_01_02_PROT_02_CMD)
                     Programma.Clicca(F.lblSUBMENU_01_MENU_04)
                 End Sub)
        Assert.Equal(5, CInt(Configurazione()(2)))
        Lampeggia(F.lblSUBMENU_01_04_SECT_01_01)
        Assert.Equal(1, CInt(Configurazione()(2)))
    End Sub

    <Fact>
    Public Sub SalvaParametri_FileConProtocolloEFunzioni()
        Apri(4)
        Dim File As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "parametri.crd")
        P.Avvia(Sub() Programma.Clicca(F.lblSUBMENU_01_04_SECT_01_02))
        Assert.Equal(Testo(232), P.RispondiMessaggio("YES"))
        Assert.Equal(Testo(229), P.RispondiFile(File))
        Assert.Equal(Testo(233), P.RispondiMessaggio("OK", 60))
        ' Control and header blocks, then one data block: the low nibbles of configuration bytes 2-4.
        Dim Dati() As Byte = IO.File.ReadAllBytes(File), Config() As Byte = Configurazione()
        Assert.Equal(16 + 1024, Dati.Length)
        Assert.Equal({Config(2) And 15, Config(3) And 15, Config(4) And 15}, Dati.Skip(16).Take(3).Select(Function(b) CInt(b)))
        P.Attendi(Function() Application.OpenForms.Count = 1, 10, "the message to close")
    End Sub

    <Fact>
    Public Sub FirmwareFabbrica_ConConferma()
        Apri(4)
        Lampeggia(F.lblSUBMENU_01_04_SECT_02_01, 37)
    End Sub

    <Fact>
    Public Sub AggiornaFirmware_DaFile()
        Apri(4)
        ' A 64 KiB image whose bytes 4-7 hold the sum of the bytes from 8192 on, as the program checks.
        Dim Immagine(65535) As Byte
        For i As Integer = 8192 To 65535 : Immagine(i) = CByte(i Mod 251) : Next
        BitConverter.GetBytes(CUInt(Immagine.Sum(Function(b) CLng(b)))).CopyTo(Immagine, 4)
        Dim File As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "firmware.crd")
        IO.File.WriteAllBytes(File, Immagine)
        P.Avvia(Sub() Programma.Clicca(F.lblSUBMENU_01_04_SECT_02_02))
        Assert.Equal(Testo(9), P.RispondiFile(File))
        Assert.Equal(Testo(8), P.RispondiMessaggio("YES"))
        Assert.Equal(Testo(12), P.RispondiMessaggio("OK", 600))
        ' After the update the program connects again.
        MenuPrincipale(P)
    End Sub

    <Fact>
    Public Sub RiavviaInterfaccia()
        Apri(4)
        Lampeggia(F.lblSUBMENU_01_04_SECT_03_01)
    End Sub

    <Fact>
    Public Sub RiavviaBluetooth()
        Apri(4)
        Lampeggia(F.lblSUBMENU_01_04_SECT_03_02)
    End Sub

    <Fact>
    Public Sub Orologio_ImpostatoDalPC()
        Apri(4)
        Lampeggia(F.lblSUBMENU_01_04_SECT_03_03)
        ' The stand-in sets its clock from the AFS frame: the status line shows the PC's time.
        P.Attendi(Function() F.lblINFO_Time.Text = Date.Now.ToString("HH:mm - dd/MM/yyyy"), 10, "the panel's time")
    End Sub

    <Fact>
    Public Sub CondizioniFabbrica_RiconnetteERilegge()
        Apri(2)
        P.Esegui(Sub()
                     Programma.Clicca(F.lblSUBMENU_01_02_PROT_02_CMD)
                     Programma.Clicca(F.lblSUBMENU_01_MENU_04)
                     ' FIND clears the port on the status line, then shows it again once the port is open.
                     F.lblINFO_Port.Text = "?"
                 End Sub)
        P.Avvia(Sub() Programma.Clicca(F.lblSUBMENU_01_04_SECT_03_04))
        Assert.Equal(Testo(146), P.RispondiMessaggio("YES"))
        P.Attendi(Function() F.lblINFO_Port.Text <> "?", 60, "the program to open the port again")
        MenuPrincipale(P)
        Assert.Equal(1, CInt(Configurazione()(2)))
        ' The factory reset also erased the stand-in's events: back to the stand-in tests/run starts.
        RiavviaPannello(P, "")
        MenuPrincipale(P)
    End Sub

End Class
