' Builds short request frames and sends them on the shared D2XX_Unit_NET.FT_Handle, one byte per
' FT_Write_Bytes call. Each function writes all its bytes, sleeps for a fixed time, and then
' returns whatever read_line_obd2("> ") gives back. Nothing here opens or checks the handle, so it
' must already be usable when any of these functions is called. In most frames the first byte
' equals the number of bytes sent after it, and the last byte is the low byte of the sum of the
' bytes before it; for example, 03, 31 and 50 are followed by 03+31+50 = 84. Three-byte requests
' wait 800 ms and two-byte ones wait 200 to 250 ms.
Imports System.Threading
Partial Module Adress_call


    ''' <summary>
    ''' Sends the same 03 31 50 84 frame as read_trame_id_293150, but writes a 7F byte before each
    ''' byte after the first, for seven writes in all. The closing 84 is still just 03+31+50, so the
    ''' 7F bytes are not counted in it.
    ''' </summary>
    Function read_trame_id_293150a() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7F
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H31
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7F
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H50
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H7F
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H84
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        ' The 800 ms pause sits between the last write and the read, the same wait the other
        ' three-byte requests in this part use.
        Thread.Sleep(800)
        X = read_line_obd2("> ")
        Return X

    End Function


    ''' <summary>
    ''' Frame 03 31 50 84, where the length byte is 3, the data bytes are 31 and 50, and 84 is the
    ''' low byte of 03+31+50.
    ''' </summary>
    Function read_trame_id_293150() As String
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

        Thread.Sleep(800)
        Return read_line_obd2("> ")


    End Function


    ''' <summary>
    ''' Frame 03 32 51 86: both middle bytes are one higher than in read_trame_id_293150, so the
    ''' closing byte rises by two, from 84 to 86.
    ''' </summary>
    Function read_trame_id_293251() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H32
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H51
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H86
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(800)
        Return read_line_obd2("> ")


    End Function

    ''' <summary>
    ''' Frame 03 31 52 86: only the third byte differs from read_trame_id_293150 (52 instead of 50),
    ''' so the closing byte is 84+2 = 86.
    ''' </summary>
    Function read_trame_293152() As String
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
        Thread.Sleep(800)
        Return read_line_obd2("> ")


    End Function

    ''' <summary>
    ''' Frame 03 32 50 85, with closing byte 03+32+50 = 0x85; here the second byte is raised by one
    ''' instead of the third.
    ''' </summary>
    Function read_trame_293250() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H3
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        b = &H32
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H50
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H85
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        Thread.Sleep(800)

        Return read_line_obd2("> ")
    End Function



    ''' <summary>
    ''' Two-byte frame 02 50 52, whose closing byte is 02+50 = 0x52; the shorter frames wait 200 ms
    ''' rather than 800 ms before reading.
    ''' </summary>
    Function read_trame_id_2A50() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H2
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H50
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H52
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(200)
        X = read_line_obd2("> ")
        Return X
    End Function

    ''' <summary>
    ''' Writes four bytes, 04 FE 00 FC, and waits 200 ms. The length-and-sum pattern of the other
    ''' frames does not reproduce these bytes, so they have to be kept exactly as written.
    ''' </summary>
    Function read_trame_id_FE00() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H4
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HFE
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        b = &H0
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        b = &HFC
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(200)
        X = read_line_obd2("> ")
        Return X
    End Function

    ''' <summary>
    ''' Sends 02 00 FE with a 200 ms wait; like read_trame_id_FE00, its last byte does not come from
    ''' adding up the bytes before it.
    ''' </summary>
    Function read_trame_id_0100() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H2
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H0
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &HFE
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(200)
        X = read_line_obd2("> ")
        Return X
    End Function

    ''' <summary>
    ''' Frame 02 51 53, where 02+51 = 0x53.
    ''' </summary>
    Function read_trame_id_0151() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H2
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H51
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H53
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(200)
        X = read_line_obd2("> ")
        Return X
    End Function

    ''' <summary>
    ''' Frame 02 58 5A, since 02+58 = 0x5A, with a 250 ms wait, slightly longer than the 200 ms the
    ''' other two-byte frames use.
    ''' </summary>
    Function read_trame_01_58() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H2
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        b = &H58
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H5A
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(250)
        X = read_line_obd2("> ")
        Return X
    End Function

    ''' <summary>
    ''' Same shape as read_trame_01_58 with the data byte raised to 59, so the closing byte becomes
    ''' 5B.
    ''' </summary>
    Function read_trame_01_59() As String
        Dim X As String = " "
        Dim b As Byte

        b = &H2
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        b = &H59
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)
        b = &H5B
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, b, 1, 1)

        Thread.Sleep(250)
        X = read_line_obd2("> ")
        Return X
    End Function

End Module
