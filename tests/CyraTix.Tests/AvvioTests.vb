''' <summary>
''' The program's own start: splash, main window with its fade in, main menu; then the panel stand-in
''' answers and the connection comes up.
''' </summary>
<Collection("Programma")>
Public Class AvvioTests

    Private ReadOnly P As Programma

    Public Sub New(programma As Programma)
        P = programma
    End Sub

    <Fact>
    Public Sub Avvio_MostraMenuPrincipale_SoloInfoAttivo()
        Assert.True(P.Leggi(Function() P.Principale.Visible))
        ' The main menu was shown, and until a panel answers only INFO (pictMENU_06) can be clicked;
        ' the others show Cursors.No.
        Assert.Equal({False, False, False, False, False, True}, P.MenuAvvio)
    End Sub

    <Fact>
    Public Sub Avvio_PannelloRisponde_MenuSbloccato()
        P.AttendiPannello()
        ' With no PIN set, the first PAIR tick reads the whole board and unlocks menus 01-05.
        P.Attendi(Function() {P.Principale.pictMENU_01, P.Principale.pictMENU_02, P.Principale.pictMENU_03, P.Principale.pictMENU_04, P.Principale.pictMENU_05, P.Principale.pictMENU_06}.All(Function(m) m.Cursor = Cursors.Hand), 120, "the menu to unlock")
        Assert.Equal(3, P.Leggi(Function() CyraTix.CICLO_Task_CODE))
    End Sub

    <Fact>
    Public Sub Bandiere_RiscrivonoLeDidascalie()
        Dim F = P.Principale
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

End Class
