' Sends fixed request frames on the same D2XX_Unit_NET handle, one byte per FT_Write_Bytes call,
' then sleeps and returns the text read_line_obd2("> ") gives back. The A6 to AF functions share
' the prefix 82 7A F1 21, add one varying byte, and end with the low byte of the sum of those five
' bytes; they wait 50 or 70 ms. Most functions in the region send a 03 length byte, two data bytes
' and a sum byte, then wait 100 ms. Three pairs of them send identical bytes under different
' names. read_trame_st_29 instead writes four zero bytes with pauses between them, and each call
' blocks the thread for its whole wait.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Threading
Imports System.Math

Partial Module Adress_call

    ''' <summary>
    ''' Frame 82 7A F1 21 A6 B4, where 82+7A+F1+21+A6 = 0x2B4 and the low byte B4 is sent last.
    ''' Across A6 to AF the sum stays between 0x2B4 and 0x2BD, so the closing byte is always the
    ''' fifth byte plus 0x0E.
    ''' </summary>
    Function read_trame_A6() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        ' The six writes have to stay in this order, because the final byte is computed over the
        ' first five exactly as they go out.
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HA6
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HB4
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        ' The 50 ms pause before reading is far shorter than the 800 ms used for the three-byte
        ' requests elsewhere in this module.
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Fifth byte A7, so the sum is 0x2B5 and the closing byte is B5.
    ''' </summary>
    Function read_trame_A7() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HA7
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HB5
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Fifth byte A8 with closing byte B6, since A8+0E = B6.
    ''' </summary>
    Function read_trame_A8() As String
        Dim X As String = " "
        Dim b As Byte


        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HA8
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HB6
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function
    ''' <summary>
    ''' Fifth byte A9 with closing byte B7; this one waits 70 ms before reading rather than 50 ms.
    ''' </summary>
    Function read_trame_A9() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HA9
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HB7
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(70)
        X = read_line_obd2("> ")
        Return X

    End Function


    ''' <summary>
    ''' Fifth byte AA with closing byte B8, and, like read_trame_A9, a 70 ms wait.
    ''' </summary>
    Function read_trame_AA() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HAA
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HB8
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(70)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Fifth byte AB with closing byte B9, back to the 50 ms wait.
    ''' </summary>
    Function read_trame_Ab() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HAB
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HB9
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function


    ''' <summary>
    ''' Fifth byte AC with closing byte BA, since AC+0E = BA.
    ''' </summary>
    Function read_trame_AC() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HAC
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HBA
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Fifth byte AD with closing byte BB.
    ''' </summary>
    Function read_trame_AD() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HAD
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HBB
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Fifth byte AE with closing byte BC.
    ''' </summary>
    Function read_trame_AE() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HAE
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HBC
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function


    ''' <summary>
    ''' Fifth byte AF with closing byte BD, the top of the series; the sum 0x2BD still drops only
    ''' its high part when reduced to one byte.
    ''' </summary>
    Function read_trame_AF() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H82
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HF1
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H21
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HAF
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HBD
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(50)
        X = read_line_obd2("> ")
        Return X

    End Function

#Region "adresse 2C= donc REQRTCS EXTERNE SERIE2"


    ''' <summary>
    ''' Frame 03 31 50 84, the same bytes as read_trame_id_293150 in the other part of this module,
    ''' but read after 100 ms instead of 800 ms.
    ''' </summary>
    Function read_trame_id_2C3150() As String
        Dim X As String = " "
        Dim b As Byte


        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H50
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H84
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Writes exactly the bytes of read_trame_id_2C3150 with the same 100 ms wait, so the two calls
    ''' cannot be told apart by what they send.
    ''' </summary>
    Function read_trame_id_7A3150() As String
        Dim X As String = " "
        Dim b As Byte


        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H50
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H84
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function


    ''' <summary>
    ''' Frame 03 31 51 85, since 03+31+51 = 0x85; read_trame_2C_3151 sends the same bytes.
    ''' </summary>
    Function read_trame_7A_3151() As String
        Dim X As String = " "
        Dim b As Byte


        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H51
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H85
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Frame 03 31 52 86, identical to what read_trame_2C_3152 sends.
    ''' </summary>
    Function read_trame_7A_3152() As String
        Dim X As String = " "
        Dim b As Byte


        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H52
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H86
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Frame 03 31 53 87: across these functions the third byte steps from 50 to 53, and the
    ''' closing byte follows it from 84 to 87.
    ''' </summary>
    Function read_trame_7A_3153() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H3

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H53
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H87
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Same bytes and wait as read_trame_7A_3151.
    ''' </summary>
    Function read_trame_2C_3151() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H3

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H51
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H85
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function

    ''' <summary>
    ''' Same bytes and wait as read_trame_7A_3152.
    ''' </summary>
    Function read_trame_2C_3152() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H3

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H52
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H86
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(100)
        X = read_line_obd2("> ")
        Return X

    End Function
    ''' <summary>
    ''' Writes a single 00 byte four times, pausing 300, 450, 300 and 600 ms after each one, so a
    ''' call blocks for at least 1650 ms before reading. The spacing comes only from these Sleep
    ''' calls, so changing one pause shifts every later byte.
    ''' </summary>
    Function read_trame_st_29() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H0

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(300)

        b = &H0

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(450)

        b = &H0

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(300)

        b = &H0

        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(600)

        ' Nothing is read between the four writes; only what is available after the final 600 ms
        ' pause is returned.
        X = read_line_obd2("> ")
        Return X

    End Function
#End Region


End Module
