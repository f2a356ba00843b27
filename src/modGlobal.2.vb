' Holds the program's shared state as Public fields of a partial Module, so every part of the
' project, and any thread including the BackgroundWorker's, reads and writes one single copy of
' each field. Fixed-size byte buffers stage packets, file blocks, PIN bytes and 32-byte blocks,
' while a SerialPort, a WMI port query, the worker and a stopwatch serve the serial link. User,
' channel and event tables come as two jagged sets with equal bounds, one plain and one
' tmp-prefixed. Astronomy factors, a time-zone offset table and a string table of six language
' rows, each indexed by string number 0 to 300, complete it.
Imports System.ComponentModel
Imports System.Management
Imports System.IO.Ports

Partial Module modGlobal

#Region "GESTIONE AVANZAMENTO PROGRESS_BAR - DISPLAY"
    'Variabili per GESTIONE AVANZAMENTO PROGRESS_BAR - DISPLAY
    Public CICLO_Task_STOPWATCH As New Stopwatch
    ''' <summary>
    ''' Eight Boolean flags, all False when the module initialises, because BitArray(8, False)
    ''' allocates exactly eight bits. Valid indexes are 0 to 7, and ctrlCICLO(8) throws
    ''' ArgumentOutOfRangeException. The field holds one shared instance, so a flag set by one
    ''' routine stays set for every other routine until something clears it, for example with
    ''' SetAll(False) or by assigning False to that index. Assigning a New BitArray also resets the
    ''' flags, but any code still holding the old reference keeps seeing the old bits.
    ''' </summary>
    Public ctrlCICLO As New BitArray(8, False)

    ''' <summary>
    ''' VB array bounds are upper indexes, not lengths, so (7) gives 8 bytes at indexes 0 to 7, all
    ''' zero at start. The array is allocated once and never resized here. A caller that fills only
    ''' the first 5 bytes leaves bytes 5 to 7 holding whatever an earlier fill wrote, so a partial
    ''' reuse needs Array.Clear(PC_Importa_Buffer, 0, 8) first if stale bytes matter.
    ''' </summary>
    Public PC_Importa_Buffer(7) As Byte
    ''' <summary>
    ''' Same 8-byte size as PC_Importa_Buffer, because both are declared with upper bound 7.
    ''' Array.Copy between the two over 8 bytes therefore fits exactly in either direction. If
    ''' either bound is changed alone, a copy sized from the larger one throws ArgumentException, so
    ''' the two declarations have to change together.
    ''' </summary>
    Public PC_Esporta_Buffer(7) As Byte

#End Region

#Region "GESTIONE RCQ500W00 PIN"
    'Variabili per GESTIONE RCQ500W00 PIN
    Public RCQ500W00_PIN_BYTE_Control(7) As Byte
    ''' <summary>
    ''' Eight bytes at indexes 0 to 7, the same length as RCQ500W00_PIN_BYTE_Control. Because the
    ''' lengths match, a loop For i = 0 To 7 can read or compare the two arrays position by position
    ''' without a bounds error. Both start zeroed and keep their contents between uses, since they
    ''' are module-level fields.
    ''' </summary>
    Public RCQ500W00_PIN_BYTE_Sblock(7) As Byte
    ''' <summary>
    ''' Four string slots at indexes 0 to 3, each Nothing until assigned. Calling a String method
    ''' such as Trim or Length on an unset slot throws NullReferenceException, so readers have to
    ''' test for Nothing first. The bound matches RCQ500W00_PIN_Modify_01_TXT, so slot i can line up
    ''' with text box i by index.
    ''' </summary>
    Public RCQ500W00_PIN_Modify_01_STR(3) As String
    ''' <summary>
    ''' Same four-slot shape as RCQ500W00_PIN_Modify_01_STR, paired by name and bound with
    ''' RCQ500W00_PIN_Modify_02_TXT. A loop For i = 0 To 3 covers every slot. Going to index 4
    ''' throws IndexOutOfRangeException, because bound 3 means four elements and not three.
    ''' </summary>
    Public RCQ500W00_PIN_Modify_02_STR(3) As String
    ''' <summary>
    ''' Four string slots, indexes 0 to 3, starting as Nothing. The bound is shared with
    ''' RCQ500W00_PIN_Modify_03_TXT, so string i and text box i can be moved between by one index.
    ''' All six _STR arrays in this region have bound 3, so one loop can walk them together.
    ''' </summary>
    Public RCQ500W00_PIN_Modify_03_STR(3) As String
    ''' <summary>
    ''' Four slots, indexes 0 to 3, each Nothing until written. This array is paired by name and
    ''' bound with RCQ500W00_PIN_Enable_01_TXT. Assigning a new array to this field replaces the
    ''' reference for every reader in the project at once, because the field is shared module-wide.
    ''' </summary>
    Public RCQ500W00_PIN_Enable_01_STR(3) As String
    ''' <summary>
    ''' Four string slots with bound 3, matched by name and size to RCQ500W00_PIN_Enable_02_TXT.
    ''' Unwritten entries are Nothing rather than empty strings, so code joining the four parts must
    ''' handle unset slots explicitly before calling string members on them.
    ''' </summary>
    Public RCQ500W00_PIN_Enable_02_STR(3) As String
    ''' <summary>
    ''' Four string slots with bound 3, matched by name and size to RCQ500W00_PIN_Disable_01_TXT.
    ''' Like the other five _STR arrays, its contents persist between uses until overwritten, so a
    ''' new entry has to write all four slots or clear the stale ones.
    ''' </summary>
    Public RCQ500W00_PIN_Disable_01_STR(3) As String
    ''' <summary>
    ''' Four TextBox references, indexes 0 to 3, each Nothing until code stores an existing control
    ''' in it. The array holds references only and creates no controls, so setting Text through
    ''' RCQ500W00_PIN_Modify_01_TXT(i) changes the box that is actually on screen. Under Windows
    ''' Forms rules, those controls may only be touched from the UI thread that created them, not
    ''' from commWORKER's DoWork handler.
    ''' </summary>
    Public RCQ500W00_PIN_Modify_01_TXT(3) As TextBox
    ''' <summary>
    ''' Four TextBox slots paired by index with RCQ500W00_PIN_Modify_02_STR. Slots stay Nothing
    ''' until assigned, so reading Text through an unassigned slot throws NullReferenceException.
    ''' Storing a control here keeps a reference to it for as long as the module-level field keeps
    ''' it.
    ''' </summary>
    Public RCQ500W00_PIN_Modify_02_TXT(3) As TextBox
    ''' <summary>
    ''' Four TextBox slots, indexes 0 to 3, matching RCQ500W00_PIN_Modify_03_STR by name and bound.
    ''' A loop over both arrays with one index can copy RCQ500W00_PIN_Modify_03_TXT(i).Text into
    ''' RCQ500W00_PIN_Modify_03_STR(i) only after all four slots here have been filled with
    ''' controls.
    ''' </summary>
    Public RCQ500W00_PIN_Modify_03_TXT(3) As TextBox
    ''' <summary>
    ''' Four TextBox references matching RCQ500W00_PIN_Enable_01_STR. Because the field is Public
    ''' and shared, any form that stores its boxes here replaces the boxes another form stored
    ''' earlier. Later reads then reach the most recently assigned controls only.
    ''' </summary>
    Public RCQ500W00_PIN_Enable_01_TXT(3) As TextBox
    ''' <summary>
    ''' Four TextBox references, bound 3, paired with RCQ500W00_PIN_Enable_02_STR. As with the other
    ''' _TXT arrays, reads and writes of Text through these slots must run on the UI thread that
    ''' owns the controls, or Windows Forms raises a cross-thread exception when that check is
    ''' enabled.
    ''' </summary>
    Public RCQ500W00_PIN_Enable_02_TXT(3) As TextBox
    ''' <summary>
    ''' Last of the six TextBox arrays, paired with RCQ500W00_PIN_Disable_01_STR. All six _TXT
    ''' arrays share bound 3, which gives four boxes each and 24 references in all. Code that fills
    ''' or reads them can use one For i = 0 To 3 loop across the six arrays.
    ''' </summary>
    Public RCQ500W00_PIN_Disable_01_TXT(3) As TextBox

#End Region

#Region "GESTIONE RCQ500W00 FILE"
    'Variabili per GESTIONE RCQ500W00 FILE
    Public RCQ500W00_FILE_Buffer_CTRL(7) As Byte
    ''' <summary>
    ''' Eight bytes at indexes 0 to 7, the same size as RCQ500W00_FILE_Buffer_CTRL. Together with
    ''' the 1024-byte RCQ500W00_FILE_Buffer_DATA, the three arrays hold 8 + 8 + 1024 = 1040 bytes.
    ''' Each array is separate, so assembling them into one contiguous block needs explicit copies
    ''' at offsets 0, 8 and 16.
    ''' </summary>
    Public RCQ500W00_FILE_Buffer_HEAD(7) As Byte
    ''' <summary>
    ''' Bound 1023 gives 1024 bytes at indexes 0 to 1023, so the last valid index is 1023 and
    ''' writing index 1024 throws IndexOutOfRangeException. Worked example: a 3000-byte source
    ''' filled 1024 bytes at a time takes three fills of 1024, 1024 and 952 bytes. After the third
    ''' fill, bytes 952 to 1023 still hold data from the second fill unless they are cleared.
    ''' </summary>
    Public RCQ500W00_FILE_Buffer_DATA(1023) As Byte

#End Region

#Region "GESTIONE WORKER per COMUNICAZIONE RCQ500W00"
    'Variabili per GESTIONE WORKER per COMUNICAZIONE RCQ500W00
    Public WithEvents commWORKER As New BackgroundWorker
    ''' <summary>
    ''' A single SerialPort created with the parameterless constructor, so it starts closed with the
    ''' framework defaults: port COM1, 9600 baud, 8 data bits, no parity and one stop bit. PortName
    ''' has to be set before Open, because changing it on an open port throws
    ''' InvalidOperationException, and calling Open on a port that is already open also throws. With
    ''' one instance, only one port can be in use at a time.
    ''' </summary>
    Public commRCQ As New SerialPort
    ''' <summary>
    ''' The WQL query against the root\cimv2 namespace is stored when the object is built but not
    ''' run until Get() is called. Each call to Get enumerates the Win32_SerialPort instances
    ''' present at that moment, so devices attached later appear on the next call. Each result's
    ''' DeviceID property carries a port name such as "COM3", the form that commRCQ.PortName
    ''' accepts.
    ''' </summary>
    Public commSEARCH As New ManagementObjectSearcher("root\cimv2", "SELECT * FROM Win32_SerialPort")
    ''' <summary>
    ''' Created stopped, with Elapsed at zero. Elapsed keeps accumulating across Start and Stop
    ''' pairs until Reset or Restart is called. A timeout check therefore needs Restart at the start
    ''' of each wait. Otherwise, time from an earlier wait is added in, and a check such as
    ''' ElapsedMilliseconds &gt; 500 can fire at once on the next wait.
    ''' </summary>
    Public commSTOPWATCH As New Stopwatch

#End Region

#Region "GESTIONE AVANZAMENTO PACCHETTO SERIALE RCQ500W00"
    'Variabili per GESTIONE AVANZAMENTO PACCHETTO SERIALE RCQ500W00
    Public SERIALE_DATA_Buffer_RX(SERIALE_PACKET_NUM_BYTE - 1) As Byte
    ''' <summary>
    ''' Upper bound SERIALE_PACKET_NUM_BYTE - 1 makes the length exactly SERIALE_PACKET_NUM_BYTE,
    ''' the same as SERIALE_DATA_Buffer_RX. For example, a constant of 16 gives indexes 0 to 15 in
    ''' both buffers. Writing Write(SERIALE_DATA_Buffer_TX, 0, SERIALE_DATA_Buffer_TX.Length) sends
    ''' the whole buffer, so any bytes a caller did not refresh are sent with their previous values.
    ''' </summary>
    Public SERIALE_DATA_Buffer_TX(SERIALE_PACKET_NUM_BYTE - 1) As Byte

#End Region

#Region "SCAMBIO CANALI AFS"
    'Variabili per SCAMBIO CANALI AFS
    Public AFS_Exchange_DATA(31) As Byte

#End Region

#Region "SCAMBIO CANALI ATS"
    'Variabili per SCAMBIO CANALI ATS
    Public ATS_Exchange_DATA(31) As Byte

#End Region

#Region "GESTIONE MEMORIA AFM"
    'Variabili per GESTIONE MEMORIA AFM
    Public AFM_MEMORIA_Address(3) As Byte
    ''' <summary>
    ''' 32 bytes at indexes 0 to 31, next to the 4-byte AFM_MEMORIA_Address (indexes 0 to 3). The
    ''' same 32-byte length is shared with ATM_MEMORIA_Buffer, AFS_Exchange_DATA and
    ''' ATS_Exchange_DATA. Array.Copy of 32 bytes between any two of these four therefore fits,
    ''' while copying 33 throws ArgumentException.
    ''' </summary>
    Public AFM_MEMORIA_Buffer(31) As Byte

#End Region

#Region "GESTIONE MEMORIA ATM"
    'Variabili per GESTIONE MEMORIA ATM
    Public ATM_MEMORIA_Buffer(31) As Byte

#End Region

#Region "VARIABILI UTENTE"
    'Variabili UTENTE
    Public RCQ500W00_Utenti_S500(999)() As Byte
    ''' <summary>
    ''' 1000 row slots at indexes 0 to 999, each Nothing until a byte array is assigned to it. The
    ''' outer count equals RCQ500W00_Utenti_S500's, so index i can address the same position in
    ''' both. Reading RCQ500W00_Utenti_S500_EVENTI(i)(j) before row i exists throws
    ''' NullReferenceException. Because the array is jagged, rows may differ in length, so each
    ''' row's own Length or UBound bounds its inner loop.
    ''' </summary>
    Public RCQ500W00_Utenti_S500_EVENTI(999)() As Byte
    ''' <summary>
    ''' 1000 outer slots, indexes 0 to 999, all Nothing at start. Each row must be created, for
    ''' example with New Byte(n) {}, before any byte in it is written. Assigning the same array
    ''' object to two indexes makes both rows share storage, so a change through one index shows
    ''' through the other.
    ''' </summary>
    Public RCQ500W00_Utenti_DKS(999)() As Byte
    ''' <summary>
    ''' Only six row slots, indexes 0 to 5, unlike the 1000-slot DKS tables around it. A loop
    ''' borrowed from RCQ500W00_Utenti_DKS with bound 999 would throw IndexOutOfRangeException at
    ''' index 6, so loops here should use UBound(RCQ500W00_Utenti_DKS_SERVICE) or the literal 5.
    ''' </summary>
    Public RCQ500W00_Utenti_DKS_SERVICE(5)() As Byte
    ''' <summary>
    ''' 1000 row slots matching RCQ500W00_Utenti_DKS, so index i can pair the two tables. Each slot
    ''' is Nothing until filled. Code scanning all 1000 rows has to skip the Nothing entries or it
    ''' throws on the first row that was never allocated.
    ''' </summary>
    Public RCQ500W00_Utenti_DKS_EVENTI(999)() As Byte
    ''' <summary>
    ''' The row count is FLASH_PROG_UTE_MAX, because the bound is that constant minus one. For
    ''' example, a value of 500 gives indexes 0 to 499. RCQ500W00_Utenti_UTENTE and both tmp
    ''' counterparts use the same bound expression, so all four stay equal in outer size when the
    ''' constant changes.
    ''' </summary>
    Public RCQ500W00_Utenti_QUANOTIX(FLASH_PROG_UTE_MAX - 1)() As Byte
    ''' <summary>
    ''' 1000 row slots, the same count as RCQ500W00_Utenti_S500, each Nothing until assigned.
    ''' Because the rows are independent arrays, replacing RCQ500W00_Utenti_INFO_S500(i) with a new
    ''' array leaves other references to the old row unchanged.
    ''' </summary>
    Public RCQ500W00_Utenti_INFO_S500(999)() As Byte
    ''' <summary>
    ''' 1000 row slots paired by count with RCQ500W00_Utenti_DKS. Rows start as Nothing, and their
    ''' lengths are set by whoever allocates them, so there is no fixed row width here to rely on.
    ''' </summary>
    Public RCQ500W00_Utenti_INFO_DKS(999)() As Byte
    ''' <summary>
    ''' Three levels deep: each of the FLASH_PROG_UTE_MAX outer slots holds an array of byte arrays,
    ''' and both inner levels start unallocated. Writing element (i)(j)(k) first needs
    ''' RCQ500W00_Utenti_UTENTE(i) = New Byte(n)() {} and then RCQ500W00_Utenti_UTENTE(i)(j) = New
    ''' Byte(m) {}. Skipping either step throws NullReferenceException. Example: n = 7 and m = 3
    ''' give 8 inner rows of 4 bytes each under one outer slot.
    ''' </summary>
    Public RCQ500W00_Utenti_UTENTE(FLASH_PROG_UTE_MAX - 1)()() As Byte
    ''' <summary>
    ''' Four outer slots, indexes 0 to 3, with the same three-level jagged shape as
    ''' RCQ500W00_Utenti_UTENTE. Each of the four needs its own middle array and inner rows
    ''' allocated before use. Copying from here needs nested loops over all three levels to reach
    ''' the bytes.
    ''' </summary>
    Public RCQ500W00_Utenti_CANALE(3)()() As Byte
    ''' <summary>
    ''' Four outer slots with the same three-level shape and bound as RCQ500W00_Utenti_CANALE, so
    ''' index c can address the same position in both. Every level starts unallocated. Each slot's
    ''' middle array can have a different length, so loops should read UBound at each level rather
    ''' than assume a width.
    ''' </summary>
    Public RCQ500W00_Utenti_ASTRO(3)()() As Byte

#End Region

#Region "VARIABILI MEMORIA EVENTI FLASH"
    'Variabile per MEMORIA EVENTI FLASH
    Public RCQ500W00_Eventi_FLASH(86015)() As Byte

#End Region

#Region "VARIABILI PROG_USER_LIST per GESTIONE UTENTI S500 & DKS"
    'Variabili PROG_USER_LIST
    Public tmpRCQ500W00_Utenti_S500(999)() As Byte
    ''' <summary>
    ''' 1000 slots, the same bound as RCQ500W00_Utenti_S500_EVENTI but a separate array. Assigning
    ''' one field to the other copies only the reference, so afterwards both names reach one array
    ''' and edits through either show in both. An independent copy needs a new outer array plus a
    ''' copy of every row.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_S500_EVENTI(999)() As Byte
    ''' <summary>
    ''' Mirrors RCQ500W00_Utenti_DKS with 1000 slots. Clone on a jagged array copies only the outer
    ''' level, so the cloned rows still point at the same byte arrays. Each row needs its own Clone
    ''' or Array.Copy for the two tables to diverge.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_DKS(999)() As Byte
    ''' <summary>
    ''' Six slots, indexes 0 to 5, matching RCQ500W00_Utenti_DKS_SERVICE rather than the 1000-slot
    ''' tables. Code copying between the two service tables must use bound 5, or it throws at index
    ''' 6.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_DKS_SERVICE(5)() As Byte
    ''' <summary>
    ''' 1000 row slots matching RCQ500W00_Utenti_DKS_EVENTI. A row left Nothing on one side and
    ''' filled on the other makes a row-by-row Array.Copy throw ArgumentNullException, so copies
    ''' between the two have to test each row first.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_DKS_EVENTI(999)() As Byte
    ''' <summary>
    ''' Exactly FLASH_PROG_UTE_MAX slots, matching RCQ500W00_Utenti_QUANOTIX. Both bounds come from
    ''' the same constant, so they stay equal when it changes.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_QUANOTIX(FLASH_PROG_UTE_MAX - 1)() As Byte
    ''' <summary>
    ''' 1000 slots, the same bound as RCQ500W00_Utenti_INFO_S500, each Nothing until assigned. Being
    ''' separately allocated, it keeps its own contents until rows are explicitly copied into it or
    ''' from it.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_INFO_S500(999)() As Byte
    ''' <summary>
    ''' Mirrors RCQ500W00_Utenti_INFO_DKS at 1000 row slots. Equal outer bounds do not guarantee
    ''' equal row lengths, so a per-row copy should size the destination row from the source row's
    ''' Length.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_INFO_DKS(999)() As Byte
    ''' <summary>
    ''' Same FLASH_PROG_UTE_MAX outer bound and three-level shape as RCQ500W00_Utenti_UTENTE. A full
    ''' independent copy between the two needs three nested steps: a new middle array per outer
    ''' slot, a new byte array per middle slot, and then the bytes themselves. Copying only the
    ''' outer or middle level leaves the innermost bytes shared.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_UTENTE(FLASH_PROG_UTE_MAX - 1)()() As Byte
    ''' <summary>
    ''' Four outer slots with the three-level shape of RCQ500W00_Utenti_CANALE. Both inner levels
    ''' start as Nothing here independently of the plain table, so each level must be allocated in
    ''' this array before bytes are written into it.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_CANALE(3)()() As Byte
    ''' <summary>
    ''' Four outer slots matching RCQ500W00_Utenti_ASTRO in bound and depth. It is a separate
    ''' object, so data copied in at the byte level stays unchanged when the plain table is edited
    ''' afterwards.
    ''' </summary>
    Public tmpRCQ500W00_Utenti_ASTRO(3)()() As Byte

#End Region

#Region "VARIABILI FILTRAGGIO EVENTI"
    'Variabili FILTRAGGIO EVENTI
    Public tmpRCQ500W00_Eventi_FLASH(86015)() As Byte

#End Region

#Region "VARIABILI PROGRAMMA ASTRONOMICA"
    'Variabili PROGRAMMA ASTRONOMICA
    Public ASTRO_D2R As Double = Math.PI / 180
    ''' <summary>
    ''' Degrees-per-radian factor 180 / π ≈ 57.29578, the inverse of ASTRO_D2R (π / 180 ≈
    ''' 0.0174533), so the two multiplied give 1 up to rounding. Worked example: Math.Asin(0.5)
    ''' returns 0.5235988 radians, and times ASTRO_R2D that gives 30.0 degrees. Math trigonometric
    ''' functions take and return radians, which is why values pass through these factors. Both are
    ''' fields evaluated once when the module initialises, not Const values.
    ''' </summary>
    Public ASTRO_R2D As Double = 180 / Math.PI
    ''' <summary>
    ''' 40 offsets in hours at indexes 0 to 39, in ascending order from -12.0 to 13.0, with 0.0 at
    ''' index 16. Fractional entries mean an index is not an offset: index 25 holds 5.75, which is 5
    ''' h 45 min, or 345 minutes when multiplied by 60. Array.IndexOf(ASTRO_GMT_Offset, 5.75)
    ''' returns 25, while a value not listed, such as 7.5, returns -1.
    ''' </summary>
    Public ASTRO_GMT_Offset() As Double = { _
                                          -12.0, _
                                          -11.0, _
                                          -10.0, _
                                            -9.5, _
                                            -9.0, _
                                            -8.5, _
                                            -8.0, _
                                            -7.0, _
                                            -6.0, _
                                            -5.0, _
                                            -4.5, _
                                            -4.0, _
                                            -3.5, _
                                            -3.0, _
                                            -2.0, _
                                            -1.0, _
                                             0.0, _
                                             1.0, _
                                             2.0, _
                                             3.0, _
                                             3.5, _
                                             4.0, _
                                             4.5, _
                                             5.0, _
                                             5.5, _
                                             5.75, _
                                             6.0, _
                                             6.5, _
                                             7.0, _
                                             8.0, _
                                             8.75, _
                                             9.0, _
                                             9.5, _
                                            10.0, _
                                            10.5, _
                                            11.0, _
                                            11.5, _
                                            12.0, _
                                            12.75, _
                                            13.0}

#End Region

#Region "GESTIONE STRINGHE"
    'Variabili GESTIONE STRINGHE
    Public STRING_Map_SISTEMA()() As String = { _
                                            New String() {"ITA - STRINGA #000 - ", _
                                             "ITA - STRINGA #001 - Dispositivo PRONTO", _
                                             "ITA - STRINGA #002 - Il firmware programmato sul dispositivo è pronto per essere salvato su file." & vbNewLine & "Vuoi procedere con l'esportazione?", _
                                             "ITA - STRINGA #003 - Seleziona la destinazione per il salvataggio del file", _
                                             "ITA - STRINGA #004 - Procedura di esportazione firmware in corso...", _
                                             "ITA - STRINGA #005 - Si è verificato un errore inaspettato ed è necessario ripetere l'intera procedura.", _
                                             "ITA - STRINGA #006 - L'esportazione si è conclusa correttamente." & vbNewLine & "Il salvataggio su file del firmware del dispositivo è completo.", _
                                             "ITA - STRINGA #007 - Stai per iniziare la procedura di esportazione del firmware del dispositivo." & vbNewLine & "Premi il pulsante di conferma per iniziare e segui le direttive sul display del dispositivo.", _
                                             "ITA - STRINGA #008 - Stai per iniziare la procedura di aggiornamento del firmware del dispositivo." & vbNewLine & "Vuoi procedere con l'aggiornamento?", _
                                             "ITA - STRINGA #009 - Seleziona un file Quanotix Firmware valido", _
                                             "ITA - STRINGA #010 - Il file selezionato non è corretto ed è necessario ripetere l'intera procedura.", _
                                             "ITA - STRINGA #011 - Procedura di caricamento firmware in corso...", _
                                             "ITA - STRINGA #012 - Il caricamento del firmware si è concluso correttamente." & vbNewLine & "Segui ora le direttive sul display del dispositivo per completare la procedura.", _
                                             "ITA - STRINGA #013 - Per un corretto funzionamento con questa versione di software è consigliabile aggiornare l'interfaccia." & vbNewLine & "Sei sicuro di voler avviare la procedura?", _
                                             "ITA - STRINGA #014 - È presente un nuovo firmware da caricare sul dispositivo." & vbNewLine & "Premi il pulsante di conferma per iniziare e segui le direttive sul display del dispositivo.", _
                                             "ITA - STRINGA #015 - CONFIGURAZIONE", _
                                             "ITA - STRINGA #016 - GESTIONE CODICI S500", _
                                             "ITA - STRINGA #017 - GESTIONE UTENTI DKS", _
                                             "ITA - STRINGA #018 - MONITORAGGIO", _
                                             "ITA - STRINGA #019 - PROGRAMMAZIONE TEMPI", _
                                             "ITA - STRINGA #020 - INFO", _
                                             "ITA - STRINGA #021 - PANORAMICA", _
                                             "ITA - STRINGA #022 - PROTOCOLLO", _
                                             "ITA - STRINGA #023 - FUNZIONALITÀ", _
                                             "ITA - STRINGA #024 - STATO", _
                                             "ITA - STRINGA #025 - APPLICA", _
                                             "ITA - STRINGA #026 - ANNULLA", _
                                             "ITA - STRINGA #027 - Configurazione", _
                                             "ITA - STRINGA #028 - Ripristina la configurazione dei parametri di default", _
                                             "ITA - STRINGA #029 - Salva la configurazione attuale dei parametri di sistema", _
                                             "ITA - STRINGA #030 - Ripristina una configurazione precedentemente salvata", _
                                             "ITA - STRINGA #031 - Gestione firmware", _
                                             "ITA - STRINGA #032 - Rispristina la versione firmware di fabbrica", _
                                             "ITA - STRINGA #033 - Richiedi l'aggiornamento del firmware attuale", _
                                             "ITA - STRINGA #034 - Controllo hardware", _
                                             "ITA - STRINGA #035 - Effettua il riavvio completo dell'interfaccia", _
                                             "ITA - STRINGA #036 - Effettua il riavvio del modulo Bluetooth", _
                                             "ITA - STRINGA #037 - Stai per iniziare la procedura di caricamento del firmware originale del dispositivo." & vbNewLine & "Premi il pulsante di conferma per iniziare e segui le direttive sul display del dispositivo.", _
                                             "ITA - STRINGA #038 - Funzione 'Convalida'", _
                                             "ITA - STRINGA #039 - L'interfaccia presenterà in uscita i codici radio S500 ricevuti solo se sono stati precedentemente memorizzati", _
                                             "ITA - STRINGA #040 - Funzione 'Uomo presente'", _
                                             "ITA - STRINGA #041 - L'interfaccia ripeterà periodicamente in uscita i codici radio S500 e/o DKS al mantenimento del segnale di ingresso", _
                                             "ITA - STRINGA #042 - Funzione 'Segnalazioni sonore'", _
                                             "ITA - STRINGA #043 - L'interfaccia confermerà le funzionalità operative del sistema tramite segnalazioni sonore del buzzer interno", _
                                             "ITA - STRINGA #044 - Funzione 'Registrazione eventi'", _
                                             "ITA - STRINGA #045 - L'interfaccia registrerà in memoria interna tutte le richieste di attivazione ricevute dagli utenti abilitati", _
                                             "ITA - STRINGA #046 - ATTIVA", _
                                             "ITA - STRINGA #047 - DISATTIVA", _
                                             "ITA - STRINGA #048 - ATTIVO", _
                                             "ITA - STRINGA #049 - DISATTIVO", _
                                             "ITA - STRINGA #050 - WIEGAND 26 bit STANDARD", _
                                             "ITA - STRINGA #051 - WIEGAND 26 bit con codice SITO", _
                                             "ITA - STRINGA #052 - WIEGAND 26 bit con codice SITO e informazione di canale", _
                                             "ITA - STRINGA #053 - WIEGAND 37 bit STANDARD", _
                                             "ITA - STRINGA #054 - WIEGAND 37 bit con informazione di canale", _
                                             "ITA - STRINGA #055 - WIEGAND 37 bit con codice SITO", _
                                             "ITA - STRINGA #056 - WIEGAND 37 bit con codice SITO e informazione di canale", _
                                             "ITA - STRINGA #057 - WIEGAND 37 bit D10302", _
                                             "ITA - STRINGA #058 - WIEGAND 37 bit D10302 BCD", _
                                             "ITA - STRINGA #059 - WIEGAND 50 bit STANDARD", _
                                             "ITA - STRINGA #060 - WIEGAND 50 bit con informazione di canale", _
                                             "ITA - STRINGA #061 - ISO2 Magnetic Stripe Card", _
                                             "ITA - STRINGA #062 - SERIALE JGIE", _
                                             "ITA - STRINGA #063 - QUANOTIX Automatic Protocol", _
                                             "ITA - STRINGA #064 - Numero di serie", _
                                             "ITA - STRINGA #065 - Stato della memoria codici radio S500", _
                                             "ITA - STRINGA #066 - Stato della memoria codici utenti DKS", _
                                             "ITA - STRINGA #067 - Occupazione memoria registrazione eventi", _
                                             "ITA - STRINGA #068 - Richiedi sincronizzazione ora di sistema", _
                                             "ITA - STRINGA #069 - Stato degli ingressi dell'interfaccia", _
                                             "ITA - STRINGA #070 - Ponticello MEMO RADIO", _
                                             "ITA - STRINGA #071 - Ponticello REMOTE", _
                                             "ITA - STRINGA #072 - Ponticello MODALITY", _
                                             "ITA - STRINGA #073 - Ingresso ENABLE", _
                                             "ITA - STRINGA #074 - Ingresso DIP-SWITCH #1", _
                                             "ITA - STRINGA #075 - Ingresso DIP-SWITCH #2", _
                                             "ITA - STRINGA #076 - Ingresso DIP-SWITCH #3", _
                                             "ITA - STRINGA #077 - Ingresso DIP-SWITCH #4", _
                                             "ITA - STRINGA #078 - Modulo radio BLUETOOTH", _
                                             "ITA - STRINGA #079 - Versione del firmware del dispositivo", _
                                             "ITA - STRINGA #080 - Numero di serie dell'hardware del dispositivo", _
                                             "ITA - STRINGA #081 - Informazioni di collegamento ECU Bluetooth", _
                                             "ITA - STRINGA #082 - APERTO", _
                                             "ITA - STRINGA #083 - CHIUSO", _
                                             "ITA - STRINGA #084 - OFF", _
                                             "ITA - STRINGA #085 - ON", _
                                             "ITA - STRINGA #086 - PRONTO", _
                                             "ITA - STRINGA #087 - ACCOPPIATO", _
                                             "ITA - STRINGA #088 - -", _
                                             "ITA - STRINGA #089 - QUANOTIX ELETTRONICA S.p.a.", _
                                             "ITA - STRINGA #090 - Via Esempio, 1 - Zona Industriale", _
                                             "ITA - STRINGA #091 - 00000 Città (XX) - Italy", _
                                             "ITA - STRINGA #092 - +39 0000.00.00.11", _
                                             "ITA - STRINGA #093 - +39 0000.00.00.31", _
                                             "ITA - STRINGA #094 - sales.office@vendor-it.example", _
                                             "ITA - STRINGA #095 - www.vendor-it.example", _
                                             "ITA - STRINGA #096 - SELEZIONE" & vbNewLine & "MODALITÀ", _
                                             "ITA - STRINGA #097 - PROGRAMMAZIONE" & vbNewLine & "UTENTE", _
                                             "ITA - STRINGA #098 - PROGRAMMAZIONE" & vbNewLine & "CANALE", _
                                             "ITA - STRINGA #099 - Sincronizzazione dati in corso...", _
                                             "ITA - STRINGA #100 - Mod. 1 - UTENTE", _
                                             "ITA - STRINGA #101 - L'interfaccia deve convalidare il codice utente S500 o DKS ricevuto secondo una programmazione tempi settimanale. È possibile assegnare a ciscun utente fino a 8 eventi giornalieri di abilitazione o disabilitazione utente.", _
                                             "ITA - STRINGA #102 - Mod. 2 - CANALE", _
                                             "ITA - STRINGA #103 - L'interfaccia deve convalidare il canale che l'utente S500 o DKS vuole attivare secondo una programmazione tempi settimanale. È possibile assegnare a ciscuna delle 4 uscite fino a 8 eventi giornalieri di abilitazione o disabilitazione canale.", _
                                             "ITA - STRINGA #104 - Mod. 4 - AUTOMATICA - Calendario", _
                                             "ITA - STRINGA #105 - L'interfaccia agisce autonomamente sulle 4 uscite secondo una programmazione tempi settimanale . È possibile assegnare a ciscuna delle 4 uscite fino a 8 eventi giornalieri di attivazione o disattivazione canale." & vbNewLine & "È attivabile solo per i nuovi protocolli Quanotix e inibisce la ricezione radio S500 e DKS.", _
                                             "ITA - STRINGA #106 - Mod. 5 - AUTOMATICA - Astronomica", _
                                             "ITA - STRINGA #107 - L'interfaccia agisce autonomamente sulle 4 uscite secondo una programmazione tempi astronomica . È possibile assegnare a ciscuna delle 4 uscite un evento ALBA e un evento TRAMONTO per ogni giorno dell'anno e configurati a seconda della località di installazione impianto.", _
                                             "ITA - STRINGA #108 - LISTA UTENTI", _
                                             "ITA - STRINGA #109 - PROTOCOLLO QUANOTIX", _
                                             "ITA - STRINGA #110 - PROGRAMMAZIONE SETTIMANALE", _
                                             "ITA - STRINGA #111 - CANALE CH A", _
                                             "ITA - STRINGA #112 - CANALE CH B", _
                                             "ITA - STRINGA #113 - CANALE CH C", _
                                             "ITA - STRINGA #114 - CANALE CH D", _
                                             "ITA - STRINGA #115 - AGGIORNA", _
                                             "ITA - STRINGA #116 - IMPORTA", _
                                             "ITA - STRINGA #117 - ESPORTA", _
                                             "ITA - STRINGA #118 - MODIFICA", _
                                             "ITA - STRINGA #119 - LUN", _
                                             "ITA - STRINGA #120 - MAR", _
                                             "ITA - STRINGA #121 - MER", _
                                             "ITA - STRINGA #122 - GIO", _
                                             "ITA - STRINGA #123 - VEN", _
                                             "ITA - STRINGA #124 - SAB", _
                                             "ITA - STRINGA #125 - DOM", _
                                             "ITA - STRINGA #126 - EXTRA", _
                                             "ITA - STRINGA #127 - CANCELLA", _
                                             "ITA - STRINGA #128 - ABILITATO", _
                                             "ITA - STRINGA #129 - DISABILITATO", _
                                             "ITA - STRINGA #130 - Mod. 3 - MISTA", _
                                             "ITA - STRINGA #131 - L'interfaccia deve convalidare sia il codice utente S500 o DKS ricevuto sia il canale che si vuole attivare. La priorità di convalida è assegnata al controllo canale.", _
                                             "ITA - STRINGA #132 - Effettua il ripristino alle condizioni di fabbrica", _
                                             "ITA - STRINGA #133 - CONFERMA", _
                                             "ITA - STRINGA #134 - ANNULLA", _
                                             "ITA - STRINGA #135 - OK", _
                                             "ITA - STRINGA #136 - ATTENZIONE!" & vbNewLine & "Questa procedura ricaricherà la lista utenti memorizzati e la loro programmazione UTENTE." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #137 - ATTENZIONE!" & vbNewLine & "Questa procedura cancellerà l'intera programmazione UTENTE." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #138 - ATTENZIONE!" & vbNewLine & "Questa procedura annullerà ogni modifica apportata alla programmazione UTENTE." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #139 - ATTENZIONE!" & vbNewLine & "Questa procedura andrà a sovrascrivere la programmazione UTENTE precedente." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #140 - PULISCI", _
                                             "ITA - STRINGA #141 - CLONA", _
                                             "ITA - STRINGA #142 - ATTENZIONE!" & vbNewLine & "Questa procedura imposterà una programmazione UTENTE nulla per tutti gli utenti selezionati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #143 - ATTENZIONE!" & vbNewLine & "Questa procedura imposterà tutta la programmazione UTENTE visualizzata per gli utenti selezionati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #144 - Per un corretto funzionamento con questa versione di software è necessario aggiornare l'interfaccia." & vbNewLine & "L'aggiornamento causerà la perdita totale dei dati memorizzati." & vbNewLine & vbNewLine & "Prego confermare la procedura richiesta.", _
                                             "ITA - STRINGA #145 - SISTEMA BLOCCATO! Necessario aggiornamento interfaccia. Riavviare il software...", _
                                             "ITA - STRINGA #146 - ATTENZIONE!" & vbNewLine & "Questa procedura ripristinerà tutti i parametri alle condizioni di fabbrica." & vbNewLine & "Tutti i dati memorizzati andranno persi." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #147 - SETTIMANALE", _
                                             "ITA - STRINGA #148 - ABILITATO", _
                                             "ITA - STRINGA #149 - DISABILITATO", _
                                             "ITA - STRINGA #150 - ATTENZIONE!" & vbNewLine & "Questa procedura copierà la programmazione del giorno visualizzato sugli altri giorni della settimana." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #151 - gen", _
                                             "ITA - STRINGA #152 - feb", _
                                             "ITA - STRINGA #153 - mar", _
                                             "ITA - STRINGA #154 - apr", _
                                             "ITA - STRINGA #155 - mag", _
                                             "ITA - STRINGA #156 - giu", _
                                             "ITA - STRINGA #157 - lug", _
                                             "ITA - STRINGA #158 - ago", _
                                             "ITA - STRINGA #159 - set", _
                                             "ITA - STRINGA #160 - ott", _
                                             "ITA - STRINGA #161 - nov", _
                                             "ITA - STRINGA #162 - dic", _
                                             "ITA - STRINGA #163 - ATTENZIONE!" & vbNewLine & "Questa procedura ricaricherà la programmazione CANALE attualmente memorizzata." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #164 - ATTENZIONE!" & vbNewLine & "Questa procedura imposterà una programmazione CANALE nulla per tutti i canali d'uscita selezionati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #165 - ATTENZIONE!" & vbNewLine & "Questa procedura cancellerà l'intera programmazione CANALE." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #166 - ATTENZIONE!" & vbNewLine & "Questa procedura imposterà tutta la programmazione CANALE visualizzata per gli utenti selezionati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #167 - ATTENZIONE!" & vbNewLine & "Questa procedura annullerà ogni modifica apportata alla programmazione CANALE." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #168 - ATTENZIONE!" & vbNewLine & "Questa procedura andrà a sovrascrivere la programmazione CANALE precedente." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #169 - LISTA CANALI", _
                                             "ITA - STRINGA #170 - PROGRAMMAZIONE ASTRONOMICA", _
                                             "ITA - STRINGA #171 - Evento - ALBA", _
                                             "ITA - STRINGA #172 - Evento - TRAMONTO", _
                                             "ITA - STRINGA #173 - Località", _
                                             "ITA - STRINGA #174 - ATTIVAZIONE", _
                                             "ITA - STRINGA #175 - DISATTIVAZIONE", _
                                             "ITA - STRINGA #176 - Latitudine", _
                                             "ITA - STRINGA #177 - Longitudine", _
                                             "ITA - STRINGA #178 - CALCOLA", _
                                             "ITA - STRINGA #179 - Funzione 'Ora Legale'", _
                                             "ITA - STRINGA #180 - L'interfaccia passerà in automatico dall'ora solare all'ora legale", _
                                             "ITA - STRINGA #181 - LISTA EVENTI", _
                                             "ITA - STRINGA #182 - Funzione 'Sovrapposizione'", _
                                             "ITA - STRINGA #183 - L'interfaccia bloccherà la registrazione di ulteriori eventi quando lo spazio in memoria risulterà completamente occupato", _
                                             "ITA - STRINGA #184 - Funzione 'Monitoraggio'", _
                                             "ITA - STRINGA #185 - L'interfaccia registrerà in memoria solamente gli eventi degli utenti/canali attualmente abilitati all'accesso", _
                                             "ITA - STRINGA #186 - Gestione memoria eventi", _
                                             "ITA - STRINGA #187 - Cancellazione degli eventi in memoria", _
                                             "ITA - STRINGA #188 - Ripristino del progressivo totale degli eventi", _
                                             "ITA - STRINGA #189 - STATO MEMORIA", _
                                             "ITA - STRINGA #190 - CONFIGURAZIONE FILTRI", _
                                             "ITA - STRINGA #191 - Eventi in memoria:", _
                                             "ITA - STRINGA #192 - Occupazione memoria:", _
                                             "ITA - STRINGA #193 - Progressivo totale:", _
                                             "ITA - STRINGA #194 - ULTIMO EVENTO", _
                                             "ITA - STRINGA #195 - CARICA", _
                                             "ITA - STRINGA #196 - Giorno", _
                                             "ITA - STRINGA #197 - Canale", _
                                             "ITA - STRINGA #198 - Codice", _
                                             "ITA - STRINGA #199 - Tipologia", _
                                             "ITA - STRINGA #200 - SERIALE STANDARD", _
                                             "ITA - STRINGA #201 - ATTENZIONE!" & vbNewLine & "Questa procedura ricaricherà la lista utenti DKS memorizzati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #202 - ATTENZIONE!" & vbNewLine & "Questa procedura cancellerà l'intera memoria utenti DKS." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #203 - ATTENZIONE!" & vbNewLine & "Questa procedura annullerà ogni modifica apportata alla memoria utenti DKS." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #204 - ATTENZIONE!" & vbNewLine & "Questa procedura andrà a sovrascrivere la programmazione precedente della memoria utenti DKS." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #205 - GESTIONE CODICI ACCESSO REMOTO", _
                                             "ITA - STRINGA #206 - AGGIUNGI UTENTI", _
                                             "ITA - STRINGA #207 - Tipo", _
                                             "ITA - STRINGA #208 - Codice", _
                                             "ITA - STRINGA #209 - Quantità", _
                                             "ITA - STRINGA #210 - AGGIUNGI", _
                                             "ITA - STRINGA #211 - Descrizione", _
                                             "ITA - STRINGA #212 - Ultimo evento", _
                                             "ITA - STRINGA #213 - TOGLI", _
                                             "ITA - STRINGA #214 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Selezionare la tipologia dei codici utente che si vogliono aggiungere.", _
                                             "ITA - STRINGA #215 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Inserire il numero iniziale dei codici che si vogliono aggiungere.", _
                                             "ITA - STRINGA #216 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Inserire la quantità di codici che si vogliono aggiungere.", _
                                             "ITA - STRINGA #217 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Selezionare l'informazione di canale associata ai codici che si vogliono aggiungere.", _
                                             "ITA - STRINGA #218 - ATTENZIONE!" & vbNewLine & "Procedura di inserimento completata.", _
                                             "ITA - STRINGA #219 - Nuovi codici aggiunti: ", _
                                             "ITA - STRINGA #220 - ATTENZIONE!" & vbNewLine & "Sono stati selezionati sia codici TASTIERA sia codici RFID." & vbNewLine & "La modifica multipla dei codici DKS prevede l'uniformità della selezione.", _
                                             "ITA - STRINGA #221 - ATTENZIONE!" & vbNewLine & "Vuoi caricare anche l'ultimo evento in memoria per ciascun utente?" & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #222 - LISTA CODICI", _
                                             "ITA - STRINGA #223 - ATTENZIONE!" & vbNewLine & "Questa procedura ricaricherà la lista codici S500 memorizzati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #224 - ATTENZIONE!" & vbNewLine & "Questa procedura cancellerà l'intera memoria codici S500." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #225 - ATTENZIONE!" & vbNewLine & "Questa procedura annullerà ogni modifica apportata alla memoria codici S500." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #226 - ATTENZIONE!" & vbNewLine & "Questa procedura andrà a sovrascrivere la programmazione precedente della memoria codici S500." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #227 - ATTENZIONE!" & vbNewLine & "Vuoi caricare anche l'ultimo evento in memoria per ciascun codice?" & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #228 - AGGIUNGI CODICI", _
                                             "ITA - STRINGA #229 - Seleziona la destinazione per il salvataggio del file in esportazione", _
                                             "ITA - STRINGA #230 - Esportazione dati in corso...", _
                                             "ITA - STRINGA #231 - Importazione dati in corso...", _
                                             "ITA - STRINGA #232 - ATTENZIONE!" & vbNewLine & "Questa procedura esporterà su file i dati richiesti." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #233 - L'esportazione si è conclusa correttamente." & vbNewLine & vbNewLine & "Il salvataggio su file dei dati richiesti è completo.", _
                                             "ITA - STRINGA #234 - ATTENZIONE!" & vbNewLine & "Questa procedura configurerà l'interfaccia con i dati importati." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #235 - Seleziona il file di importazione dati valido", _
                                             "ITA - STRINGA #236 - L'importazione si è conclusa correttamente." & vbNewLine & vbNewLine & "L'interfaccia si è configurata con i dati importati.", _
                                             "ITA - STRINGA #237 - ATTENZIONE!" & vbNewLine & "Si è verificato un errore inaspettato ed è necessario ripetere l'intera procedura richiesta.", _
                                             "ITA - STRINGA #238 - ATTENZIONE!" & vbNewLine & "Il file selezionato non sembra essere presente su disco." & vbNewLine & vbNewLine & "Prego controllare la selezione effettuata.", _
                                             "ITA - STRINGA #239 - ATTENZIONE!" & vbNewLine & "Il file selezionato non sembra avere la dimensione corretta." & vbNewLine & vbNewLine & "Prego controllare la selezione effettuata.", _
                                             "ITA - STRINGA #240 - ATTENZIONE!" & vbNewLine & "Il file selezionato sembra essere corrotto." & vbNewLine & vbNewLine & "Prego controllare la selezione effettuata.", _
                                             "ITA - STRINGA #241 - ATTENZIONE!" & vbNewLine & "Il file selezionato non contiene dati conformi all'operazione desiderata." & vbNewLine & vbNewLine & "Prego controllare la selezione effettuata.", _
                                             "ITA - STRINGA #242 - ATTENZIONE!" & vbNewLine & "Il file selezionato contiene dati generati da una versione software differente e non è possibile procedere con l'operazione desiderata." & vbNewLine & vbNewLine & "Prego controllare la selezione effettuata.", _
                                             "ITA - STRINGA #243 - ATTENZIONE!" & vbNewLine & "Il file selezionato contiene dati che si riferiscono ad un altro prodotto." & vbNewLine & vbNewLine & "Prego controllare la selezione effettuata.", _
                                             "ITA - STRINGA #244 - L'importazione si è conclusa correttamente." & vbNewLine & vbNewLine & "L'interfaccia è ora in modalità modifica per confermare o annullare l'importazione.", _
                                             "ITA - STRINGA #245 - ATTENZIONE!" & vbNewLine & "Gli eventi in memoria sono stati filtrati." & vbNewLine & "Prego confermare l'esportazione parziale degli eventi in memoria o annullare i filtri attivi e riprovare.", _
                                             "ITA - STRINGA #246 - Scusate ma un errore imprevisto ha causato il blocco dell'applicazione che verrà ora terminata.", _
                                             "ITA - STRINGA #247 - Errore inaspettato", _
                                             "ITA - STRINGA #248 - La versione di questo software è troppo vecchia per gestire correttamente la scheda dell'interfaccia." & vbNewLine & vbNewLine & "Prego disinstallare l'attuale versione e provvedere all'aggiornamento software.", _
                                             "ITA - STRINGA #249 - SISTEMA BLOCCATO! Necessario aggiornamento applicazione PC. Chiudere, disinstallare e aggiornare...", _
                                             "ITA - STRINGA #250 - ATTENZIONE!" & vbNewLine & "Il file selezionato è già esistente." & vbNewLine & vbNewLine & "Prego confermare la modalità di esportazione.", _
                                             "ITA - STRINGA #251 - SOVRASCRIVI", _
                                             "ITA - STRINGA #252 - AGGIUNGI", _
                                             "ITA - STRINGA #253 - Digitare PIN d'accesso...", _
                                             "ITA - STRINGA #254 - PIN errato. Riprova o fai clic su PIN dimenticato per reimpostarlo. Tentativi rimasti: ", _
                                             "ITA - STRINGA #255 - PIN dimenticato?", _
                                             "ITA - STRINGA #256 - AVANTI", _
                                             "ITA - STRINGA #257 - HAI DIMENTICATO IL PIN!", _
                                             "ITA - STRINGA #258 - RESETTA :", _
                                             "ITA - STRINGA #259 - Il PIN verrà disabilitato e l'interfaccia perderà tutte le informazioni in memoria.", _
                                             "ITA - STRINGA #260 - RESETTA", _
                                             "ITA - STRINGA #261 - SBLOCCA :", _
                                             "ITA - STRINGA #262 - Genera un codice da comunicare alla Quanotix Elettronica per sbloccare il PIN.", _
                                             "ITA - STRINGA #263 - SBLOCCA", _
                                             "ITA - STRINGA #264 - ATTENZIONE!" & vbNewLine & "Questa procedura disabiliterà la richiesta di inserimento PIN e ripristinerà tutti i parametri alle condizioni di fabbrica." & vbNewLine & "Tutti i dati memorizzati andranno persi." & vbNewLine & vbNewLine & "Prego confermare la richiesta.", _
                                             "ITA - STRINGA #265 - Scegli una delle seguenti opzioni:", _
                                             "ITA - STRINGA #266 - RICHIESTA SBLOCCO PIN!", _
                                             "ITA - STRINGA #267 - Sequenza di controllo", _
                                             "ITA - STRINGA #268 - Sequenza di sblocco", _
                                             "ITA - STRINGA #269 - ATTENZIONE!" & vbNewLine & "Si è verificato un errore insapettato durante l'accesso ai dati dell'interfaccia.", _
                                             "ITA - STRINGA #270 - ATTENZIONE!" & vbNewLine & "Il codice di sblocco inserito non risulta corretto." & vbNewLine & "Contattare l'assistenza tecnica per ulteriori informazioni.", _
                                             "ITA - STRINGA #271 - Gestione PIN", _
                                             "ITA - STRINGA #272 - Modifica del PIN d'accesso", _
                                             "ITA - STRINGA #273 - MODIFICA CODICE PIN", _
                                             "ITA - STRINGA #274 - Il codice PIN risulta ABILITATO.", _
                                             "ITA - STRINGA #275 - Il codice PIN risulta DISABILITATO.", _
                                             "ITA - STRINGA #276 - DISABILITA", _
                                             "ITA - STRINGA #277 - ABILITA", _
                                             "ITA - STRINGA #278 - Inserisci codice PIN attuale", _
                                             "ITA - STRINGA #279 - Inserisci il nuovo codice PIN", _
                                             "ITA - STRINGA #280 - Conferma il nuovo codice PIN", _
                                             "ITA - STRINGA #281 - ATTENZIONE!" & vbNewLine & "Inserimento dati incompleto." & vbNewLine & "Verifica l'inserimento di tutti i dati richiesti e riprova.", _
                                             "ITA - STRINGA #282 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Il PIN attuale non corrisponde ai dati inseriti.", _
                                             "ITA - STRINGA #283 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "I nuovi PIN inseriti non corrispondono.", _
                                             "ITA - STRINGA #284 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Il nuovo PIN non può essere nullo o uguale al PIN precedente.", _
                                             "ITA - STRINGA #285 - ATTENZIONE!" & vbNewLine & "La modifica del PIN si è conclusa correttamente.", _
                                             "ITA - STRINGA #286 - Gestione abilitazione / disabilitazione del PIN d'accesso", _
                                             "ITA - STRINGA #287 - ATTENZIONE!" & vbNewLine & "Il codice PIN deve essere prima abilitato.", _
                                             "ITA - STRINGA #288 - DISABILITA CODICE PIN", _
                                             "ITA - STRINGA #289 - ABILITA CODICE PIN", _
                                             "ITA - STRINGA #290 - ATTENZIONE!" & vbNewLine & "Inserimento dati non corretto." & vbNewLine & "Il nuovo PIN non può essere nullo.", _
                                             "ITA - STRINGA #291 - La disabilitazione del PIN si è conclusa correttamente", _
                                             "ITA - STRINGA #292 - L'abilitazione del PIN si è conclusa correttamente", _
                                             "ITA - STRINGA #293 - Funzione 'Blocco Tasti'", _
                                             "ITA - STRINGA #294 - I tasti MEMO e DEL dell'interfaccia risulteranno bloccati", _
                                             "ITA - STRINGA #295 - ATTENZIONE!" & vbNewLine & "Seleziona la tipologia del file di esportazione:" & vbNewLine & vbNewLine & "BACKUP: criptato, permette di ricaricare i dati" & vbNewLine & vbNewLine & "EXCEL: in chiaro, dati visualizzabili in Excel", _
                                             "ITA - STRINGA #296 - BACKUP", _
                                             "ITA - STRINGA #297 - EXCEL", _
                                             "ITA - STRINGA #298 - #ita298", _
                                             "ITA - STRINGA #299 - #ita299", _
                                             "ITA - STRINGA #300 - #ita300"}, _
                                            New String() {"ENG - STRINGA #000 - ", _
                                             "ENG - STRINGA #001 - Device READY", _
                                             "ENG - STRINGA #002 - There is a valid firmware ready to be exported to a PC file." & vbNewLine & "Do you want to export it?", _
                                             "ENG - STRINGA #003 - Select file export destination", _
                                             "ENG - STRINGA #004 - Export firmware data in progress...", _
                                             "ENG - STRINGA #005 - An unexpected error occurred." & vbNewLine & "Repeat the entire procedure.", _
                                             "ENG - STRINGA #006 - Firmware export completed successfully.", _
                                             "ENG - STRINGA #007 - You are now starting a Firmware Backup of the device." & vbNewLine & "Press the confirm button to start and follow the instructions shown on the device display.", _
                                             "ENG - STRINGA #008 - You are now starting a Device Firmware Update." & vbNewLine & "Are you sure you want to proceed?", _
                                             "ENG - STRINGA #009 - Select a valid Quanotix Firmware file", _
                                             "ENG - STRINGA #010 - The file selected is not valid." & vbNewLine & "Repeat the entire procedure.", _
                                             "ENG - STRINGA #011 - Inport firmware data in progress...", _
                                             "ENG - STRINGA #012 - Firmware Inport completed successfully." & vbNewLine & "Follow the instructions shown on the device display.", _
                                             "ENG - STRINGA #013 - You have to perform a Firmware Update of the device connected to work properly with this software version." & vbNewLine & "Are you sure to start this procedure?", _
                                             "ENG - STRINGA #014 - There is a valid Firmware ready to be upload on device." & vbNewLine & "Press the confirm button to start and follow the instructions shown on the device display.", _
                                             "ENG - STRINGA #015 - SYSTEM SETUP", _
                                             "ENG - STRINGA #016 - S500 CODES MANAGEMENT", _
                                             "ENG - STRINGA #017 - DKS USERS MANAGEMENT", _
                                             "ENG - STRINGA #018 - REAL TIME MONITOR", _
                                             "ENG - STRINGA #019 - PROGRAMMING TIMER", _
                                             "ENG - STRINGA #020 - INFO", _
                                             "ENG - STRINGA #021 - OVERVIEW", _
                                             "ENG - STRINGA #022 - PROTOCOL", _
                                             "ENG - STRINGA #023 - FUNCTIONALITY", _
                                             "ENG - STRINGA #024 - STATUS", _
                                             "ENG - STRINGA #025 - APPLY", _
                                             "ENG - STRINGA #026 - CANCEL", _
                                             "ENG - STRINGA #027 - Setup", _
                                             "ENG - STRINGA #028 - Reset to default parameters", _
                                             "ENG - STRINGA #029 - Save the current system parameters", _
                                             "ENG - STRINGA #030 - Restore a previously saved set of system parameters", _
                                             "ENG - STRINGA #031 - Firmware management", _
                                             "ENG - STRINGA #032 - Restore the firmware factory version", _
                                             "ENG - STRINGA #033 - Request current firmware update", _
                                             "ENG - STRINGA #034 - Hardware control", _
                                             "ENG - STRINGA #035 - Carry out a complete interface restart", _
                                             "ENG - STRINGA #036 - Carry out a complete bluetooth module restart", _
                                             "ENG - STRINGA #037 - You are about to load the device's original firmware." & vbNewLine & "Press confirm and follow the instructions on the device display.", _
                                             "ENG - STRINGA #038 - 'Confirmation' function", _
                                             "ENG - STRINGA #039 - The interface will only output the received S500 codes if they have been previously memorised", _
                                             "ENG - STRINGA #040 - 'Dead man' function", _
                                             "ENG - STRINGA #041 - The interface will output the received S500 radio codes and/or DKS codes periodically while the input signal is maintained", _
                                             "ENG - STRINGA #042 - 'Audible signal' function", _
                                             "ENG - STRINGA #043 - The interface will confirm the system operating functions with the sounding of the internal buzzer", _
                                             "ENG - STRINGA #044 - 'Recording event' function", _
                                             "ENG - STRINGA #045 - The interface will memorise all the activation requests received from enabled users", _
                                             "ENG - STRINGA #046 - ACTIVE", _
                                             "ENG - STRINGA #047 - INACTIVE", _
                                             "ENG - STRINGA #048 - ACTIVE", _
                                             "ENG - STRINGA #049 - INACTIVE", _
                                             "ENG - STRINGA #050 - WIEGAND 26 bit STANDARD", _
                                             "ENG - STRINGA #051 - WIEGAND 26 bit with site code", _
                                             "ENG - STRINGA #052 - WIEGAND 26 bit with site code and channel information", _
                                             "ENG - STRINGA #053 - WIEGAND 37 bit STANDARD", _
                                             "ENG - STRINGA #054 - WIEGAND 37 bit with channel information", _
                                             "ENG - STRINGA #055 - WIEGAND 37 bit with site code", _
                                             "ENG - STRINGA #056 - WIEGAND 37 bit with site code and channel information", _
                                             "ENG - STRINGA #057 - WIEGAND 37 bit D10302", _
                                             "ENG - STRINGA #058 - WIEGAND 37 bit D10302 BCD", _
                                             "ENG - STRINGA #059 - WIEGAND 50 bit STANDARD", _
                                             "ENG - STRINGA #060 - WIEGAND 50 bit with channel information", _
                                             "ENG - STRINGA #061 - ISO2 Magnetic Stripe Card", _
                                             "ENG - STRINGA #062 - SERIAL JGIE", _
                                             "ENG - STRINGA #063 - QUANOTIX Automatic Protocol", _
                                             "ENG - STRINGA #064 - Serial number", _
                                             "ENG - STRINGA #065 - S500 radio code memory status", _
                                             "ENG - STRINGA #066 - DKS code memory status", _
                                             "ENG - STRINGA #067 - Memory storage and event registration", _
                                             "ENG - STRINGA #068 - Request system time synchronisation", _
                                             "ENG - STRINGA #069 - Status of the interface inputs", _
                                             "ENG - STRINGA #070 - REMOTE MEMORISE JUMPER", _
                                             "ENG - STRINGA #071 - REMOTE jumper", _
                                             "ENG - STRINGA #072 - MODALITY jumper", _
                                             "ENG - STRINGA #073 - ENABLE input", _
                                             "ENG - STRINGA #074 - DIP-SWITCH #1 input", _
                                             "ENG - STRINGA #075 - DIP-SWITCH #2 input", _
                                             "ENG - STRINGA #076 - DIP-SWITCH #3 input", _
                                             "ENG - STRINGA #077 - DIP-SWITCH #4 input", _
                                             "ENG - STRINGA #078 - Bluetooth radio module", _
                                             "ENG - STRINGA #079 - Device firmware version", _
                                             "ENG - STRINGA #080 - Device hardware serial number", _
                                             "ENG - STRINGA #081 - ECU Bluetooth connection information", _
                                             "ENG - STRINGA #082 - OPENED", _
                                             "ENG - STRINGA #083 - CLOSED", _
                                             "ENG - STRINGA #084 - OFF", _
                                             "ENG - STRINGA #085 - ON", _
                                             "ENG - STRINGA #086 - READY", _
                                             "ENG - STRINGA #087 - PAIRED", _
                                             "ENG - STRINGA #088 - -", _
                                             "ENG - STRINGA #089 - QUANOTIX ELETTRONICA S.p.a.", _
                                             "ENG - STRINGA #090 - Via Esempio, 1 - Zona Industriale", _
                                             "ENG - STRINGA #091 - 00000 Città (XX) - Italy", _
                                             "ENG - STRINGA #092 - +39 0000.00.00.11", _
                                             "ENG - STRINGA #093 - +39 0000.00.00.31", _
                                             "ENG - STRINGA #094 - sales.office@vendor-it.example", _
                                             "ENG - STRINGA #095 - www.vendor-it.example", _
                                             "ENG - STRINGA #096 - MODALITY" & vbNewLine & "SELECTION", _
                                             "ENG - STRINGA #097 - PROGRAMMING" & vbNewLine & "USER", _
                                             "ENG - STRINGA #098 - PROGRAMMING" & vbNewLine & "CHANNEL", _
                                             "ENG - STRINGA #099 - Data synchronization in progress...", _
                                             "ENG - STRINGA #100 - Mod. 1 - USER", _
                                             "ENG - STRINGA #101 - The interface has to validate the received S500 or DKS user code according to a weekly time programming system. Up to 8 daily user enable or disable events may be assigned to each user.", _
                                             "ENG - STRINGA #102 - Mod. 2 - CHANNEL", _
                                             "ENG - STRINGA #103 - The interface has to validate the S500 or DKS channel to be activated according to a weekly time programming system. Up to 8 daily enable or disable events may be assigned to each one of the 4 available outputs.", _
                                             "ENG - STRINGA #104 - Mod. 4 - AUTO - Weekly", _
                                             "ENG - STRINGA #105 - The interface autonomously commends the  4 outputs according to a weekly time programming system. Up to 8 daily enable or disable events may be assigned to each one of the 4 available outputs. May only be used with the new Quanotix protocolls and it blocks S500 radio reception and DKS code reception.", _
                                             "ENG - STRINGA #106 - Mod. 5 - AUTO - Astronomical", _
                                             "ENG - STRINGA #107 - The interface autonomously commends the  4 outputs according to an astronomoical time programming system.  A dawn or dusk event may be assigned  to each one of the 4 available outputs every day of the year and set up according to the location of the installation.", _
                                             "ENG - STRINGA #108 - USER LIST", _
                                             "ENG - STRINGA #109 - QUANOTIX PROTOCOL", _
                                             "ENG - STRINGA #110 - WEEKLY SCHEDULE", _
                                             "ENG - STRINGA #111 - CHANNEL CH A", _
                                             "ENG - STRINGA #112 - CHANNEL CH B", _
                                             "ENG - STRINGA #113 - CHANNEL CH C", _
                                             "ENG - STRINGA #114 - CHANNEL CH D", _
                                             "ENG - STRINGA #115 - REFRESH", _
                                             "ENG - STRINGA #116 - INPORT", _
                                             "ENG - STRINGA #117 - EXPORT", _
                                             "ENG - STRINGA #118 - MODIFY", _
                                             "ENG - STRINGA #119 - MON", _
                                             "ENG - STRINGA #120 - TUE", _
                                             "ENG - STRINGA #121 - WED", _
                                             "ENG - STRINGA #122 - THU", _
                                             "ENG - STRINGA #123 - FRI", _
                                             "ENG - STRINGA #124 - SAT", _
                                             "ENG - STRINGA #125 - SUN", _
                                             "ENG - STRINGA #126 - EXTRA", _
                                             "ENG - STRINGA #127 - RESET", _
                                             "ENG - STRINGA #128 - ENABLED", _
                                             "ENG - STRINGA #129 - DISABLED", _
                                             "ENG - STRINGA #130 - Mod. 3 - MIXED", _
                                             "ENG - STRINGA #131 - The interface has to validate the received user codes for both the S500 and the DKS and the channel you wish to activate. Validation procedeure priority is assigned to the channel control.", _
                                             "ENG - STRINGA #132 - Restore to factory conditions", _
                                             "ENG - STRINGA #133 - CONFIRM", _
                                             "ENG - STRINGA #134 - CANCEL", _
                                             "ENG - STRINGA #135 - OK", _
                                             "ENG - STRINGA #136 - ATTENTION!" & vbNewLine & "This procedure will reload the memorised user list as well as their USER programming." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #137 - ATTENTION!" & vbNewLine & "This procedure will cancel all USER programming." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #138 - ATTENTION!" & vbNewLine & "This procedure will cancel all to USER programming modifications carried out." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #139 - ATTENTION!" & vbNewLine & "This procedure will overwrite the previous USER programming." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #140 - CLEAR", _
                                             "ENG - STRINGA #141 - CLONE", _
                                             "ENG - STRINGA #142 - ATTENTION!" & vbNewLine & "This procedure will set USER programming to null for all the chosen users." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #143 - ATTENTION!" & vbNewLine & "This procedeure will set all shown USER programming for all the chosen users." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #144 - In order for this software version to function correctly the interface must be updated." & vbNewLine & "Updating will result in total loss of stored data." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #145 - SYSTEM BLOCKED! The interface must be updated. Reset the software...", _
                                             "ENG - STRINGA #146 - ATTENTION!" & vbNewLine & "This procedure will restore all parameters to their factory settings." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #147 - WEEKLY", _
                                             "ENG - STRINGA #148 - FORCED ENABLED", _
                                             "ENG - STRINGA #149 - FORCED DISABLED", _
                                             "ENG - STRINGA #150 - ATTENTION!" & vbNewLine & "This procedure will copy the programming for the indicated day to the other days of the week." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #151 - jan", _
                                             "ENG - STRINGA #152 - feb", _
                                             "ENG - STRINGA #153 - mar", _
                                             "ENG - STRINGA #154 - apr", _
                                             "ENG - STRINGA #155 - may", _
                                             "ENG - STRINGA #156 - jun", _
                                             "ENG - STRINGA #157 - jul", _
                                             "ENG - STRINGA #158 - aug", _
                                             "ENG - STRINGA #159 - sept", _
                                             "ENG - STRINGA #160 - oct", _
                                             "ENG - STRINGA #161 - nov", _
                                             "ENG - STRINGA #162 - dec", _
                                             "ENG - STRINGA #163 - ATTENTION!" & vbNewLine & "This procedure will reload the memorised CHANNEL programming system." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #164 - ATTENTION!" & vbNewLine & "This procedure will set a null CHANNEL programming system for all the output channels selected." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #165 - ATTENTION!" & vbNewLine & "This procedure will cancel the entire CHANNEL programming system." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #166 - ATTENTION!" & vbNewLine & "This procedure will Set the entire CHANNEL programming system displayed For the selected users." & vbNewLine & vbNewLine & "Please confirm the request", _
                                             "ENG - STRINGA #167 - ATTENTION!" & vbNewLine & "This procedure will cancel any changes made to the CHANNEL programming system." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #168 - ATTENTION!" & vbNewLine & "This procedure will overwrite the previous CHANNEL programming system." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #169 - CHANNEL LIST", _
                                             "ENG - STRINGA #170 - ASTRONOMICAL SCHEDULE", _
                                             "ENG - STRINGA #171 - Event - SUNRISE", _
                                             "ENG - STRINGA #172 - Event - SUNSET", _
                                             "ENG - STRINGA #173 - Location", _
                                             "ENG - STRINGA #174 - ACTIVATION", _
                                             "ENG - STRINGA #175 - DEACTIVATION", _
                                             "ENG - STRINGA #176 - Latitude", _
                                             "ENG - STRINGA #177 - Longitude", _
                                             "ENG - STRINGA #178 - CALCULATE", _
                                             "ENG - STRINGA #179 - 'Daylight Saving Time' function", _
                                             "ENG - STRINGA #180 - The interface will automatically switch from standard time to daylight saving time", _
                                             "ENG - STRINGA #181 - EVENT LIST", _
                                             "ENG - STRINGA #182 - 'Overlapping' function", _
                                             "ENG - STRINGA #183 - The interface will block the recording of further events when the memory is completely full", _
                                             "ENG - STRINGA #184 - 'Monitoring' function", _
                                             "ENG - STRINGA #185 - The interface will only memorise the events of users/channels currently enabled to access them", _
                                             "ENG - STRINGA #186 - Management of event memory", _
                                             "ENG - STRINGA #187 - Deletion of memorised events", _
                                             "ENG - STRINGA #188 - Resetting of progressive total of events", _
                                             "ENG - STRINGA #189 - MEMORY STATUS", _
                                             "ENG - STRINGA #190 - FILTER CONFIGURATION", _
                                             "ENG - STRINGA #191 - Memorised events:", _
                                             "ENG - STRINGA #192 - Memory storage:", _
                                             "ENG - STRINGA #193 - Progressive total:", _
                                             "ENG - STRINGA #194 - LAST EVENT", _
                                             "ENG - STRINGA #195 - LOAD", _
                                             "ENG - STRINGA #196 - Day", _
                                             "ENG - STRINGA #197 - Channel", _
                                             "ENG - STRINGA #198 - Code", _
                                             "ENG - STRINGA #199 - Type", _
                                             "ENG - STRINGA #200 - STANDARD SERIAL", _
                                             "ENG - STRINGA #201 - ATTENTION!" & vbNewLine & "This procedure will reload the list of memorised DKS users." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #202 - ATTENTION!" & vbNewLine & "This procedure will delete the entire memory of DKS users." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #203 - ATTENTION!" & vbNewLine & "This procedure will cancel any changes made to the DKS user memory." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #204 - ATTENTION!" & vbNewLine & "This procedure will overwrite the previous programming of the DKS user memory." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #205 - MANAGEMENT OF REMOTE ACCESS CODES", _
                                             "ENG - STRINGA #206 - ADD USERS", _
                                             "ENG - STRINGA #207 - Type", _
                                             "ENG - STRINGA #208 - Code", _
                                             "ENG - STRINGA #209 - Quantity", _
                                             "ENG - STRINGA #210 - ADD", _
                                             "ENG - STRINGA #211 - Description", _
                                             "ENG - STRINGA #212 - Last event", _
                                             "ENG - STRINGA #213 - REMOVE", _
                                             "ENG - STRINGA #214 - ATTENTION!" & vbNewLine & "Incorrect data entered." & vbNewLine & "Select the type of user codes you want to add.", _
                                             "ENG - STRINGA #215 - ATTENTION!" & vbNewLine & "Incorrect data entered." & vbNewLine & "Enter the initial number of codes you want to add.", _
                                             "ENG - STRINGA #216 - ATTENTION!" & vbNewLine & "Incorrect data entered." & vbNewLine & "Enter the number of codes you want to add.", _
                                             "ENG - STRINGA #217 - ATTENTION!" & vbNewLine & "Incorrect data entered." & vbNewLine & "Select the channel information associated with the codes you want to add.", _
                                             "ENG - STRINGA #218 - ATTENTION!" & vbNewLine & "Data entered successfully.", _
                                             "ENG - STRINGA #219 - New codes added:", _
                                             "ENG - STRINGA #220 - ATTENTION!" & vbNewLine & "Both KEYBOARD and RFID codes have been selected." & vbNewLine & "Multiple changes of the DKS codes requires uniformity of the selection.", _
                                             "ENG - STRINGA #221 - ATTENTION!" & vbNewLine & "Do you also want to load the last event memorised for each user?" & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #222 - CODE LIST", _
                                             "ENG - STRINGA #223 - ATTENTION!" & vbNewLine & "This procedure will reload the memorised S500 code list." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #224 - ATTENTION!" & vbNewLine & "This procedure will delete the entire memory of S500 codes." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #225 - ATTENTION!" & vbNewLine & "This procedure will cancel any changes made to the S500 code memory." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #226 - ATTENTION!" & vbNewLine & "This procedure will overwrite the previous programming of the S500 code memory." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #227 - ATTENTION!" & vbNewLine & "Do you also want to load the last event memorised for each code?" & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #228 - ADD CODES", _
                                             "ENG - STRINGA #229 - Select the destination for saving the exported file", _
                                             "ENG - STRINGA #230 - Exporting data…", _
                                             "ENG - STRINGA #231 - Importing data…", _
                                             "ENG - STRINGA #232 - ATTENTION!" & vbNewLine & "This procedure will export the requested data to a file." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #233 - The data has been exported correctly." & vbNewLine & vbNewLine & "The data has been saved.", _
                                             "ENG - STRINGA #234 - ATTENTION!" & vbNewLine & "This procedure will configure the interface with the imported data." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #235 - Select a valid file for importing the data.", _
                                             "ENG - STRINGA #236 - Data imported correctly." & vbNewLine & vbNewLine & "The interface has been configured with the imported data.", _
                                             "ENG - STRINGA #237 - ATTENTION!" & vbNewLine & "An unexpected error has occurred. Repeat the entire procedure.", _
                                             "ENG - STRINGA #238 - ATTENTION!" & vbNewLine & "The file selected does not appear to be on the drive." & vbNewLine & vbNewLine & "Please check the selection.", _
                                             "ENG - STRINGA #239 - ATTENTION!" & vbNewLine & "The size of the file selected is incorrect." & vbNewLine & vbNewLine & "Please check the selection.", _
                                             "ENG - STRINGA #240 - ATTENTION!" & vbNewLine & "The file selected is corrupt." & vbNewLine & vbNewLine & "Please check the selection.", _
                                             "ENG - STRINGA #241 - ATTENTION!" & vbNewLine & "The file selected does not contain data conforming to the desired operation." & vbNewLine & vbNewLine & "Please check the selection.", _
                                             "ENG - STRINGA #242 - ATTENTION!" & vbNewLine & "The file selected contains data generated by a different software version and the operation cannot be executed." & vbNewLine & vbNewLine & "Please check the selection.", _
                                             "ENG - STRINGA #243 - ATTENTION!" & vbNewLine & "The file selected contains data referring to another product." & vbNewLine & vbNewLine & "Please check the selection.", _
                                             "ENG - STRINGA #244 - The data has been imported correctly." & vbNewLine & "The interface is now in edit mode to confirm or cancel the importing operation.", _
                                             "ENG - STRINGA #245 - ATTENTION!" & vbNewLine & "The memorised events have been filtered." & vbNewLine & "Please confirm the partial exporting of the memorised events or delete the active filters and try again.", _
                                             "ENG - STRINGA #246 - Sorry, but an unexpected error has caused the application to crash. It will now be terminated.", _
                                             "ENG - STRINGA #247 - Unexpected error", _
                                             "ENG - STRINGA #248 - The version of this software is too old to properly manage the interface board." & vbNewLine & vbNewLine & "Please uninstall the current version and update the software.", _
                                             "ENG - STRINGA #249 - SYSTEM LOCKED! PC application update required. Close, uninstall and update...", _
                                             "ENG - STRINGA #250 - ATTENZIONE!" & vbNewLine & "The selected file already exists." & vbNewLine & vbNewLine & "Please confirm the export mode.", _
                                             "ENG - STRINGA #251 - OVERWRITE", _
                                             "ENG - STRINGA #252 - ADD", _
                                             "ENG - STRINGA #253 - Enter PIN…", _
                                             "ENG - STRINGA #254 - Wrong PIN. Try again or click forgotten PIN to reset. Attempts remaining: ", _
                                             "ENG - STRINGA #255 - Forgotten your PIN?", _
                                             "ENG - STRINGA #256 - NEXT", _
                                             "ENG - STRINGA #257 - HAVE YOU FORGOTTEN YOUR PIN!", _
                                             "ENG - STRINGA #258 - RESET :", _
                                             "ENG - STRINGA #259 - The PIN will be disabled and all stored data will be lost.", _
                                             "ENG - STRINGA #260 - RESET", _
                                             "ENG - STRINGA #261 - UNLOCK :", _
                                             "ENG - STRINGA #262 - Generates a code to be communicated to Quanotix Elettronic for unlocking the PIN.", _
                                             "ENG - STRINGA #263 - UNLOCK", _
                                             "ENG - STRINGA #264 - ATTENTION!" & vbNewLine & "This procedure will disable the PIN entry request and reset all settings to factory settings." & vbNewLine & "All stored data will be lost." & vbNewLine & vbNewLine & "Please confirm the request.", _
                                             "ENG - STRINGA #265 - Choose one of the following options:", _
                                             "ENG - STRINGA #266 - PIN UNLOCK REQUEST!", _
                                             "ENG - STRINGA #267 - Control sequence", _
                                             "ENG - STRINGA #268 - Unlocking sequence", _
                                             "ENG - STRINGA #269 - ATTENTION!" & vbNewLine & "An unexpected error occurred while accessing the interface data.", _
                                             "ENG - STRINGA #270 - ATTENTION!" & vbNewLine & "The unlock code entered is incorrect." & vbNewLine & "Contact technical support for more information.", _
                                             "ENG - STRINGA #271 - PIN management", _
                                             "ENG - STRINGA #272 - Changing login PIN", _
                                             "ENG - STRINGA #273 - CHANGE PIN CODE", _
                                             "ENG - STRINGA #274 - The PIN code is ENABLED.", _
                                             "ENG - STRINGA #275 - The PIN code is DISABLED.", _
                                             "ENG - STRINGA #276 - DISABLE", _
                                             "ENG - STRINGA #277 - ENABLE", _
                                             "ENG - STRINGA #278 - Enter current PIN code", _
                                             "ENG - STRINGA #279 - Enter new PIN code", _
                                             "ENG - STRINGA #280 - Confirm new PIN code", _
                                             "ENG - STRINGA #281 - ATTENTION!" & vbNewLine & "Incomplete data entry." & vbNewLine & "Check that you have entered all the required data and try again.", _
                                             "ENG - STRINGA #282 - ATTENTION!" & vbNewLine & "Incorrect data entry." & vbNewLine & "The current PIN does not match the data entered.", _
                                             "ENG - STRINGA #283 - ATTENTION!" & vbNewLine & "Incorrect data entry." & vbNewLine & "The new PINs entered do not match.", _
                                             "ENG - STRINGA #284 - ATTENTION!" & vbNewLine & "Incorrect data entry." & vbNewLine & "The new PIN cannot be null or the same as the old PIN.", _
                                             "ENG - STRINGA #285 - ATTENTION!" & vbNewLine & "The PIN has been successfully changed.", _
                                             "ENG - STRINGA #286 - Enabling/disabling of login PIN", _
                                             "ENG - STRINGA #287 - ATTENTION!" & vbNewLine & "The PIN code must first be enabled.", _
                                             "ENG - STRINGA #288 - DISABLE PIN CODE", _
                                             "ENG - STRINGA #289 - ENABLE PIN CODE", _
                                             "ENG - STRINGA #290 - ATTENTION!" & vbNewLine & "Incorrect data entry." & vbNewLine & "The new PIN cannot be null.", _
                                             "ENG - STRINGA #291 - The PIN has been disabled correctly", _
                                             "ENG - STRINGA #292 - The PIN has been enabled correctly", _
                                             "ENG - STRINGA #293 - 'Key Lock' function", _
                                             "ENG - STRINGA #294 - The MEMO and DEL keys on the interface will be locked ", _
                                             "ENG - STRINGA #295 - ATTENTION!" & vbNewLine & "Select the type of export file:" & vbNewLine & vbNewLine & "BACKUP: encrypted, allows data to be reloaded" & vbNewLine & vbNewLine & "EXCEL: in clear, data can be viewed in Excel", _
                                             "ENG - STRINGA #296 - BACKUP", _
                                             "ENG - STRINGA #297 - EXCEL", _
                                             "ENG - STRINGA #298 - #eng298", _
                                             "ENG - STRINGA #299 - #eng299", _
                                             "ENG - STRINGA #300 - #eng300"}, _
                                            New String() {"FRA - STRINGA #000 - ", _
                                             "FRA - STRINGA #001 - Dispositif PRÊT", _
                                             "FRA - STRINGA #002 - Le micrologiciel programmé sur le dispositif peut maintenant être sauvegardé sur fichier." & vbNewLine & "Voulez-vous procéder à l'exportation?", _
                                             "FRA - STRINGA #003 - Sélectionner le fichier de destination", _
                                             "FRA - STRINGA #004 - Exportation micrologiciel en cours...", _
                                             "FRA - STRINGA #005 - Erreur inattendue. Répéter toute la procédure.", _
                                             "FRA - STRINGA #006 - Micrologiciel exporté.", _
                                             "FRA - STRINGA #007 - Vous allez lancer la sauvegarde du micrologiciel du dispositif." & vbNewLine & "Appuyer sur le bouton de confirmation pour démarrer et consulter les directives affichées sur l'écran du dispositif.", _
                                             "FRA - STRINGA #008 - Lancement de la mise à  jour du micrologiciel du dispositif." & vbNewLine & "Êtes-vous sûr de vouloir lancer la procédure?", _
                                             "FRA - STRINGA #009 - Sélectionner un fichier micrologiciel Quanotix valide", _
                                             "FRA - STRINGA #010 - Le fichier sélectionné n'est pas valide." & vbNewLine & "Répéter toute la procédure.", _
                                             "FRA - STRINGA #011 - Importation des données micrologiciel en cours...", _
                                             "FRA - STRINGA #012 - Importation micrologiciel effectuée." & vbNewLine & "Consulter les directives affichées sur l'écran du dispositif.", _
                                             "FRA - STRINGA #013 - Vous devez procéder à la mise à jour micrologicielle du dispositif connecté avec cette version logicielle." & vbNewLine & "Êtes-vous sûr de vouloir lancer la procédure ?", _
                                             "FRA - STRINGA #014 - Un micrologiciel valide est prêt au chargement sur le dispositif." & vbNewLine & "Appuyer sur le bouton de confirmation pour démarrer et consulter les directives affichées sur l'écran du dispositif.", _
                                             "FRA - STRINGA #015 - CONFIGURATION SYSTÈME", _
                                             "FRA - STRINGA #016 - GESTION CODES S500", _
                                             "FRA - STRINGA #017 - GESTION UTILISATEURS DKS", _
                                             "FRA - STRINGA #018 - SURVEILLANCE EN TEMPS RÉEL", _
                                             "FRA - STRINGA #019 - TIMER DE PROGRAMMATION", _
                                             "FRA - STRINGA #020 - INFOS", _
                                             "FRA - STRINGA #021 - APERÇU", _
                                             "FRA - STRINGA #022 - PROTOCOLE", _
                                             "FRA - STRINGA #023 - FONCTIONNALITÉ", _
                                             "FRA - STRINGA #024 - STATUT", _
                                             "FRA - STRINGA #025 - APPLIQUER", _
                                             "FRA - STRINGA #026 - EFFACER", _
                                             "FRA - STRINGA #027 - Configuration", _
                                             "FRA - STRINGA #028 - Rétablir la configuration par défaut", _
                                             "FRA - STRINGA #029 - Sauvegarder la configuration actuelle du système", _
                                             "FRA - STRINGA #030 - Rétablir la configuration sauvegardée précédemment", _
                                             "FRA - STRINGA #031 - Gestion micrologiciel", _
                                             "FRA - STRINGA #032 - Rétablir la version micrologiciel d'usine", _
                                             "FRA - STRINGA #033 - Demander la mise à jour du micrologiciel", _
                                             "FRA - STRINGA #034 - Contrôle matériel", _
                                             "FRA - STRINGA #035 - Procéder à la réinitialisation complète de l'interface", _
                                             "FRA - STRINGA #036 - Réinitialiser le module Bluetooth", _
                                             "FRA - STRINGA #037 - Vous allez lancer la procédure de chargement du micrologiciel original du dispositif." & vbNewLine & "Appuyer sur le bouton de confirmation pour démarrer et suivre les instructions affichées sur l'écran du dispositif.", _
                                             "FRA - STRINGA #038 - Fonction de confirmation", _
                                             "FRA - STRINGA #039 - L'interface émettra uniquement les codes S500 reçus si ces derniers ont été mémorisés précédemment", _
                                             "FRA - STRINGA #040 - Fonction homme mort", _
                                             "FRA - STRINGA #041 - L'interface émettra les codes radio S500 reçus et/ou les codes DKS périodiquement tant que le signal d'entrée est maintenu", _
                                             "FRA - STRINGA #042 - Fonction signal acoustique", _
                                             "FRA - STRINGA #043 - L'interface confirmera les fonctions opérationnelles du système via signal acoustique interne", _
                                             "FRA - STRINGA #044 - Enregistrement fonction événement", _
                                             "FRA - STRINGA #045 - L'interface enregistrera les demandes d'activation envoyées par les utilisateurs autorisés dans la mémoire interne", _
                                             "FRA - STRINGA #046 - ACTIVÉ", _
                                             "FRA - STRINGA #047 - DÉSACTIVÉ", _
                                             "FRA - STRINGA #048 - ACTIVÉ", _
                                             "FRA - STRINGA #049 - DÉSACTIVÉ", _
                                             "FRA - STRINGA #050 - WIEGAND 26 bit STANDARD", _
                                             "FRA - STRINGA #051 - WIEGAND 26 bit avec code site", _
                                             "FRA - STRINGA #052 - WIEGAND 26 bit avec code site et informations canal", _
                                             "FRA - STRINGA #053 - WIEGAND 37 bit STANDARD", _
                                             "FRA - STRINGA #054 - WIEGAND 37 bit avec informations canal", _
                                             "FRA - STRINGA #055 - WIEGAND 37 bit avec code site", _
                                             "FRA - STRINGA #056 - WIEGAND 37 bit avec code site et informations canal", _
                                             "FRA - STRINGA #057 - WIEGAND 37 bit D10302", _
                                             "FRA - STRINGA #058 - WIEGAND 37 bit D10302 BCD", _
                                             "FRA - STRINGA #059 - WIEGAND 50 bit STANDARD", _
                                             "FRA - STRINGA #060 - WIEGAND 50 bit avec informations canal", _
                                             "FRA - STRINGA #061 - Carte à bande magnétique ISO2", _
                                             "FRA - STRINGA #062 - SÉRIEL JGIE", _
                                             "FRA - STRINGA #063 - Protocole automatique QUANOTIX", _
                                             "FRA - STRINGA #064 - Numéro de série", _
                                             "FRA - STRINGA #065 - État de la mémoire codes radio S500", _
                                             "FRA - STRINGA #066 - État de la mémoire codes utilisateurs DKS", _
                                             "FRA - STRINGA #067 - Occupation mémoire enregistrement événements", _
                                             "FRA - STRINGA #068 - Demander la synchronisation des heures de système", _
                                             "FRA - STRINGA #069 - État des entrées de l'interface", _
                                             "FRA - STRINGA #070 - Cavalier MÉMO RADIO", _
                                             "FRA - STRINGA #071 - Cavalier À DISTANCE", _
                                             "FRA - STRINGA #072 - Cavalier MODALITÉ", _
                                             "FRA - STRINGA #073 - Entrée ACTIVER", _
                                             "FRA - STRINGA #074 - Entrée DIP-SWITCH #1", _
                                             "FRA - STRINGA #075 - Entrée DIP-SWITCH #2", _
                                             "FRA - STRINGA #076 - Entrée DIP-SWITCH #3", _
                                             "FRA - STRINGA #077 - Entrée DIP-SWITCH #4", _
                                             "FRA - STRINGA #078 - Module radio BLUETOOTH", _
                                             "FRA - STRINGA #079 - Version micrologiciel du dispositif", _
                                             "FRA - STRINGA #080 - N° de série matériel du dispositif", _
                                             "FRA - STRINGA #081 - Informations connexion ECU Bluetooth", _
                                             "FRA - STRINGA #082 - OUVERT", _
                                             "FRA - STRINGA #083 - FERMÉ", _
                                             "FRA - STRINGA #084 - OFF", _
                                             "FRA - STRINGA #085 - ON", _
                                             "FRA - STRINGA #086 - PRÊT", _
                                             "FRA - STRINGA #087 - COUPLÉ", _
                                             "FRA - STRINGA #088 - -", _
                                             "FRA - STRINGA #089 - QUANOTIX ELETTRONICA France", _
                                             "FRA - STRINGA #090 - 1, Avenue Exemple", _
                                             "FRA - STRINGA #091 - 00000 VILLE", _
                                             "FRA - STRINGA #092 - +33 (0)1 00 00 00 34", _
                                             "FRA - STRINGA #093 - +33 (0)1 00 00 00 62", _
                                             "FRA - STRINGA #094 - infos@vendor-fr.example", _
                                             "FRA - STRINGA #095 - www.vendor-fr.example", _
                                             "FRA - STRINGA #096 - SÉLECTION MODE", _
                                             "FRA - STRINGA #097 - PROGRAMMATION UTILISATEUR", _
                                             "FRA - STRINGA #098 - PROGRAMMATION CANAL", _
                                             "FRA - STRINGA #099 - Synchronisation des données en cours...", _
                                             "FRA - STRINGA #100 - Mod. 1 - UTILISATEUR", _
                                             "FRA - STRINGA #101 - L'interface doit confirmer le code utilisateur S500 ou DKS reçu selon une programmation hebdomadaire. Il est possible d'assigner jusqu'à 8 événements journaliers d'activation ou désactivation utilisateur à chacun d'eux.", _
                                             "FRA - STRINGA #102 - Mod. 2 - CANAL", _
                                             "FRA - STRINGA #103 - L'interface doit confirmer le canal que l'utilisateur S500 ou DKS désire activer selon une programmation hebdomadaire. Il est possible d'assigner jusqu'à 4 événements journaliers d'activation ou désactivation canal à chaque sortie.", _
                                             "FRA - STRINGA #104 - Mod. 4 - AUTO - Calendrier", _
                                             "FRA - STRINGA #105 - L'interface intervient de manière autonome sur les 4 sorties selon une programmation hebdomadaire. Il est possible d'assigner jusqu'à 4 événements journaliers d'activation ou désactivation canal à chaque sortie." & vbNewLine & "Uniquement activable pour les nouveaux protocoles Quanotix, suspend la réception radio S500 et DKS.", _
                                             "FRA - STRINGA #106 - Mod. 5 - AUTO - Astronomique", _
                                             "FRA - STRINGA #107 - L'interface intervient de manière autonome sur les 4 sorties selon une programmation astronomique. Il est possible d'assigner à chaque sortie un événement AUBE ou CRÉPUSCULE pour chaque jour de l'année et de le configurer en fonction du lieu d'installation." & vbNewLine & "Uniquement activable pour les nouveaux protocoles Quanotix, suspend la réception radio S500 et DKS.", _
                                             "FRA - STRINGA #108 - LISTE UTILISATEURS", _
                                             "FRA - STRINGA #109 - PROTOCOLE QUANOTIX", _
                                             "FRA - STRINGA #110 - PROGRAMME HEBDOMADAIRE", _
                                             "FRA - STRINGA #111 - CANAL CH A", _
                                             "FRA - STRINGA #112 - CANAL CH B", _
                                             "FRA - STRINGA #113 - CANAL CH C", _
                                             "FRA - STRINGA #114 - CANAL CH D", _
                                             "FRA - STRINGA #115 - ACTUALISER", _
                                             "FRA - STRINGA #116 - IMPORTER", _
                                             "FRA - STRINGA #117 - EXPORTER", _
                                             "FRA - STRINGA #118 - MODIFIER", _
                                             "FRA - STRINGA #119 - LUN", _
                                             "FRA - STRINGA #120 - MAR", _
                                             "FRA - STRINGA #121 - MER", _
                                             "FRA - STRINGA #122 - JEU", _
                                             "FRA - STRINGA #123 - VEN", _
                                             "FRA - STRINGA #124 - SAM", _
                                             "FRA - STRINGA #125 - DIM", _
                                             "FRA - STRINGA #126 - EXTRA", _
                                             "FRA - STRINGA #127 - RESET", _
                                             "FRA - STRINGA #128 - ACTIVÉ", _
                                             "FRA - STRINGA #129 - DÉSACTIVÉ", _
                                             "FRA - STRINGA #130 - Mod. 3 - MIXTE", _
                                             "FRA - STRINGA #131 - L'interface doit confirmer le code utilisateur S500 ou DKS reçu ainsi que le canal à activer. La priorité est attribuée au contrôle canal.", _
                                             "FRA - STRINGA #132 - Rétablit les conditions d'usine", _
                                             "FRA - STRINGA #133 - CONFIRMER", _
                                             "FRA - STRINGA #134 - ANNULER", _
                                             "FRA - STRINGA #135 - OK", _
                                             "FRA - STRINGA #136 - ATTENTION !" & vbNewLine & "Cette procédure recharge la liste des utilisateurs enregistrée et leur programmation UTILISATEUR." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #137 - ATTENTION !" & vbNewLine & "Cette procédure efface la totalité de la programmation UTILISATEUR." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #138 - ATTENTION !" & vbNewLine & "Cette procédure annule toutes les modifications apportées à la programmation UTILISATEUR." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #139 - ATTENTION !" & vbNewLine & "Cette procédure écrase la programmation UTILISATEUR précédente." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #140 - NETTOYER", _
                                             "FRA - STRINGA #141 - CLONER", _
                                             "FRA - STRINGA #142 - ATTENTION !" & vbNewLine & "Cette procédure configure une programmation UTILISATEUR nulle pour tous les utilisateurs sélectionnés." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #143 - ATTENTION !" & vbNewLine & "Cette procédure configure toute la programmation UTILISATEUR affichée pour les utilisateurs sélectionnés." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #144 - Mettre à jour l'interface en vue du fonctionnement correct de cette version logicielle." & vbNewLine & "La mise à jour entraînera l'effacement de toutes les données mémorisées." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #145 - SYSTÈME BLOQUÉ ! Mettre à jour l'interface et réinitialiser le logiciel...", _
                                             "FRA - STRINGA #146 - ATTENTION !" & vbNewLine & "Cette procédure rétablira tous les paramètres d'usine." & vbNewLine & "Toutes les données mémorisées seront effacées." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #147 - HEBDOMADAIRE", _
                                             "FRA - STRINGA #148 - FORCÉ ACTIVÉ", _
                                             "FRA - STRINGA #149 - FORCÉ DÉSACTIVÉ", _
                                             "FRA - STRINGA #150 - ATTENTION !" & vbNewLine & "Cette procédure copiera la programmation du jour affiché sur les autres jours de la semaine." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #151 - jan", _
                                             "FRA - STRINGA #152 - fév", _
                                             "FRA - STRINGA #153 - mars", _
                                             "FRA - STRINGA #154 - avr", _
                                             "FRA - STRINGA #155 - mai", _
                                             "FRA - STRINGA #156 - juin", _
                                             "FRA - STRINGA #157 - juil", _
                                             "FRA - STRINGA #158 - août", _
                                             "FRA - STRINGA #159 - sept", _
                                             "FRA - STRINGA #160 - oct", _
                                             "FRA - STRINGA #161 - nov", _
                                             "FRA - STRINGA #162 - déc", _
                                             "FRA - STRINGA #163 - ATTENTION!" & vbNewLine & "Cette procédure recharge la programmation CANAL actuellement mémorisée." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #164 - ATTENTION!" & vbNewLine & "Cette procédure configure une programmation CANAL nulle pour tous les canaux de sortie sélectionnés." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #165 - ATTENTION!" & vbNewLine & "Cette procédure efface toute la programmation CANAL." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #166 - ATTENTION!" & vbNewLine & "Cette procédure configure toute la programmation CANAL affichée pour les utilisateurs sélectionnés." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #167 - ATTENTION!" & vbNewLine & "Cette procédure annule toutes les modifications apportées à la programmation CANAL." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #168 - ATTENTION!" & vbNewLine & "Cette procédure écrase la programmation CANAL précédente." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #169 - LISTE DES CANAUX", _
                                             "FRA - STRINGA #170 - PROGRAMMATION ASTRONOMIQUE", _
                                             "FRA - STRINGA #171 - Événement – Lever du soleil", _
                                             "FRA - STRINGA #172 - Événement – Coucher du soleil", _
                                             "FRA - STRINGA #173 - Endroit", _
                                             "FRA - STRINGA #174 - ACTIVATION", _
                                             "FRA - STRINGA #175 - DÉSACTIVATION ", _
                                             "FRA - STRINGA #176 - Latitude", _
                                             "FRA - STRINGA #177 - Longitude", _
                                             "FRA - STRINGA #178 - CALCULER", _
                                             "FRA - STRINGA #179 - Fonction 'Heure légale'", _
                                             "FRA - STRINGA #180 - L'interface commute automatiquement de l’heure solaire à l’heure légale", _
                                             "FRA - STRINGA #181 - LISTE ÉVÉNEMENTS", _
                                             "FRA - STRINGA #182 - Fonction 'Superposition'", _
                                             "FRA - STRINGA #183 - L'interface bloque l'enregistrement d'autres événements lorsque l'espace mémoire est complètement occupé", _
                                             "FRA - STRINGA #184 - Fonction 'Contrôle'", _
                                             "FRA - STRINGA #185 - L'interface n'enregistrera en mémoire que les événements des utilisateurs/canaux actuellement activés pour l'accès", _
                                             "FRA - STRINGA #186 - Gestion mémoire des événements", _
                                             "FRA - STRINGA #187 - Suppression des événements de la mémoire", _
                                             "FRA - STRINGA #188 - Restauration de l'ensemble des événements progressifs", _
                                             "FRA - STRINGA #189 - ÉTAT DE LA MÉMOIRE", _
                                             "FRA - STRINGA #190 - CONFIGURATION DES FILTRES", _
                                             "FRA - STRINGA #191 - Événements en mémoire:", _
                                             "FRA - STRINGA #192 - Occupation de la mémoire:", _
                                             "FRA - STRINGA #193 - Total progressif:", _
                                             "FRA - STRINGA #194 - DERNIER ÉVÉNEMENT", _
                                             "FRA - STRINGA #195 - CHARGEMENT", _
                                             "FRA - STRINGA #196 - Jour", _
                                             "FRA - STRINGA #197 - Canal", _
                                             "FRA - STRINGA #198 - Code", _
                                             "FRA - STRINGA #199 - Type", _
                                             "FRA - STRINGA #200 - SÉRIEL STANDARD", _
                                             "FRA - STRINGA #201 - ATTENTION!" & vbNewLine & "Cette procédure recharge la liste des utilisateurs DKS mémorisés." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #202 - ATTENTION!" & vbNewLine & "Cette procédure efface toute la mémoire des utilisateurs DKS." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #203 - ATTENTION!" & vbNewLine & "Cette procédure annule toutes les modifications apportées à la mémoire des utilisateurs DKS." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #204 - ATTENTION!" & vbNewLine & "Cette procédure écrase la programmation précédente de la mémoire des utilisateurs DKS." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #205 - GESTION DES CODES D'ACCÈS À DISTANCE", _
                                             "FRA - STRINGA #206 - AJOUTER UTILISATEURS", _
                                             "FRA - STRINGA #207 - Type", _
                                             "FRA - STRINGA #208 - Code", _
                                             "FRA - STRINGA #209 - Quantité", _
                                             "FRA - STRINGA #210 - AJOUTER", _
                                             "FRA - STRINGA #211 - Description", _
                                             "FRA - STRINGA #212 - Dernier événement", _
                                             "FRA - STRINGA #213 - ENLEVER", _
                                             "FRA - STRINGA #214 - ATTENTION!" & vbNewLine & "Saisie incorrecte des données." & vbNewLine & "Sélectionner le type de codes utilisateur qu’on souhaite ajouter.", _
                                             "FRA - STRINGA #215 - ATTENTION!" & vbNewLine & "Saisie incorrecte des données." & vbNewLine & "Saisir le nombre initial des codes qu’on souhaite ajouter.", _
                                             "FRA - STRINGA #216 - ATTENTION!" & vbNewLine & "Saisie incorrecte des données." & vbNewLine & "Saisir le nombre de codes qu’on souhaite ajouter.", _
                                             "FRA - STRINGA #217 - ATTENTION!" & vbNewLine & "Saisie incorrecte des données." & vbNewLine & "Sélectionner l’information de canal associée aux codes qu’on souhaite ajouter.", _
                                             "FRA - STRINGA #218 - ATTENTION!" & vbNewLine & "Procédure d’insertion terminée.", _
                                             "FRA - STRINGA #219 - Nouveaux codes ajoutés:", _
                                             "FRA - STRINGA #220 - ATTENTION!" & vbNewLine & "Des codes CLAVIER et RFID ont été sélectionnés." & vbNewLine & "La modification multiple des codes DKS exige l'uniformité de la sélection.", _
                                             "FRA - STRINGA #221 - ATTENTION!" & vbNewLine & "Voulez-vous également charger le dernier événement en mémoire pour chaque utilisateur?" & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #222 - LISTE DES CODES", _
                                             "FRA - STRINGA #223 - ATTENTION!" & vbNewLine & "Cette procédure recharge la liste des codes S500 mémorisés." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #224 - ATTENTION!" & vbNewLine & "Cette procédure efface toute la mémoire des codes S500." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #225 - ATTENTION!" & vbNewLine & "Cette procédure annule toutes les modifications apportées à la mémoire des codes S500." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #226 - ATTENTION!" & vbNewLine & "Cette procédure écrase la programmation précédente de la mémoire des codes S500." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #227 - ATTENTION!" & vbNewLine & "Voulez-vous également charger le dernier événement en mémoire pour chaque code ?" & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #228 - AJOUTER CODES", _
                                             "FRA - STRINGA #229 - Sélectionner la destination pour enregistrer le fichier à exporter", _
                                             "FRA - STRINGA #230 - Exportation des données en cours…", _
                                             "FRA - STRINGA #231 - Importation des données en cours…", _
                                             "FRA - STRINGA #232 - ATTENTION!" & vbNewLine & "Cette procédure exporte les données nécessaires vers un fichier." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #233 - L'exportation a été effectuée avec succès." & vbNewLine & vbNewLine & "L'enregistrement des données requises dans un fichier est terminé.", _
                                             "FRA - STRINGA #234 - ATTENTION!" & vbNewLine & "Cette procédure configure l'interface avec les données importées." & vbNewLine & vbNewLine & "Confirmer la procédure.", _
                                             "FRA - STRINGA #235 - Sélectionner le fichier d'importation de données valide", _
                                             "FRA - STRINGA #236 - L'importation a été effectuée avec succès." & vbNewLine & vbNewLine & "L'interface a été configurée avec les données importées.", _
                                             "FRA - STRINGA #237 - ATTENTION!" & vbNewLine & vbNewLine & "Une erreur inattendue s'est produite et toute la procédure requise doit être répétée.", _
                                             "FRA - STRINGA #238 - ATTENTION!" & vbNewLine & "Le fichier sélectionné ne semble pas se trouver sur le disque." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #239 - ATTENTION!" & vbNewLine & "Le fichier sélectionné ne semble pas avoir la bonne taille." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #240 - ATTENTION!" & vbNewLine & "Le fichier sélectionné semble corrompu." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #241 - ATTENTION!" & vbNewLine & "Le fichier sélectionné ne contient pas de données conformes à l'opération souhaitée." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #242 - ATTENTION!" & vbNewLine & "Le fichier sélectionné contient des données générées par une version différente du logiciel et il n'est pas possible de procéder à l'opération souhaitée." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #243 - ATTENTION!" & vbNewLine & "Le fichier sélectionné contient des données se référant à un autre produit." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #244 - L'importation a été effectuée avec succès." & vbNewLine & "L'interface est maintenant en mode édition pour confirmer ou annuler l'importation.", _
                                             "FRA - STRINGA #245 - ATTENTION!" & vbNewLine & "Les événements en mémoire ont été filtrés." & vbNewLine & "Confirmer l'exportation partielle des événements en mémoire ou annuler les filtres actifs et réessayer.", _
                                             "FRA - STRINGA #246 - Désolé, une erreur imprévue a fait planter l'application, qui sera maintenant terminée.", _
                                             "FRA - STRINGA #247 - Erreur imprévue", _
                                             "FRA - STRINGA #248 - Cette version logicielle est trop ancienne pour gérer correctement la carte de l'interface." & vbNewLine & vbNewLine & "Désinstaller la version actuelle et mettre à jour le logiciel.", _
                                             "FRA - STRINGA #249 - SYSTÈME BLOQUÉ ! Mise à jour de l'application PC nécessaire. Fermer, désinstaller et mettre à jour...", _
                                             "FRA - STRINGA #250 - ATTENTION!" & vbNewLine & "Le fichier sélectionné existe déjà." & vbNewLine & vbNewLine & "Confirmer la modalité d'exportation.", _
                                             "FRA - STRINGA #251 - ÉCRASER", _
                                             "FRA - STRINGA #252 - AJOUTER", _
                                             "FRA - STRINGA #253 - Composer le PIN numérique...", _
                                             "FRA - STRINGA #254 - PIN incorrect. Réessayer ou cliquer sur PIN oublié pour le modifier. Nombre de tentatives restantes: ", _
                                             "FRA - STRINGA #255 - PIN oublié?", _
                                             "FRA - STRINGA #256 - CONTINUER", _
                                             "FRA - STRINGA #257 - VOUS AVEZ OUBLIÉ LE PIN!", _
                                             "FRA - STRINGA #258 - RÉINITIALISER :", _
                                             "FRA - STRINGA #259 - Le PIN sera désactivé et l'interface effacera toutes les informations mémorisées.", _
                                             "FRA - STRINGA #260 - RÉINITIALISER", _
                                             "FRA - STRINGA #261 - DÉBLOQUER :", _
                                             "FRA - STRINGA #262 - Crée un code devant être communiqué à Quanotix Elettronica pour débloquer le PIN.", _
                                             "FRA - STRINGA #263 - DÉBLOQUER", _
                                             "FRA - STRINGA #264 - ATTENTION!" & vbNewLine & "Cette procédure annulera la demande de saisie de PIN et rétablira la configuration d'usine." & vbNewLine & "Toutes les données mémorisées seront effacées." & vbNewLine & vbNewLine & "Vérifier la sélection effectuée.", _
                                             "FRA - STRINGA #265 - Sélectionner l'une des options suivantes:", _
                                             "FRA - STRINGA #266 - DEMANDE DE DÉBLOCAGE PIN!", _
                                             "FRA - STRINGA #267 - Séquence de contrôle", _
                                             "FRA - STRINGA #268 - Séquence de déblocage", _
                                             "FRA - STRINGA #269 - ATTENTION!" & vbNewLine & "Une erreur est survenue durant l'accès aux données de l'interface.", _
                                             "FRA - STRINGA #270 - ATTENTION!" & vbNewLine & "Le code de déblocage saisi est incorrect." & vbNewLine & "Contacter l'assistance technique pour de plus amples informations.", _
                                             "FRA - STRINGA #271 - Gestion PIN", _
                                             "FRA - STRINGA #272 - Modification du PIN d'accès", _
                                             "FRA - STRINGA #273 - MODIFICATION DU CODE PIN", _
                                             "FRA - STRINGA #274 - Le code PIN est ACTIVÉ.", _
                                             "FRA - STRINGA #275 - Le code PIN est DÉSACTIVÉ.", _
                                             "FRA - STRINGA #276 - DÉSACTIVER", _
                                             "FRA - STRINGA #277 - ACTIVER", _
                                             "FRA - STRINGA #278 - Saisir le code PIN actuel", _
                                             "FRA - STRINGA #279 - Saisir le nouveau code PIN", _
                                             "FRA - STRINGA #280 - Confirmer le nouveau code PIN", _
                                             "FRA - STRINGA #281 - ATTENTION!" & vbNewLine & "Saisie des données incomplète." & vbNewLine & "Vérifier que toutes les données requises ont été saisies et réessayer.", _
                                             "FRA - STRINGA #282 - ATTENTION!" & vbNewLine & "Saisie des données incorrecte." & vbNewLine & "Le PIN actuel ne correspond pas aux données saisies.", _
                                             "FRA - STRINGA #283 - ATTENTION!" & vbNewLine & "Saisie des données incorrecte." & vbNewLine & "Les nouveaux PIN saisis ne correspondent pas.", _
                                             "FRA - STRINGA #284 - ATTENTION!" & vbNewLine & "Saisie des données incorrecte." & vbNewLine & "Le nouveau PIN ne peut être nul ni identique au PIN précédent.", _
                                             "FRA - STRINGA #285 - ATTENTION!" & vbNewLine & "Le PIN a été modifié.", _
                                             "FRA - STRINGA #286 - Gestion activation / désactivation du PIN d'accès", _
                                             "FRA - STRINGA #287 - ATTENTION!" & vbNewLine & "Le code PIN doit tout d'abord être activé.", _
                                             "FRA - STRINGA #288 - DÉSACTIVER LE CODE PIN", _
                                             "FRA - STRINGA #289 - ACTIVER LE CODE PIN", _
                                             "FRA - STRINGA #290 - ATTENTION!" & vbNewLine & "Saisie des données incorrecte." & vbNewLine & "Le nouveau PIN ne peut être nul.", _
                                             "FRA - STRINGA #291 - Le PIN a été désactivé", _
                                             "FRA - STRINGA #292 - Le PIN a été activé", _
                                             "FRA - STRINGA #293 - Fonction 'Blocage touches'", _
                                             "FRA - STRINGA #294 - Les touches MEMO et DEL de l'interface seront bloquées", _
                                             "FRA - STRINGA #295 - ATTENTION!" & vbNewLine & "Sélectionner le type de fichier d'exportation:" & vbNewLine & vbNewLine & "BACKUP: chiffré, permet de récupérer les données" & vbNewLine & vbNewLine & "EXCEL: en clair, données lisibles sur Excel", _
                                             "FRA - STRINGA #296 - BACKUP", _
                                             "FRA - STRINGA #297 - EXCEL", _
                                             "FRA - STRINGA #298 - #fra298", _
                                             "FRA - STRINGA #299 - #fra299", _
                                             "FRA - STRINGA #300 - #fra300"}, _
                                            New String() {"DEU - STRINGA #000 - ", _
                                             "DEU - STRINGA #001 - Gerät BEREIT", _
                                             "DEU - STRINGA #002 - Die auf dem Gerät programmierte Firmware ist bereit zum Speichern in einer Datei." & vbNewLine & "Möchten Sie mit dem Export fortfahren?", _
                                             "DEU - STRINGA #003 - Wählen Sie den Zielordner zum Speichern der Datei", _
                                             "DEU - STRINGA #004 - Der Firmware-Export ist im Gange...", _
                                             "DEU - STRINGA #005 - Ein unerwarteter Fehler ist aufgetreten und der gesamte Vorgang muss wiederholt werden.", _
                                             "DEU - STRINGA #006 - Der Export wurde erfolgreich abgeschlossen." & vbNewLine & "Das Speichern der Firmware des Geräts in einer Datei ist abgeschlossen.", _
                                             "DEU - STRINGA #007 - Sie sind dabei, mit dem Export der Firmware des Geräts zu beginnen." & vbNewLine & "Drücken Sie die Eingabetaste, um zu beginnen, und folgen Sie den Anweisungen auf dem Gerätedisplay.", _
                                             "DEU - STRINGA #008 - Sie sind dabei, die Firmware des Geräts zu aktualisieren." & vbNewLine & "Möchten Sie mit dem Update fortfahren?", _
                                             "DEU - STRINGA #009 - Wählen Sie eine gültige Quanotix Firmware-Datei aus", _
                                             "DEU - STRINGA #010 - Die ausgewählte Datei ist nicht gültig und der gesamte Vorgang muss wiederholt werden.", _
                                             "DEU - STRINGA #011 - Die Firmware wird geladen...", _
                                             "DEU - STRINGA #012 - Der Firmware-Upload wurde erfolgreich abgeschlossen." & vbNewLine & "Folgen Sie nun den Anweisungen auf dem Gerätedisplay, um den Vorgang abzuschließen.", _
                                             "DEU - STRINGA #013 - Für einen korrekten Betrieb mit dieser Softwareversion ist es ratsam, die Schnittstelle zu aktualisieren." & vbNewLine & "Sind Sie sicher, dass Sie die Prozedur beginnen wollen?", _
                                             "DEU - STRINGA #014 - Es gibt eine neue Firmware, die Sie auf Ihr Gerät laden können." & vbNewLine & "Drücken Sie die Eingabetaste, um zu beginnen, und folgen Sie den Anweisungen auf dem Gerätedisplay.", _
                                             "DEU - STRINGA #015 - KONFIGURIERUNG", _
                                             "DEU - STRINGA #016 - VERWALTUNG DER S500-CODES", _
                                             "DEU - STRINGA #017 - DKS-BENUTZERVERWALTUNG", _
                                             "DEU - STRINGA #018 - ECHTZEIT-MONITORING", _
                                             "DEU - STRINGA #019 - TIMER-PROGRAMMIERUNG", _
                                             "DEU - STRINGA #020 - INFO", _
                                             "DEU - STRINGA #021 - ÜBERSICHT", _
                                             "DEU - STRINGA #022 - PROTOKOLL", _
                                             "DEU - STRINGA #023 - FUNKTIONEN", _
                                             "DEU - STRINGA #024 - LAND", _
                                             "DEU - STRINGA #025 - ÜBERNEHMEN", _
                                             "DEU - STRINGA #026 - ABBRECHEN", _
                                             "DEU - STRINGA #027 - Konfigurierung", _
                                             "DEU - STRINGA #028 - Stellt die Standardparameterkonfiguration wieder her", _
                                             "DEU - STRINGA #029 - Speichert die aktuelle Konfiguration der Systemparamter", _
                                             "DEU - STRINGA #030 - Wiederherstellen einer zuvor gespeicherten Konfiguration", _
                                             "DEU - STRINGA #031 - Firmware-Verwaltung", _
                                             "DEU - STRINGA #032 - Werkseitige Firmware-Version wiederherstellen", _
                                             "DEU - STRINGA #033 - Aktuelles Firmware-Update anfordern", _
                                             "DEU - STRINGA #034 - Hardware-Steuerung", _
                                             "DEU - STRINGA #035 - Führt einen kompletten Neustart der Schnittstelle durch", _
                                             "DEU - STRINGA #036 - Startet das Bluetooth-Modul neu", _
                                             "DEU - STRINGA #037 - Sie sind dabei, mit dem Laden der Firmware des Geräts zu beginnen." & vbNewLine & "Drücken Sie die Eingabetaste, um zu beginnen, und folgen Sie den Anweisungen auf dem Gerätedisplay.", _
                                             "DEU - STRINGA #038 - Funktion 'Validierung'", _
                                             "DEU - STRINGA #039 - Die Schnittstelle gibt die empfangenen S500-Funkcodes nur aus, wenn sie zuvor gespeichert wurden", _
                                             "DEU - STRINGA #040 - Funktion 'Totmann'", _
                                             "DEU - STRINGA #041 - Die Schnittstelle wiederholt periodisch im Ausgang die Funkcodes S500 und/oder DKS-Codes, wenn das Eingangssignal erhalten bleibt", _
                                             "DEU - STRINGA #042 - Funktion 'Akustische Meldungen'", _
                                             "DEU - STRINGA #043 - Die Schnittstelle bestätigt die Betriebsfunktionen des Systems durch akustische Signale des internen Summers", _
                                             "DEU - STRINGA #044 - Funktion 'Ereignisprotokollierung'", _
                                             "DEU - STRINGA #045 - Die Schnittstelle zeichnet im internen Speicher alle Aktivierungsanfragen der autorisierten Benutzer auf", _
                                             "DEU - STRINGA #046 - AKTIVIERT", _
                                             "DEU - STRINGA #047 - DEAKTIVIERT", _
                                             "DEU - STRINGA #048 - AKTIVIERT", _
                                             "DEU - STRINGA #049 - DEAKTIVIERT", _
                                             "DEU - STRINGA #050 - WIEGAND 26 Bit STANDARD", _
                                             "DEU - STRINGA #051 - WIEGAND 26 Bit mit STANDORT-Code", _
                                             "DEU - STRINGA #052 - WIEGAND 26 Bit mit STANDORT-Code und Kanalinformation", _
                                             "DEU - STRINGA #053 - WIEGAND 37 Bit STANDARD", _
                                             "DEU - STRINGA #054 - WIEGAND 37 Bit mit Kanalinformation", _
                                             "DEU - STRINGA #055 - WIEGAND 37 Bit mit STANDORT-Code", _
                                             "DEU - STRINGA #056 - WIEGAND 37 Bit mit STANDORT-Code und Kanalinformation", _
                                             "DEU - STRINGA #057 - WIEGAND 37 Bit D10302", _
                                             "DEU - STRINGA #058 - WIEGAND 37 Bit D10302 BCD", _
                                             "DEU - STRINGA #059 - WIEGAND 50 bit STANDARD", _
                                             "DEU - STRINGA #060 - WIEGAND 50 Bit mit Kanalinformation", _
                                             "DEU - STRINGA #061 - ISO2 Magnetstreifenkarte", _
                                             "DEU - STRINGA #062 - SERIENNUMMER RS232", _
                                             "DEU - STRINGA #063 - Automatisches QUANOTIX Protokoll", _
                                             "DEU - STRINGA #064 - Seriennummer", _
                                             "DEU - STRINGA #065 - S500 Funkcode-Speicherstatus", _
                                             "DEU - STRINGA #066 - Speicherstatus DKS-Anwendercode", _
                                             "DEU - STRINGA #067 - Belegung des Ereignisprotokollspeichers", _
                                             "DEU - STRINGA #068 - Systemzeitsynchronisation anfordern", _
                                             "DEU - STRINGA #069 - Status der Schnittstelleneingänge", _
                                             "DEU - STRINGA #070 - MEMO RADIO Jumper", _
                                             "DEU - STRINGA #071 - REMOTE Jumper", _
                                             "DEU - STRINGA #072 - MODALITÄT Jumper", _
                                             "DEU - STRINGA #073 - ENABLE Eingang", _
                                             "DEU - STRINGA #074 - Eingang DIP-SWITCH #1", _
                                             "DEU - STRINGA #075 - Eingang DIP-SWITCH #2", _
                                             "DEU - STRINGA #076 - Eingang DIP-SWITCH #3", _
                                             "DEU - STRINGA #077 - Eingang DIP-SWITCH #4", _
                                             "DEU - STRINGA #078 - BLUETOOTH Funkmodul", _
                                             "DEU - STRINGA #079 - Firmware-Version des Geräts", _
                                             "DEU - STRINGA #080 - Seriennummer der Gerätehardware", _
                                             "DEU - STRINGA #081 - Verbindungsinformationen ECU Bluetooth", _
                                             "DEU - STRINGA #082 - OFFEN", _
                                             "DEU - STRINGA #083 - GESCHLOSSEN", _
                                             "DEU - STRINGA #084 - OFF", _
                                             "DEU - STRINGA #085 - ON", _
                                             "DEU - STRINGA #086 - FERTIG", _
                                             "DEU - STRINGA #087 - GEKOPPELT", _
                                             "DEU - STRINGA #088 - -", _
                                             "DEU - STRINGA #089 - QUANOTIX ELETTRONICA Deutschland GmbH", _
                                             "DEU - STRINGA #090 - Beispielstr. 1", _
                                             "DEU - STRINGA #091 - D-00000 Beispielstadt", _
                                             "DEU - STRINGA #092 - +49 (0)0000/0000-77", _
                                             "DEU - STRINGA #093 - +49 (0)0000/0000-78", _
                                             "DEU - STRINGA #094 - info@vendor-de.example", _
                                             "DEU - STRINGA #095 - www.vendor-de.example", _
                                             "DEU - STRINGA #096 - AUSWAHL" & vbNewLine & "MODUS", _
                                             "DEU - STRINGA #097 - PROGRAMMIERUNG" & vbNewLine & "BENUTZER", _
                                             "DEU - STRINGA #098 - PROGRAMMIERUNG" & vbNewLine & "KANAL", _
                                             "DEU - STRINGA #099 - Daten werden synchronisiert...", _
                                             "DEU - STRINGA #100 - Mod. 1 - BENUTZER", _
                                             "DEU - STRINGA #101 - Die Schnittstelle muss den empfangenen Benutzercode S500 oder DKS-Code nach einem wöchentlichen Zeitplan validieren. Jedem Benutzer können bis zu 8 Ereignisse von Freigabe oder Sperrung des Benutzers pro Tag zugewiesen werden.", _
                                             "DEU - STRINGA #102 - Mod. 2 - KANAL", _
                                             "DEU - STRINGA #103 - Die Schnittstelle muss den Kanal validieren, den der S500- oder DKS-Benutzer nach einem wöchentlichen Zeitplan aktivieren möchte. Jedem der 4 Ausgänge können bis zu 8 Tagesereignisse von Sperrung oder Freigabe des Kanals zugeordnet werden.", _
                                             "DEU - STRINGA #104 - Mod. 4 - AUTOMATISCH - Kalender", _
                                             "DEU - STRINGA #105 - Die Schnittstelle wirkt unabhängig auf die 4 Ausgänge nach einem wöchentlichen Zeitplan. Jedem der 4 Ausgänge können bis zu 8 täglichen Ereignissen von Sperrung oder Freigabe zugeordnet werden." & vbNewLine & "Kann nur für die neuen Quanotix-Protokolle aktiviert werden und sperrt den S500- und DKS-Funkempfang.", _
                                             "DEU - STRINGA #106 - Mod. 5 - AUTOMATISCH - Astronomisch", _
                                             "DEU - STRINGA #107 - Die Schnittstelle wirkt unabhängig auf die 4 Ausgänge nach einer astronomischen Zeitprogrammierung. Jedem der 4 Ausgänge kann für jeden Tag des Jahres ein SONENAUFGANGS-Ereignis und ein SONNENUNTERGANGS-Ereignis zugeordnet und entsprechend dem Ort der Anlageninstallation konfiguriert werden.", _
                                             "DEU - STRINGA #108 - BENUTZERLISTE", _
                                             "DEU - STRINGA #109 - PROTOKOLL QUANOTIX", _
                                             "DEU - STRINGA #110 - WÖCHENTLICHE PROGRAMMIERUNG", _
                                             "DEU - STRINGA #111 - KANAL CH A", _
                                             "DEU - STRINGA #112 - KANAL CH B", _
                                             "DEU - STRINGA #113 - KANAL CH C", _
                                             "DEU - STRINGA #114 - KANAL CH D", _
                                             "DEU - STRINGA #115 - AKTUALISIEREN", _
                                             "DEU - STRINGA #116 - IMPORTIEREN", _
                                             "DEU - STRINGA #117 - EXPORTIEREN", _
                                             "DEU - STRINGA #118 - ÄNDERN", _
                                             "DEU - STRINGA #119 - MO", _
                                             "DEU - STRINGA #120 - DI", _
                                             "DEU - STRINGA #121 - MI", _
                                             "DEU - STRINGA #122 - DO", _
                                             "DEU - STRINGA #123 - FR", _
                                             "DEU - STRINGA #124 - SA", _
                                             "DEU - STRINGA #125 - SO", _
                                             "DEU - STRINGA #126 - EXTRA", _
                                             "DEU - STRINGA #127 - LÖSCHEN", _
                                             "DEU - STRINGA #128 - FREIGEGEBEN", _
                                             "DEU - STRINGA #129 - GESPERRT", _
                                             "DEU - STRINGA #130 - Mod. 3 - GEMISCHT", _
                                             "DEU - STRINGA #131 - Die Schnittstelle muss sowohl den empfangenen Benutzercode S500 oder DKS-Code als auch den zu aktivierenden Kanal validieren. Die Validierungspriorität wird der Kanalsteuerung zugewiesen.", _
                                             "DEU - STRINGA #132 - Auf Werkseinstellungen zurücksetzen", _
                                             "DEU - STRINGA #133 - BESTÄTIGEN", _
                                             "DEU - STRINGA #134 - ABBRECHEN", _
                                             "DEU - STRINGA #135 - OK", _
                                             "DEU - STRINGA #136 - ACHTUNG!" & vbNewLine & "Dieser Vorgang lädt die Liste der gespeicherten Benutzer und deren BENUTZER-Programmierung neu." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #137 - ACHTUNG!" & vbNewLine & "Dieser Vorgang löscht die gesamte BENUTZER-Programmierung." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #138 - ACHTUNG!" & vbNewLine & "Mit diesem Vorgang werden alle Änderungen an der BENUTZER-Programmierung rückgängig gemacht." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #139 - ACHTUNG!" & vbNewLine & "Dieser Vorgang überschreibt die bisherige BENUTZER-Programmierung." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #140 - AUFRÄUMEN", _
                                             "DEU - STRINGA #141 - KLONEN", _
                                             "DEU - STRINGA #142 - ACHTUNG!" & vbNewLine & "Dieser Vorgang  legt eine NULL-Wert BENUTZER-Programmierung für alle ausgewählten Benutzer fest." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #143 - ACHTUNG!" & vbNewLine & "Mit diesem Vorgang  wird für die ausgewählten Benutzer die gesamte angezeigte BENUTZER-Programmierung festgelegt." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #144 - Die Schnittstelle muss für den ordnungsgemäßen Betrieb mit dieser Softwareversion aktualisiert werden." & vbNewLine & "Das Update führt zum vollständigen Verlust der gespeicherten Daten." & vbNewLine & vbNewLine & "Bitte bestätigen Sie den gewünschten Vorgang.", _
                                             "DEU - STRINGA #145 - SYSTEM BLOCKIERT! Schnittstellen-Update erforderlich. Software neu starten...", _
                                             "DEU - STRINGA #146 - ACHTUNG!" & vbNewLine & "Dieser Vorgang setzt alle Parameter auf die Werkseinstellungen zurück." & vbNewLine & "Alle gespeicherten Daten gehen verloren." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #147 - WÖCHENTLICH", _
                                             "DEU - STRINGA #148 - FREIGEGEBEN", _
                                             "DEU - STRINGA #149 - GESPERRT", _
                                             "DEU - STRINGA #150 - ACHTUNG!" & vbNewLine & "Dieser Vorgang kopiert die Programmierung des angezeigten Tages auf die anderen Wochentage." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #151 - Jan", _
                                             "DEU - STRINGA #152 - Feb", _
                                             "DEU - STRINGA #153 - Mär", _
                                             "DEU - STRINGA #154 - Apr", _
                                             "DEU - STRINGA #155 - Mai", _
                                             "DEU - STRINGA #156 - Jun", _
                                             "DEU - STRINGA #157 - Jul", _
                                             "DEU - STRINGA #158 - Aug", _
                                             "DEU - STRINGA #159 - Sep", _
                                             "DEU - STRINGA #160 - Okt", _
                                             "DEU - STRINGA #161 - Nov", _
                                             "DEU - STRINGA #162 - Dez", _
                                             "DEU - STRINGA #163 - ACHTUNG!" & vbNewLine & "Diese Prozedur lädt die aktuell gespeicherte KANAL-Programmierung neu." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #164 - ACHTUNG!" & vbNewLine & "Dieser Vorgang  legt eine für alle ausgewählten Ausgangskanäle unwirksame KANAL-Programmierung fest." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #165 - ACHTUNG!" & vbNewLine & "Dieser Vorgang löscht die gesamte KANAL-Programmierung." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #166 - ACHTUNG!" & vbNewLine & "Mit diesem Vorgang  wird für die ausgewählten Benutzer die gesamte angezeigte KANAL-Programmierung festgelegt." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #167 - ACHTUNG!" & vbNewLine & "Mit diesem Vorgang werden alle Änderungen an der KANAL-Programmierung rückgängig gemacht." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #168 - ACHTUNG!" & vbNewLine & "DieseR Vorgang  überschreibt die bisherige KANAL-Programmierung." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #169 - LISTE DER KANÄLE", _
                                             "DEU - STRINGA #170 - PROGRAMMIERUNG NACH ASTRONOMISCHEN PARAMETERN", _
                                             "DEU - STRINGA #171 - Ereignis - SONNENAUFGANG", _
                                             "DEU - STRINGA #172 - Ereignis - SONNENUNTERGANG", _
                                             "DEU - STRINGA #173 - Standort", _
                                             "DEU - STRINGA #174 - AKTIVIERUNG", _
                                             "DEU - STRINGA #175 - DEAKTIVIERUNG", _
                                             "DEU - STRINGA #176 - Breitengrad", _
                                             "DEU - STRINGA #177 - Längengrad", _
                                             "DEU - STRINGA #178 - BERECHNEN", _
                                             "DEU - STRINGA #179 - 'Sommerzeit'-Funktion", _
                                             "DEU - STRINGA #180 - Die Schnittstelle schaltet automatisch von Winterzeit auf Sommerzeit um", _
                                             "DEU - STRINGA #181 - LISTE DER EREIGNISSE", _
                                             "DEU - STRINGA #182 - 'Überlagerungs'-Funktion", _
                                             "DEU - STRINGA #183 - Die Schnittstelle blockiert die Aufzeichnung weiterer Ereignisse, wenn der Speicherplatz vollständig belegt ist", _
                                             "DEU - STRINGA #184 - 'Monitoring'-Funktion", _
                                             "DEU - STRINGA #185 - Die Schnittstelle speichert nur Ereignisse der Benutzer/Kanäle, die derzeit für den Zugriff freigegeben sind", _
                                             "DEU - STRINGA #186 - Ereignisspeicher-Verwaltung", _
                                             "DEU - STRINGA #187 - Löschen der im Speicher aufgezeichneten Ereignisse", _
                                             "DEU - STRINGA #188 - Wiederherstellung des gesamten Ereignisfortschritts", _
                                             "DEU - STRINGA #189 - SPEICHERSTAND", _
                                             "DEU - STRINGA #190 - FILTERKONFIGURATION", _
                                             "DEU - STRINGA #191 - Ereignisse im Speicher:", _
                                             "DEU - STRINGA #192 - Speicherbelegung:", _
                                             "DEU - STRINGA #193 - Gesamtfortschritt:", _
                                             "DEU - STRINGA #194 - LETZTES EREIGNIS", _
                                             "DEU - STRINGA #195 - HOCHLADEN", _
                                             "DEU - STRINGA #196 - Tag", _
                                             "DEU - STRINGA #197 - Kanal", _
                                             "DEU - STRINGA #198 - Code", _
                                             "DEU - STRINGA #199 - Typ", _
                                             "DEU - STRINGA #200 - STANDARDSERIENNUMMER", _
                                             "DEU - STRINGA #201 - ACHTUNG!" & vbNewLine & "Dieser Vorgang lädt die Liste der gespeicherten DKS-Benutzer neu." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #202 - ACHTUNG!" & vbNewLine & "Dieser Vorgang löscht den gesamten DKS-Benutzerspeicher." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #203 - ACHTUNG!" & vbNewLine & "Mit diesem Vorgang werden alle Änderungen am DKS-Benutzerspeicher rückgängig gemacht." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #204 - ACHTUNG!" & vbNewLine & "Dieser Vorgang überschreibt die bisherige Programmierung des DKS-Benutzerspeichers." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #205 - VERWALTUNG FERNZUGRIFFSCODES", _
                                             "DEU - STRINGA #206 - BENUTZER HINZUFÜGEN", _
                                             "DEU - STRINGA #207 - Art", _
                                             "DEU - STRINGA #208 - Code", _
                                             "DEU - STRINGA #209 - Anzahl", _
                                             "DEU - STRINGA #210 - HINZUFÜGEN", _
                                             "DEU - STRINGA #211 - Beschreibung", _
                                             "DEU - STRINGA #212 - Letztes Ereignis", _
                                             "DEU - STRINGA #213 - ENTFERNEN", _
                                             "DEU - STRINGA #214 - ACHTUNG!" & vbNewLine & "Falsche Dateneingabe." & vbNewLine & vbNewLine & "Wählen Sie die Art der Benutzercodes, die Sie hinzufügen möchten.", _
                                             "DEU - STRINGA #215 - ACHTUNG!" & vbNewLine & "Falsche Dateneingabe." & vbNewLine & vbNewLine & "Geben Sie die anfängliche Anzahl der Codes ein, die Sie hinzufügen möchten.", _
                                             "DEU - STRINGA #216 - ACHTUNG!" & vbNewLine & "Falsche Dateneingabe." & vbNewLine & vbNewLine & "Geben Sie die Anzahl der Codes ein, die Sie hinzufügen möchten.", _
                                             "DEU - STRINGA #217 - ACHTUNG!" & vbNewLine & "Falsche Dateneingabe." & vbNewLine & vbNewLine & "Wählen Sie die Kanal-Information aus, die mit den Codes verknüpft ist, die Sie hinzufügen möchten.", _
                                             "DEU - STRINGA #218 - ACHTUNG!" & vbNewLine & "Das Eingabeverfahren ist abgeschlossen.", _
                                             "DEU - STRINGA #219 - Neu hinzugefügte Codes:", _
                                             "DEU - STRINGA #220 - ACHTUNG!" & vbNewLine & "Es wurden sowohl TASTATUR- als auch RFID-Codes ausgewählt." & vbNewLine & vbNewLine & "Die mehrfache Änderung der DKS-Codes erfordert eine einheitliche Auswahl.", _
                                             "DEU - STRINGA #221 - ACHTUNG!" & vbNewLine & "Möchten Sie auch das letzte Ereignis im Speicher für jeden Benutzer hochladen?" & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #222 - CODE-LISTEN", _
                                             "DEU - STRINGA #223 - ACHTUNG!" & vbNewLine & "Dieser Vorgang lädt die Liste der gespeicherten S500-Codeliste neu." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #224 - ACHTUNG!" & vbNewLine & "Dieser Vorgang löscht den gesamten Speicher der S500-Codes." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #225 - ACHTUNG!" & vbNewLine & "Mit diesem Vorgang werden alle Änderungen am  Speicher der S500-Codes rückgängig gemacht." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #226 - ACHTUNG!" & vbNewLine & "Dieser Vorgang überschreibt die bisherige Programmierung des Speichers der S500-Codes." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #227 - ACHTUNG!" & vbNewLine & "Möchten Sie für jeden Code auch das letzte Ereignis im Speicher hochladen?" & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #228 - HINZUFÜGEN VON CODES", _
                                             "DEU - STRINGA #229 - Wählen Sie den Zielordner zum Speichern der exportierten Datei", _
                                             "DEU - STRINGA #230 - Datenexport ist im Gange...", _
                                             "DEU - STRINGA #231 - Datenimport ist im Gange...", _
                                             "DEU - STRINGA #232 - ACHTUNG!" & vbNewLine & "Dieser Vorgang exportiert die gewünschten Daten in eine Datei." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #233 - Export wurde erfolgreich abgeschlossen." & vbNewLine & vbNewLine & "Das Speichern der gewünschten Daten ist abgeschlossen.", _
                                             "DEU - STRINGA #234 - ACHTUNG!" & vbNewLine & "Dieser Vorgang konfiguriert die Schnittstelle mit den importierten Daten." & vbNewLine & vbNewLine & "Bitte bestätigen Sie Ihre Anfrage.", _
                                             "DEU - STRINGA #235 - Wählen Sie die gültige Datei für den Datenimport aus", _
                                             "DEU - STRINGA #236 - Der Import wurde erfolgreich abgeschlossen." & vbNewLine & vbNewLine & "Die Schnittstelle wurde mit den importierten Daten konfiguriert.", _
                                             "DEU - STRINGA #237 - ACHTUNG!" & vbNewLine & "Ein unerwarteter Fehler ist aufgetreten und der gesamte Vorgang muss wiederholt werden.", _
                                             "DEU - STRINGA #238 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei scheint nicht auf dem Datenträger vorhanden zu sein." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "DEU - STRINGA #239 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei scheint nicht die richtige Größe zu haben." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "DEU - STRINGA #240 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei scheint beschädigt zu sein." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "DEU - STRINGA #241 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei enthält keine Daten, die der gewünschten Transaktion entsprechen." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "DEU - STRINGA #242 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei enthält Daten, die von einer anderen Softwareversion erzeugt wurden, und der gewünschte Vorgang kann nicht ausgeführt werden." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "DEU - STRINGA #243 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei enthält Daten, die sich auf ein anderes Produkt beziehen." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "DEU - STRINGA #244 - Der Import wurde erfolgreich abgeschlossen." & vbNewLine & "Die Schnittstelle befindet sich nun im Bearbeitungsmodus, um den Import zu bestätigen oder abzubrechen.", _
                                             "DEU - STRINGA #245 - ACHTUNG!" & vbNewLine & "Die Ereignisse im Speicher wurden gefiltert." & vbNewLine & vbNewLine & "Bitte bestätigen Sie den Teilexport der Ereignisse in den Speicher oder annullieren Sie die aktiven Filter und versuchen Sie es erneut.", _
                                             "DEU - STRINGA #246 - Wir bitten um Entschuldigung, ein unerwarteter Fehler hat die Anwendung zum Absturz gebracht, und sie wird nun beendet.", _
                                             "DEU - STRINGA #247 - Unerwarteter Fehler", _
                                             "ITA - STRINGA #248 - Die Version dieser Software ist zu alt, um die Schnittstellenkarte ordnungsgemäß zu verwalten." & vbNewLine & vbNewLine & "Bitte die aktuelle Version deinstallieren und die Software aktualisieren.", _
                                             "ITA - STRINGA #249 - SYSTEM BLOCKIERT! Update der PC-Anwendung erforderlich. Programm schließen, deinstallieren und aktualisieren...", _
                                             "ITA - STRINGA #250 - ACHTUNG!" & vbNewLine & "Die ausgewählte Datei existiert bereits. Bitte den Exportmodus bestätigen." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "ITA - STRINGA #251 - ÜBERSCHREIBEN", _
                                             "ITA - STRINGA #252 - HINZUFÜGEN", _
                                             "ITA - STRINGA #253 - Numerische PIN eingeben...", _
                                             "ITA - STRINGA #254 - Falsche PIN. Bitte erneut versuchen oder auf 'PIN vergessen klicken', um sie zurückzusetzen. Verbleibende Versuche: ", _
                                             "ITA - STRINGA #255 - PIN vergessen?", _
                                             "ITA - STRINGA #256 - WEITER", _
                                             "ITA - STRINGA #257 - SIE HABEN DEN PIN VERGESSEN!", _
                                             "ITA - STRINGA #258 - ZURÜCKSETZEN :", _
                                             "ITA - STRINGA #259 - Die PIN wird deaktiviert und die Schnittstelle verliert alle Informationen im Speicher.", _
                                             "ITA - STRINGA #260 - ZURÜCKSETZEN", _
                                             "ITA - STRINGA #261 - ENTSPERREN :", _
                                             "ITA - STRINGA #262 - Erstellen Sie einen Code für die Kommunikation mit Quanotix Elettronica, um die PIN zu entsperren.", _
                                             "ITA - STRINGA #263 - ENTSPERREN", _
                                             "ITA - STRINGA #264 - ACHTUNG!" & vbNewLine & "Durch diesen Vorgang wird die PIN-Eingabeaufforderung deaktiviert und alle Parameter werden auf die werkseitigen Bedingungen zurückgesetzt." & vbNewLine & "Alle gespeicherten Daten gehen verloren." & vbNewLine & vbNewLine & "Bitte überprüfen Sie Ihre Auswahl.", _
                                             "ITA - STRINGA #265 - Wählen Sie eine der folgenden Optionen:", _
                                             "ITA - STRINGA #266 - ANFRAGE PIN-FREIGABE!", _
                                             "ITA - STRINGA #267 - Kontrollsequenz", _
                                             "ITA - STRINGA #268 - Entsperrsequenz", _
                                             "ITA - STRINGA #269 - ACHTUNG!" & vbNewLine & "Beim Zugriff auf die Schnittstellendaten ist ein unbekannter Fehler aufgetreten.", _
                                             "ITA - STRINGA #270 - ACHTUNG!" & vbNewLine & "Der eingegebene Entsperrcode ist falsch." & vbNewLine & "Weitere Informationen erhalten Sie vom technischen Support.", _
                                             "ITA - STRINGA #271 - PIN-Verwaltung", _
                                             "ITA - STRINGA #272 - Ändern der Zugangs-PIN", _
                                             "ITA - STRINGA #273 - PIN ÄNDERN", _
                                             "ITA - STRINGA #274 - Der PIN-Code ist AKTIVIERT.", _
                                             "ITA - STRINGA #275 - Der PIN-Code ist DEAKTIVIERT.", _
                                             "ITA - STRINGA #276 - DEAKTIVIEREN", _
                                             "ITA - STRINGA #277 - AKTIVIEREN", _
                                             "ITA - STRINGA #278 - Aktuellen PIN-Code eingeben", _
                                             "ITA - STRINGA #279 - Neuen PIN-Code eingeben", _
                                             "ITA - STRINGA #280 - Neuen PIN-Code bestätigen", _
                                             "ITA - STRINGA #281 - ACHTUNG!" & vbNewLine & "Unvollständige Dateneingabe." & vbNewLine & "Überprüfen Sie die Eingabe aller angeforderten Daten und versuchen Sie es erneut.", _
                                             "ITA - STRINGA #282 - ACHTUNG!" & vbNewLine & "Dateneingabe nicht korrekt." & vbNewLine & "Die aktuelle PIN entspricht nicht den eingegebenen Daten.", _
                                             "ITA - STRINGA #283 - ACHTUNG!" & vbNewLine & "Dateneingabe nicht korrekt." & vbNewLine & "Die eingegebenen neuen PINs stimmen nicht überein.", _
                                             "ITA - STRINGA #284 - ACHTUNG!" & vbNewLine & "Dateneingabe nicht korrekt." & vbNewLine & "Die neue PIN darf nicht Null oder gleich der vorherigen PIN sein.", _
                                             "ITA - STRINGA #285 - ACHTUNG!" & vbNewLine & "PIN-Änderung erfolgreich.", _
                                             "ITA - STRINGA #286 - Verwaltung der Aktivierung/Deaktivierung der Zugriffs-PIN", _
                                             "ITA - STRINGA #287 - ACHTUNG!" & vbNewLine & "Zuerst muss der PIN-Code aktiviert werden.", _
                                             "ITA - STRINGA #288 - PIN-CODE DEAKTIVIEREN", _
                                             "ITA - STRINGA #289 - PIN-CODE AKTIVIEREN", _
                                             "ITA - STRINGA #290 - ACHTUNG!" & vbNewLine & "Dateneingabe nicht korrekt." & vbNewLine & "Die neue PIN darf nicht Null sein.", _
                                             "ITA - STRINGA #291 - Die PIN wurde erfolgreich deaktiviert", _
                                             "ITA - STRINGA #292 - Die PIN wurde erfolgreich aktiviert", _
                                             "ITA - STRINGA #293 - Funktion 'Tastensperre'", _
                                             "ITA - STRINGA #294 - Die Tasten der Schnittstelle MEMO und DEL werden gesperrt", _
                                             "ITA - STRINGA #295 - ACHTUNG!" & vbNewLine & "Wählen Sie den Typ der Exportdatei aus:" & vbNewLine & vbNewLine & "BACKUP: verschlüsselt, ermöglicht das erneute Laden der daten" & vbNewLine & vbNewLine & "EXCEL: Klartext, in Excel sichtbare Daten", _
                                             "ITA - STRINGA #296 - BACKUP", _
                                             "ITA - STRINGA #297 - EXCEL", _
                                             "ITA - STRINGA #298 - #ita298", _
                                             "ITA - STRINGA #299 - #ita299", _
                                             "ITA - STRINGA #300 - #ita300"}, _
                                            New String() {"SPA - STRINGA #000 - ", _
                                             "SPA - STRINGA #001 - Dispositivo LISTO", _
                                             "SPA - STRINGA #002 - El firmware programado en el dispositivo está listo para ser guardado en archivo." & vbNewLine & "¿Quieres proceder con la exportación?", _
                                             "SPA - STRINGA #003 - Selecciona la destinación para guardar el archivo", _
                                             "SPA - STRINGA #004 - Procedimiento de exportación firmware en curso...", _
                                             "SPA - STRINGA #005 - Se detectó un error inesperado y es necesario repetir todo el procedimiento.", _
                                             "SPA - STRINGA #006 - La exportación se terminó correctamente." & vbNewLine & "Se terminó de guardar en archivo el firmware del dispositivo.", _
                                             "SPA - STRINGA #007 - Estás por comenzar el procedimiento de exportación del firmware del dispositivo." & vbNewLine & "Presiona el botón de confirmación para comenzar y sigue las instrucciones en la pantalla del dispositivo", _
                                             "SPA - STRINGA #008 - Estás por comenzar el procedimiento de actualización del firmware del dispositivo." & vbNewLine & "¿Quieres proceder con la actualización?", _
                                             "SPA - STRINGA #009 - Selecciona un archivo Quanotix Firmware válido", _
                                             "SPA - STRINGA #010 - El archivo seleccionado no es correcto y es necesario repetir todo el procedimiento.", _
                                             "SPA - STRINGA #011 - Procedimiento de carga firmware en curso...", _
                                             "SPA - STRINGA #012 - La carga del firmware se terminó correctamente." & vbNewLine & "Sigue ahora las instrucciones en la pantalla del dispositivo para completar el procedimiento.", _
                                             "SPA - STRINGA #013 - Para un correcto funcionamiento con esta versión de software se recomienda actualizar la interfaz." & vbNewLine & "¿Estás seguro de querer iniciar el procedimiento?", _
                                             "SPA - STRINGA #014 - Está presente un nuevo firmware para cargar en el dispositivo." & vbNewLine & "Presiona el botón de confirmación para comenzar y sigue las instrucciones en la pantalla del dispositivo.", _
                                             "SPA - STRINGA #015 - CONFIGURACIÓN", _
                                             "SPA - STRINGA #016 - GESTIÓN CÓDIGOS S500", _
                                             "SPA - STRINGA #017 - GESTIÓN USUARIOS DKS", _
                                             "SPA - STRINGA #018 - MONITORIZACIÓN", _
                                             "SPA - STRINGA #019 - PROGRAMACIÓN TIEMPOS", _
                                             "SPA - STRINGA #020 - INFO", _
                                             "SPA - STRINGA #021 - PANORÁMICA", _
                                             "SPA - STRINGA #022 - PROTOCOLO", _
                                             "SPA - STRINGA #023 - FUNCIONALIDAD", _
                                             "SPA - STRINGA #024 - ESTADO", _
                                             "SPA - STRINGA #025 - APLICA", _
                                             "SPA - STRINGA #026 - CANCELA", _
                                             "SPA - STRINGA #027 - Configuración", _
                                             "SPA - STRINGA #028 - Restablece la configuración de los parámetros de default", _
                                             "SPA - STRINGA #029 - Guarda la configuración actual de los parámetros del sistema", _
                                             "SPA - STRINGA #030 - Restablece una configuración anteriormente guardada", _
                                             "SPA - STRINGA #031 - Gestión firmware", _
                                             "SPA - STRINGA #032 - Restablece la versión firmware de fábrica", _
                                             "SPA - STRINGA #033 - Solicita la actualización del firmware actual", _
                                             "SPA - STRINGA #034 - Control hardware", _
                                             "SPA - STRINGA #035 - Realiza la reinicialización completa de la interfaz", _
                                             "SPA - STRINGA #036 - Realiza la reinicialización del módulo Bluetooth", _
                                             "SPA - STRINGA #037 - Estás por comenzar el procedimiento de carga del firmware original del dispositivo." & vbNewLine & "Presiona el botón de confirmación para comenzar y sigue las instrucciones en la pantalla del dispositivo.", _
                                             "SPA - STRINGA #038 - Función 'Convalida'", _
                                             "SPA - STRINGA #039 - La interfaz presentará a la salida los códigos radio S500 recibidos sólo si han sido memorizados previamente", _
                                             "SPA - STRINGA #040 - Función 'Hombre presente'", _
                                             "SPA - STRINGA #041 - La interfaz repetirá periódicamente a la salida los códigos radio S500 y/o DKS mientras se mantenga la señal de entrada", _
                                             "SPA - STRINGA #042 - Función 'Señalizaciones sonoras'", _
                                             "SPA - STRINGA #043 - La interfaz confirmará las funcionalidades operativas del sistema por medio de señalizaciones sonoras del timbre interno", _
                                             "SPA - STRINGA #044 - Función 'Grabación de eventos'", _
                                             "SPA - STRINGA #045 - La interfaz grabará en la memoria interna todas las solicitudes de activación recibidas por los usuarios habilitados", _
                                             "SPA - STRINGA #046 - ACTIVA", _
                                             "SPA - STRINGA #047 - INACTIVA", _
                                             "SPA - STRINGA #048 - ACTIVO", _
                                             "SPA - STRINGA #049 - INACTIVO", _
                                             "SPA - STRINGA #050 - WIEGAND 26 bit ESTÁNDAR", _
                                             "SPA - STRINGA #051 - WIEGAND 26 bit con código SITIO", _
                                             "SPA - STRINGA #052 - WIEGAND 26 bit con código SITIO e información de canal", _
                                             "SPA - STRINGA #053 - WIEGAND 37 bit ESTÁNDAR", _
                                             "SPA - STRINGA #054 - WIEGAND 37 bit con información de canal", _
                                             "SPA - STRINGA #055 - WIEGAND 37 bit con código SITIO", _
                                             "SPA - STRINGA #056 - WIEGAND 37 bit con código SITIO e información de canal", _
                                             "SPA - STRINGA #057 - WIEGAND 37 bit D10302", _
                                             "SPA - STRINGA #058 - WIEGAND 37 bit D10302 BCD", _
                                             "SPA - STRINGA #059 - WIEGAND 50 bit ESTÁNDAR", _
                                             "SPA - STRINGA #060 - WIEGAND 50 bit con información de canal", _
                                             "SPA - STRINGA #061 - ISO2 Magnetic Stripe Card", _
                                             "SPA - STRINGA #062 - SERIAL RS232", _
                                             "SPA - STRINGA #063 - QUANOTIX Automatic Protocol", _
                                             "SPA - STRINGA #064 - Número de serie", _
                                             "SPA - STRINGA #065 - Estado de la memoria códigos radio S500", _
                                             "SPA - STRINGA #066 - Estado de la memoria códigos usuarios DKS", _
                                             "SPA - STRINGA #067 - Ocupación memoria grabación eventos", _
                                             "SPA - STRINGA #068 - Solicita sincronización hora del sistema", _
                                             "SPA - STRINGA #069 - Estado de los ingresos de la interfaz", _
                                             "SPA - STRINGA #070 - Puente MEMO RADIO", _
                                             "SPA - STRINGA #071 - Puente REMOTE", _
                                             "SPA - STRINGA #072 - Puente MODALITY", _
                                             "SPA - STRINGA #073 - Ingreso ENABLE", _
                                             "SPA - STRINGA #074 - Ingreso DIP-SWITCH #1", _
                                             "SPA - STRINGA #075 - Ingreso DIP-SWITCH #2", _
                                             "SPA - STRINGA #076 - Ingreso DIP-SWITCH #3", _
                                             "SPA - STRINGA #077 - Ingreso DIP-SWITCH #4", _
                                             "SPA - STRINGA #078 - Módulo radio BLUETOOTH", _
                                             "SPA - STRINGA #079 - Versione del firmware del dispositivo", _
                                             "SPA - STRINGA #080 - Número de serie del hardware del dispositivo", _
                                             "SPA - STRINGA #081 - Información de conexión ECU Bluetooth", _
                                             "SPA - STRINGA #082 - ABIERTO", _
                                             "SPA - STRINGA #083 - CERRADO", _
                                             "SPA - STRINGA #084 - OFF", _
                                             "SPA - STRINGA #085 - ON", _
                                             "SPA - STRINGA #086 - LISTO", _
                                             "SPA - STRINGA #087 - ACOPLADO", _
                                             "SPA - STRINGA #088 - -", _
                                             "SPA - STRINGA #089 - QUANOTIX ELETTRONICA S.p.a.", _
                                             "SPA - STRINGA #090 - Via Esempio, 1 - Zona Industriale", _
                                             "SPA - STRINGA #091 - 00000 Città (XX) - Italy", _
                                             "SPA - STRINGA #092 - +39 0000.00.00.11", _
                                             "SPA - STRINGA #093 - +39 0000.00.00.31", _
                                             "SPA - STRINGA #094 - sales.office@vendor-it.example", _
                                             "SPA - STRINGA #095 - www.vendor-it.example", _
                                             "SPA - STRINGA #096 - SELECCIÓN" & vbNewLine & "MODALIDAD", _
                                             "SPA - STRINGA #097 - PROGRAMACIÓN" & vbNewLine & "USUARIO", _
                                             "SPA - STRINGA #098 - PROGRAMACIÓN" & vbNewLine & "CANAL", _
                                             "SPA - STRINGA #099 - Sincronización de datos en curso…", _
                                             "SPA - STRINGA #100 - Mod. 1 - USUARIO", _
                                             "SPA - STRINGA #101 - La interfaz debe de convalidar el código usuario S500 o DKS recibido según una programación de tiempos semanal. Es posible asignar a cada usuario hasta 8 eventos diarios de habilitación o inhabilitación usuario.", _
                                             "SPA - STRINGA #102 - Mod. 2 - CANAL", _
                                             "SPA - STRINGA #103 - La interfaz debe de convalidar el canal que el usuario S500 o DKS quiere activar según una programación de tiempos semanal. Es posible asignar a cada una de las 4 salidas hasta 8 eventos diarios de habilitación o inhabilitación canal.", _
                                             "SPA - STRINGA #104 - Mod. 4 - AUTOMÁTICA - Calendario", _
                                             "SPA - STRINGA #105 - La interfaz actúa de manera autónoma sobre las 4 salidas según una programación de tiempos semanal. Es posible asignar a cada una de las 4 salidas hasta 8 eventos diarios de activación o desactivación canal." & vbNewLine & "Se puede activar sólo para los nuevos protocolos Quanotix e inhibe la recepción radio S500 y DKS.", _
                                             "SPA - STRINGA #106 - Mod. 5 - AUTOMÁTICA - Astronómica", _
                                             "SPA - STRINGA #107 - La interfaz actúa de manera autónoma sobre las 4 salidas según una programación de tiempos astronómica. Es posible asignar a cada una de las 4 salidas un evento ALBA y un evento OCASO para cada día del año y configurados según el lugar de instalación del sistema.", _
                                             "SPA - STRINGA #108 - LISTA USUARIOS", _
                                             "SPA - STRINGA #109 - PROTOCOLO QUANOTIX", _
                                             "SPA - STRINGA #110 - PROGRAMACIÓN SEMANAL", _
                                             "SPA - STRINGA #111 - CANAL CH A", _
                                             "SPA - STRINGA #112 - CANAL CH B", _
                                             "SPA - STRINGA #113 - CANAL CH C", _
                                             "SPA - STRINGA #114 - CANAL CH D", _
                                             "SPA - STRINGA #115 - ACTUALIZA", _
                                             "SPA - STRINGA #116 - IMPORTA", _
                                             "SPA - STRINGA #117 - EXPORTA", _
                                             "SPA - STRINGA #118 - MODIFICA", _
                                             "SPA - STRINGA #119 - LUN", _
                                             "SPA - STRINGA #120 - MAR", _
                                             "SPA - STRINGA #121 - MIE", _
                                             "SPA - STRINGA #122 - JUE", _
                                             "SPA - STRINGA #123 - VIE", _
                                             "SPA - STRINGA #124 - SAB", _
                                             "SPA - STRINGA #125 - DOM", _
                                             "SPA - STRINGA #126 - EXTRA", _
                                             "SPA - STRINGA #127 - BORRA", _
                                             "SPA - STRINGA #128 - HABILITADO", _
                                             "SPA - STRINGA #129 - INHABILITADO", _
                                             "SPA - STRINGA #130 - Mod. 3 - MIXTA", _
                                             "SPA - STRINGA #131 - La interfaz tiene que convalidar tanto el código usuario S500 o DKS recibido como el canal que se quiere activar. La prioridad de convalidación está asignada al control de canal.", _
                                             "SPA - STRINGA #132 - Efectúa el restablecimiento con las condiciones de fábrica", _
                                             "SPA - STRINGA #133 - CONFIRMA", _
                                             "SPA - STRINGA #134 - CANCELA", _
                                             "SPA - STRINGA #135 - OK", _
                                             "SPA - STRINGA #136 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento volverá a cargar la lista usuarios memorizados y su programación USUARIO." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #137 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento borrará toda la programación USUARIO." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #138 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento cancelará todas las modificaciones realizadas a la programación USUARIO." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #139 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento sobreescribirá la programación USUARIO anterior." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #140 - LIMPIA", _
                                             "SPA - STRINGA #141 - CLONA", _
                                             "SPA - STRINGA #142 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento establecerá una programación USUARIO nula para todos los usuarios seleccionados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #143 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento imposterà tutta la programmazione UTENTE visualizzata per gli utenti selezionati." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #144 - Para un correcto funcionamiento con esta versión de software es necesario actualizar la interfaz." & vbNewLine & "La actualización provocará la pérdida total de los datos memorizados." & vbNewLine & vbNewLine & "Por favor confirmar el procedimiento solicitado.", _
                                             "SPA - STRINGA #145 - ¡SISTEMA BLOQUEADO! Se requiere una actualización de la interfaz. Reiniciar el software…", _
                                             "SPA - STRINGA #146 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento restablecerá todos los parámetros a las condiciones de fábrica." & vbNewLine & "Todos los datos memorizados se perderán." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #147 - SEMANAL", _
                                             "SPA - STRINGA #148 - HABILITADO", _
                                             "SPA - STRINGA #149 - INHABILITADO", _
                                             "SPA - STRINGA #150 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento copiará la programación del día visualizado sobre los otros días de la semana." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #151 - ene", _
                                             "SPA - STRINGA #152 - feb", _
                                             "SPA - STRINGA #153 - mar", _
                                             "SPA - STRINGA #154 - abr", _
                                             "SPA - STRINGA #155 - may", _
                                             "SPA - STRINGA #156 - jun", _
                                             "SPA - STRINGA #157 - jul", _
                                             "SPA - STRINGA #158 - ago", _
                                             "SPA - STRINGA #159 - sep", _
                                             "SPA - STRINGA #160 - oct", _
                                             "SPA - STRINGA #161 - nov", _
                                             "SPA - STRINGA #162 - dic", _
                                             "SPA - STRINGA #163 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento volverá a cargar la programación CANAL actualmente memorizada." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #164 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento establecerá la programación CANAL nula para todos los canales de salida seleccionados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #165 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento borrará toda la programación CANAL." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #166 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento configurará toda la programación CANAL visualizada para los usuarios seleccionados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #167 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento anulará todas las modificaciones realizadas a la programación CANAL." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #168 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento sobrescribirá la programación CANAL anterior." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #169 - LISTA CANALES", _
                                             "SPA - STRINGA #170 - PROGRAMACIÓN ASTRONÓMICA", _
                                             "SPA - STRINGA #171 - Evento - ALBA", _
                                             "SPA - STRINGA #172 - Evento - OCASO", _
                                             "SPA - STRINGA #173 - Lugar", _
                                             "SPA - STRINGA #174 - ACTIVACIÓN", _
                                             "SPA - STRINGA #175 - DESACTIVACIÓN", _
                                             "SPA - STRINGA #176 - Latitud", _
                                             "SPA - STRINGA #177 - Longitud", _
                                             "SPA - STRINGA #178 - CALCULA", _
                                             "SPA - STRINGA #179 - Función 'Horario de verano'", _
                                             "SPA - STRINGA #180 - La interfaz pasará automáticamente del horario de invierno al de verano", _
                                             "SPA - STRINGA #181 - LISTA EVENTOS", _
                                             "SPA - STRINGA #182 - Función 'Sobreposición'", _
                                             "SPA - STRINGA #183 - La interfaz bloqueará la grabación de más eventos cuando el espacio en memoria resultará totalmente ocupado", _
                                             "SPA - STRINGA #184 - Función 'Monitorización'", _
                                             "SPA - STRINGA #185 - La interfaz grabará en la memoria solamente los eventos de los usuarios/canales actualmente habilitados para el acceso", _
                                             "SPA - STRINGA #186 - Gestión memoria eventos", _
                                             "SPA - STRINGA #187 - Borrado de los eventos en memoria", _
                                             "SPA - STRINGA #188 - Restablecimiento del progresivo total de los eventos", _
                                             "SPA - STRINGA #189 - ESTADO MEMORIA", _
                                             "SPA - STRINGA #190 - CONFIGURACIÓN FILTROS", _
                                             "SPA - STRINGA #191 - Eventos en memoria:", _
                                             "SPA - STRINGA #192 - Ocupación memoria:", _
                                             "SPA - STRINGA #193 - Progresivo total:", _
                                             "SPA - STRINGA #194 - ÚLTIMO EVENTO", _
                                             "SPA - STRINGA #195 - CARGA", _
                                             "SPA - STRINGA #196 - Dìa", _
                                             "SPA - STRINGA #197 - Canal", _
                                             "SPA - STRINGA #198 - Código", _
                                             "SPA - STRINGA #199 - Tipo", _
                                             "SPA - STRINGA #200 - SERIAL ESTÁNDAR", _
                                             "SPA - STRINGA #201 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento volverá a cargar la lista usuarios DKS memorizados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #202 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento borrará toda la memoria usuarios DKS." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #203 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento anulará cualquier modificación realizada a la memoria usuarios DKS." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #204 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento sobrescribirá la programación anterior de la memoria usuarios DKS." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #205 - GESTIÓN CÓDIGOS ACCESO REMOTO", _
                                             "SPA - STRINGA #206 - AÑADE USUARIOS", _
                                             "SPA - STRINGA #207 - Tipo", _
                                             "SPA - STRINGA #208 - Código", _
                                             "SPA - STRINGA #209 - Cantidad", _
                                             "SPA - STRINGA #210 - AÑADE", _
                                             "SPA - STRINGA #211 - Descripción", _
                                             "SPA - STRINGA #212 - Último evento", _
                                             "SPA - STRINGA #213 - QUITA", _
                                             "SPA - STRINGA #214 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & vbNewLine & "Seleccionar el tipo de los códigos de usuario que se quieren añadir.", _
                                             "SPA - STRINGA #215 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & vbNewLine & "Introducir el número inicial de los códigos que se quieren añadir.", _
                                             "SPA - STRINGA #216 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & vbNewLine & "Introducir la cantidad de códigos que se quieren añadir.", _
                                             "SPA - STRINGA #217 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & vbNewLine & "Seleccionar la información de canal asociada a los códigos que se quieren añadir.", _
                                             "SPA - STRINGA #218 - ¡ATENCIÓN!" & vbNewLine & "Procedimiento de introducción completado.", _
                                             "SPA - STRINGA #219 - Nuevos códigos añadidos:", _
                                             "SPA - STRINGA #220 - ¡ATENCIÓN!" & vbNewLine & "Fueron seleccionados tanto códigos TECLADO como códigos RFID." & vbNewLine & vbNewLine & "La modificación múltiple de los códigos DKS prevé la uniformidad de la selección.", _
                                             "SPA - STRINGA #221 - ¡ATENCIÓN!" & vbNewLine & "¿Quieres cargar también el último evento en memoria para cada usuario?" & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #222 - LISTA CÓDIGOS", _
                                             "SPA - STRINGA #223 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento volverá a cargar la lista códigos S500 memorizados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #224 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento borrará toda la memoria códigos S500." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #225 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento anulará cualquier modificación realizada a la memoria códigos S500." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #226 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento sobrescribirá la programación anterior de la memoria códigos S500." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #227 - ¡ATENCIÓN!" & vbNewLine & "¿Quieres cargar también el último evento en memoria para cada código?" & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #228 - AÑADE CÓDIGOS", _
                                             "SPA - STRINGA #229 - Selecciona el destino para guardar el archivo en exportación", _
                                             "SPA - STRINGA #230 - Exportación de datos en curso…", _
                                             "SPA - STRINGA #231 - Importación de datos en curso…", _
                                             "SPA - STRINGA #232 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento exportará a un archivo los datos solicitados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #233 - La exportación se terminó correctamente." & vbNewLine & vbNewLine & "Se terminaron de guardar en el archivo los datos solicitados.", _
                                             "SPA - STRINGA #234 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento configurará la interfaz con los datos importados." & vbNewLine & vbNewLine & "Por favor confirmar la petición.", _
                                             "SPA - STRINGA #235 - Selecciona el archivo de importación de datos válido", _
                                             "SPA - STRINGA #236 - La importación se terminó correctamente." & vbNewLine & vbNewLine & "La interfaz se configuró con los datos importados.", _
                                             "SPA - STRINGA #237 - ¡ATENCIÓN!" & vbNewLine & "Se detectó un error inesperado y es necesario repetir todo el procedimiento solicitado", _
                                             "SPA - STRINGA #238 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado parece no estar presente en el disco." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #239 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado parece no tener el tamaño correcto." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #240 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado parece estar corrupto." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #241 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado no contiene datos conforme a la operación deseada." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #242 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado contiene datos generados por una versión software diferente y no es posible proceder con la operación deseada." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #243 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado contiene datos que se refieren a otro producto." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #244 - La importación se terminó correctamente." & vbNewLine & vbNewLine & "La interfaz está ahora en modo modificación para confirmar o anular la importación.", _
                                             "SPA - STRINGA #245 - ¡ATENCIÓN!" & vbNewLine & "Los eventos en memoria fueron filtrados." & vbNewLine & vbNewLine & "Por favor confirmar la exportación parcial de los eventos en memoria o anular los filtros activos y volver a intentar.", _
                                             "SPA - STRINGA #246 - Disculpen pero un error no previsto ha provocado el bloqueo de la aplicación que se cerrará ahora.", _
                                             "SPA - STRINGA #247 - Error inesperado", _
                                             "SPA - STRINGA #248 - La versión de este software es demasiado antigua para gestionar de manera correcta la tarjeta de la interfaz." & vbNewLine & vbNewLine & "Favor de desinstalar la versión actual y proceder con la actualización del software.", _
                                             "SPA - STRINGA #249 - ¡SISTEMA BLOQUEADO! Se requiere una actualización de la aplicación PC. Cerrar, desinstalar y actualizar...", _
                                             "SPA - STRINGA #250 - ¡ATENCIÓN!" & vbNewLine & "El archivo seleccionado ya existe." & vbNewLine & vbNewLine & "Favor de confirmar la modalidad de exportación.", _
                                             "SPA - STRINGA #251 - SOBREESCRIBE", _
                                             "SPA - STRINGA #252 - AÑADE", _
                                             "SPA - STRINGA #253 - Introducir PIN numérico...", _
                                             "SPA - STRINGA #254 - PIN equivocado. Volver a intentar o haz clic en PIN olvidado para volver a configurarlo. Número de intentos restantes: ", _
                                             "SPA - STRINGA #255 - ¿PIN olvidado?", _
                                             "SPA - STRINGA #256 - ADELANTE", _
                                             "SPA - STRINGA #257 - ¡HAS OLVIDADO EL PIN!", _
                                             "SPA - STRINGA #258 - RESETEA :", _
                                             "SPA - STRINGA #259 - El PIN se inhabilitará y la interfaz perderá toda la información en memoria.", _
                                             "SPA - STRINGA #260 - RESETEA", _
                                             "SPA - STRINGA #261 - DESBLOQUEA :", _
                                             "SPA - STRINGA #262 - Genera un código para comunicárselo a Quanotix Elettronica para desbloquear el PIN.", _
                                             "SPA - STRINGA #263 - DESBLOQUEA", _
                                             "SPA - STRINGA #264 - ¡ATENCIÓN!" & vbNewLine & "Este procedimiento inhabilitará la solicitud de introducción del PIN y restablecerá todos los parámetros según las condiciones de fábrica." & vbNewLine & "Todos los datos memorizados se perderán." & vbNewLine & vbNewLine & "Por favor revisar la selección realizada.", _
                                             "SPA - STRINGA #265 - Selecciona una de las siguientes opciones:", _
                                             "SPA - STRINGA #266 - ¡SOLICITUD DESBLOQUEO PIN!", _
                                             "SPA - STRINGA #267 - Secuencia de control", _
                                             "SPA - STRINGA #268 - Secuencia de desbloqueo", _
                                             "SPA - STRINGA #269 - ¡ATENCIÓN!" & vbNewLine & "Se detectó un error inesperado durante el acceso a los datos de la interfaz.", _
                                             "SPA - STRINGA #270 - ¡ATENCIÓN!" & vbNewLine & "El código de desbloqueo introducido no es correcto." & vbNewLine & "Contactar con la asistencia técnica para mayor información.", _
                                             "SPA - STRINGA #271 - Gestión PIN", _
                                             "SPA - STRINGA #272 - Modificación del PIN de acceso", _
                                             "SPA - STRINGA #273 - MODIFICACIÓN CÓDIGO PIN", _
                                             "SPA - STRINGA #274 - El código PIN resulta HABILITADO.", _
                                             "SPA - STRINGA #275 - El código PIN resulta INHABILITADO.", _
                                             "SPA - STRINGA #276 - INHABILITA", _
                                             "SPA - STRINGA #277 - HABILITA", _
                                             "SPA - STRINGA #278 - Introduce código PIN actual", _
                                             "SPA - STRINGA #279 - Introduce nuevo código PIN", _
                                             "SPA - STRINGA #280 - Confirma el nuevo código PIN", _
                                             "SPA - STRINGA #281 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incompleta." & vbNewLine & "Revisa que se hayan introducido todos los datos solicitados y vuelve a intentar.", _
                                             "SPA - STRINGA #282 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & "El PIN actual no corresponde a los datos introducidos.", _
                                             "SPA - STRINGA #283 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & "Los nuevos PIN introducidos no corresponden.", _
                                             "SPA - STRINGA #284 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & "El nuevo PIN no puede ser nulo o igual al PIN anterior.", _
                                             "SPA - STRINGA #285 - ¡ATENCIÓN!" & vbNewLine & "La modificación del PIN se realizó de manera correcta.", _
                                             "SPA - STRINGA #286 - Gestión habilitación / inhabilitación del PIN de acceso.", _
                                             "SPA - STRINGA #287 - ATENCIÓN!" & vbNewLine & "El código PIN  primero tiene que habilitarse.", _
                                             "SPA - STRINGA #288 - INHABILITA CÓDIGO PIN", _
                                             "SPA - STRINGA #289 - HABILITA CÓDIGO PIN", _
                                             "SPA - STRINGA #290 - ¡ATENCIÓN!" & vbNewLine & "Introducción de datos incorrecta." & vbNewLine & "El nuevo PIN no puede ser nulo.", _
                                             "SPA - STRINGA #291 - La inhabilitación del PIN se realizó de manera correcta.", _
                                             "SPA - STRINGA #292 - La habilitación del PIN se realizó de manera correcta.", _
                                             "SPA - STRINGA #293 - Función 'Bloqueo de Teclas'", _
                                             "SPA - STRINGA #294 - Las teclas MEMO y DEL de la interfaz resultan bloqueadas", _
                                             "SPA - STRINGA #295 - ¡ATENCIÓN!" & vbNewLine & "Selecciona el tipo de archivo de exportación:" & vbNewLine & vbNewLine & "RESPALDO: encriptado, permite recargar los datos" & vbNewLine & vbNewLine & "EXCEL: en claro, datos que se pueden visualizar en Excel", _
                                             "SPA - STRINGA #296 - RESPALDO", _
                                             "SPA - STRINGA #297 - EXCEL", _
                                             "SPA - STRINGA #298 - #ita298", _
                                             "SPA - STRINGA #299 - #ita299", _
                                             "SPA - STRINGA #300 - #ita300"}, _
                                            New String() {"OLA - STRINGA #000 - ", _
                                             "OLA - STRINGA #001 - Apparaat GEREED", _
                                             "OLA - STRINGA #002 - De op het apparaat geprogrammeerde firmware is gereed om geëxporteerd te worden in een bestand." & vbNewLine & "Wilt u de exporteerprocedure starten?", _
                                             "OLA - STRINGA #003 - Selecteer de bestemming waarnaar u het bestand wilt exporteren", _
                                             "OLA - STRINGA #004 - Exporteren van firmware bezig..", _
                                             "OLA - STRINGA #005 - Onverwachte fout opgetreden; de hele procedure moet herhaald worden.", _
                                             "OLA - STRINGA #006 - Het exporteren heeft succesvol plaatsgevonden." & vbNewLine & "Opslaan van firmware in bestand voltooid.", _
                                             "OLA - STRINGA #007 - U gaat nu beginnen met het exporteren van de firmware van het apparaat." & vbNewLine & "Druk op de bevestigingstoets om te beginnen en bekijk de aanwijzingen op het display van het apparaat.", _
                                             "OLA - STRINGA #008 - U gaat nu beginnen met het updaten van de firmware van het apparaat." & vbNewLine & "Wilt u met updaten beginnen?", _
                                             "OLA - STRINGA #009 - Selecteer een geldig Quanotix Firmware bestand", _
                                             "OLA - STRINGA #010 - Het geselecteerde bestand is niet juist;  de hele procedure moet herhaald worden.", _
                                             "OLA - STRINGA #011 - Opladen van firmware bezig...", _
                                             "OLA - STRINGA #012 - Het opladen van de firmware heeft succesvol plaatsgevonden." & vbNewLine & "Volg nu de aanwijzingen op het display van het apparaat om de procedure te voltooien.", _
                                             "OLA - STRINGA #013 - Voor de goede werking met deze softwareversie is het raadzaam om de interface te updaten." & vbNewLine & "Weet u zeker dat u de procedure wilt starten?", _
                                             "OLA - STRINGA #014 - Er is een nieuwe firmware beschikbaar om op het apparaat op te laden." & vbNewLine & "Druk op de bevestigingstoets om te beginnen en bekijk de aanwijzingen op het display van het apparaat.", _
                                             "OLA - STRINGA #015 - CONFIGURATIE", _
                                             "OLA - STRINGA #016 - BEHEER S500 CODES", _
                                             "OLA - STRINGA #017 - BEHEER DKS GEBRUIKERS", _
                                             "OLA - STRINGA #018 - MONITORING", _
                                             "OLA - STRINGA #019 - PROGRAMMERING VAN DE TIJDEN", _
                                             "OLA - STRINGA #020 - INFO", _
                                             "OLA - STRINGA #021 - OVERZICHT", _
                                             "OLA - STRINGA #022 - PROTOCOL", _
                                             "OLA - STRINGA #023 - FUNCTIES", _
                                             "OLA - STRINGA #024 - STATUS", _
                                             "OLA - STRINGA #025 - TOEPASSEN", _
                                             "OLA - STRINGA #026 - ANNULEREN", _
                                             "OLA - STRINGA #027 - Configuratie", _
                                             "OLA - STRINGA #028 - Configuratie van standaard parameters herstellen", _
                                             "OLA - STRINGA #029 - Huidige configuratie van systeemparameters opslaan", _
                                             "OLA - STRINGA #030 - Voorheen opgeslagen configuratie herstellen", _
                                             "OLA - STRINGA #031 - Beheer firmware", _
                                             "OLA - STRINGA #032 - Firmwareversie van de fabriek herstellen", _
                                             "OLA - STRINGA #033 - Update van huidige firmware aanvragen", _
                                             "OLA - STRINGA #034 - Hardware controleren", _
                                             "OLA - STRINGA #035 - Interface volledig opnieuw starten", _
                                             "OLA - STRINGA #036 - Bluetooth module opnieuw starten", _
                                             "OLA - STRINGA #037 - U gaat nu beginnen met het opladen van de originele firmware van het apparaat." & vbNewLine & "Druk op de bevestigingstoets om te beginnen en bekijk de aanwijzingen op het display van het apparaat.", _
                                             "OLA - STRINGA #038 - Bevestigingsfunctie", _
                                             "OLA - STRINGA #039 - De interface zendt de ontvangen S500 radiocodes alleen uit als zij voorheen in het geheugen vastgelegd zijn", _
                                             "OLA - STRINGA #040 - Dodemansfunctie", _
                                             "OLA - STRINGA #041 - De interface zendt de S500 radiocodes en/of DKS codes periodiek herhaaldelijk uit als het ingangssignaal gehandhaafd wordt", _
                                             "OLA - STRINGA #042 - Geluidssignaalfunctie", _
                                             "OLA - STRINGA #043 - De interface bevestigt de functies van het systeem door middel van een geluidssignaal van de inwendige zoemer", _
                                             "OLA - STRINGA #044 - Registratiefunctie van evenementen", _
                                             "OLA - STRINGA #045 - De interface registreert alle ontvangen inschakelverzoeken van de geactiveerde gebruikers", _
                                             "OLA - STRINGA #046 - ACTIEF", _
                                             "OLA - STRINGA #047 - NIET ACTIEF", _
                                             "OLA - STRINGA #048 - ACTIEF", _
                                             "OLA - STRINGA #049 - NIET ACTIEF", _
                                             "OLA - STRINGA #050 - WIEGAND 26 bit STANDAARD", _
                                             "OLA - STRINGA #051 - WIEGAND 26 bit met SITE code", _
                                             "OLA - STRINGA #052 - WIEGAND 26 bit met SITE code en kanaalinfo", _
                                             "OLA - STRINGA #053 - WIEGAND 37 bit STANDAARD", _
                                             "OLA - STRINGA #054 - WIEGAND 37 bit met kanaalinfo", _
                                             "OLA - STRINGA #055 - WIEGAND 37 bit met SITE code", _
                                             "OLA - STRINGA #056 - WIEGAND 37 bit met SITE code en kanaalinfo", _
                                             "OLA - STRINGA #057 - WIEGAND 37 bit D10302", _
                                             "OLA - STRINGA #058 - WIEGAND 37 bit D10302 BCD", _
                                             "OLA - STRINGA #059 - WIEGAND 50 bit STANDAARD", _
                                             "OLA - STRINGA #060 - WIEGAND 50 bit met kanaalinfo", _
                                             "OLA - STRINGA #061 - ISO2 Magnetic Stripe Card", _
                                             "OLA - STRINGA #062 - SERIAL RS232", _
                                             "OLA - STRINGA #063 - QUANOTIX Automatic Protocol", _
                                             "OLA - STRINGA #064 - Serienummer", _
                                             "OLA - STRINGA #065 - Status geheugen S500 radiocodes", _
                                             "OLA - STRINGA #066 - Status geheugen DKS gebruikerscodes", _
                                             "OLA - STRINGA #067 - Gebruik registratiegeheugen evenementen", _
                                             "OLA - STRINGA #068 - Synchronisatie systeemtijd vragen", _
                                             "OLA - STRINGA #069 - Status interface-ingangen", _
                                             "OLA - STRINGA #070 - Jumper MEMO RADIO", _
                                             "OLA - STRINGA #071 - Jumper REMOTE", _
                                             "OLA - STRINGA #072 - Jumper MODALITY", _
                                             "OLA - STRINGA #073 - Ingang ENABLE", _
                                             "OLA - STRINGA #074 - Ingang DIP-SWITCH #1", _
                                             "OLA - STRINGA #075 - Ingang DIP-SWITCH #2", _
                                             "OLA - STRINGA #076 - Ingang DIP-SWITCH #3", _
                                             "OLA - STRINGA #077 - Ingang DIP-SWITCH #4", _
                                             "OLA - STRINGA #078 - BLUETOOTH radiomodule ", _
                                             "OLA - STRINGA #079 - Firmwareversie van apparaat", _
                                             "OLA - STRINGA #080 - Serienummer van hardware van apparaat", _
                                             "OLA - STRINGA #081 - ECU Bluetooth verbindingsgegevens", _
                                             "OLA - STRINGA #082 - OPEN", _
                                             "OLA - STRINGA #083 - GESLOTEN", _
                                             "OLA - STRINGA #084 - OFF", _
                                             "OLA - STRINGA #085 - ON", _
                                             "OLA - STRINGA #086 - GEREED", _
                                             "OLA - STRINGA #087 - GEKOPPELD", _
                                             "OLA - STRINGA #088 - -", _
                                             "OLA - STRINGA #089 - QUANOTIX ELETTRONICA S.p.a.", _
                                             "OLA - STRINGA #090 - Via Esempio, 1 - Zona Industriale", _
                                             "OLA - STRINGA #091 - 00000 Città (XX) - Italy", _
                                             "OLA - STRINGA #092 - +39 0000.00.00.11", _
                                             "OLA - STRINGA #093 - +39 0000.00.00.31", _
                                             "OLA - STRINGA #094 - sales.office@vendor-it.example", _
                                             "OLA - STRINGA #095 - www.vendor-it.example", _
                                             "OLA - STRINGA #096 - MODUS SELECTEREN", _
                                             "OLA - STRINGA #097 - GEBRUIKER PROGRAMMEREN", _
                                             "OLA - STRINGA #098 - KANAAL PROGRAMMEREN", _
                                             "OLA - STRINGA #099 - Synchroniseren van gegevens bezig...", _
                                             "OLA - STRINGA #100 - Mod. 1 - GEBRUIKER", _
                                             "OLA - STRINGA #101 - De interface moet de ontvangen S500 of DKS gebruikerscode bevestigen volgens een weekprogrammering. Aan elke gebruiker kunnen 8 dagevenementen toegewezen worden voor het activeren of deactiveren van de gebruiker.", _
                                             "OLA - STRINGA #102 - Mod. 2 - KANAAL", _
                                             "OLA - STRINGA #103 - De interface moet het kanaal bevestigen dat de gebruiker voor S500 of DKS wil activeren volgens een weekprogrammering. Aan elke van de 4 uitgangen kunnen max. 8 dagevenementen toegewezen worden voor het activeren of deactiveren van het kanaal.", _
                                             "OLA - STRINGA #104 - Mod. 4 - AUTOMATISCH - Kalender", _
                                             "OLA - STRINGA #105 - De interface reageert zelfstandig op de 4 uitgangen volgens een weekprogrammering. Aan elke van de 4 uitgangen kunnen max. 8 dagevenementen toegewezen worden voor het activeren of deactiveren van het kanaal. Dit kan alleen geactiveerd worden voor de nieuwe Quanotix protocollen en blokkeert de S500 en DKS radio-ontvangst.", _
                                             "OLA - STRINGA #106 - Mod. 5 - AUTOMATISCH - Astronomische programmering", _
                                             "OLA - STRINGA #107 - De interface reageert zelfstandig op de 4 uitgangen volgens een astronomische programmering. Aan elke van de 4 uitgangen kan een ZONSOPGANG evenement en een ZONSONDERGANG evenement toegewezen worden voor elke dag van het jaar en dit kan geconfigureerd worden op basis van de plaats waar het systeem is geïnstalleerd.", _
                                             "OLA - STRINGA #108 - GEBRUIKERSLIJST", _
                                             "OLA - STRINGA #109 - QUANOTIX PROTOCOL", _
                                             "OLA - STRINGA #110 - WEEKPROGRAMMERING", _
                                             "OLA - STRINGA #111 - KANAAL CH A", _
                                             "OLA - STRINGA #112 - KANAAL CH B", _
                                             "OLA - STRINGA #113 - KANAAL CH C", _
                                             "OLA - STRINGA #114 - KANAAL CH D", _
                                             "OLA - STRINGA #115 - UPDATEN", _
                                             "OLA - STRINGA #116 - IMPORTEREN", _
                                             "OLA - STRINGA #117 - EXPORTEREN", _
                                             "OLA - STRINGA #118 - WIJZIGEN", _
                                             "OLA - STRINGA #119 - MA", _
                                             "OLA - STRINGA #120 - DI", _
                                             "OLA - STRINGA #121 - WO", _
                                             "OLA - STRINGA #122 - DO", _
                                             "OLA - STRINGA #123 - VR", _
                                             "OLA - STRINGA #124 - ZA", _
                                             "OLA - STRINGA #125 - ZO", _
                                             "OLA - STRINGA #126 - EXTRA", _
                                             "OLA - STRINGA #127 - WISSEN", _
                                             "OLA - STRINGA #128 - GEACTIVEERD", _
                                             "OLA - STRINGA #129 - GEDEACTIVEERD", _
                                             "OLA - STRINGA #130 - Mod. 3 - COMBINATIE", _
                                             "OLA - STRINGA #131 - De interface moet zowel de ontvangen S500 of DKS gebruikerscode als het kanaal dat geactiveerd moet worden bevestigen. De bevestigingsvoorrang is toegewezen aan controle van het kanaal.", _
                                             "OLA - STRINGA #132 - De fabrieksinstellingen worden teruggezet.", _
                                             "OLA - STRINGA #133 - BEVESTIGEN", _
                                             "OLA - STRINGA #134 - ANNULEREN", _
                                             "OLA - STRINGA #135 - OK", _
                                             "OLA - STRINGA #136 - OPGELET!" & vbNewLine & "Door deze procedure wordt de lijst met de opgeslagen gebruikers en de GEBRUIKER programmering weer opgeladen." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #137 - OPGELET!" & vbNewLine & "Door deze procedure wordt de hele GEBRUIKER programmering gewist." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #138 - OPGELET!" & vbNewLine & "Door deze procedure worden alle aan de GEBRUIKER programmering aangebrachte wijzigingen geannuleerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #139 - OPGELET!" & vbNewLine & "Door deze procedure zal de vorige GEBRUIKER programmering overschreven worden." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #140 - LEEGMAKEN", _
                                             "OLA - STRINGA #141 - KLONEN", _
                                             "OLA - STRINGA #142 - OPGELET!" & vbNewLine & "Door deze procedure wordt een lege GEBRUIKER programmering voor alle geselecteerde gebruikers ingesteld." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #143 - OPGELET!" & vbNewLine & "Door deze procedure wordt de hele weergegeven GEBRUIKER programmering voor alle geselecteerde gebruikers ingesteld." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #144 - Voor de goede werking met deze softwareversie is het noodzakelijk om de interface te updaten." & vbNewLine & "Updaten leidt tot volledig verlies van de gegevens die in het geheugen staan." & vbNewLine & vbNewLine & "Gevraagde procedure bevestigen aub.", _
                                             "OLA - STRINGA #145 - SYSTEEM GEBLOKKEERD! Updaten van interface noodzakelijk. Software opnieuw starten…", _
                                             "OLA - STRINGA #146 - OPGELET!" & vbNewLine & "Door deze procedure worden alle parameters teruggezet op de fabrieksinstellingen." & vbNewLine & "Alle opgeslagen gegevens gaan verloren." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #147 - WEKELIJKS", _
                                             "OLA - STRINGA #148 - GEACTIVEERD", _
                                             "OLA - STRINGA #149 - GEDEACTIVEERD", _
                                             "OLA - STRINGA #150 - OPGELET!" & vbNewLine & "Door deze procedure wordt de programmering van de weergegeven dag op de andere dagen van de week gekopieerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #151 - jan", _
                                             "OLA - STRINGA #152 - feb", _
                                             "OLA - STRINGA #153 - mrt", _
                                             "OLA - STRINGA #154 - apr", _
                                             "OLA - STRINGA #155 - mei", _
                                             "OLA - STRINGA #156 - jun", _
                                             "OLA - STRINGA #157 - jul", _
                                             "OLA - STRINGA #158 - aug", _
                                             "OLA - STRINGA #159 - sep", _
                                             "OLA - STRINGA #160 - okt", _
                                             "OLA - STRINGA #161 - nov", _
                                             "OLA - STRINGA #162 - dec", _
                                             "OLA - STRINGA #163 - OPGELET!" & vbNewLine & "Door deze procedure wordt de op dat moment opgeslagen KANAAL programmering weer opgeladen." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #164 - OPGELET!" & vbNewLine & "Door deze procedure wordt een lege KANAAL programmering voor alle geselecteerde uitgangskanalen ingesteld." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #165 - OPGELET!" & vbNewLine & "Door deze procedure wordt de hele KANAAL programmering gewist." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #166 - OPGELET!" & vbNewLine & "Door deze procedure wordt de hele weergegeven KANAAL programmering voor alle geselecteerde gebruikers ingesteld." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #167 - OPGELET!" & vbNewLine & "Door deze procedure worden alle aan de KANAAL programmering aangebrachte wijzigingen geannuleerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #168 - OPGELET!" & vbNewLine & "Door deze procedure zal de vorige KANAAL programmering overschreven worden." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #169 - KANALENLIJST", _
                                             "OLA - STRINGA #170 - ASTRONOMISCHE PROGRAMMERING", _
                                             "OLA - STRINGA #171 - Evenement - ZONSOPGANG", _
                                             "OLA - STRINGA #172 - Evenement - ZONSONDERGANG", _
                                             "OLA - STRINGA #173 - Locatie", _
                                             "OLA - STRINGA #174 - ACTIVEREN", _
                                             "OLA - STRINGA #175 - DEACTIVEREN", _
                                             "OLA - STRINGA #176 - Breedtegraad", _
                                             "OLA - STRINGA #177 - Lengtegraad", _
                                             "OLA - STRINGA #178 - BEREKENEN", _
                                             "OLA - STRINGA #179 - ‘Zomertijd’ functie", _
                                             "OLA - STRINGA #180 - De interface gaat automatisch over van wintertijd naar zomertijd", _
                                             "OLA - STRINGA #181 - EVENEMENTENLIJST", _
                                             "OLA - STRINGA #182 - ‘Overlappings’-functie", _
                                             "OLA - STRINGA #183 - De interface blokkeert de registratie van andere evenementen als de geheugenruimte volledig bezet blijkt te zijn", _
                                             "OLA - STRINGA #184 - ‘Monitoring’-functie", _
                                             "OLA - STRINGA #185 - De interface registreert alleen de evenementen van de gebruikers/kanalen in het geheugen waarvan op  dat moment de toegang vrijgegeven is", _
                                             "OLA - STRINGA #186 - Beheer evenementengeheugen", _
                                             "OLA - STRINGA #187 - Evenementen in geheugen wissen", _
                                             "OLA - STRINGA #188 - Oplopend totaal evenementen herstellen", _
                                             "OLA - STRINGA #189 - STATUS GEHEUGEN", _
                                             "OLA - STRINGA #190 - CONFIGURATIE FILTERS", _
                                             "OLA - STRINGA #191 - Evenementen in geheugen:", _
                                             "OLA - STRINGA #192 - Gebruikt geheugen:", _
                                             "OLA - STRINGA #193 - Oplopend totaal:", _
                                             "OLA - STRINGA #194 - LAATSTE EVENEMENT", _
                                             "OLA - STRINGA #195 - OPLADEN", _
                                             "OLA - STRINGA #196 - Dag", _
                                             "OLA - STRINGA #197 - Kanaal", _
                                             "OLA - STRINGA #198 - Code", _
                                             "OLA - STRINGA #199 - Type", _
                                             "OLA - STRINGA #200 - STANDAARD SERIEEL", _
                                             "OLA - STRINGA #201 - OPGELET!" & vbNewLine & "Door deze procedure wordt de lijst met de opgeslagen DKS gebruikers weer opgeladen." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #202 - OPGELET!" & vbNewLine & "Door deze procedure wordt het hele DKS gebruikersgeheugen gewist." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #203 - OPGELET!" & vbNewLine & "Door deze procedure worden alle aan het DKS gebruikersgeheugen aangebrachte wijzigingen geannuleerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #204 - OPGELET!" & vbNewLine & "Deze procedure zal de vorige programmering van het DKS gebruikersgeheugen overschrijven." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #205 - BEHEER AFSTANDSTOEGANGSCODES", _
                                             "OLA - STRINGA #206 - GEBRUIKERS TOEVOEGEN", _
                                             "OLA - STRINGA #207 - Type", _
                                             "OLA - STRINGA #208 - Code", _
                                             "OLA - STRINGA #209 - Aantal", _
                                             "OLA - STRINGA #210 - TOEVOEGEN", _
                                             "OLA - STRINGA #211 - Beschrijving", _
                                             "OLA - STRINGA #212 - Laatste evenement", _
                                             "OLA - STRINGA #213 - VERWIJDEREN", _
                                             "OLA - STRINGA #214 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Type gebruikerscodes selecteren die u wilt toevoegen.", _
                                             "OLA - STRINGA #215 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Beginnummer van de codes die u wilt toevoegen invoeren.", _
                                             "OLA - STRINGA #216 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Aantal codes die u wilt toevoegen invoeren.", _
                                             "OLA - STRINGA #217 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Kanaalinfo gekoppeld aan de codes die u wilt toevoegen selecteren.", _
                                             "OLA - STRINGA #218 - OPGELET!" & vbNewLine & "Invoerprocedure voltooid.", _
                                             "OLA - STRINGA #219 - Nieuwe codes toegevoegd: ", _
                                             "OLA - STRINGA #220 - OPGELET!" & vbNewLine & "Er zijn zowel CODETABLEAU als RFID codes geselecteerd." & vbNewLine & "Voor meervoudige wijziging van DKS codes moet de selectie eenduidig zijn.", _
                                             "OLA - STRINGA #221 - OPGELET!" & vbNewLine & "Wilt u ook het laatste evenement in het geheugen voor elke gebruiker opladen?" & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #222 - CODELIJST", _
                                             "OLA - STRINGA #223 - OPGELET!" & vbNewLine & "Door deze procedure wordt de lijst met de opgeslagen S500 codes weer opgeladen." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #224 - OPGELET!" & vbNewLine & "Door deze procedure wordt het hele S500 codegeheugen gewist." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #225 - OPGELET!" & vbNewLine & "Door deze procedure worden alle aan het S500 codegeheugen aangebrachte wijzigingen geannuleerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #226 - OPGELET!" & vbNewLine & "Deze procedure zal de vorige programmering van het S500 codegeheugen overschrijven." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #227 - OPGELET!" & vbNewLine & "Wilt u ook het laatste evenement in het geheugen voor elke code opladen?" & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #228 - CODES TOEVOEGEN", _
                                             "OLA - STRINGA #229 - De bestemming selecteren waar u het bestand dat geëxporteerd wordt wilt opslaan", _
                                             "OLA - STRINGA #230 - Exporteren van gegevens bezig...", _
                                             "OLA - STRINGA #231 - Importeren van gegevens bezig...", _
                                             "OLA - STRINGA #232 - OPGELET!" & vbNewLine & "Door deze procedure worden de gevraagde gegevens in een bestand geëxporteerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #233 - Het exporteren heeft succesvol plaatsgevonden." & vbNewLine & vbNewLine & "Het opslaan van gevraagde gegevens in bestand is voltooid.", _
                                             "OLA - STRINGA #234 - OPGELET!" & vbNewLine & "Door deze procedure wordt de interface met de geïmporteerde gegevens geconfigureerd." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #235 - Geldig gegevensimportbestand selecteren", _
                                             "OLA - STRINGA #236 - Het importeren heeft succesvol plaatsgevonden." & vbNewLine & vbNewLine & "De interface is geconfigureerd met de geïmporteerde gegevens.", _
                                             "OLA - STRINGA #237 - OPGELET!" & vbNewLine & "Onverwachte fout opgetreden; de hele vereiste procedure moet herhaald worden.", _
                                             "OLA - STRINGA #238 - OPGELET!" & vbNewLine & "Het geselecteerde bestand lijkt niet op de schijf te staan." & vbNewLine & vbNewLine & "De gemaakte selectie controleren aub.", _
                                             "OLA - STRINGA #239 - OPGELET!" & vbNewLine & "Het geselecteerde bestand lijkt niet de juiste grootte te hebben." & vbNewLine & vbNewLine & "De gemaakte selectie controleren aub.", _
                                             "OLA - STRINGA #240 - OPGELET!" & vbNewLine & "Het geselecteerde bestand lijkt beschadigd te  zijn." & vbNewLine & vbNewLine & "De gemaakte selectie controleren aub.", _
                                             "OLA - STRINGA #241 - OPGELET!" & vbNewLine & "Het geselecteerde bestand bevat geen gegevens die overeenstemmen met de gewenste bewerking." & vbNewLine & vbNewLine & "De gemaakte selectie controleren aub.", _
                                             "OLA - STRINGA #242 - OPGELET!" & vbNewLine & "Het geselecteerde bestand bevat gegevens die voortgebracht zijn door een andere softwareversie en het is niet mogelijk om de gevraagde bewerking voort te zetten." & vbNewLine & vbNewLine & "De gemaakte selectie controleren aub.", _
                                             "OLA - STRINGA #243 - OPGELET!" & vbNewLine & "Het geselecteerde bestand bevat gegevens die betrekking hebben op een ander product." & vbNewLine & vbNewLine & "De gemaakte selectie controleren aub.", _
                                             "OLA - STRINGA #244 - Het importeren heeft succesvol plaatsgevonden." & vbNewLine & vbNewLine & "De interface staat nu in de wijzigingsmodus om het importeren te bevestigen of annuleren.", _
                                             "OLA - STRINGA #245 - OPGELET!" & vbNewLine & "De evenementen in het geheugen zijn gefilterd." & vbNewLine & "Het gedeeltelijke exporteren van de evenementen in het geheugen bevestigen of de actieve filters annuleren en opnieuw proberen.", _
                                             "OLA - STRINGA #246 - Sorry, maar een onvoorziene fout heeft tot blokkering van de applicatie geleid die nu afgesloten wordt.", _
                                             "OLA - STRINGA #247 - Onverwachte fout", _
                                             "OLA - STRINGA #248 - De versie van deze software is te oud om interfacekaart correct te beheren." & vbNewLine & vbNewLine & "De huidige versie aub verwijderen en software updaten.", _
                                             "OLA - STRINGA #249 - SYSTEEM GEBLOKKEERD! Update PC toepassing vereist. Sluiten, verwijderen en updaten...", _
                                             "OLA - STRINGA #250 - OPGELET!" & vbNewLine & "Het geselecteerde bestand bestaat reeds." & vbNewLine & vbNewLine & "Exportmodus bevestigen aub.", _
                                             "OLA - STRINGA #251 - OVERSCHRIJVEN", _
                                             "OLA - STRINGA #252 - TOEVOEGEN", _
                                             "OLA - STRINGA #253 - Numerieke PIN intoetsen...", _
                                             "OLA - STRINGA #254 - PIN onjuist. Opnieuw proberen of  op PIN vergeten klikken om deze opnieuw in te stellen. Resterende pogingen: ", _
                                             "OLA - STRINGA #255 - PIN vergeten?", _
                                             "OLA - STRINGA #256 - VOORUIT", _
                                             "OLA - STRINGA #257 - U BENT PIN VERGETEN!", _
                                             "OLA - STRINGA #258 - RESETTEN :", _
                                             "OLA - STRINGA #259 - PIN wordt gedeactiveerd en interface verliest alle informatie die in het geheugen staat.", _
                                             "OLA - STRINGA #260 - RESETTEN", _
                                             "OLA - STRINGA #261 - SBLOCCA :", _
                                             "OLA - STRINGA #262 - Een code genereren die naar Quanotix Elettronica gestuurd moet worden voor ontgrendelen van PIN.", _
                                             "OLA - STRINGA #263 - SBLOCCA", _
                                             "OLA - STRINGA #264 - OPGELET!" & vbNewLine & "Door deze procedure wordt het verzoek om PIN in te voeren gedeactiveerd en worden alle parameters teruggezet op de fabrieksinstellingen." & vbNewLine & "Alle opgeslagen gegevens gaan verloren." & vbNewLine & vbNewLine & "Verzoek bevestigen aub.", _
                                             "OLA - STRINGA #265 - Kies een van de volgende opties:", _
                                             "OLA - STRINGA #266 - VERZOEK ONTGRENDELING PIN!", _
                                             "OLA - STRINGA #267 - Controlevolgorde", _
                                             "OLA - STRINGA #268 - Ontgrendelingsvolgorde", _
                                             "OLA - STRINGA #269 - OPGELET!" & vbNewLine & "Onverwachte fout opgetreden tijdens toegang tot gegevens van interface.", _
                                             "OLA - STRINGA #270 - OPGELET!" & vbNewLine & "Ingevoerde ontgrendelingscode niet juist." & vbNewLine & "Neem voor meer informatie contact op met de technische service.", _
                                             "OLA - STRINGA #271 - Beheer van PIN", _
                                             "OLA - STRINGA #272 - Toegangs-PIN wijzigen", _
                                             "OLA - STRINGA #273 - PIN-CODE WIJZIGEN", _
                                             "OLA - STRINGA #274 - PIN-code GEACTIVEERD.", _
                                             "OLA - STRINGA #275 - PIN-code GEDEACTIVEERD.", _
                                             "OLA - STRINGA #276 - DEACTIVEREN", _
                                             "OLA - STRINGA #277 - ACTIVEREN", _
                                             "OLA - STRINGA #278 - Huidige PIN-code invoeren", _
                                             "OLA - STRINGA #279 - Nieuwe PIN-code invoeren", _
                                             "OLA - STRINGA #280 - Nieuwe PIN-code bevestigen", _
                                             "OLA - STRINGA #281 - OPGELET!" & vbNewLine & "Gegevensinvoer onvolledig." & vbNewLine & "Invoer van alle gevraagde gegevens controleren en opnieuw proberen.", _
                                             "OLA - STRINGA #282 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Huidige PIN klopt niet met ingevoerde gegevens.", _
                                             "OLA - STRINGA #283 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Nieuwe PIN-codes kloppen niet .", _
                                             "OLA - STRINGA #284 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Nieuwe PIN mag geen '0000' zijn of hetzelfde als vorige PIN.", _
                                             "OLA - STRINGA #285 - OPGELET!" & vbNewLine & "Wijzigen van PIN heeft succesvol plaatsgevonden.", _
                                             "OLA - STRINGA #286 - Beheer activeren / deactiveren van toegangs-PIN", _
                                             "OLA - STRINGA #287 - OPGELET!" & vbNewLine & "PIN-code moet eerst geactiveerd worden.", _
                                             "OLA - STRINGA #288 - PIN-CODE DEACTIVEREN", _
                                             "OLA - STRINGA #289 - PIN-CODE ACTIVEREN", _
                                             "OLA - STRINGA #290 - OPGELET!" & vbNewLine & "Gegevensinvoer niet juist." & vbNewLine & "Nieuwe PIN mag geen '0000' zijn.", _
                                             "OLA - STRINGA #291 - Deactiveren van PIN heeft succesvol plaatsgevonden", _
                                             "OLA - STRINGA #292 - Activeren van PIN heeft succesvol plaatsgevonden", _
                                             "OLA - STRINGA #293 - Functie 'Toetsenvergrendeling'", _
                                             "OLA - STRINGA #294 - Toetsen MEMO en DEL van interface worden vergrendeld ", _
                                             "OLA - STRINGA #295 - OPGELET!" & vbNewLine & "Type exportbestand selecteren:" & vbNewLine & vbNewLine & "BACKUP: gecodeerd, gegevens kunnen weer geladen worden" & vbNewLine & vbNewLine & "EXCEL: ongecodeerd, gegevens zichtbaar in Excel", _
                                             "OLA - STRINGA #296 - BACKUP", _
                                             "OLA - STRINGA #297 - EXCEL", _
                                             "OLA - STRINGA #298 - #ita298", _
                                             "OLA - STRINGA #299 - #ita299", _
                                             "OLA - STRINGA #300 - #ita300"}}

#End Region

End Module
