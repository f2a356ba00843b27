' Main window of the application: it fades in after a splash screen, drives the serial link to the
' device through a timer-based state machine, and fades out before exiting. CICLO_Task_CODE
' selects one of six tasks: WAIT, FIND, LINK, PAIR, DOWNLOAD and UPLOAD. timerCICLO_Tick runs the
' chosen task once per tick and reschedules itself from the rate that task sets. Each task runs a
' one-time init block when ctrlCICLO bit 0 is raised, and every code change in this class raises
' that bit along with it; the task then runs its GEST_Task_ routine, which may switch
' CICLO_Task_CODE. FIND opens commRCQ; LINK reads status and version and may ask the user about
' downloads, uploads or a reset; PAIR keeps polling and reads the program once. The ctrlSYSTEM
' bits, together with timerFADE and timerSERVICE, sequence start-up and shutdown.
Imports System.IO
Imports System.IO.Ports
Imports System.Globalization
Imports System.Runtime.InteropServices

Partial Public Class vbPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sixteen form-level flags. Besides the two described below, bit 2 is raised only while the
    ''' firmware file dialog is open. Bits 0 and 1 act as exclusive modes read by timerFADE_Tick and
    ''' timerSERVICE_Tick: the constructor sets bit 0 for the fade-in, and the closing handler swaps
    ''' to bit 1 for the fade-out.
    ''' </summary>
    Public ctrlSYSTEM As New BitArray(16)
    '0 = Background Visible
    '1 = Close Selection Required

    Public progressPRINCIPALE As New ProgressBar
    ''' <summary>
    ''' These edit boxes are built in code rather than by the designer, so their LostFocus and
    ''' KeyPress handlers are attached with AddHandler in the constructor.
    ''' </summary>
    Public listSUBMENU_02_01_SECT_01_TextEdit As New TextBox
    Public listSUBMENU_03_01_SECT_02_TextEdit As New TextBox

    Public Sub New()

        InitializeComponent()

        ' User painting, painting inside WM_PAINT and optimized double buffering together reduce
        ' flicker while the opacity changes during the fades; UpdateStyles applies the new flags.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.UpdateStyles()

        ' Hex of each single byte gives one version part, so the title ends in v1.5.0.
        Me.Text = "QUANOTIX Multi Protocol Interface - v" & Hex(CByte(1)).ToString & "." & Hex(CByte(5)).ToString & "." & Hex(CByte(0)).ToString
        Me.Icon = My.Resources.QUANOTIX_MPI_Icona

        Me.WindowState = FormWindowState.Normal
        ' The form starts fully transparent; timerFADE raises the opacity once the constructor has
        ' finished.
        Me.Opacity = 0
        Me.Focus()

        My_Year = Now.Year
        ' A clock year outside 2000 to 2099 is treated as invalid and replaced by a fixed year.
        If (My_Year < 2000) Or (My_Year > 2099) Then
            My_Year = 2019
        End If

        ' Publishes this instance through the shared frmPrincipale reference.
        frmPrincipale = Me

        Dim ActiveCulture As CultureInfo
        ActiveCulture = CultureInfo.CurrentCulture

        ' Matching is a substring test on the culture name, checked in this order, so the first
        ' code found wins. For example, fr-CA selects French, and a culture matching none of the
        ' codes falls back to English. Only the chosen flag picture gets its image.
        If (ActiveCulture.Name.Contains("it")) Then
            pictFLAG_ITA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ITA_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_ITA
        ElseIf (ActiveCulture.Name.Contains("en")) Then
            pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_ENG
        ElseIf (ActiveCulture.Name.Contains("fr")) Then
            pictFLAG_FRA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_FRA_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_FRA
        ElseIf (ActiveCulture.Name.Contains("de")) Then
            pictFLAG_DEU.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_DEU_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_DEU
        ElseIf (ActiveCulture.Name.Contains("es")) Then
            pictFLAG_SPA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_SPA_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_SPA
        ElseIf (ActiveCulture.Name.Contains("nl")) Then
            pictFLAG_OLA.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_OLA_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_OLA
        Else
            pictFLAG_ENG.BackgroundImage = My.Resources.QUANOTIX_MPI_Flag_ENG_100
            STRING_Lingua_CONFIG = LANG_CODE.LANG_CODE_ENG
        End If

        AddHandler listSUBMENU_02_01_SECT_01_TextEdit.LostFocus, AddressOf listSUBMENU_02_01_SECT_01_TextEdit_LostFocus
        AddHandler listSUBMENU_02_01_SECT_01_TextEdit.KeyPress, AddressOf listSUBMENU_02_01_SECT_01_TextEdit_KeyPress
        AddHandler listSUBMENU_03_01_SECT_02_TextEdit.LostFocus, AddressOf listSUBMENU_03_01_SECT_02_TextEdit_LostFocus
        AddHandler listSUBMENU_03_01_SECT_02_TextEdit.KeyPress, AddressOf listSUBMENU_03_01_SECT_02_TextEdit_KeyPress

        ' The splash dialog is modal, so font and interface setup and the rest of the construction
        ' wait until it closes.
        vbSplash.ShowDialog()

        INTERFACE_Inizializza_FONT()
        INTERFACE_Inizializza_GENERALE()

        ' The working folder sits under the user's Documents; the Firmware dialog folder and the
        ' EXPORT.tmp file both live beneath it.
        DirectoryLavoro = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\Quanotix\Multi Protocol Interface"

        ' Arms the fade-in: bit 0 on, bit 1 off, opacity starting from 0, first tick after 100 ms;
        ' later ticks run every 25 ms.
        ctrlSYSTEM.Set(0, True)
        ctrlSYSTEM.Set(1, False)
        My_Opacity = 0
        timerFADE.Interval = 100
        timerFADE.Enabled = True

    End Sub

    ''' <summary>
    ''' A user close is cancelled so the window can fade out first. The worker is asked to cancel,
    ''' the port is closed, and the fade switches to mode 1 starting from 0.95. The final
    ''' Application.Exit raises a close whose reason is not UserClosing, so that close passes
    ''' through.
    ''' </summary>
    Private Sub vbPrincipale_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If (e.CloseReason = CloseReason.UserClosing) Then

            If (commWORKER.IsBusy() = True) Then commWORKER.CancelAsync()
            CICLO_Comunicazione_STOP()

            ctrlSYSTEM.Set(0, False)
            ctrlSYSTEM.Set(1, True)
            My_Opacity = 0.95D
            timerFADE.Interval = 250
            timerFADE.Enabled = True

            e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' Shows the exception message, the given module name and the name of the method that threw. In
    ''' timerSERVICE_Tick the caller rethrows afterwards.
    ''' </summary>
    Public Shared Sub DisplayException(ByVal moduleName As String, ByVal e As Exception)

        Dim str As String = "Exception: " + e.Message + vbCrLf & _
            "Module: " + moduleName + vbCrLf & _
            "Method: " + e.TargetSite.Name
        Dim caption As String = "Unexpected Exception"

        MessageBox.Show(str, caption, _
            MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Fade-in adds 0.05 per tick from 0. When it reaches 0.95 it is lifted to 0.99, and only
    ''' reaching exactly 0.99 stops the fade and starts timerSERVICE with a 500 ms interval.
    ''' </summary>
    Private Sub timerFADE_Tick(sender As Object, e As EventArgs) Handles timerFADE.Tick

        If (ctrlSYSTEM.Get(0) = True) Then

            timerFADE.Interval = 25
            My_Opacity += 0.05D

            If (My_Opacity = 0.95) Then

                My_Opacity = 0.99D

            End If

            Me.Opacity = My_Opacity

            If (My_Opacity = 0.99D) Then

                timerFADE.Enabled = False
                timerSERVICE.Interval = 500
                timerSERVICE.Enabled = True

            End If

        End If

        ' Fade-out subtracts 0.05 per tick from 0.95. After 19 ticks it reaches 0, which stops the
        ' fade and starts timerSERVICE with a 50 ms interval, so the application exits shortly
        ' after the window becomes invisible.
        If (ctrlSYSTEM.Get(1) = True) Then

            timerFADE.Interval = 25
            My_Opacity -= 0.05D
            Me.Opacity = My_Opacity

            If (My_Opacity = 0) Then

                timerFADE.Enabled = False
                timerSERVICE.Interval = 50
                timerSERVICE.Enabled = True

            End If

        End If

    End Sub

    ''' <summary>
    ''' One-shot: the timer disables itself on entry. After the fade-in it starts the stopwatch, the
    ''' background worker with progress and cancellation enabled, and the communication cycle. After
    ''' the fade-out, with only bit 1 set, it exits the application.
    ''' </summary>
    Private Sub timerSERVICE_Tick(sender As Object, e As EventArgs) Handles timerSERVICE.Tick

        timerSERVICE.Enabled = False

        Try

            If (ctrlSYSTEM.Get(0) = True) Then

                ' Clearing bit 0 here means the later close-time tick, where the closing handler
                ' also leaves bit 0 off, takes the Exit branch instead of restarting the worker.
                ctrlSYSTEM.Set(0, False)
                Me.Focus()

                commSTOPWATCH.Start()

                commWORKER.WorkerReportsProgress = True
                commWORKER.WorkerSupportsCancellation = True
                commWORKER.RunWorkerAsync()

                CICLO_Comunicazione_START()

            ElseIf (ctrlSYSTEM.Get(1) = True) Then

                Application.[Exit]()

            End If

        Catch oEx As Exception

            DisplayException(Me.Name, oEx) : Throw

        End Try

    End Sub

    ''' <summary>
    ''' Core of the communication cycle: runs one step of the task selected by CICLO_Task_CODE and
    ''' then reschedules itself. The timer stays off during the step, so a slow step cannot overlap
    ''' with another tick.
    ''' </summary>
    Private Sub timerCICLO_Tick(sender As Object, e As EventArgs) Handles timerCICLO.Tick

        timerCICLO.Enabled = False

        'INIZIO CONTROLLO TEMPO ESECUZIONE TASK
        CICLO_Task_STOPWATCH.Reset()
        ' Times the task step so the wait until the next tick can be shortened by that amount.
        CICLO_Task_STOPWATCH.Start()
        'INIZIO CONTROLLO TEMPO ESECUZIONE TASK


        Select Case CICLO_Task_CODE

            ' Each task returns True on success, which sets its normal polling period and clears
            ' the error count. False retries after 1 ms and counts one more error. Tasks move to
            ' another state by changing CICLO_Task_CODE themselves.
            Case 0 ' WAIT

                If (CICLO_TASK_Wait() = True) Then
                    CICLO_Task_RATE = 5000
                    CICLO_Task_ERROR = 0
                Else
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR += 1
                End If

            Case 1 'FIND

                If (CICLO_TASK_Find() = True) Then
                    CICLO_Task_RATE = 1000
                    CICLO_Task_ERROR = 0
                Else
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR += 1
                End If

            Case 2 'LINK

                If (CICLO_TASK_Link() = True) Then
                    CICLO_Task_RATE = 500
                    CICLO_Task_ERROR = 0
                Else
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR += 1
                End If

            Case 3 'PAIR

                If (CICLO_TASK_Pair() = True) Then
                    CICLO_Task_RATE = 1000
                    CICLO_Task_ERROR = 0
                Else
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR += 1
                End If

            Case 4 'DOWNLOAD

                If (CICLO_TASK_Download() = True) Then
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR = 0

                Else
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR += 1
                End If

            Case 5 'UPLOAD

                If (CICLO_TASK_Upload() = True) Then
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR = 0
                Else
                    CICLO_Task_RATE = 1
                    CICLO_Task_ERROR += 1
                End If

        End Select

        ' Eleven consecutive failures restart the cycle at FIND, whose init block closes the port
        ' and resets the interface before searching again.
        If (CICLO_Task_ERROR > 10) Then

            CICLO_Comunicazione_START()

        End If

        'FINE CONTROLLO TEMPO ESECUZIONE TASK
        Dim CICLO_Task_DURATION As Integer
        CICLO_Task_DURATION = CICLO_Task_STOPWATCH.ElapsedMilliseconds
        'FINE CONTROLLO TEMPO ESECUZIONE TASK


        'INIZIO LOOP EXTENSION POINT
        timerCICLO.Interval = CICLO_Task_RATE 'Valore di Default
        ' Keeps the time between the starts of steps near the task rate. With a rate of 1000 ms
        ' and a step of 120 ms, the next tick comes 880 ms later. A step longer than the rate
        ' gives 1 ms, and a step exactly equal to the rate waits the full rate.
        If (CICLO_Task_DURATION < CICLO_Task_RATE) Then
            timerCICLO.Interval = (CICLO_Task_RATE - CICLO_Task_DURATION)
        End If
        If (CICLO_Task_DURATION > CICLO_Task_RATE) Then
            timerCICLO.Interval = 1
        End If
        'FINE LOOP EXTENSION POINT


        timerCICLO.Enabled = True

    End Sub

    ''' <summary>
    ''' Raising ctrlCICLO bit 0 makes FIND run its one-time init block on its first tick; the cycle
    ''' begins 50 ms later.
    ''' </summary>
    Private Sub CICLO_Comunicazione_START()

        ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio

        CICLO_Task_CODE = 1  'INIZIO AL FIND
        timerCICLO.Interval = 50
        timerCICLO.Enabled = True

    End Sub

    ''' <summary>
    ''' Closes the port if it is open and parks the cycle in WAIT. The cycle timer is not stopped
    ''' here, so WAIT keeps ticking every 5000 ms.
    ''' </summary>
    Private Sub CICLO_Comunicazione_STOP()

        If (commRCQ.IsOpen) Then

            commRCQ.DiscardInBuffer()
            commRCQ.DiscardOutBuffer()
            ' From here to the end of the procedure errors are ignored, so a failing Dispose or
            ' Close does not stop the port state from being cleared below.
            On Error Resume Next
            commRCQ.Dispose()
            commRCQ.Close()

        End If

        SERIALE_Port_Open = False : SERIALE_Port_Name = ""
        ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
        CICLO_Task_CODE = 0  'INIZIO ALLO STOP


    End Sub

    ''' <summary>
    ''' Task 0 init block resets the error count and sets a 5000 ms rate. Each task below follows
    ''' the same pattern: a one-shot init gated by ctrlCICLO bit 0, then its GEST_Task_ routine.
    ''' </summary>
    Private Function CICLO_TASK_Wait() As Boolean

        If (ctrlCICLO.Get(0) = True) Then 'INIZIALIZZAZIONI PRIMA DELL'AVVIO CICLO 

            ctrlCICLO.Set(0, False)

            CICLO_Task_ERROR = 0
            CICLO_Task_RATE = 5000

        End If

        Return GEST_Task_WAIT()

    End Function

    ''' <summary>
    ''' Has no work to do; the constant True keeps WAIT at its 5000 ms rate and its error count at
    ''' zero.
    ''' </summary>
    Private Function GEST_Task_WAIT() As Boolean

        Return True

    End Function

    Private Function CICLO_TASK_Find() As Boolean

        ' The init block closes any open port, clears the port flags and resets the interface, so
        ' every entry into FIND starts from a closed port.
        If (ctrlCICLO.Get(0) = True) Then 'INIZIALIZZAZIONI PRIMA DELL'AVVIO CICLO

            ctrlCICLO.Set(0, False)

            SERIALE_Port_Open = False
            If (commRCQ.IsOpen) Then

                ' The discards fail too (Input/output error) once the panel has gone.
                On Error Resume Next
                commRCQ.DiscardInBuffer()
                commRCQ.DiscardOutBuffer()
                commRCQ.Dispose()
                commRCQ.Close()

            End If
            SERIALE_Port_Open = False : SERIALE_Port_Name = ""

            INTERFACE_Inizializza_GENERALE()

            CICLO_Task_ERROR = 0
            CICLO_Task_RATE = 1000

        End If

        Return GEST_Task_FIND()

    End Function

    Private Function GEST_Task_FIND() As Boolean

        ' With no commNAME set, the function returns True and stays in FIND, polling again after
        ' 1000 ms. Otherwise it reopens commRCQ on that name at 115200 baud, 8 data bits, no
        ' parity, one stop bit and no handshake.
        If (commNAME = "") = False Then

            If (commRCQ) IsNot Nothing Then

                If (commRCQ.IsOpen) Then
                    commRCQ.DiscardInBuffer()
                    commRCQ.DiscardOutBuffer()
                    On Error Resume Next
                    commRCQ.Dispose()
                    commRCQ.Close()
                End If

                commRCQ.PortName = commNAME
                commRCQ.ReadBufferSize = 64
                commRCQ.BaudRate = 115200
                commRCQ.DataBits = 8
                commRCQ.Handshake = Handshake.None
                commRCQ.Parity = Parity.None
                commRCQ.StopBits = 1

                ' If Open throws, control jumps to L0 and returns True with the task code still 1.
                ' FIND then simply retries on the next tick without counting an error.
                On Error GoTo L0
                commRCQ.Open()

                ' Stale bytes left in either buffer are dropped before the first status exchange.
                commRCQ.DiscardInBuffer()
                commRCQ.DiscardOutBuffer()

                SERIALE_Port_Open = True : SERIALE_Port_Name = Me.Name
                lblINFO_Port.Text = commRCQ.PortName

                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 2  'Se l'interfaccia è stata trovata, VAI AL LINK


                Return True

            End If

        End If
L0:
        Return True

    End Function

    Private Function CICLO_TASK_Link() As Boolean

        If (ctrlCICLO.Get(0) = True) Then 'INIZIALIZZAZIONI PRIMA DELL'AVVIO CICLO

            ctrlCICLO.Set(0, False)

            CICLO_Task_ERROR = 0
            CICLO_Task_RATE = 500

        End If

        Return GEST_Task_LINK()

    End Function

    ''' <summary>
    ''' Returning True when the device stops answering avoids the error count; the cycle just drops
    ''' back to FIND.
    ''' </summary>
    Private Function GEST_Task_LINK() As Boolean

        If (RCQ500W00_GetStatus() = False) Then

            ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
            CICLO_Task_CODE = 1  'Se il dispositivo non risponde più, TORNA A FIND()
            Return True

        End If

        ' MOSTRO IL MENU PRINCIPALE 
        panelSUBMENU_06.Visible = False
        panelMENU.Visible = True
        lblINFO_Status.Text = INTERFACE_CaricaStringa(1)
        lblINFO_Status.Tag = 1
        ' The version byte is shown as hex with a dot after the first digit: byte 35 is hex 23 and
        ' displays as v2.3.
        lblINFO_Version.Text = "v" & Hex(SERIALE_DATA_Buffer_RX(3)).Insert(1, ".")
        ' After the version label, byte 6 of the reply is checked for the two request codes, 145
        ' and 146. Each is answered through a dialog that picks the next task, and any other value
        ' falls through to the version check on byte 3.
        lblINFO_Version.ForeColor = Color.DimGray

        ' APRO PANNELLO PER DOWNLOAD DEL PROGRAMMA
        If (SERIALE_DATA_Buffer_RX(6) = 145) Then   'DOWNLOAD_REQUEST

            'INIZIO GESTIONE DI TASK AVANZATO

            If (GEST_Link_DOWNLOAD_REQ() = True) Then
                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 4  'Se tutto OK, procedo con il DOWNLOAD.
            Else
                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 3  'Se qualcosa manca, FORZO IL PAIR()
            End If

            Return True

            'FINE GESTIONE DI TASK AVANZATO

        End If

        ' APRO PANNELLO PER UPLOAD DEL PROGRAMMA
        If (SERIALE_DATA_Buffer_RX(6) = 146) Then

            'INIZIO GESTIONE DI TASK AVANZATO

            If (GEST_Link_UPLOAD_REQ() = True) Then
                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 1  'Se tutto OK, procedo con l'UPLOAD.
            Else
                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 3  'Se qualcosa manca, FORZO IL PAIR()
            End If

            Return True

            'FINE GESTIONE DI TASK AVANZATO

        End If

        ' SUPERVISIONE DELLO STATUS
        If (SERIALE_DATA_Buffer_RX(3) >= 35) Then
            'BEGIN VERSIONE PROGRAMMA SUPERIORE

            If (SERIALE_DATA_Buffer_RX(3) > 35) Then

                ' If the device version is above 35, the user is told, the interface is reset with
                ' a red status, and the cycle is stopped in WAIT. A version of exactly 35 goes
                ' straight to PAIR.
                MESSAGE_Testo = INTERFACE_CaricaStringa(248)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(135)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(0)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_OKONLY
                Me.BringToFront()
                vbMessage.ShowDialog()

                INTERFACE_Inizializza_GENERALE()
                lblINFO_Status.ForeColor = Color.Red
                lblINFO_Status.Text = INTERFACE_CaricaStringa(249)
                lblINFO_Status.Tag = 249

                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 0  'Se il programma è superiore, STOP

            Else

                ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                CICLO_Task_CODE = 3  'Se il programma è uguale, FORZO IL PAIR()

            End If

            Return True

            'END VERSIONE PROGRAMMA SUPERIORE
        Else

            If (SERIALE_DATA_Buffer_RX(3) >= 35) Then

                'BEGIN VERSIONE PROGRAMMA INFERIORE

                MESSAGE_Testo = INTERFACE_CaricaStringa(13)
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                Me.BringToFront()
                vbMessage.ShowDialog()

                If (MESSAGE_Response = MSG_RESP.MSG_RESP_NO) Then

                    ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                    CICLO_Task_CODE = 3  'A CHE SERVE ESPORTARE UN PROGRAMMA VUOTO?

                Else

                    GEST_Upload_START(False)

                End If

                Return True

                'END VERSIONE PROGRAMMA INFERIORE

            Else

                'BEGIN APPLICAZIONE RESETTATA AD ORIGINE

                MESSAGE_Testo = INTERFACE_CaricaStringa(144)
                ' Each dialog branch reads MESSAGE_Response after vbMessage closes. On Yes here,
                ' the device gets command 168, then a flash alignment, then command 169, and the
                ' upload starts. This is the same 168/169 pair that brackets the full program read
                ' in GEST_Task_PAIR.
                MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
                MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
                MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)
                MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
                Me.BringToFront()
                vbMessage.ShowDialog()

                If (MESSAGE_Response = MSG_RESP.MSG_RESP_NO) Then

                    INTERFACE_Inizializza_GENERALE()
                    lblINFO_Status.ForeColor = Color.Red
                    lblINFO_Status.Text = INTERFACE_CaricaStringa(145)
                    lblINFO_Status.Tag = 145

                    ctrlCICLO.Set(0, True)  'Forza Caricamento CICLO_TASK al lancio
                    CICLO_Task_CODE = 0  'Se non vogliono riprogrammare su versione aggiornata, STOP 

                Else

                    Me.Cursor = Cursors.WaitCursor
                    RCQ500W00_SendCommand(95, 168, 0, 100)
                    RCQ500W00_AllineamentoFLASH()
                    RCQ500W00_SendCommand(95, 169, 0, 100)
                    Me.Cursor = Cursors.Default

                    GEST_Upload_START(False)

                End If

                Return True
                'END APPLICAZIONE RESETTATA AD ORIGINE

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Used by LINK for a download request. No sends command 175 with argument 100 and returns
    ''' False, so the cycle goes to PAIR. Yes asks for a .crd file and returns True only if one was
    ''' chosen, storing its path in FileToDownload.
    ''' </summary>
    Public Function GEST_Link_DOWNLOAD_REQ() As Boolean

        MESSAGE_Testo = INTERFACE_CaricaStringa(2)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)

        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        Me.BringToFront()

        vbMessage.ShowDialog()

        If (MESSAGE_Response = MSG_RESP.MSG_RESP_NO) Then
            RCQ500W00_SendCommand(95, 175, 100, 100)
            Return False 'ANNULLATO
        Else

            'FINESTRA PER LA GESTIONE DELL'APERTURA DI FILE DI PROGRAMMAZIONE

            windowESPORTA.Title = INTERFACE_CaricaStringa(3)

            ' The dialog starts in the Firmware folder under the working directory, which is
            ' created on first use.
            windowESPORTA.DefaultExt = "crd"
            windowESPORTA.Filter = "File Quanotix Firmware |*.crd"
            ' Clearing FileName first lets an empty name after the dialog mean it was cancelled,
            ' without checking the dialog result.
            windowESPORTA.FileName = ""

            Dim DirectoryPC As String

            DirectoryPC = DirectoryLavoro & "\Firmware"
            If (System.IO.Directory.Exists(DirectoryPC) = False) Then

                System.IO.Directory.CreateDirectory(DirectoryPC)

            End If

            windowESPORTA.InitialDirectory = DirectoryPC

            ctrlSYSTEM.Set(2, True)  'FINESTRA DI CARICAMENTO PROGRAMMA SCELTO DALL'UTENTE
            windowESPORTA.ShowDialog()
            ctrlSYSTEM.Set(2, False)

            If (windowESPORTA.FileName = "") = True Then Return False 'ANNULLATA

            FileToDownload = windowESPORTA.FileName
            Return True 'PROSEGUE
            'FINESTRA PER LA GESTIONE DELL'APERTURA DI FILE DI PROGRAMMAZIONE

        End If

    End Function

    ''' <summary>
    ''' Same confirmation as the download request, but both answers send command 175: argument 99
    ''' for Yes and 100 for No.
    ''' </summary>
    Public Function GEST_Link_UPLOAD_REQ() As Boolean

        MESSAGE_Testo = INTERFACE_CaricaStringa(14)
        MESSAGE_Comando_01 = INTERFACE_CaricaStringa(133)
        MESSAGE_Comando_02 = INTERFACE_CaricaStringa(0)
        MESSAGE_Comando_03 = INTERFACE_CaricaStringa(134)

        MESSAGE_Type = MSG_TYPE.MSG_TYPE_YESNO
        Me.BringToFront()

        vbMessage.ShowDialog()

        If (MESSAGE_Response = MSG_RESP.MSG_RESP_NO) Then
            RCQ500W00_SendCommand(95, 175, 100, 100)
            Return False 'ANNULLATO
        Else
            RCQ500W00_SendCommand(95, 175, 99, 100)
            Return True 'PROSEGUE
        End If

    End Function

    ''' <summary>
    ''' The init block also raises ctrlCICLO bit 1, so the full program read in GEST_Task_PAIR runs
    ''' once per entry into PAIR rather than on every 1000 ms poll.
    ''' </summary>
    Private Function CICLO_TASK_Pair() As Boolean

        If (ctrlCICLO.Get(0) = True) Then 'INIZIALIZZAZIONI PRIMA DELL'AVVIO CICLO

            ctrlCICLO.Set(0, False)

            ctrlCICLO.Set(1, True) 'GESTIONE DEL TASK PERIODICO DI PAIR

            CICLO_Task_ERROR = 0
            CICLO_Task_RATE = 1000

        End If

        Return GEST_Task_PAIR()

    End Function

    Private Function GEST_Task_PAIR() As Boolean

        ' A failed status read returns False and counts as an error, so eleven in a row restart at
        ' FIND. A good reply fills the time label from bytes 8, 7, 10, 11 and 12, each zero-padded
        ' to two digits, with the last prefixed by 20; a byte of 5 shows as 05.
        If (RCQ500W00_GetStatus() = False) Then Return False

        'BEGIN AGGIORNAMENTO DISPLAY DI INFORMAZIONE DI TEMPO E VERSIONE

        lblINFO_Time.Text = SERIALE_DATA_Buffer_RX(8).ToString.PadLeft(2, "0"c) & ":" & SERIALE_DATA_Buffer_RX(7).ToString.PadLeft(2, "0"c) & " - " & SERIALE_DATA_Buffer_RX(10).ToString.PadLeft(2, "0"c) & "/" & SERIALE_DATA_Buffer_RX(11).ToString.PadLeft(2, "0"c) & "/20" & SERIALE_DATA_Buffer_RX(12).ToString.PadLeft(2, "0"c)
        lblINFO_Version.Text = "v" & Hex(SERIALE_DATA_Buffer_RX(3)).Insert(1, ".")
        lblINFO_Version.ForeColor = Color.DimGray

        'END AGGIORNAMENTO DISPLAY DI INFORMAZIONE DI TEMPO E VERSIONE

        'BEGIN LETTURA PROGRAMMA

        If (panelMENU.Visible = True) Then

            ' Bit 1 is cleared before the PIN check. Whether the PIN panels or the read follow,
            ' later ticks skip this block until bit 1 is set again.
            If (ctrlCICLO.Get(1) = False) Then Return True
            ctrlCICLO.Set(1, False) 'GESTIONE DEL TASK PERIODICO DI PAIR

            ' If the default PIN is rejected, the menu is disabled and one of two panels is shown.
            ' With no attempts left according to the device, the locked-PIN panel appears;
            ' otherwise the PIN entry panel does. The program read is not done on this tick.
            If (RCQ500W00_Pin_VERIFY("0000") = False) Then

                'MENU PROTETTO VERIFICARE PIN

                RCQ500W00_PIN_Tentativi = 0
                RCQ500W00_PinTent_READ()

                If (RCQ500W00_PIN_Tentativi = 0) Then

                    'PIN BLOCCATO

                    panelMENU.Enabled = False
                    panelSUBMENU_XX_PINFOR.BringToFront()
                    INTERFACE_Inizializza_SUBMENU_XX_PINFOR(False)
                    panelSUBMENU_XX_PINFOR.Visible = True

                    'PIN BLOCCATO

                Else

                    'INGRESSO PIN

                    panelMENU.Enabled = False
                    panelSUBMENU_XX_PININS.BringToFront()
                    INTERFACE_Inizializza_SUBMENU_XX_PININS()
                    panelSUBMENU_XX_PININS.Visible = True

                    'INGRESSO PIN

                End If

                Return True

                'MENU PROTETTO VERIFICARE PIN

            End If

            'MENU PROTETTO LETTURA PAGINE

            timerCICLO.Enabled = False
            ' The full read runs synchronously on the UI thread, with the cycle timer paused, the
            ' menu disabled, a wait cursor shown and panel 00 in front as an overlay.
            panelMENU.Enabled = False
            Me.Cursor = Cursors.WaitCursor


            panelSUBMENU_00.BringToFront()
            panelSUBMENU_00.Visible = True

            RCQ500W00_SendCommand(95, 168, 0, 100)
            RCQ500W00_Prog_FULL_READ(True)
            RCQ500W00_SendCommand(95, 169, 0, 100)

            panelSUBMENU_00.Visible = False
            panelSUBMENU_00.SendToBack()
            progressPRINCIPALE.Hide()

            Me.Cursor = Cursors.Default
            panelMENU.Enabled = True
            timerCICLO.Enabled = True

            ' After the read, the six menu labels and pictures get their enabled colour and hand
            ' cursor.
            lblMENU_01.ForeColor = Color.DimGray
            lblMENU_02.ForeColor = Color.DimGray
            lblMENU_03.ForeColor = Color.DimGray
            lblMENU_04.ForeColor = Color.DimGray
            lblMENU_05.ForeColor = Color.DimGray
            lblMENU_06.ForeColor = Color.DimGray

            pictMENU_01.Cursor = Cursors.Hand
            pictMENU_02.Cursor = Cursors.Hand
            pictMENU_03.Cursor = Cursors.Hand
            pictMENU_04.Cursor = Cursors.Hand
            pictMENU_05.Cursor = Cursors.Hand
            pictMENU_06.Cursor = Cursors.Hand

            'MENU PROTETTO LETTURA PAGINE

        End If

        'END LETTURA PROGRAMMA

        'BEGIN LETTURA PERIODICA FLUSSI 422

        If (panelSUBMENU_01.Visible = True) Then
            ' While these submenus are open, their data is refreshed on every PAIR poll.
            If (panelSUBMENU_01_01.Visible = True) Then
                INTERFACE_Aggiornamento_SUBMENU_01_01()
            End If
        End If

        If (panelSUBMENU_04.Visible = True) Then
            If (panelSUBMENU_04_01.Visible = True) Then
                INTERFACE_Aggiornamento_SUBMENU_04_01_SECT_01()
                INTERFACE_Aggiornamento_SUBMENU_04_01_SECT_04()
            End If
        End If

        'END LETTURA PERIODICA FLUSSI 422

        Return True

    End Function

    ''' <summary>
    ''' Download init sets a 1 ms rate and clears the export and checksum counters.
    ''' </summary>
    Private Function CICLO_TASK_Download() As Boolean

        If (ctrlCICLO.Get(0) = True) Then 'INIZIALIZZAZIONI PRIMA DELL'AVVIO CICLO

            ctrlCICLO.Set(0, False)

            CICLO_Task_ERROR = 0
            CICLO_Task_RATE = 1

            PC_Esporta_Error = 0
            AFE_Block_WANT = 0
            AFE_Checksum_CALC = 0
            ATE_Block_SEND = 0
            ATE_Checksum_CALC = 0

            ' A new EXPORT.tmp is opened for writing in the working folder only when no writer
            ' exists yet. A writer already present is kept and keeps writing to its open file.
            If (PC_Esporta_BinaryWriter) Is Nothing Then
                If System.IO.File.Exists(DirectoryLavoro & "\EXPORT.tmp") Then
                    System.IO.File.Delete(DirectoryLavoro & "\EXPORT.tmp")
                End If
                PC_Esporta_Stream = File.Open(DirectoryLavoro & "\EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
                PC_Esporta_BinaryWriter = New System.IO.BinaryWriter(PC_Esporta_Stream)
            End If

        End If

        Return GEST_Task_DOWNLOAD()

    End Function

End Class
