''' <summary>
''' Screen 4, real-time monitor: memory counters, event list (load, filter, export), last event and
''' the FUNCTIONALITY tab, against the panel stand-in started with --events 300.
''' </summary>
<Collection("Programma")>
Public Class Schermata04Tests

    ''' <summary>
    ''' Fixture shared by every test in the "Programma" collection, so each test starts from
    ''' whatever screen and panel state the previous one left.
    ''' </summary>
    Private ReadOnly P As Programma
    Private ReadOnly F As CyraTix.vbPrincipale

    Public Sub New(programma As Programma)
        P = programma
        F = programma.Principale
    End Sub

    ''' <summary>From wherever the program is, back to the main menu and into screen 4 on the given tab.</summary>
    Private Sub Apri(Optional scheda As Integer = 1)
        ' Going back to the main menu first lets Apri work from any screen; without scheda = 2,
        ' the screen stays on whatever tab clicking pictMENU_04 shows.
        MenuPrincipale(P)
        P.Esegui(Sub()
                     Programma.Clicca(F.pictMENU_04)
                     If scheda = 2 Then Programma.Clicca(F.lblSUBMENU_04_MENU_02)
                 End Sub)
    End Sub

    ''' <summary>Texts of the row's seven columns.</summary>
    Private Function Riga(lista As ListView, indice As Integer) As String()
        ' Reads every subitem's text in one P.Leggi call; indice must be below the list's
        ' VirtualListSize.
        Return P.Leggi(Function() lista.Items(indice).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray())
    End Function

    Private Function Quando(riga As String()) As Date
        ' Joins column 1 (date) and column 2 (time) and parses them with a fixed format and the
        ' invariant culture, so any other layout throws instead of being misread.
        Return Date.ParseExact(riga(1) & " " & riga(2), "dd/MM/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub Contatori_MostranoEventiMemorizzati()
        Apri()
        ' 300 events: above 255, so all four count bytes matter; 300 of 86016 rounds to 0, shown as 1 %.
        Assert.Equal({"300", "1 %", "300"}, P.Leggi(Function() {F.lblSUBMENU_04_01_SECT_01_01_VAL.Text, F.lblSUBMENU_04_01_SECT_01_02_VAL.Text, F.lblSUBMENU_04_01_SECT_01_03_VAL.Text}))
    End Sub

    <Fact>
    Public Sub Carica_ListaEventiDalPannello()
        Apri()
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_COMANDI_01))
        ' After LOAD, the virtual list's size equals the stored event count.
        Assert.Equal(300, P.Leggi(Function() F.listSUBMENU_04_01_SECT_03.VirtualListSize))
        ' The stand-in logs S500 accesses of codes 100001-100003 in turn, one every 17 minutes up to its start.
        Dim Prima = Riga(F.listSUBMENU_04_01_SECT_03, 0), Ultima = Riga(F.listSUBMENU_04_01_SECT_03, 299)
        ' Checks columns 0 and 3 to 6 of the oldest row: index "1", "-" in column 3, the first
        ' code, type S500 and the text of string 128.
        Assert.Equal({"1", "-", "100001", "S500", P.Leggi(Function() F.INTERFACE_CaricaStringa(128))}, {Prima(0), Prima(3), Prima(4), Prima(5), Prima(6)})
        Assert.Equal({"300", "100003"}, {Ultima(0), Ultima(4)})
        ' 299 gaps of 17 minutes lie between row 0 and row 299, so 17 × 299 = 5083 minutes; CInt
        ' rounds TotalMinutes to a whole number.
        Assert.Equal(17 * 299, CInt((Quando(Ultima) - Quando(Prima)).TotalMinutes))
        Assert.InRange(Quando(Ultima), Date.Now.AddHours(-2), Date.Now)
    End Sub

    <Fact>
    Public Sub Filtro_GiornoECodice_PoiAzzera()
        Apri()
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_COMANDI_01))
        ' All 300 rows are read before filtering, because the filter replaces the list's contents.
        Dim Righe = Enumerable.Range(0, 300).Select(Function(i) Riga(F.listSUBMENU_04_01_SECT_03, i)).ToList()
        ' Row 150 sits mid-list, so its day has some events while other days do not.
        Dim Giorno As Date = Quando(Righe(150)).Date
        ' The expected indices are rows on that day with code 100002, worked out from the
        ' unfiltered rows.
        Dim Attese = Righe.Where(Function(r) Quando(r).Date = Giorno AndAlso r(4) = "100002").Select(Function(r) r(0)).ToArray()
        P.Esegui(Sub()
                     F.filterSUBMENU_04_01_SECT_02_01.Checked = True
                     F.filterSUBMENU_04_01_SECT_02_01.Value = Giorno
                     F.filterSUBMENU_04_01_SECT_02_03.Text = "100002"
                     F.filterSUBMENU_04_01_SECT_02_04.SelectedIndex = 0 ' S500
                     Programma.Clicca(F.lblSUBMENU_04_01_SECT_02_CMD_01)
                 End Sub)
        Dim Filtrate = Enumerable.Range(0, P.Leggi(Function() F.listSUBMENU_04_01_SECT_03.VirtualListSize)).Select(Function(i) Riga(F.listSUBMENU_04_01_SECT_03, i)).ToList()
        ' Without this check, an empty expectation would let an empty filtered list pass.
        Assert.NotEmpty(Attese)
        Assert.Equal(Attese.Length, Filtrate.Count)
        Assert.All(Filtrate, Sub(r) Assert.Equal({Giorno.ToString("dd/MM/yyyy"), "100002"}, {r(1), r(4)}))
        ' Channel A: the stand-in's events name no channel.
        P.Esegui(Sub()
                     ' The channel filter is added on top of day and code, so no row can match.
                     F.filterSUBMENU_04_01_SECT_02_02.SelectedIndex = 0
                     Programma.Clicca(F.lblSUBMENU_04_01_SECT_02_CMD_01)
                 End Sub)
        Assert.Equal(0, P.Leggi(Function() F.listSUBMENU_04_01_SECT_03.VirtualListSize))
        ' CMD_02 clears the filters: all 300 rows come back and the date filter is unchecked.
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_01_SECT_02_CMD_02))
        Assert.Equal(300, P.Leggi(Function() F.listSUBMENU_04_01_SECT_03.VirtualListSize))
        Assert.False(P.Leggi(Function() F.filterSUBMENU_04_01_SECT_02_01.Checked))
    End Sub

    <Fact>
    Public Sub UltimoEvento_MostraIlPiuRecente()
        Apri()
        ' The last-event list always holds exactly one row.
        Assert.Equal(1, P.Leggi(Function() F.listSUBMENU_04_01_SECT_04.VirtualListSize))
        Dim Ultimo = Riga(F.listSUBMENU_04_01_SECT_04, 0)
        ' Codes cycle 100001–100003, so row 300 (300 mod 3 = 0) carries 100003.
        Assert.Equal({"300", "100003", "S500"}, {Ultimo(0), Ultimo(4), Ultimo(5)})
    End Sub

    <Fact>
    Public Sub UltimoEvento_SegueUnEventoNuovo()
        Try
            ' The stand-in logs one more event every 5 s; the PAIR tick shows each as the last one.
            RiavviaPannello(P, "--live 5")
            Apri()
            ' The count is read before waiting; Attendi polls for up to 30 s until a last event
            ' with a higher number appears.
            Dim Numero As Integer = CInt(P.Leggi(Function() F.lblSUBMENU_04_01_SECT_01_01_VAL.Text))
            P.Attendi(Function() F.listSUBMENU_04_01_SECT_04.VirtualListSize = 1 AndAlso CInt(F.listSUBMENU_04_01_SECT_04.Items(0).Text) > Numero, 30, "a new last event")
            Dim Ultimo = Riga(F.listSUBMENU_04_01_SECT_04, 0)
            ' The last event's number must equal the memory counter read after the wait.
            Assert.Equal({"S500", P.Leggi(Function() F.lblSUBMENU_04_01_SECT_01_01_VAL.Text)}, {Ultimo(5), Ultimo(0)})
        Finally
            RiavviaPannello(P, "")
        End Try
    End Sub

    <Fact>
    Public Sub Esporta_ListaEventiInCsv()
        ' A unique file name keeps runs from overwriting each other's exports.
        Dim Percorso As String = IO.Path.Combine(IO.Path.GetTempPath(), "eventi-" & Guid.NewGuid().ToString("N") & ".csv")
        Apri()
        P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_COMANDI_01))
        ' Avvia does not wait, because the click shows dialogs the next lines must answer: string
        ' 232 gets YES, then the file path, then string 233 gets OK within 60 s.
        P.Avvia(Sub() Programma.Clicca(F.lblSUBMENU_04_COMANDI_02))
        Assert.Equal(P.Leggi(Function() F.INTERFACE_CaricaStringa(232)), P.RispondiMessaggio("YES"))
        P.RispondiFile(Percorso)
        Assert.Equal(P.Leggi(Function() F.INTERFACE_CaricaStringa(233)), P.RispondiMessaggio("OK", 60))
        ' Lines are split on CR only, and empty entries are dropped, so the trailing terminator
        ' adds no extra line.
        Dim Righe = IO.File.ReadAllText(Percorso).Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)
        IO.File.Delete(Percorso)
        Assert.Equal(300, Righe.Length)
        Assert.Equal(6, Righe(0).Split(","c).Length)
        ' Keeps fields 0, 4 and 5 of the six: index, code and type of the newest event.
        Assert.Equal({"300", "100003", "S500"}, Righe(299).Split(","c).Where(Function(c, i) i = 0 Or i >= 4).ToArray())
    End Sub

    ''' <summary>Clicks a FUNCTIONALITY toggle twice: each click flips its text, drawn from the configuration read back from the panel.</summary>
    Private Sub Commuta(comando As Label)
        Apri(2)
        ' Strings 46 and 47 are the only two texts a toggle may show.
        Dim Attiva As String = P.Leggi(Function() F.INTERFACE_CaricaStringa(46)), Inattiva As String = P.Leggi(Function() F.INTERFACE_CaricaStringa(47))
        Dim Prima As String = P.Leggi(Function() comando.Text)
        Assert.Contains(Prima, {Attiva, Inattiva})
        P.Esegui(Sub() Programma.Clicca(comando))
        Assert.Equal(If(Prima = Attiva, Inattiva, Attiva), P.Leggi(Function() comando.Text))
        ' The second click restores the first text, leaving the panel's configuration as found.
        P.Esegui(Sub() Programma.Clicca(comando))
        Assert.Equal(Prima, P.Leggi(Function() comando.Text))
    End Sub

    <Fact>
    Public Sub Sovrapposizione_AttivaDisattiva()
        Commuta(F.lblSUBMENU_04_02_SECT_01_CMD)
    End Sub

    <Fact>
    Public Sub Monitoraggio_AttivaDisattiva()
        Commuta(F.lblSUBMENU_04_02_SECT_02_CMD)
    End Sub

    <Fact>
    Public Sub CancellaEventi_PoiAzzeraTotaleProgressivo()
        Apri(2)
        Try
            ' Deletes the stored events, then switches to tab 1 so the counters are read again.
            P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_02_SECT_03_01))
            P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_MENU_01))
            ' The memory is empty; the progressive total keeps counting the deleted events until it is reset.
            Assert.Equal({"0", "0 %", "300"}, P.Leggi(Function() {F.lblSUBMENU_04_01_SECT_01_01_VAL.Text, F.lblSUBMENU_04_01_SECT_01_02_VAL.Text, F.lblSUBMENU_04_01_SECT_01_03_VAL.Text}))
            ' With the memory empty, there is no last event to show.
            Assert.Equal(0, P.Leggi(Function() F.listSUBMENU_04_01_SECT_04.VirtualListSize))
            P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_MENU_02))
            ' SECT_03_02 resets the progressive total, which the deletion left at 300.
            P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_02_SECT_03_02))
            P.Esegui(Sub() Programma.Clicca(F.lblSUBMENU_04_MENU_01))
            Assert.Equal("0", P.Leggi(Function() F.lblSUBMENU_04_01_SECT_01_03_VAL.Text))
        Finally
            ' The other tests need the 300 events back: the stand-in as tests/run starts it, then a new connection.
            RiavviaPannello(P, "")
        End Try
        ' After the restart and new connection, the count is back to 300, which the other tests
        ' rely on.
        Apri()
        Assert.Equal("300", P.Leggi(Function() F.lblSUBMENU_04_01_SECT_01_01_VAL.Text))
    End Sub

End Class
