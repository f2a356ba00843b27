Partial Module modGlobal


#Region "Global Declaration"
#End Region

#Region "XTEA functions"


    ''' <summary>
    ''' Enciphers the first eight bytes of Data in place with 32 XTEA-style rounds. Data must hold
    ''' at least eight bytes or the indexing throws, and bytes after index 7 are left untouched.
    ''' XTEA_Decrypt with the same KEY_random byte restores the original bytes.
    ''' </summary>
    Public Sub XTEA_Crypt(ByRef Data() As Byte, KEY_random As Byte)
        ' sum, y and z are UInt64 so intermediate sums can exceed 32 bits without overflowing.
        ' Every update is then masked back to 32 bits with 4294967295UL.
        Dim sum As UInt64
        Dim delta As UInt32
        Dim i As Integer
        Dim y As UInt64
        Dim z As UInt64

        ' Bytes 0 to 3 are read little-endian into y, so Data = {&H01,&H02,&H03,&H04,...} gives y
        ' = &H04030201. Bytes 4 to 7 build z the same way.
        y = Data(0)
        y += ((CUInt(Data(1)) << 8) And &HFF00)
        y += ((CUInt(Data(2)) << 16) And &HFF0000)
        y += ((CUInt(Data(3)) << 24) And &HFF000000)

        z = Data(4)
        z += ((CUInt(Data(5)) << 8) And &HFF00)
        z += ((CUInt(Data(6)) << 16) And &HFF0000)
        z += ((CUInt(Data(7)) << 24) And &HFF000000)
        ' key(4) declares five elements, but the index arithmetic with And 3 only reaches 0 to 3.
        ' Key word 0 carries KEY_random in its low byte and the other words are zero.
        Dim key(4) As UInt32
        key(0) = &H0UI Or KEY_random
        key(1) = &H0UI
        key(2) = &H0UI
        key(3) = &H0UI

        ' delta is the XTEA round constant. Because sum is masked to 32 bits, after the 32 rounds
        ' it ends at 32 times delta mod 2^32.
        delta = &H9E3779B9UI
        sum = 0

        ' Each round mixes z into y using key word (sum And 3), then advances sum. It then mixes
        ' the new y into z using a key word chosen by shifting sum right by PROTOCOL_WIEGAND_50_CH
        ' and keeping the low two bits. Decrypt has to apply these steps in exactly the reverse
        ' order.
        For i = 0 To 31
            y = y + (((((z << 4) And 4294967295UL) Xor (z >> 5)) + z) Xor (sum + key(sum And 3UL)))
            y = y And 4294967295UL
            sum = sum + delta
            sum = sum And 4294967295UL
            z = z + (((((y << 4) And 4294967295UL) Xor (y >> 5)) + y) Xor (sum + key((sum >> PROTOCOL_WIEGAND_50_CH) And 3UL)))
            z = z And 4294967295UL
        Next i
        ' y and z are written back little-endian into the same eight positions, so the caller's
        ' array holds the enciphered block after the call.
        Data(0) = y And &HFF
        Data(1) = (y >> 8) And &HFF
        Data(2) = (y >> 16) And &HFF
        Data(3) = (y >> 24) And &HFF
        Data(4) = z And &HFF
        Data(5) = (z >> 8) And &HFF
        Data(6) = (z >> 16) And &HFF
        Data(7) = (z >> 24) And &HFF
    End Sub
    ''' <summary>
    ''' This is the inverse of XTEA_Crypt, using the same byte layout and key with the 32 rounds run
    ''' backwards. Data likewise needs at least eight bytes.
    ''' </summary>
    Public Sub XTEA_Decrypt(ByRef Data() As Byte, KEY_Random As Byte)
        Dim sum As UInt64
        Dim delta As UInt32
        Dim i As Integer
        Dim y As UInt64
        Dim z As UInt64

        y = Data(0)
        y += ((CUInt(Data(1)) << 8) And &HFF00)
        y += ((CUInt(Data(2)) << 16) And &HFF0000)
        y += ((CUInt(Data(3)) << 24) And &HFF000000)

        z = Data(4)
        z += ((CUInt(Data(5)) << 8) And &HFF00)
        z += ((CUInt(Data(6)) << 16) And &HFF0000)
        z += ((CUInt(Data(7)) << 24) And &HFF000000)

        Dim key(4) As UInt32
        key(0) = &H0UI Or KEY_Random
        key(1) = &H0UI
        key(2) = &H0UI
        key(3) = &H0UI

        delta = &H9E3779B9UI
        ' delta is UInt32, so delta << 5 drops the high bits and gives 32 times delta mod 2^32.
        ' That is exactly the value sum holds after the 32 encrypt rounds.
        sum = (delta << 5)

        ' Each pass undoes one encrypt round in reverse order. It restores z first with the
        ' current sum, then steps sum back by delta, then restores y with the reduced sum.
        For i = 0 To 31
            ' Adding &H7FFFFFFF00000000 before subtracting keeps the unsigned value from dropping
            ' below zero, which would raise an overflow error. The constant's low 32 bits are
            ' zero, so the mask two lines down removes it and leaves a 32-bit wrap-around result.
            ' For example, z = 5 minus 7 gives &HFFFFFFFE after masking.
            z = z + &H7FFFFFFF00000000UL
            z = z - (((((y << 4) And 4294967295UL) Xor (y >> 5)) + y) Xor (sum + key((sum >> PROTOCOL_WIEGAND_50_CH) And 3UL)))
            z = z And 4294967295UL
            ' The same offset is applied to sum, so stepping back by delta wraps modulo 2^32
            ' instead of failing when sum is smaller than delta.
            sum = sum + &H7FFFFFFF00000000UL
            sum = sum - delta
            sum = sum And 4294967295UL
            y = y + &H7FFFFFFF00000000UL
            y = y - (((((z << 4) And 4294967295UL) Xor (z >> 5)) + z) Xor (sum + key(sum And 3UL)))
            y = y And 4294967295UL
        Next i
        Data(0) = y And &HFF
        Data(1) = (y >> 8) And &HFF
        Data(2) = (y >> 16) And &HFF
        Data(3) = (y >> 24) And &HFF
        Data(4) = z And &HFF
        Data(5) = (z >> 8) And &HFF
        Data(6) = (z >> 16) And &HFF
        Data(7) = (z >> 24) And &HFF
    End Sub
#End Region

#Region "Algorithmo calcolo Astronomico"
    'Varibili helper per il calcolo del giorno e della notte con l'algoritmo astronomico

    Public Function ASTRO_Calcola_GIORNO(Giorno As Integer, Alba As Boolean) As Boolean
        ' Computes sunrise (Alba True) or sunset for day number Giorno at ASTRO_Latitudine and
        ' ASTRO_Longitudine. When it returns True, the local time is left in the shared fields
        ' ASTRO_Ora, ASTRO_Minuto and ASTRO_Time for the caller to read.
        Dim Risultato As Boolean
        ' Longitude in degrees divided by 15 gives an hour offset, since there are 15 degrees per
        ' hour. For example, 12 degrees gives 0.8 h.
        Dim LngOra As Double = ASTRO_Longitudine / 15
        Dim TempoApprox As Double
        ' The approximate event time is a fractional day: 6 h for rising or 18 h for setting,
        ' shifted by the longitude hours. For example, Giorno 100, LngOra 0.8 and rising give 100
        ' + 5.2/24, about 100.2167.
        If Alba Then
            TempoApprox = Giorno + (6 - LngOra) / 24
        Else
            TempoApprox = Giorno + (18 - LngOra) / 24
        End If
        Dim AnomaliaMedia As Double = 0.9856 * TempoApprox - 3.289
        ' The sun's true longitude in degrees is the mean anomaly plus two sine correction terms.
        ' A single add or subtract of 360 then brings it back into the 0 to 360 range.
        Dim LongVera As Double = AnomaliaMedia + 1.916 * Math.Sin(AnomaliaMedia * ASTRO_D2R) + 0.02 * Math.Sin(2 * AnomaliaMedia * ASTRO_D2R) + 282.634
        If LongVera > 360 Then
            LongVera = LongVera - 360
        ElseIf LongVera < 0 Then
            LongVera = LongVera + 360
        End If
        ' Math.Atan returns -90 to 90 degrees and the Else branch adds 360, so before the quadrant
        ' step AscRetta lies between 270 and 450.
        Dim AscRetta As Double = ASTRO_R2D * Math.Atan(0.91764 * Math.Tan(LongVera * ASTRO_D2R))
        If AscRetta > 360 Then
            AscRetta = AscRetta - 360
        Else
            AscRetta = AscRetta + 360
        End If
        ' This moves right ascension into the same 90-degree quadrant as the true longitude, which
        ' also cancels the 360 added above. For example, with L = 150, Atan gives about -27.9,
        ' which becomes 332.1; QuadRA is 270 and QuadL is 90, so AscRetta = 332.1 - 180 = 152.1.
        Dim QuadL As Double = Math.Floor(LongVera / 90) * 90
        Dim QuadRA As Double = Math.Floor(AscRetta / 90) * 90
        AscRetta = AscRetta + (QuadL - QuadRA)
        AscRetta = AscRetta / 15
        ' Computes the sine and cosine of the sun's declination. 0.39782 is the sine of the
        ' Earth's axial tilt.
        Dim SinDec As Double = 0.39782 * Math.Sin(LongVera * ASTRO_D2R)
        Dim CosDec As Double = Math.Cos(Math.Asin(SinDec))
        ' Cosine of the local hour angle for a zenith of 90.8333 degrees, the standard sunrise and
        ' sunset zenith that allows for refraction and the sun's radius.
        Dim CosH As Double = (Math.Cos(90.83333333333333 * ASTRO_D2R) - SinDec * Math.Sin(ASTRO_Latitudine * ASTRO_D2R)) / (CosDec * Math.Cos(ASTRO_Latitudine * ASTRO_D2R))
        ' A value outside -1 to 1 has no arccosine, meaning the sun does not cross the horizon
        ' that day. Both branches return False and leave ASTRO_Ora, ASTRO_Minuto and ASTRO_Time as
        ' they were.
        If CosH > 1 Then
            Risultato = False
        ElseIf CosH < -1 Then
            Risultato = False
        Else
            Dim AngoloOra As Double = 0
            ' Rising uses the hour angle measured back from 360 and setting uses it directly. The
            ' division by 15 below turns degrees into hours.
            If Alba Then
                AngoloOra = 360 - ASTRO_R2D * Math.Acos(CosH)
            Else
                AngoloOra = ASTRO_R2D * Math.Acos(CosH)
            End If
            AngoloOra = AngoloOra / 15
            ' Gives the local mean time of the event, then subtracts the longitude hour offset to
            ' get UTC hours.
            Dim OraLocale As Double = AngoloOra + AscRetta - 0.06571 * TempoApprox - 6.622 - LngOra
            ' The year is only used to build the date for the time zone lookup. Any year outside
            ' 2018 to 2099 is replaced by 2018.
            Dim Anno As Integer = Now.Year
            If Anno < 2018 OrElse Anno > 2099 Then
                Anno = 2018
            End If
            ' The offset is looked up for January 1 plus Giorno days, so daylight saving in force
            ' on that date is included. Only the whole Hours part is kept, so a zone at +5:30 adds
            ' 5.
            Dim Offset As Double = TimeZone.CurrentTimeZone.GetUtcOffset(DateAdd(DateInterval.DayOfYear, Giorno, New DateTime(Anno, 1, 1))).Hours
            OraLocale = OraLocale + Offset
            If OraLocale > 24 Then
                OraLocale = OraLocale - 24
            ElseIf OraLocale < 0 Then
                OraLocale = OraLocale + 24
            End If
            ' CInt rounds the minute fraction to the nearest whole number, which can give 60. For
            ' example, OraLocale 6.995 gives hour 6 and CInt(59.7) = 60 minutes, which the check
            ' below turns into 7:00.
            ASTRO_Ora = CInt(Math.Floor(OraLocale))
            ASTRO_Minuto = CInt((OraLocale - ASTRO_Ora) * 60)
            If ASTRO_Minuto >= 60 Then
                ASTRO_Minuto = 0
                ASTRO_Ora = (ASTRO_Ora + 1) Mod 24
            End If
            ' Seconds since midnight, so 7:00 gives 25200.
            ASTRO_Time = ASTRO_Ora * 3600 + ASTRO_Minuto * 60
            Risultato = True
        End If
        Return Risultato
    End Function
#End Region


#Region "Bitwise enumeration"

    ''' <summary>
    ''' Byte positions in a 64-byte packet: six header bytes at 0 to 5, payload from 6, and a
    ''' two-byte check value with the low byte at 62 and the high byte at 63. Every packet offset
    ''' enum below keeps this same header and check layout and only names the payload bytes
    ''' differently.
    ''' </summary>
    Public Enum PACKET_OFFSET As Integer
        PACKET_HEADER_START = 0
        PACKET_HEADER_TYPE = 1
        PACKET_HEADER_ID = 2
        PACKET_HEADER_VERSION = 3
        PACKET_HEADER_MODE = 4
        PACKET_HEADER_06 = 5
        PACKET_DATI = 6
        PACKET_CHECK_L = 62
        PACKET_CHECK_H = 63
    End Enum

    Public Enum AFE_OFFSET As Integer
        AFE_HEADER_START = 0
        AFE_HEADER_TYPE = 1
        AFE_HEADER_ID = 2
        AFE_HEADER_VERSION = 3
        AFE_HEADER_MODE = 4
        AFE_HEADER_06 = 5
        ''' <summary>
        ''' Two-byte block number, low byte first.
        ''' </summary>
        AFE_BLOCK_WANT_L = 6
        AFE_BLOCK_WANT_H = 7
        AFE_CHECK_L = 62
        AFE_CHECK_H = 63
    End Enum

    Public Enum AFI_OFFSET As Integer
        AFI_HEADER_START = 0
        AFI_HEADER_TYPE = 1
        AFI_HEADER_ID = 2
        AFI_HEADER_VERSION = 3
        AFI_HEADER_MODE = 4
        AFI_HEADER_06 = 5
        ''' <summary>
        ''' Block number, then block bytes from 8 up to the check value at 62, which leaves room for
        ''' at most 54 bytes.
        ''' </summary>
        AFI_BLOCK_SEND_L = 6
        AFI_BLOCK_SEND_H = 7
        AFI_BLOCK_DATA = 8
        AFI_CHECK_L = 62
        AFI_CHECK_H = 63
    End Enum

    Public Enum ATI_OFFSET As Integer
        ATI_HEADER_START = 0
        ATI_HEADER_TYPE = 1
        ATI_HEADER_ID = 2
        ATI_HEADER_VERSION = 3
        ATI_HEADER_MODE = 4
        ATI_HEADER_06 = 5
        ATI_BLOCK_WRITE_L = 6
        ATI_BLOCK_WRITE_H = 7
        ATI_CHECK_L = 62
        ATI_CHECK_H = 63
    End Enum

    Public Enum ATE_OFFSET As Integer
        ATE_HEADER_START = 0
        ATE_HEADER_TYPE = 1
        ATE_HEADER_ID = 2
        ATE_HEADER_VERSION = 3
        ATE_HEADER_MODE = 4
        ATE_HEADER_06 = 5
        ATE_BLOCK_SEND_L = 6
        ATE_BLOCK_SEND_H = 7
        ATE_BLOCK_TYPE = 8
        ''' <summary>
        ''' Block payload from 9 up to 61, which is 53 bytes.
        ''' </summary>
        ATE_BLOCK_DATA = 9
        ATE_CHECK_L = 62
        ATE_CHECK_H = 63
    End Enum

    Public Enum ATS_OFFSET As Integer
        ATS_HEADER_START = 0
        ATS_HEADER_TYPE = 1
        ATS_HEADER_ID = 2
        ATS_HEADER_VERSION = 3
        ATS_HEADER_MODE = 4
        ATS_HEADER_06 = 5
        ATS_DATA_AREA_EXG = 6        'Capirei se sono attualmente in area di comunicazione esterna, alire informazioni
        ATS_DATA_TIME_MIN = 7        'Minuti
        ATS_DATA_TIME_ORE = 8        'Ore
        ATS_DATA_TIME_WEEK = 9       'Giorno settimana
        ATS_DATA_TIME_DAY = 10        'Giorno
        ATS_DATA_TIME_MESE = 11       'Mese
        ATS_DATA_TIME_ANNO = 12       'Anno
        ATS_DATA_GENERIC = 13
        ''' <summary>
        ''' The 32-bit event count is split over four bytes, least significant (LL) at 14 up to most
        ''' significant (HH) at 17.
        ''' </summary>
        ATS_DATA_EVENTI_LL = 14       'Byte LSB del numero della versione determinare gli eventi funziona solo in parole di 32 Bit su 8051
        ATS_DATA_EVENTI_LH = 15       'Byte intermedio basso del numero della versione
        ATS_DATA_EVENTI_HL = 16       'Byte intermedio alto del numero della versione
        ATS_DATA_EVENTI_HH = 17       'Byte MSB del numero della versione determinare gli eventi funziona solo in parole di 32 Bit su 8051
        ATS_DATA_DKS_UTE_L = 18
        ATS_DATA_DKS_UTE_H = 19
        ATS_DATA_RAD_UTE_L = 20
        ATS_DATA_RAD_UTE_H = 21
        ATS_DATA_CONFIG_1 = 22
        ATS_DATA_CONFIG_2 = 23
        ATS_DATA_CONFIG_3 = 24
        ATS_DATA_INPUT = 25
        ATS_DATA_BLUETOOTH = 26
        ATS_DATA_EXG_TYPE = 27        'Messaggi di testo
        ATS_DATA_EXG_CODE = 28
        ATS_DATA_EXG_LEN = 29
        ''' <summary>
        ''' The data area runs from 30 up to 61, giving 32 bytes. AFS_OFFSET uses the same positions
        ''' 27 to 30 for its EXG fields.
        ''' </summary>
        ATS_DATA_EXG_DATA = 30
        ATS_CHECK_L = 62
        ATS_CHECK_H = 63
    End Enum

    Public Enum AFM_OFFSET As Integer
        AFM_HEADER_START = 0
        AFM_HEADER_TYPE = 1
        AFM_HEADER_ID = 2
        AFM_HEADER_VERSION = 3
        AFM_HEADER_MODE = 4
        AFM_HEADER_06 = 5
        AFM_DATA_COMANDO = 6
        AFM_DATA_NUMBYTE = 7
        ''' <summary>
        ''' 32-bit address, least significant byte first. The buffer starts at 30, so bytes 12 to 29
        ''' have no name here.
        ''' </summary>
        AFM_DATA_ADDRESS_LL = 8
        AFM_DATA_ADDRESS_LH = 9
        AFM_DATA_ADDRESS_HL = 10
        AFM_DATA_ADDRESS_HH = 11
        ''' <summary>
        ''' Buffer from 30 up to the check value, which is 32 bytes; AFM_DATA_NUMBYTE sits at 7.
        ''' </summary>
        AFM_DATA_BUFFER = 30
        AFM_CHECK_L = 62
        AFM_CHECK_H = 63
    End Enum

    Public Enum ATM_OFFSET As Integer
        ATM_HEADER_START = 0
        ATM_HEADER_TYPE = 1
        ATM_HEADER_ID = 2
        ATM_HEADER_VERSION = 3
        ATM_HEADER_MODE = 4
        ATM_HEADER_06 = 5
        ATM_DATA_ECHO = 6
        ATM_DATA_ERROR = 7
        ATM_DATA_NBYTE = 8
        ATM_DATA_BUFFER = 30
        ATM_CHECK_L = 62
        ATM_CHECK_H = 63
    End Enum

    ''' <summary>
    ''' Offsets inside a configuration block, counted from 0 rather than from the packet start.
    ''' </summary>
    Public Enum AFM_CONFIG_OFFSET As Integer
        AFM_MEM_VERS_L = 0
        AFM_MEM_VERS_H = 1
        AFM_CONFIG_1 = 2
        AFM_CONFIG_2 = 3
        AFM_CONFIG_3 = 4
        AFM_FLASH_STA = 5
        AFM_RTCC_ANNO = 6
        AFM_RTCC_MESE = 7
        AFM_RTCC_GIORNO = 8
        AFM_RTCC_WEEKDAY = 9
        AFM_RTCC_ORA = 10
        AFM_RTCC_MINUTO = 11
        AFM_GENERIC = 12
        AFM_EVENT_TOTAL_LL = 13
        AFM_EVENT_TOTAL_LH = 14
        AFM_EVENT_TOTAL_HL = 15
        AFM_EVENT_TOTAL_HH = 16
        AFM_PIN_TENT = 17
    End Enum

    Public Enum AFM_DKS_OFFSET As Integer
        AFM_NUM_UTE_L = 0
        AFM_NUM_UTE_H = 1
        AFM_SER_KEY_2_1 = 2
        AFM_SER_KEY_4_3 = 3
        AFM_SER_KEY_6_5 = 4
        ''' <summary>
        ''' Five 4-byte RFID serials named A, B, C, D and R occupy 5 to 24, each with its LL byte
        ''' first.
        ''' </summary>
        AFM_SER_RFID_A_LL = 5
        AFM_SER_RFID_A_LH = 6
        AFM_SER_RFID_A_HL = 7
        AFM_SER_RFID_A_HH = 8
        AFM_SER_RFID_B_LL = 9
        AFM_SER_RFID_B_LH = 10
        AFM_SER_RFID_B_HL = 11
        AFM_SER_RFID_B_HH = 12
        AFM_SER_RFID_C_LL = 13
        AFM_SER_RFID_C_LH = 14
        AFM_SER_RFID_C_HL = 15
        AFM_SER_RFID_C_HH = 16
        AFM_SER_RFID_D_LL = 17
        AFM_SER_RFID_D_LH = 18
        AFM_SER_RFID_D_HL = 19
        AFM_SER_RFID_D_HH = 20
        AFM_SER_RFID_R_LL = 21
        AFM_SER_RFID_R_LH = 22
        AFM_SER_RFID_R_HL = 23
        AFM_SER_RFID_R_HH = 24
        AFM_SER_ROLL_2_1 = 25
        AFM_SER_ROLL_4_3 = 26
        AFM_SER_ROLL_6_5 = 27
    End Enum

    ''' <summary>
    ''' Same offsets as AFM_CONFIG_OFFSET, value for value.
    ''' </summary>
    Public Enum ATM_CONFIG_OFFSET As Integer
        ATM_MEM_VERS_L = 0
        ATM_MEM_VERS_H = 1
        ATM_CONFIG_1 = 2
        ATM_CONFIG_2 = 3
        ATM_CONFIG_3 = 4
        ATM_FLASH_STA = 5
        ATM_RTCC_ANNOL = 6
        ATM_RTCC_MESE = 7
        ATM_RTCC_GIORNO = 8
        ATM_RTCC_WEEKDAY = 9
        ATM_RTCC_ORA = 10
        ATM_RTCC_MINUTO = 11
        ATM_GENERIC = 12
        ATM_EVENT_TOTAL_LL = 13
        ATM_EVENT_TOTAL_LH = 14
        ATM_EVENT_TOTAL_HL = 15
        ATM_EVENT_TOTAL_HH = 16
        ATM_PIN_TENT = 17
    End Enum

    ''' <summary>
    ''' Same offsets as AFM_DKS_OFFSET, value for value.
    ''' </summary>
    Public Enum ATM_DKS_OFFSET As Integer
        ATM_NUM_UTE_L = 0
        ATM_NUM_UTE_H = 1
        ATM_SER_KEY_2_1 = 2
        ATM_SER_KEY_4_3 = 3
        ATM_SER_KEY_6_5 = 4
        ATM_SER_RFID_A_LL = 5
        ATM_SER_RFID_A_LH = 6
        ATM_SER_RFID_A_HL = 7
        ATM_SER_RFID_A_HH = 8
        ATM_SER_RFID_B_LL = 9
        ATM_SER_RFID_B_LH = 10
        ATM_SER_RFID_B_HL = 11
        ATM_SER_RFID_B_HH = 12
        ATM_SER_RFID_C_LL = 13
        ATM_SER_RFID_C_LH = 14
        ATM_SER_RFID_C_HL = 15
        ATM_SER_RFID_C_HH = 16
        ATM_SER_RFID_D_LL = 17
        ATM_SER_RFID_D_LH = 18
        ATM_SER_RFID_D_HL = 19
        ATM_SER_RFID_D_HH = 20
        ATM_SER_RFID_R_LL = 21
        ATM_SER_RFID_R_LH = 22
        ATM_SER_RFID_R_HL = 23
        ATM_SER_RFID_R_HH = 24
        ATM_SER_ROLL_2_1 = 25
        ATM_SER_ROLL_4_3 = 26
        ATM_SER_ROLL_6_5 = 27
    End Enum


    Public Enum AFS_OFFSET As Integer
        AFS_HEADER_START = 0
        AFS_HEADER_TYPE = 1
        AFS_HEADER_ID = 2
        AFS_HEADER_VERSION = 3
        AFS_HEADER_MODE = 4
        AFS_HEADER_06 = 5
        AFS_DATA_COMANDO_STD = 6
        AFS_DATA_COMANDO_HWR = 7
        AFS_DATA_COMANDO_PIC = 8
        ''' <summary>
        ''' Clock fields take one byte each from 9 to 16, followed by a test byte at 17.
        ''' </summary>
        AFS_DATA_TIME_SEC = 9
        AFS_DATA_TIME_MIN = 10
        AFS_DATA_TIME_ORE = 11
        AFS_DATA_TIME_WEEK = 12
        AFS_DATA_TIME_DAY = 13
        AFS_DATA_TIME_MESE = 14
        AFS_DATA_TIME_ANNO = 15
        AFS_DATA_TIME_DST = 16
        AFS_DATA_TEST_OUT = 17
        AFS_DATA_EXG_TYPE = 27
        AFS_DATA_EXG_CODE = 28
        AFS_DATA_EXG_LEN = 29
        AFS_DATA_EXG_DATA = 30
        AFS_CHECK_L = 62
        AFS_CHECK_H = 63
    End Enum

    ''' <summary>
    ''' Offsets 0 to 7 describe an eight-byte record, the same length that XTEA_Crypt and
    ''' XTEA_Decrypt process.
    ''' </summary>
    Public Enum RCQ500W00_S500_OFFSET As Integer
        RCQ500W00_S500_CODE_LL = 0
        RCQ500W00_S500_CODE_LH = 1
        RCQ500W00_S500_CODE_HL = 2
        RCQ500W00_S500_CODE_HH = 3
        RCQ500W00_S500_CHANNEL = 4
        RCQ500W00_S500_COUNT_L = 5
        RCQ500W00_S500_COUNT_H = 6
        RCQ500W00_S500_AUX = 7
    End Enum

    Public Enum RCQ500W00_DKS_OFFSET As Integer
        RCQ500W00_DKS_CODE_KEY_21 = 0
        RCQ500W00_DKS_CODE_KEY_43 = 1
        RCQ500W00_DKS_CODE_KEY_65 = 2
        RCQ500W00_DKS_CODE_RFID_LL = 3
        RCQ500W00_DKS_CODE_RFID_LH = 4
        RCQ500W00_DKS_CODE_RFID_HL = 5
        RCQ500W00_DKS_CODE_RFID_HH = 6
        RCQ500W00_DKS_FUNCTION = 7
    End Enum

    Public Enum RCQ500W00_QUANOTIX_OFFSET As Integer
        RCQ500W00_QUANOTIX_CHA = 0
        RCQ500W00_QUANOTIX_CHB = 1
        RCQ500W00_QUANOTIX_CHC = 2
        RCQ500W00_QUANOTIX_CHD = 3
    End Enum

    Public Enum LANG_CODE As Integer
        LANG_CODE_ITA = 0
        LANG_CODE_ENG = 1
        LANG_CODE_FRA = 2
        LANG_CODE_DEU = 3
        LANG_CODE_SPA = 4
        LANG_CODE_OLA = 5
    End Enum

    Public Enum MSG_TYPE As Integer
        MSG_TYPE_NONE = 0
        MSG_TYPE_OKONLY = 1
        MSG_TYPE_YESNO = 2
        MSG_TYPE_YESNOCANCEL = 3
    End Enum

    Public Enum MSG_RESP As Integer
        ''' <summary>
        ''' Response numbering does not follow MSG_TYPE: YES is 0, OK is 1 and NO is 2.
        ''' </summary>
        MSG_RESP_YES = 0
        MSG_RESP_OK = 1
        MSG_RESP_NO = 2
    End Enum

    Public Enum FILE_RESULT As Integer
        ''' <summary>
        ''' Zero means success and every other value names a kind of error, so a non-zero test is
        ''' enough to detect failure.
        ''' </summary>
        ALL_RIGHT = 0
        ERROR_GENERIC = 1
        ERROR_FILE_GENERIC = 2
        ERROR_FILE_SIZE = 3
        ERROR_FILE_CHECKSUM = 4
        ERROR_FILE_FORMAT = 5
        ERROR_FILE_VERSION = 6
        ERROR_FILE_PRODUCT = 7
    End Enum

    Public Enum TASK_CODE As Integer
        TASK_CODE_00_WAIT = 0
        TASK_CODE_01_FIND = 1
        TASK_CODE_02_LINK = 2
        TASK_CODE_03_PAIR = 3
        TASK_CODE_04_DOWNLOAD = 4
        TASK_CODE_05_UPLOAD = 5
    End Enum

    Public Enum ctrlCICLO_Bit As Integer
        CICLO_task_init = 0
        CICLO_refresh_PAIR = 1
        CICLO_task_suspend = 2
    End Enum
#End Region

End Module
