' Builds fixed request frames byte by byte, sends them through FT_Write_Bytes on the shared
' FT_Handle, waits 50 ms and returns the reply text from read_line_obd2. The module also holds a
' large set of public strings, flags, buffers and counters that other code reads and writes. Every
' read_ function follows the same frame layout: a first byte whose low value equals the number of
' request bytes placed after 0xF1, a second byte of 0x7A or 0x2C, the byte 0xF1, the request
' bytes, and a last byte equal to the low eight bits of the sum of all earlier bytes. Each call
' sends, sleeps and reads in sequence on the calling thread. The functions store nothing in the
' module fields, so the caller decides where each reply is kept.
Imports System.Threading
Imports XR25_PC1_233.IHM
Module Adress_call ' Module_Adress_call.vb

    Public var1 As String ' variable pour récup Num de String dans fichier param
    ''' <summary>
    ''' Created once when the module is first touched, so every caller that uses compVoiceX shares
    ''' the same voice object and its settings.
    ''' </summary>
    Public compVoiceX As SpeechLib.SpVoice = New SpeechLib.SpVoice
    '///////////////////////////// Lecture Adress_call trame ///////////////////////////////////////////

    Public TRAME_A8 As String = ""
    Public TRAME_A9 As String = ""

    ''' <summary>
    ''' Reply strings start empty, so code that reads them before any reply has been stored gets ""
    ''' rather than Nothing.
    ''' </summary>
    Public TRAME_AA As String = ""
    Public TRAME_ID As String = ""
    Public txbyte As Byte
    Public ticking As Integer
    Public TRAME_31 As String = ""
    Public TRAME_01_58 As String = ""
    Public TRAME_01_59 As String = ""
    Public TRAME_01_5A As String = ""
    Public TRAME_01_5B As String = ""
    Public TRAME_01_71 As String = ""
    Public TRAME_01_F6 As String = ""
    Public TRAME_01_03 As String = ""
    Public TRAME_01_06 As String = ""
    Public TRAME_01_FB As String = ""
    Public TRAME_01_FC As String = ""
    Public TRAME_07_21C0 As String = ""
    Public TRAME_07_21C1 As String = ""
    Public TRAME_07_21C4 As String = ""
    Public TRAME_07_21C6 As String = ""
    Public TRAME_07_21C7 As String = ""

    Public trame_293152 As String = ""
    Public trame_293250 As String = ""
    Public trame_2f21c0 As String = ""
    Public trame_2f21c1 As String = ""
    Public trame_2f21c2 As String = ""
    Public TRAME_7321FE As String = ""
    Public TRAME_3150 As String = ""
    Public TRAME_3151 As String = ""
    Public TRAME_3152 As String = ""
    Public TRAME_3153 As String = ""
    Public TRAME_3154 As String = ""
    Public TRAME_3155 As String = ""
    Public TRAME_3156 As String = ""
    Public TRAME_3157 As String = ""
    Public TRAME_3159 As String = ""
    Public TRAME_315A As String = ""
    Public TRAME_3172 As String = ""
    Public TRAME_3251 As String = ""
    Public TRAME_4300 As String = ""
    Public TRAME_51 As String = ""
    Public TRAME_52 As String = ""
    Public TRAME_53 As String = ""
    Public TRAME_54 As String = ""
    Public TRAME_55 As String = ""
    Public TRAME_56 As String = ""
    Public TRAME_57 As String = ""
    Public TRAME_59 As String = ""
    Public TRAME_5A As String = ""
    Public TRAME_2190 As String = ""

    Public TRAME_21A0 As String = ""
    Public TRAME_21A1 As String = ""
    Public TRAME_21A2 As String = ""
    Public TRAME_21A3 As String = ""
    Public TRAME_21A4 As String = ""
    Public TRAME_21A5 As String = ""
    Public TRAME_21A6 As String = ""
    Public TRAME_21A7 As String = ""
    Public TRAME_21A8 As String = ""
    Public TRAME_21A9 As String = ""
    Public TRAME_21AA As String = ""
    Public TRAME_21AB As String = ""
    Public TRAME_21AC As String = ""
    Public TRAME_21AD As String = ""
    Public TRAME_21C0 As String = ""
    Public TRAME_21C1 As String = ""
    Public TRAME_21C2 As String = ""
    Public TRAME_21C5 As String = ""

    Public TRAME_2183 As String = ""
    Public TRAME_2184 As String = ""
    Public TRAME_2185 As String = ""

    ''' <summary>
    ''' Start empty, like the reply strings, so string operations on them work before they are
    ''' filled.
    ''' </summary>
    Public renaultno As String = ""
    Public renaultno1 As String = ""
    Public renaultno2 As String = ""
    Public renaultno3 As String = ""
    Public renaultno4 As String = ""
    Public renaultno5 As String = ""

    ''' <summary>
    ''' Each flag, state and config string starts as eight "0" characters, so it has a defined
    ''' length of eight even before any reply has been parsed into it.
    ''' </summary>
    Public flgp1 As String = "00000000"
    Public flgp2 As String = "00000000"
    Public flgp3 As String = "00000000"
    Public flgp4 As String = "00000000"
    Public flgp5 As String = "00000000"
    Public flgp6 As String = "00000000"
    Public flgp7 As String = "00000000"
    Public flgp8 As String = "00000000"
    Public flgp9 As String = "00000000"
    Public flgp10 As String = "00000000"
    Public flgp11 As String = "00000000"
    Public flgp12 As String = "00000000"

    Public flgm1 As String = "00000000"
    Public flgm2 As String = "00000000"
    Public flgm3 As String = "00000000"
    Public flgm4 As String = "00000000"
    Public flgm5 As String = "00000000"
    Public flgm6 As String = "00000000"
    Public flgm7 As String = "00000000"
    Public flgm8 As String = "00000000"
    Public flgm9 As String = "00000000"
    Public flgm10 As String = "00000000"
    Public flgm11 As String = "00000000"
    Public flgm12 As String = "00000000"

    Public flgpp1 As String = "00000000"
    Public flgpm1 As String = "00000000"
    Public flgpp2 As String = "00000000"
    Public flgpm2 As String = "00000000"
    Public flgpp3 As String = "00000000"
    Public flgpm3 As String = "00000000"
    Public flgpp4 As String = "00000000"
    Public flgpm4 As String = "00000000"
    Public flgpp5 As String = "00000000"
    Public flgpm5 As String = "00000000"
    Public flgpp6 As String = "00000000"
    Public flgpm6 As String = "00000000"
    Public flgpp7 As String = "00000000"
    Public flgpm7 As String = "00000000"
    Public flgpp8 As String = "00000000"
    Public flgpm8 As String = "00000000"
    Public flgpp9 As String = "00000000"
    Public flgpm9 As String = "00000000"
    Public stat1 As String = "00000000"
    Public stat2 As String = "00000000"

    Public etain0 As String = "00000000"
    Public etain1 As String = "00000000"
    Public etain2 As String = "00000000"
    Public etain3 As String = "00000000"
    Public etain4 As String = "00000000"
    Public etain5 As String = "00000000"
    Public etain6 As String = "00000000"
    Public etain7 As String = "00000000"
    Public etain8 As String = "00000000"
    Public etain9 As String = "00000000"
    Public etain10 As String = "00000000"
    Public etain11 As String = "00000000"
    Public etain12 As String = "00000000"
    Public etain13 As String = "00000000"

    Public config0 As String = "00000000"
    Public config1 As String = "00000000"
    Public config2 As String = "00000000"
    Public config3 As String = "00000000"
    Public config4 As String = "00000000"
    Public config5 As String = "00000000"
    Public config6 As String = "00000000"
    Public config7 As String = "00000000"
    Public config8 As String = "00000000"
    Public config9 As String = "00000000"
    Public config10 As String = "00000000"
    Public config11 As String = "00000000"
    Public config12 As String = "00000000"
    Public config13 As String = "00000000"

    ''' <summary>
    ''' Public counters shared across the program: because they are module-level, any caller can
    ''' change y, i, k and the others between uses, so their values cannot be assumed to persist
    ''' across calls.
    ''' </summary>
    Public y As Integer = 0
    Public y1 As Integer = 1
    Public idcom As String = ""
    Public word1 As String = ""
    Public keywords As String = ""
    ''' <summary>
    ''' Key fields start as "-" rather than empty, so an unset key is shown as a dash.
    ''' </summary>
    Public key_01 As String = "-"
    Public key_02 As String = "-"
    Public key_03 As String = "-"
    Public key_04 As String = "-"
    Public key_05 As String = "-"
    Public key_06 As String = "-"
    Public key_10 As String = "-"
    Public key_11 As String = "-"
    Public key_12 As String = "-"
    Public key_13 As String = "-"
    Public key_14 As String = "-"
    Public key_15 As String = "-"
    Public key_16 As String = "-"
    Public key_17 As String = "-"
    Public key_18 As String = "-"
    Public key_19 As String = "-"
    Public key_20 As String = "-"
    Public key_21 As String = "-"
    Public key_30 As String = "-"
    Public key_31 As String = "-"
    Public key_35 As String = "-"
    Public key_50 As String = "-"
    Public key_51 As String = "-"
    Public key_95 As String = "-"
    Public i As Integer = 0
    Public i1 As Integer = 1
    Public k As Integer = 0

    ''' <summary>
    ''' Receive and transmit bookkeeping shared by whatever code handles the serial link; nothing in
    ''' this module updates these fields.
    ''' </summary>
    Public rxbyte As Byte
    Public rxsptr As Integer
    ''' <summary>
    ''' Declared with upper bound 128, so the buffer holds 129 bytes at indices 0 through 128;
    ''' rxsptr is a plain Integer, and no check in this module keeps it inside that range.
    ''' </summary>
    Public rxs(128) As Byte
    Public ROW As Integer
    Public rxqueue As Integer
    Public txqueue As Integer
    Public eventstat As Integer
    Public bytecount As Integer
    Public comstr As String

    ''' <summary>
    ''' State values start as the text "0" so they can be displayed or converted before the first
    ''' reading arrives.
    ''' </summary>
    Public ET_PL As String = "0"
    Public ET_PG As String = "0"
    Public ET_PMH As String = "0"
    Public ET_IMMO As String = "0"
    Public ET_AIRCONSEL As String = "0"
    Public ET_AIRCONDEM As String = "0"
    Public ET_AIRCONRUN As String = "0"
    Public ET_PN As String = "0"
    Public ET_TORQ As String = "0"
    Public ET_FUEL As String = "0"
    Public ET_RR As String = "0"
    Public ET_PERC As String = "0"
    Public ET_PRESS As String = "0"

    ''' <summary>
    ''' The FPP_ and FPM_ groups mirror each other field for field, apart from FPP_CALC and
    ''' FPP_CODE, and all start at "0".
    ''' </summary>
    Public FPP_CALC As String = "0"
    Public FPP_CODE As String = "0"
    Public FPP_IAT As String = "0"
    Public FPP_ECT As String = "0"
    Public FPP_POS As String = "0"
    Public FPP_MAP As String = "0"
    Public FPP_IAT_CO As String = "0"
    Public FPP_ECT_CO As String = "0"
    Public FPP_POS_CO As String = "0"
    Public FPP_CO_CO As String = "0"
    Public FPP_IAT_CC As String = "0"
    Public FPP_ECT_CC As String = "0"
    Public FPP_POS_CC As String = "0"
    Public FPP_CO_CC As String = "0"
    Public FPP_CLIQ As String = "0"
    Public FPP_PMH As String = "0"
    Public FPP_VIT As String = "0"
    Public FPP_LAMBDA As String = "0"

    Public FPM_IAT As String = "0"
    Public FPM_ECT As String = "0"
    Public FPM_POS As String = "0"
    Public FPM_MAP As String = "0"
    Public FPM_IAT_CO As String = "0"
    Public FPM_ECT_CO As String = "0"
    Public FPM_POS_CO As String = "0"
    Public FPM_CO_CO As String = "0"
    Public FPM_IAT_CC As String = "0"
    Public FPM_ECT_CC As String = "0"
    Public FPM_POS_CC As String = "0"
    Public FPM_CO_CC As String = "0"
    Public FPM_CLIQ As String = "0"
    Public FPM_PMH As String = "0"
    Public FPM_VIT As String = "0"
    Public FPM_LAMBDA As String = "0"

    ''' <summary>
    ''' Identification strings start empty and are filled by callers from the replies returned
    ''' below.
    ''' </summary>
    Public ID_RN As String = ""
    Public ID_ID As String = ""
    Public ID_PROG As String = ""
    Public ID_SOFT As String = ""
    Public ID_HARD As String = ""
    Public ID_VERS As String = ""
    Public ID_CAL As String = ""

    ''' <summary>
    ''' Sends the six-byte frame 82 7A F1 21 80 8E; the last byte is the checksum:
    ''' 0x82+0x7A+0xF1+0x21+0x80 = 0x28E, and the low byte 0x8E is sent. The first byte's low value
    ''' 2 matches the two request bytes 0x21 0x80.
    ''' </summary>
    Function read_trame_id() As String
        ' The single space is replaced at the read below, so callers receive read_line_obd2's
        ' result, not this placeholder.
        read_trame_id = " "
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H8E, 1, 1)
        ' Gives the reply time to arrive before reading begins; this fixed 50 ms delay runs on
        ' every call, so a loop of requests spends at least 50 ms per request.
        System.Threading.Thread.Sleep(50)
        ' The "> " argument is passed unchanged to read_line_obd2, and whatever it returns becomes
        ' this function's result.
        read_trame_id = read_line_obd2("> ")
        Return read_trame_id
    End Function

    ''' <summary>
    ''' Same request bytes as read_trame_id but with 0x2C as the second byte, so the checksum
    ''' changes: 0x82+0x2C+0xF1+0x21+0x80 = 0x240, giving 0x40.
    ''' </summary>
    Function read_trame_id_2C() As String

        read_trame_id_2C = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)

        FT_Write_Bytes(FT_Handle, &H40, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_id_2C = read_line_obd2("> ")

        Return read_trame_id_2C
    End Function

    ''' <summary>
    ''' Request 0x21 0x83 to the 0x2C unit; checksum 0x82+0x2C+0xF1+0x21+0x83 = 0x243, low byte
    ''' 0x43. Changing any request byte requires recomputing this final byte the same way.
    ''' </summary>
    Function read_trame_2C_2183() As String

        read_trame_2C_2183 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H83, 1, 1)
        FT_Write_Bytes(FT_Handle, &H43, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_2C_2183 = read_line_obd2("> ")

        Return read_trame_2C_2183
    End Function

    ''' <summary>
    ''' Request 0x21 0x84; the sum rises by one from read_trame_2C_2183 to 0x244, so the checksum is
    ''' 0x44.
    ''' </summary>
    Function read_trame_2C_2184() As String

        read_trame_2C_2184 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        FT_Write_Bytes(FT_Handle, &H44, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_2C_2184 = read_line_obd2("> ")

        Return read_trame_2C_2184
    End Function

    ''' <summary>
    ''' Request 0x21 0x85; the sum is 0x245 and the checksum 0x45, following the same one-step
    ''' pattern as 2183 and 2184.
    ''' </summary>
    Function read_trame_2C_2185() As String

        read_trame_2C_2185 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        FT_Write_Bytes(FT_Handle, &H45, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_2C_2185 = read_line_obd2("> ")

        Return read_trame_2C_2185
    End Function

    ''' <summary>
    ''' Request 0x21 0xC0; the sum 0x82+0x2C+0xF1+0x21+0xC0 = 0x280 gives a checksum of 0x80. That
    ''' trailing 0x80 is the checksum, not a request byte as 0x80 is in read_trame_id_2C.
    ''' </summary>
    Function read_trame_2C_21C0() As String

        read_trame_2C_21C0 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)

        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HC0, 1, 1)

        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_2C_21C0 = read_line_obd2("> ")

        Return read_trame_2C_21C0
    End Function


    ''' <summary>
    ''' Request 0x21 0xC1; the sum 0x281 gives the checksum 0x81.
    ''' </summary>
    Function read_trame_2C_21C1() As String

        read_trame_2C_21C1 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HC1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_2C_21C1 = read_line_obd2("> ")

        Return read_trame_2C_21C1
    End Function

    ''' <summary>
    ''' Carries a single request byte, so the first byte is 0x81 instead of 0x82; checksum
    ''' 0x81+0x7A+0xF1+0x81 = 0x26D, sending 0x6D.
    ''' </summary>
    Function read_kw() As String

        read_kw = " "

        ' 0x81 appears twice: here as the leading byte that counts one request byte, and below as
        ' that request byte itself.
        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6D, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_kw = read_line_obd2("> ")

        Return read_kw
    End Function
    ''' <summary>
    ''' Same one-byte request as read_kw but to the 0x2C unit: 0x81+0x2C+0xF1+0x81 = 0x21F, checksum
    ''' 0x1F.
    ''' </summary>
    Function read_kw01a() As String

        read_kw01a = " "

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1F, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_kw01a = read_line_obd2("> ")

        Return read_kw01a
    End Function

    ''' <summary>
    ''' Still a one-byte request (first byte 0x81), but the request byte is 0x82; checksum
    ''' 0x81+0x2C+0xF1+0x82 = 0x220, sending 0x20.
    ''' </summary>
    Function read_kw01b() As String

        read_kw01b = " "

        FT_Write_Bytes(FT_Handle, &H81, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2C, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)

        ' Here 0x82 is the single request byte, not a leading count byte as it is in the two-byte
        ' frames above.
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H20, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_kw01b = read_line_obd2("> ")

        Return read_kw01b
    End Function

    ''' <summary>
    ''' Request 0x21 0xA0 to the 0x7A unit; 0x82+0x7A+0xF1+0x21+0xA0 = 0x2AE, checksum 0xAE. The A0
    ''' to A5 functions differ only in the second request byte, and each checksum is one higher than
    ''' the last.
    ''' </summary>
    Function read_trame_A0() As String

        read_trame_A0 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HA0, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAE, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_A0 = read_line_obd2("> ")

        Return read_trame_A0
    End Function

    ''' <summary>
    ''' Request 0x21 0xA1; the sum is 0x2AF, giving the checksum 0xAF.
    ''' </summary>
    Function read_trame_A1() As String

        read_trame_A1 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HA1, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAF, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_A1 = read_line_obd2("> ")

        Return read_trame_A1
    End Function

    ''' <summary>
    ''' Request 0x21 0xA2; the sum 0x2B0 carries into the next hex digit, so the checksum is 0xB0,
    ''' not 0xA...; it is still the low byte of the sum.
    ''' </summary>
    Function read_trame_A2() As String

        read_trame_A2 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HA2, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB0, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_A2 = read_line_obd2("> ")

        Return read_trame_A2
    End Function

    ''' <summary>
    ''' Request 0x21 0xA3; the sum is 0x2B1, checksum 0xB1.
    ''' </summary>
    Function read_trame_A3() As String

        read_trame_A3 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HA3, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB1, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_A3 = read_line_obd2("> ")

        Return read_trame_A3
    End Function

    ''' <summary>
    ''' Request 0x21 0xA4; the sum is 0x2B2, checksum 0xB2.
    ''' </summary>
    Function read_trame_A4() As String

        read_trame_A4 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HA4, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB2, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_A4 = read_line_obd2("> ")

        Return read_trame_A4
    End Function

    ''' <summary>
    ''' Request 0x21 0xA5; the sum is 0x2B3, checksum 0xB3. Like the others, the reply is returned
    ''' to the caller rather than stored in a TRAME_ field.
    ''' </summary>
    Function read_trame_A5() As String

        read_trame_A5 = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)

        FT_Write_Bytes(FT_Handle, &HA5, 1, 1)
        FT_Write_Bytes(FT_Handle, &HB3, 1, 1)
        System.Threading.Thread.Sleep(50)

        read_trame_A5 = read_line_obd2("> ")

        Return read_trame_A5
    End Function


End Module ' Module_Adress_call.vb
