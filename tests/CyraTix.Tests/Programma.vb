''' <summary>
''' Every test that drives the program belongs to this collection, so they share one running program and
''' run one after another.
''' </summary>
<CollectionDefinition("Programma")>
Public Class ProgrammaCollection
    Implements ICollectionFixture(Of Programma)
End Class

''' <summary>
''' Starts the program the way it starts itself (My.MyApplication: splash, vbPrincipale, fade in) on its
''' own STA thread and waits until the main window is up. Tests read and act on the form through Leggi,
''' Esegui and Avvia, which run on the program's UI thread, and answer the dialogs it shows with
''' RispondiMessaggio and RispondiFile.
''' </summary>
Public Class Programma
    Implements IDisposable

    Private Const CAMPI As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic

    Public Principale As CyraTix.vbPrincipale
    ''' <summary>True for each main menu entry (pictMENU_01..06) that could be clicked (Cursor Hand) when
    ''' the fade in had just ended, before the program looked for a panel; Nothing if the main menu was
    ''' not showing then.</summary>
    Public MenuAvvio As Boolean()
    Private Filo As Thread
    Private Errore As Exception

    Public Sub New()
        Parti()
    End Sub

    ''' <summary>Starts the program (again, once a test has closed it) and waits for its main window.</summary>
    Public Sub Parti()
        Principale = Nothing
        Errore = Nothing
        Filo = New Thread(Sub()
                              Try
                                  Call New CyraTix.My.MyApplication().Run(New String() {})
                              Catch ex As Exception
                                  Errore = ex
                              End Try
                          End Sub)
        Filo.SetApartmentState(ApartmentState.STA)
        Filo.IsBackground = True
        Filo.Start()
        ' The main form is created after the splash has closed.
        Dim limite As Date = Date.Now.AddSeconds(60)
        Do While Principale Is Nothing
            If Errore IsNot Nothing Then Throw New Exception("The program stopped while starting", Errore)
            If Date.Now > limite Then Throw New TimeoutException("The main window did not appear")
            Thread.Sleep(100)
            Try
                Principale = Application.OpenForms.OfType(Of CyraTix.vbPrincipale)().FirstOrDefault(Function(f) f.IsHandleCreated)
            Catch ex As InvalidOperationException
                ' The list of open forms changed while it was read: try again.
            End Try
        Loop
        Attendi(Function()
                    If Not (Principale.Visible AndAlso Principale.My_Opacity = 0.99D) Then Return False
                    If Principale.panelMENU.Visible Then MenuAvvio = {Principale.pictMENU_01, Principale.pictMENU_02, Principale.pictMENU_03, Principale.pictMENU_04, Principale.pictMENU_05, Principale.pictMENU_06}.Select(Function(p) p.Cursor = Cursors.Hand).ToArray()
                    Return True
                End Function, 30, "the fade in of the main window")
    End Sub

    ''' <summary>Runs codice on the program's UI thread and returns its result. Throws if the program
    ''' stops, or if its UI thread does not get to codice within two minutes.</summary>
    Public Function Leggi(Of T)(codice As Func(Of T)) As T
        Dim chiamata As IAsyncResult = Principale.BeginInvoke(codice)
        Dim limite As Date = Date.Now.AddMinutes(2)
        Do Until chiamata.AsyncWaitHandle.WaitOne(100)
            If Not Filo.IsAlive Then Throw New Exception("The program has stopped", Errore)
            If Date.Now > limite Then Throw New TimeoutException("The program's UI thread is busy")
        Loop
        Return DirectCast(Principale.EndInvoke(chiamata), T)
    End Function

    ''' <summary>Runs codice on the program's UI thread and waits until it has finished.</summary>
    Public Sub Esegui(codice As Action)
        Leggi(Function()
                  codice()
                  Return True
              End Function)
    End Sub

    ''' <summary>Starts codice on the program's UI thread and returns at once. Use it for anything that opens
    ''' a modal dialog, then answer the dialog with RispondiMessaggio or RispondiFile.</summary>
    Public Sub Avvia(codice As Action)
        Principale.BeginInvoke(codice)
    End Sub

    ''' <summary>Checks condizione on the UI thread every 100 ms until it holds; throws after secondi.</summary>
    Public Sub Attendi(condizione As Func(Of Boolean), Optional secondi As Integer = 30, Optional cosa As String = "the condition")
        Dim limite As Date = Date.Now.AddSeconds(secondi)
        Do Until Leggi(condizione)
            If Date.Now > limite Then Throw New TimeoutException("Timed out after " & secondi & " s waiting for " & cosa)
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>Waits until the panel is connected: status "Device READY" (string 1) and the cycle in PAIR (3).</summary>
    Public Sub AttendiPannello(Optional secondi As Integer = 60)
        Try
            Attendi(Function() Principale.lblINFO_Status.Text = Principale.INTERFACE_CaricaStringa(1) AndAlso CyraTix.CICLO_Task_CODE = 3, secondi, "the panel to connect")
        Catch ex As TimeoutException
            Throw New TimeoutException(ex.Message & Leggi(Function() " (status """ & Principale.lblINFO_Status.Text & """, port """ & Principale.lblINFO_Port.Text & """, task " & CyraTix.CICLO_Task_CODE & ")"))
        End Try
    End Sub

    ''' <summary>The main form's control of that name.</summary>
    Public Function Controllo(nome As String) As Control
        Return DirectCast(GetType(CyraTix.vbPrincipale).GetProperty(nome, CAMPI).GetValue(Principale), Control)
    End Function

    ''' <summary>Clicks a control as the user does: its Click handlers run.</summary>
    Public Shared Sub Clicca(controllo As Control)
        GetType(Control).GetMethod("OnClick", CAMPI).Invoke(controllo, {EventArgs.Empty})
    End Sub

    ''' <summary>Waits for the vbMessage the program shows, once its fade in is over, clicks its command
    ''' "YES", "OK" or "NO" and returns the message text.</summary>
    Public Function RispondiMessaggio(comando As String, Optional secondi As Integer = 30) As String
        Dim testo As String = Nothing
        Attendi(Function()
                    Dim msg = Application.OpenForms.OfType(Of CyraTix.vbMessage)().FirstOrDefault(Function(m) m.Visible AndAlso m.Form_Opening AndAlso m.My_Opacity = 0.99D)
                    If msg Is Nothing Then Return False
                    testo = msg.lblMESSAGE_TEXT.Text
                    Select Case comando
                        Case "YES" : Clicca(msg.lblMESSAGE_CMD_YES)
                        Case "OK" : Clicca(msg.lblMESSAGE_CMD_OK)
                        Case "NO" : Clicca(msg.lblMESSAGE_CMD_NO)
                        Case Else : Throw New ArgumentException("comando: YES, OK or NO")
                    End Select
                    Return True
                End Function, secondi, "a message")
        Return testo
    End Function

    ''' <summary>Answers the message as RispondiMessaggio does, then waits until it has faded out (the
    ''' next message may already show): one shown while the last still fades out would close with it.</summary>
    Public Function Rispondi(comando As String, Optional secondi As Integer = 30) As String
        Rispondi = RispondiMessaggio(comando, secondi)
        Attendi(Function() Application.OpenForms.OfType(Of CyraTix.vbMessage)().All(Function(m) Not m.Visible OrElse Not m.Form_Closing), 30, "the message to close")
    End Function

    ''' <summary>Clicks a command that asks questions, answers them in turn and returns their texts.</summary>
    Public Function Chiedi(comando As Control, ParamArray risposte As String()) As String()
        Avvia(Sub() Clicca(comando))
        Return risposte.Select(Function(r) Rispondi(r, 300)).ToArray()
    End Function

    ''' <summary>Raises an event through the control's own On... method, as Windows Forms does.</summary>
    Public Shared Sub Evento(controllo As Control, metodo As String, e As EventArgs)
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(controllo, {e})
    End Sub

    ''' <summary>Key typed in a box: True when the program's KeyPress handlers refuse it.</summary>
    Public Shared Function Tasto(casella As TextBox, c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        Evento(casella, "OnKeyPress", e)
        Return e.Handled
    End Function

    ''' <summary>Waits for the Open or Save file dialog (under Mono a managed form), types percorso as the
    ''' file name and presses Open/Save, or Cancel when percorso is Nothing. Returns the dialog's title.</summary>
    Public Function RispondiFile(percorso As String, Optional secondi As Integer = 30) As String
        Dim titolo As String = Nothing
        Attendi(Function()
                    Dim finestra = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso TypeOf Campo(f, "owner") Is FileDialog)
                    If finestra Is Nothing Then Return False
                    titolo = finestra.Text
                    Dim dialogo = Campo(finestra, "owner")
                    If percorso Is Nothing Then
                        DirectCast(Campo(dialogo, "cancelButton"), Button).PerformClick()
                    Else
                        DirectCast(Campo(dialogo, "fileNameComboBox"), ComboBox).Text = percorso
                        DirectCast(Campo(dialogo, "openSaveButton"), Button).PerformClick()
                    End If
                    Return True
                End Function, secondi, "a file dialog")
        Return titolo
    End Function

    ''' <summary>Value of a field declared by the object's type or one of its base types; Nothing if none.</summary>
    Private Shared Function Campo(oggetto As Object, nome As String) As Object
        Dim tipo As Type = oggetto.GetType()
        Do While tipo IsNot Nothing
            Dim f = tipo.GetField(nome, CAMPI Or Reflection.BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(oggetto)
            tipo = tipo.BaseType
        Loop
        Return Nothing
    End Function

    ''' <summary>Closes the main window as the user does, with codice run on the UI thread straight after
    ''' the close; returns codice's result once the program has ended (fade out, then Application.Exit),
    ''' or throws if it is still running after 30 s.</summary>
    Public Function Chiudi(Of T)(codice As Func(Of T)) As T
        Chiudi = Leggi(Function()
                           Principale.Close()
                           Return codice()
                       End Function)
        If Not Filo.Join(30000) Then Throw New TimeoutException("The program did not end")
    End Function

    ''' <summary>Closes the dialogs still open, then the main window as the user does (fade out, then the
    ''' program exits).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Principale Is Nothing OrElse Not Filo.IsAlive Then Return
        Try
            ' Those a test left open are closed, newest first: while the program's thread is in a
            ' modal loop the main window does not close, and at exit Mono's abort of that thread ends in
            ' the program's crash message, which keeps the process from ending.
            Attendi(Function()
                        Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot Principale)?.Close()
                        Return Application.OpenForms.Count = 1
                    End Function, 30, "the dialogs to close")
        Catch ex As Exception
            ' Closed all the same.
        End Try
        Avvia(Sub() Principale.Close())
        Filo.Join(10000)
    End Sub

End Class
