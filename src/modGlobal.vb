' Shared constants and state for code that exchanges data with a device over a serial port:
' version numbers, the byte layout of exchange files, packet framing, one-byte codes for the
' message families &HA1 to &HA8 and their commands, memory and flash limits, the flash sector map,
' and card protocol codes. The remaining Public fields are mutable globals for the import and
' export state, serial transfers, the command and packet bytes in progress, image cropping,
' messages and settings. As a Module with no methods it enforces no call order. Every field is
' shared by all callers and keeps its value until something overwrites it.
Partial Module modGlobal

    'ASSEMBLY INFO
    '----------------------------------------------------------------------------------------------------
    '*VERSIONE SOFTWARE DA CODICE ESADECIMALE  NUMERAZIONE STILE: VV.NN.PP <=> VERSIONE.NEWS.PATCH 
    '----------------------------------------------------------------------------------------------------
    ' VV = Versione (marketing/codice VB) = Assemby(0).Major = A       (Valore Esa da 0 a FF)
    ' NN = News (feature/codice Firmware) = Assemby(1).Minor = (bb)    (Valore Esa da 0 a FF)
    ' PP = Patch (feature/codice Firmware)= Assemby(2).Build = (bbbb)  (Valore Esa da 0 a FF)
    '----------------------------------------------------------------------------------------------------

    Public Const SOFTWARE_VERSIONE As Integer = &H15000
    ''' <summary>
    ''' The packed SOFTWARE_VERSIONE and these three byte parts are separate literals with nothing
    ''' linking them, so a version change has to edit all four to keep them in step.
    ''' </summary>
    Public Const SOFTWARE_VERSIONE_U As Byte = &H1
    Public Const SOFTWARE_VERSIONE_H As Byte = &H5
    Public Const SOFTWARE_VERSIONE_L As Byte = &H0

    ''' <summary>
    ''' Three firmware thresholds are kept apart but are currently equal at &amp;H23. As Bytes they
    ''' compare against a one-byte firmware version, and raising only one of them would split the
    ''' usable floor from the preferred one.
    ''' </summary>
    Public Const FIRMWARE_MIN_USABLE_VERSION As Byte = &H23
    Public Const FIRMWARE_MIN_BEST_VERSION As Byte = &H23
    Public Const FIRMWARE_NATIVE_VERSION As Byte = &H23

    'FILE VERSIONE
    '----------------------------------------------------------------------------------------------------
    Public Const VERS_FILE_TYPE_CONFIG As UInt16 = &H4131
    ''' <summary>
    ''' The VERS_FILE_TYPE tags step by &amp;H100 (&amp;H4131, &amp;H4231 ... &amp;H4531), while the
    ''' RCQ500W00_FILE_HEAD_TYPE tags further down step by 1 (&amp;H4631 ... &amp;H4635). No value
    ''' appears in both sets, so a tag read back identifies which set it was written with.
    ''' </summary>
    Public Const VERS_FILE_TYPE_S500 As UInt16 = &H4231
    Public Const VERS_FILE_TYPE_DKS As UInt16 = &H4331
    Public Const VERS_FILE_TYPE_UTENTE As UInt16 = &H4431
    Public Const VERS_FILE_TYPE_CANALE As UInt16 = &H4531

    'TIMER DI CICLO ALLA MAX FREQUENZA DI 1/100 SEC TEMPORIZZAZIONE STANDARD
    Public CICLO_Task_ERROR As Integer
    ''' <summary>
    ''' Plain module variables, so the cycle task's error, rate and code keep their values between
    ''' ticks and are 0 until first assigned.
    ''' </summary>
    Public CICLO_Task_RATE As Integer
    Public CICLO_Task_CODE As Integer

    'AZIONE IMPORTA
    Public PC_Importa_Stream As IO.Stream
    ''' <summary>
    ''' The import stream, its reader and the file names live in module fields, so opening, reading
    ''' and closing can happen in separate calls. Whoever replaces one must keep the reader and
    ''' stream consistent with each other.
    ''' </summary>
    Public PC_Importa_BinaryReader As IO.BinaryReader
    Public FileToUpload As String
    Public FileInitial As String
    Public PC_Importa_Error As Integer

    'AZIONE ESPORTA
    Public PC_Esporta_Stream As IO.Stream
    ''' <summary>
    ''' Export counterpart of the import fields. PC_Esporta_Mode is compared against the two Boolean
    ''' constants below.
    ''' </summary>
    Public PC_Esporta_BinaryWriter As IO.BinaryWriter
    Public FileToDownload As String
    Public PC_Esporta_Error As Integer
    Public PC_Esporta_Mode As Boolean
    ''' <summary>
    ''' True means overwrite and False means append, so an unassigned PC_Esporta_Mode, which
    ''' defaults to False, reads as PC_ESPORTA_MODE_APPEND.
    ''' </summary>
    Public Const PC_ESPORTA_MODE_OVERWRITE As Boolean = True
    Public Const PC_ESPORTA_MODE_APPEND As Boolean = False

    'GESTIONE PASSWORD 100%
    Public RCQ500W00_PIN_Config_MODE As Boolean
    Public RCQ500W00_PIN_Request As String

    ''' <summary>
    ''' A Byte, so the attempt count is limited to the range 0 to 255.
    ''' </summary>
    Public RCQ500W00_PIN_Tentativi As Byte
    Public RCQ500W00_PIN_STRING_Control As String
    Public RCQ500W00_PIN_STRING_Sblock As String

    'GESTIONE FILE SCAMBIO
    '----------------------------------------------------------------------------------------------------
    Public Const RCQ500W00_FILE_OFF_AREA_CTRL As UInt32 = 0
    ''' <summary>
    ''' The control area sits at file offset 0 and holds two 32-bit slots: the head check at +0 and
    ''' the data check at +4. They match the two UInt32 RCQ500W00_FILE_Control_CHECK_* fields below.
    ''' </summary>
    Public Const RCQ500W00_FILE_OFF_AREA_CTRL_HEAD As Byte = 0
    Public Const RCQ500W00_FILE_OFF_AREA_CTRL_DATA As Byte = 4

    ''' <summary>
    ''' The header area at offset 8 holds four 16-bit fields at +0, +2, +4 and +6. An absolute
    ''' position is the area offset plus the field offset: SIZE, for example, is at 8 + 6 = 14 and
    ''' occupies bytes 14 and 15.
    ''' </summary>
    Public Const RCQ500W00_FILE_OFF_AREA_HEAD As UInt32 = 8
    Public Const RCQ500W00_FILE_OFF_AREA_HEAD_TYPE As Byte = 0
    Public Const RCQ500W00_FILE_OFF_AREA_HEAD_VERS As Byte = 2
    Public Const RCQ500W00_FILE_OFF_AREA_HEAD_PCOD As Byte = 4
    Public Const RCQ500W00_FILE_OFF_AREA_HEAD_SIZE As Byte = 6

    ''' <summary>
    ''' Data starts at 16, right after the 8-byte control area and the 8-byte header (0 + 8 + 8).
    ''' Growing either area means moving this offset too.
    ''' </summary>
    Public Const RCQ500W00_FILE_OFF_AREA_DATA As UInt32 = 16

    ''' <summary>
    ''' These tags go into the 16-bit TYPE field at header offset 0, and the PCODE value goes into
    ''' the PCOD field at +4. The _xxx tag is 0, a value no other tag uses.
    ''' </summary>
    Public Const RCQ500W00_FILE_HEAD_TYPE_CONFIG As UInt16 = &H4631
    Public Const RCQ500W00_FILE_HEAD_TYPE_S500 As UInt16 = &H4632
    Public Const RCQ500W00_FILE_HEAD_TYPE_DKS As UInt16 = &H4633
    Public Const RCQ500W00_FILE_HEAD_TYPE_UTENTE As UInt16 = &H4634
    Public Const RCQ500W00_FILE_HEAD_TYPE_CANALE As UInt16 = &H4635
    Public Const RCQ500W00_FILE_HEAD_TYPE_xxx As UInt16 = &H0
    Public Const RCQ500W00_FILE_HEAD_PCODE As UInt16 = 1

    'FILE CTRL

    Public RCQ500W00_FILE_Control_CHECK_HEAD As UInt32
    ''' <summary>
    ''' Each check is a UInt32, sized to one of the 4-byte slots of the control area.
    ''' </summary>
    Public RCQ500W00_FILE_Control_CHECK_DATA As UInt32

    'FILE HEAD

    Public RCQ500W00_FILE_Checksum_HEAD As UInt32
    ''' <summary>
    ''' A UInt16, matching the 2-byte SIZE field at header offset 6, so a recorded size tops out at
    ''' 65535.
    ''' </summary>
    Public RCQ500W00_FILE_Header_SIZE As UInt16

    'FILE DATA

    Public RCQ500W00_FILE_Checksum_DATA As UInt32

    'GESTIONE SERIALE
    '----------------------------------------------------------------------------------------------------

    Public commNAME As String

    Public SERIALE_Port_Open As Boolean
    Public SERIALE_Port_Name As String

    ''' <summary>
    ''' Serial byte counters come in pairs: ByteRead with ByteToRead, and ByteSent with ByteToSent.
    ''' </summary>
    Public SERIALE_ByteRead As Integer
    Public SERIALE_ByteToRead As Integer

    Public SERIALE_ByteSent As Integer
    Public SERIALE_ByteToSent As Integer

    Public Const SERIALE_PACKET_START_CODE As Integer = &H43
    Public Const SERIALE_PACKET_MODE_CRYPT As Integer = &H5

    ''' <summary>
    ''' The checksum is held as two separate bytes so each can be placed on its own in a frame. A
    ''' 16-bit value such as &amp;H1234 splits into HIGH &amp;H12 and LOW &amp;H34.
    ''' </summary>
    Public SERIALE_Checksum_LOW As Byte
    Public SERIALE_Checksum_HIGH As Byte

    'PROTOCOLLO SERIALE BASE
    '----------------------------------------------------------------------------------------------------
    '2A|TYP XX|COD XX|LEN XX| <-------DATA N.LEN BYTE -----------> |CH XX|CL XX|
    '----------------------------------------------------------------------------------------------------
    'PACCHETTO DI RICHIESTA STANDARD
    '2A|1B|0B|LEN| XX BYTE DATA |CH|CL|
    'PACCHETTO DI RISPOSTA STANDARD
    '2A|F0|XX|LEN| XX BYTE DATA |CH|CL|
    'PACCHETTO DI RISPOSTA AVARIA
    '2A|F0|0B|LEN| 0B|E?|E?|MO|CH|CL|

    'AFS: APPLICATION FROM SERVER
    '----------------------------------------------------------------------------------------------------
    'RICHIESTE AL DISPOSITIVO:
    'TEMPO/DATA/ORA: VADO IN AZIONE DI CREAZIONE E VERIFICA DATI PRIMA DI INVIARE RICHIESTA
    Public Const AFS_CODE As Integer = &HA1

    ''' <summary>
    ''' The standard commands run from &amp;H51 to &amp;H58, with &amp;H5F set apart. Each command
    ''' family here (STD, HWR, PIC) has its own NULL of &amp;H0.
    ''' </summary>
    Public Const AFS_COMANDO_STD_NULL As Integer = &H0
    Public Const AFS_COMANDO_STD_TIME As Integer = &H51
    Public Const AFS_COMANDO_STD_DST_ON As Integer = &H52
    Public Const AFS_COMANDO_STD_DST_OFF As Integer = &H53
    Public Const AFS_COMANDO_STD_EVEM_ON As Integer = &H54
    Public Const AFS_COMANDO_STD_EVEM_OFF As Integer = &H55
    Public Const AFS_COMANDO_STD_EVET_ON As Integer = &H56
    Public Const AFS_COMANDO_STD_EVET_OFF As Integer = &H57
    Public Const AFS_COMANDO_STD_EVEN_REQ As Integer = &H58
    Public Const AFS_COMANDO_STD_HWR As Integer = &H5F

    ''' <summary>
    ''' Values overlap across families: AFS_COMANDO_HWR_CLEAR and AFS_CODE are both &amp;HA1, and
    ''' every NULL is &amp;H0. A byte therefore only has meaning together with the field it sits in,
    ''' such as AFS_Comando_STD, AFS_Comando_HWR or AFS_Comando_PIC.
    ''' </summary>
    Public Const AFS_COMANDO_HWR_NULL As Integer = &H0

    ''' <summary>
    ''' The HWR codes run from &amp;HA1 to &amp;HAD, skip &amp;HAE, and end at &amp;HAF.
    ''' </summary>
    Public Const AFS_COMANDO_HWR_CLEAR As Integer = &HA1
    Public Const AFS_COMANDO_HWR_SERIAL As Integer = &HA2
    Public Const AFS_COMANDO_HWR_MICRO As Integer = &HA3
    Public Const AFS_COMANDO_HWR_CLEAR_DKS As Integer = &HA4
    Public Const AFS_COMANDO_HWR_CLEAR_S500 As Integer = &HA5
    Public Const AFS_COMANDO_HWR_CLEAR_FLASH As Integer = &HA6
    Public Const AFS_COMANDO_HWR_RESTORE As Integer = &HA7
    Public Const AFS_COMANDO_HWR_SYNC_ENA As Integer = &HA8
    Public Const AFS_COMANDO_HWR_SYNC_DIS As Integer = &HA9
    Public Const AFS_COMANDO_HWR_TEST_ENA As Integer = &HAA
    Public Const AFS_COMANDO_HWR_TEST_DIS As Integer = &HAB
    Public Const AFS_COMANDO_HWR_TEST_OUT As Integer = &HAC
    Public Const AFS_COMANDO_HWR_FACTORY As Integer = &HAD
    Public Const AFS_COMANDO_HWR_PIC As Integer = &HAF

    Public Const AFS_COMANDO_PIC_NULL As Integer = &H0

    Public Const AFS_COMANDO_PIC_FACTORY As Integer = &H61
    Public Const AFS_COMANDO_PIC_BACKUP As Integer = &H62
    Public Const AFS_COMANDO_PIC_UPDATE As Integer = &H63
    Public Const AFS_COMANDO_PIC_CLEAR As Integer = &H64

    'PACCHETTO DI SCAMBIO GENERICO
    '----------------------------------------------------------------------------------------------------
    Public Const AFS_EXG_TYPE_NULL As Integer = &H0
    ''' <summary>
    ''' REQ (&amp;HF) and ANS (&amp;HF0) set opposite nibbles of the type byte. The ATS_EXG_*
    ''' constants further down repeat exactly these values.
    ''' </summary>
    Public Const AFS_EXG_TYPE_REQ As Integer = &HF
    Public Const AFS_EXG_TYPE_ANS As Integer = &HF0
    Public Const AFS_EXG_CODE_NULL As Integer = &H0
    Public Const AFS_EXG_CODE_BLT_O1 As Integer = &H1
    Public Const AFS_EXG_CODE_BLT_O2 As Integer = &H2
    Public Const AFS_EXG_CODE_BLT_O3 As Integer = &H3
    Public Const AFS_EXG_CODE_BLT_O4 As Integer = &H4


    'COMANDO STD
    Public AFS_Comando_STD As Byte

    'COMANDO HWR
    Public AFS_Comando_HWR As Byte

    'COMANDO PIC
    Public AFS_Comando_PIC As Byte

    'PACCHETTO DI SCAMBIO BLUETOOTH
    Public AFS_Exchange_TYPE As Byte
    ''' <summary>
    ''' Type, code and length of the current exchange packet, one byte each, so a length recorded
    ''' here cannot exceed 255.
    ''' </summary>
    Public AFS_Exchange_CODE As Byte
    Public AFS_Exchange_LEN As Byte

    'ATS: APPLICATION TO SERVER
    '----------------------------------------------------------------------------------------------------
    Public Const ATS_CODE As Integer = &HA2

    Public Const ATS_EXCHANGE_BACKUP As Integer = &H91
    Public Const ATS_EXCHANGE_UPDATE As Integer = &H92

    ''' <summary>
    ''' 1000 matches I2C_DKS_NUM_UTE_MAX (&amp;H3E8), and ATS_MAX_EVENTI_LOG equals
    ''' FLASH_NUM_LOG_MAX, &amp;H15000 = 86016. Each pair is made of separate literals, so changing
    ''' one side leaves the other unchanged.
    ''' </summary>
    Public Const ATS_MAX_CODICI_S500 As Integer = 1000
    Public Const ATS_MAX_UTENTI_DKS As Integer = 1000
    Public Const ATS_MAX_EVENTI_LOG As Integer = &H15000

    'GESTIONE UTENTI
    Public ATS_Eventi_TOTALI As UInt32
    ''' <summary>
    ''' The UInt16 user counts reach 65535, well above the 1000 limits above. The UInt32 event
    ''' counters comfortably hold 86016.
    ''' </summary>
    Public ATS_Eventi_PROGRESSIVO As UInt32
    Public ATS_Utenti_DKS As UInt16
    Public ATS_Utenti_S500 As UInt16

    'SCAMBIO BLUETOOTH
    '----------------------------------------------------------------------------------------------------
    Public Const ATS_BLUETOOTH_INACTIVE As Integer = &H0
    ''' <summary>
    ''' The Bluetooth states are consecutive, from INACTIVE = 0 up to READY = 8.
    ''' </summary>
    Public Const ATS_BLUETOOTH_MBOOT As Integer = &H1
    Public Const ATS_BLUETOOTH_DSMODBT As Integer = &H2
    Public Const ATS_BLUETOOTH_FW As Integer = &H3
    Public Const ATS_BLUETOOTH_SN As Integer = &H4
    Public Const ATS_BLUETOOTH_ID As Integer = &H5
    Public Const ATS_BLUETOOTH_MPERIP As Integer = &H6
    Public Const ATS_BLUETOOTH_MCENTR As Integer = &H7
    Public Const ATS_BLUETOOTH_READY As Integer = &H8

    'PACCHETTO DI RISPOSTA STANDARD
    '2A|F0|XX|LEN| XX BYTE DATA |CH|CL|
    '----------------------------------------------------------------------------------------------------
    Public Const ATS_EXG_TYPE_NULL As Integer = &H0
    Public Const ATS_EXG_TYPE_REQ As Integer = &HF
    Public Const ATS_EXG_TYPE_ANS As Integer = &HF0
    Public Const ATS_EXG_CODE_NULL As Integer = &H0
    Public Const ATS_EXG_CODE_BLT_O1 As Integer = &H1
    Public Const ATS_EXG_CODE_BLT_O2 As Integer = &H2
    Public Const ATS_EXG_CODE_BLT_O3 As Integer = &H3
    Public Const ATS_EXG_CODE_BLT_O4 As Integer = &H4

    'PACCHETTO DI RISPOSTA BLUETOOTH
    Public ATS_Exchange_TYPE As Byte
    Public ATS_Exchange_CODE As Byte
    Public ATS_Exchange_LEN As Byte

    'AFE: APPLICATION FLASH ERASE
    '----------------------------------------------------------------------------------------------------

    Public Const AFE_CODE As Integer = &HA3
    ''' <summary>
    ''' &amp;H2000 = 8192 blocks, the same literal as AFI_NUM_BLOCK_MAX.
    ''' </summary>
    Public Const AFE_NUM_BLOCK_MAX As Integer = &H2000

    Public AFE_Checksum_CALC As UInt32
    Public AFE_Block_WANT As Integer

    'ATE: APPLICATION TO FLASH ERASE
    '----------------------------------------------------------------------------------------------------

    Public Const ATE_CODE As Integer = &HA4
    Public Const ATE_BLOCK_TYPE_HEADER As Integer = &H1
    Public Const ATE_BLOCK_TYPE_PAD As Integer = &H2
    Public Const ATE_BLOCK_TYPE_FIRM As Integer = &H3

    Public ATE_Checksum_CALC As UInt32
    Public ATE_Block_SEND As Integer

    'AFI: APPLICATION FLASH INFO
    '----------------------------------------------------------------------------------------------------

    Public Const AFI_CODE As Integer = &HA5
    Public Const AFI_NUM_BLOCK_MAX As Integer = &H2000

    Public AFI_Version_LOW As Byte
    Public AFI_Version_HIGH As Byte
    Public AFI_Block_SEND As Integer

    'ATI: APPLICATION TO FLASH INFO
    '----------------------------------------------------------------------------------------------------

    Public Const ATI_CODE As Integer = &HA6

    Public ATI_Block_WRITE As Integer

    'AFM: APPLICATION FROM MEMORIES
    '----------------------------------------------------------------------------------------------------

    'GESTIONE RICHIESTA LETTURA/SCRITTURA MEMORIA I2C + FLASH
    Public Const AFM_CODE As Integer = &HA7

    ''' <summary>
    ''' Memory commands are grouped by high nibble: DKS &amp;H21 to &amp;H31, RAD &amp;H41 to
    ''' &amp;H4C, FLS &amp;H61 to &amp;H70 and PIC &amp;H81 to &amp;H84. The RAD group has no VP,
    ''' CR, CS, DR or DS entries, and AFM_COMANDO_FLS_WB shares &amp;H61 with
    ''' AFS_COMANDO_PIC_FACTORY.
    ''' </summary>
    Public Const AFM_COMANDO_DKS_WB As Integer = &H21
    Public Const AFM_COMANDO_DKS_WP As Integer = &H22
    Public Const AFM_COMANDO_DKS_RB As Integer = &H23
    Public Const AFM_COMANDO_DKS_RP As Integer = &H24
    Public Const AFM_COMANDO_DKS_VP As Integer = &H25
    Public Const AFM_COMANDO_DKS_CR As Integer = &H26
    Public Const AFM_COMANDO_DKS_CS As Integer = &H27
    Public Const AFM_COMANDO_DKS_DR As Integer = &H28
    Public Const AFM_COMANDO_DKS_DS As Integer = &H29
    Public Const AFM_COMANDO_DKS_UR As Integer = &H2A
    Public Const AFM_COMANDO_DKS_UA As Integer = &H2B
    Public Const AFM_COMANDO_DKS_UM As Integer = &H2C
    Public Const AFM_COMANDO_DKS_UC As Integer = &H2D
    Public Const AFM_COMANDO_DKS_LR As Integer = &H2E
    Public Const AFM_COMANDO_DKS_LW As Integer = &H2F
    Public Const AFM_COMANDO_DKS_LC As Integer = &H30
    Public Const AFM_COMANDO_DKS_RC As Integer = &H31

    Public Const AFM_COMANDO_RAD_WB As Integer = &H41
    Public Const AFM_COMANDO_RAD_WP As Integer = &H42
    Public Const AFM_COMANDO_RAD_RB As Integer = &H43
    Public Const AFM_COMANDO_RAD_RP As Integer = &H44

    Public Const AFM_COMANDO_RAD_UR As Integer = &H45
    Public Const AFM_COMANDO_RAD_UA As Integer = &H46
    Public Const AFM_COMANDO_RAD_UM As Integer = &H47
    Public Const AFM_COMANDO_RAD_UC As Integer = &H48
    Public Const AFM_COMANDO_RAD_LR As Integer = &H49
    Public Const AFM_COMANDO_RAD_LW As Integer = &H4A
    Public Const AFM_COMANDO_RAD_LC As Integer = &H4B
    Public Const AFM_COMANDO_RAD_RC As Integer = &H4C

    Public Const AFM_COMANDO_FLS_WB As Integer = &H61
    Public Const AFM_COMANDO_FLS_RB As Integer = &H62
    Public Const AFM_COMANDO_FLS_SE As Integer = &H63
    Public Const AFM_COMANDO_FLS_LR As Integer = &H64
    Public Const AFM_COMANDO_FLS_UR As Integer = &H65
    Public Const AFM_COMANDO_FLS_US As Integer = &H66

    Public Const AFM_COMANDO_FLS_CR As Integer = &H67
    Public Const AFM_COMANDO_FLS_CS As Integer = &H68
    Public Const AFM_COMANDO_FLS_SR As Integer = &H69
    Public Const AFM_COMANDO_FLS_SS As Integer = &H6A
    Public Const AFM_COMANDO_FLS_AR As Integer = &H6B
    Public Const AFM_COMANDO_FLS_AS As Integer = &H6C
    Public Const AFM_COMANDO_FLS_IR As Integer = &H6D
    Public Const AFM_COMANDO_FLS_IS As Integer = &H6E
    Public Const AFM_COMANDO_FLS_DR As Integer = &H6F
    Public Const AFM_COMANDO_FLS_DS As Integer = &H70

    Public Const AFM_COMANDO_PIC_WS As Integer = &H81
    Public Const AFM_COMANDO_PIC_RS As Integer = &H82
    Public Const AFM_COMANDO_PIC_PW As Integer = &H83
    Public Const AFM_COMANDO_PIC_PR As Integer = &H84

    ''' <summary>
    ''' DKS limits: 32 bytes per transfer (&amp;H20), addresses 0 to &amp;H1FFF (8192 bytes) and
    ''' &amp;H100 = 256 pages. Since 256 x 32 = 8192, the page count times the transfer size covers
    ''' the address range exactly.
    ''' </summary>
    Public Const I2C_DKS_NUM_BYTE_MAX As Integer = &H20
    Public Const I2C_DKS_ADDRESS_MAX As Integer = &H1FFF
    Public Const I2C_DKS_NUM_PAGE_MAX As Integer = &H100 'INTERBLOCK 256BYTE
    Public Const I2C_DKS_NUM_UTE_MAX As Integer = &H3E8 '1000 utenti

    ''' <summary>
    ''' RAD repeats the four DKS limits as separate literals, so a change to one memory's geometry
    ''' does not carry over to the other.
    ''' </summary>
    Public Const I2C_RAD_NUM_BYTE_MAX As Integer = &H20
    Public Const I2C_RAD_ADDRESS_MAX As Integer = &H1FFF
    Public Const I2C_RAD_NUM_PAGE_MAX As Integer = &H100 'INTERBLOCK 256BYTE
    Public Const I2C_RAD_NUM_UTE_MAX As Integer = &H3E8 '1000 utenti

    ''' <summary>
    ''' Flash transfers move at most 8 bytes, against 32 for the I2C memories. &amp;H1FFFFF is the
    ''' last address of a 2,097,152-byte range.
    ''' </summary>
    Public Const FLASH_NUM_BYTE_MAX As Integer = &H8
    Public Const FLASH_ADDRESS_MAX As Integer = &H1FFFFF '2048 kbyte memory
    Public Const FLASH_NUM_LOG_MAX As Integer = &H15000 '86.000 eventi

    ''' <summary>
    ''' &amp;H7D0 = 2000 programmed users, twice the 1000 of the I2C user limits, and SLR is
    ''' &amp;H16E = 366.
    ''' </summary>
    Public Const FLASH_PROG_UTE_MAX As Integer = &H7D0 'Utenti Programmazioni
    Public Const FLASH_PROG_DAY_MAX As Integer = &H8
    Public Const FLASH_PROG_CHN_MAX As Integer = &H4
    Public Const FLASH_PROG_SLR_MAX As Integer = &H16E ' 365 giorni solari
    Public Const FLASH_PROG_DST_MAX As Integer = &H65

    ''' <summary>
    ''' NULL/ENA/DIS and WEEK/FENA/FDIS reuse the same values 0, 1 and 2, so a code can only be read
    ''' with the set its field belongs to.
    ''' </summary>
    Public Const FLASH_EVENTO_CODE_NULL As Integer = &H0
    Public Const FLASH_EVENTO_CODE_ENA As Integer = &H1
    Public Const FLASH_EVENTO_CODE_DIS As Integer = &H2
    Public Const FLASH_EVENTO_CODE_WEEK As Integer = &H0
    Public Const FLASH_EVENTO_CODE_FENA As Integer = &H1
    Public Const FLASH_EVENTO_CODE_FDIS As Integer = &H2
    ''' <summary>
    ''' In the event types the high nibble is &amp;HA for S500 and &amp;H5 for DKS, and the low
    ''' nibble is 5 for ENA and A for DIS (&amp;HA5/&amp;HAA, &amp;H55/&amp;H5A). AUTO (&amp;H96)
    ''' fits neither group.
    ''' </summary>
    Public Const FLASH_EVENTO_TYPE_S500_ENA As Integer = &HA5
    Public Const FLASH_EVENTO_TYPE_S500_DIS As Integer = &HAA
    Public Const FLASH_EVENTO_TYPE_DKS_ENA As Integer = &H55
    Public Const FLASH_EVENTO_TYPE_DKS_DIS As Integer = &H5A

    Public Const FLASH_EVENTO_TYPE_AUTO As Integer = &H96

    ''' <summary>
    ''' Sector ranges are inclusive and back to back: each START is the previous END + 1. The sizes
    ''' are 128 user, 1 channel, 4 solar, 2 QUANOTIX, 336 event, 1 DST and 4 + 4 info sectors, 480
    ''' (&amp;H1E0) in all. Moving one bound means shifting every range after it.
    ''' </summary>
    Public Const FLASH_SECT_UTENTE_START As Integer = &H0
    Public Const FLASH_SECT_UTENTE_END As Integer = &H7F
    Public Const FLASH_SECT_CANALE_START As Integer = &H80
    Public Const FLASH_SECT_CANALE_END As Integer = &H80
    Public Const FLASH_SECT_SOLARE_START As Integer = &H81
    Public Const FLASH_SECT_SOLARE_END As Integer = &H84
    Public Const FLASH_SECT_QUANOTIX_START As Integer = &H85
    Public Const FLASH_SECT_QUANOTIX_END As Integer = &H86
    Public Const FLASH_SECT_EVENTI_START As Integer = &H87
    Public Const FLASH_SECT_EVENTI_END As Integer = &H1D6
    Public Const FLASH_SECT_DST_START As Integer = &H1D7
    Public Const FLASH_SECT_DST_END As Integer = &H1D7
    Public Const FLASH_SECT_INFO_S500_START As Integer = &H1D8
    Public Const FLASH_SECT_INFO_S500_END As Integer = &H1DB
    Public Const FLASH_SECT_INFO_DKS_START As Integer = &H1DC
    Public Const FLASH_SECT_INFO_DKS_END As Integer = &H1DF

    ''' <summary>
    ''' The Wiegand codes read as a base of 1, 2 or 3, plus &amp;H4 for SITE and &amp;H8 for CH. For
    ''' example, 37_SITE_CH = 2 + 4 + 8 = &amp;HE, and 37_D10302_BCD = &amp;H4 + &amp;H8. Together
    ''' with the other codes, the list uses each value from 1 to 15 exactly once, so a new protocol
    ''' needs a value outside that range.
    ''' </summary>
    Public Const PROTOCOL_WIEGAND_26 As Integer = &H1
    Public Const PROTOCOL_WIEGAND_26_SITE As Integer = &H5
    Public Const PROTOCOL_WIEGAND_26_SITE_CH As Integer = &HD
    Public Const PROTOCOL_WIEGAND_37 As Integer = &H2
    Public Const PROTOCOL_WIEGAND_37_CH As Integer = &HA
    Public Const PROTOCOL_WIEGAND_37_SITE As Integer = &H6
    Public Const PROTOCOL_WIEGAND_37_SITE_CH As Integer = &HE
    Public Const PROTOCOL_WIEGAND_37_D10302 As Integer = &H4
    Public Const PROTOCOL_WIEGAND_37_D10302_BCD As Integer = &HC
    Public Const PROTOCOL_WIEGAND_50 As Integer = &H3
    Public Const PROTOCOL_WIEGAND_50_CH As Integer = &HB
    Public Const PROTOCOL_ISO2 As Integer = &H8
    Public Const PROTOCOL_SERIAL_JGIE As Integer = &HF
    Public Const PROTOCOL_SERIAL_STANDARD As Integer = &H9
    Public Const PROTOCOL_QUANOTIX As Integer = &H7

    'GESTIONE MEMORIA
    Public AFM_MEMORIA_Comando As Byte
    Public AFM_MEMORIA_NumByte As Byte

    'ATM: APPLICATION TO MEMORIES
    '----------------------------------------------------------------------------------------------------

    'GESTIONE RICHIESTA LETTURA/SCRITTURA MEMORIA I2C + FLASH
    Public Const ATM_CODE As Integer = &HA8

    Public Const ATM_ECHO_ERROR As Integer = &H0

    Public ATM_MEMORIA_Comando As Byte
    Public ATM_MEMORIA_Errore As Byte
    Public ATM_MEMORIA_NumByte As Byte

    'PROCESSAMENTO IMMAGINI
    '----------------------------------------------------------------------------------------------------
    Public CROP_Area As Rectangle
    ''' <summary>
    ''' The source bitmap, target bitmap, crop rectangle and drawing surface are module-wide. One
    ''' crop's objects stay visible to every caller until they are replaced.
    ''' </summary>
    Public CROP_Image_ORIGINAL As Bitmap
    Public CROP_Image_DESTINATION As Bitmap
    Public CROP_Graphics As Graphics

    'SISTEMA RCQ
    '----------------------------------------------------------------------------------------------------
    Public RCQ500W00_Eventi_FLASH_NUM As Integer

    Public tmpRCQ500W00_Eventi_FLASH_NUM As Integer

    'CLASSE MESSAGE
    Public MESSAGE_Testo As String
    ''' <summary>
    ''' There is only one shared set of message fields (text, three command captions, type and
    ''' response), so only one message's values exist at a time.
    ''' </summary>
    Public MESSAGE_Comando_01 As String
    Public MESSAGE_Comando_02 As String
    Public MESSAGE_Comando_03 As String
    Public MESSAGE_Type As Integer
    Public MESSAGE_Response As Integer

    'DATI ASTRONOMICI
    Public ASTRO_Latitudine As Double
    Public ASTRO_Longitudine As Double

    Public ASTRO_Ora As Integer
    Public ASTRO_Minuto As Integer
    Public ASTRO_Time As Integer

    'GESTIONE MULTI LINGUA
    Public STRING_Lingua_CONFIG As Integer

End Module
