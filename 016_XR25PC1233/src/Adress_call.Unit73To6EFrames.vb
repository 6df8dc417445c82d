' Sends fixed six-byte request frames, one function per target address and identifier pair, and
' returns the reply text read back over the same link. Every frame is 82, target address, F1, 21,
' identifier, then a checksum equal to the low byte of the sum of the five bytes before it. Each
' byte goes out in its own FT_Write_Bytes call on the module-level FT_Handle, so every function
' here shares one link, and calls from two threads at once would interleave their bytes into one
' stream. After a pause, 200 ms for target 07 and 50 ms for all others, read_line_obd2 is called
' with "> " and its string is returned unchanged, with no parsing or checksum check of the reply.
Imports System.Threading
Partial Module Adress_call
    ''' <summary>
    ''' Target 73, identifier 80: 82+73+F1+21+80 = 0x287, whose low byte 87 is the last byte
    ''' written.
    ''' </summary>
    Public Function read_trame_id_732180() As String
        ' The initial " " is always overwritten by the read before returning, so it never reaches
        ' the caller.
        Dim data_read As String = " "

        ' In the ISO 14230 frame layout these bytes match, 82 is the format byte whose low nibble
        ' 2 counts the two data bytes (21 and the identifier), and F1 is the tester address.
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H73, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H87, 1, 1)
        ' Nothing is written or read during this wait, so the reply has 50 ms to arrive before
        ' reading starts; the calling thread is blocked for that time.
        Thread.Sleep(50)
        ' Whatever read_line_obd2 returns for "> " is passed straight back; an empty or malformed
        ' reply is not detected here.
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Same target 73 header, whose four bytes sum to 0x207; adding identifier FE gives 0x305, so
    ''' the checksum is 05.
    ''' </summary>
    Public Function read_trame_7321fe() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H73, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HFE, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Target 2F header bytes sum to 0x1C3; adding identifier 80 gives 0x243, checksum 43.
    ''' </summary>
    Public Function read_trame_id_2f2180() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H43, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Identifier C0 on target 2F: 0x1C3 + C0 = 0x283, checksum 83.
    ''' </summary>
    Public Function read_trame_2f21C0() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HC0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H83, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' C1 is one above C0, so the checksum also rises by one to 84; changing an identifier byte
    ''' always needs the matching checksum change.
    ''' </summary>
    Public Function read_trame_2f21C1() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HC1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' C2 gives 0x285 and checksum 85.
    ''' </summary>
    Public Function read_trame_2f21C2() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H2F, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HC2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Target 07 header bytes sum to 0x19B; with identifier 80 the total is 0x21B, checksum 1B.
    ''' </summary>
    Public Function read_trame_id_072180() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)   ' trame
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H1B, 1, 1)
        ' This pause is four times the 50 ms used for the other targets, so each call in the 07
        ' group blocks at least 200 ms.
        Thread.Sleep(200)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Identifier C0 on target 07: 0x19B + C0 = 0x25B, checksum 5B.
    ''' </summary>
    Public Function read_trame_0721C0() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)   ' trame
        FT_Write_Bytes(FT_Handle, &HC0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5B, 1, 1)
        Thread.Sleep(200)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' C1 gives 0x25C, checksum 5C.
    ''' </summary>
    Public Function read_trame_0721C1() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)   ' trame
        FT_Write_Bytes(FT_Handle, &HC1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5C, 1, 1)
        Thread.Sleep(200)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' C4 gives 0x19B + C4 = 0x25F, checksum 5F.
    ''' </summary>
    Public Function read_trame_0721C4() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)   ' trame
        FT_Write_Bytes(FT_Handle, &HC4, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5F, 1, 1)
        Thread.Sleep(200)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' C6 gives 0x261, checksum 61; C5 is skipped, so no frame for it exists here.
    ''' </summary>
    Public Function read_trame_0721C6() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)   ' trame
        FT_Write_Bytes(FT_Handle, &HC6, 1, 1)
        FT_Write_Bytes(FT_Handle, &H61, 1, 1)
        Thread.Sleep(200)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' C7 gives 0x262, checksum 62.
    ''' </summary>
    Public Function read_trame_0721C7() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)   ' trame
        FT_Write_Bytes(FT_Handle, &HC7, 1, 1)
        FT_Write_Bytes(FT_Handle, &H62, 1, 1)
        Thread.Sleep(200)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Target 33 header bytes sum to 0x1C7; with identifier 80 the total is 0x247, checksum 47.
    ''' </summary>
    Public Function read_trame_id_332180() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H47, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Target 6E header bytes sum to 0x202; with 80 the total is 0x282, so the trailing 82 is the
    ''' checksum, not a repeat of the format byte.
    ''' </summary>
    Public Function read_trame_id_6E2180() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H80, 1, 1)
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' Identifier 90 gives 0x292, checksum 92.
    ''' </summary>
    Public Function read_trame_6E2190() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &H90, 1, 1)
        FT_Write_Bytes(FT_Handle, &H92, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' For identifiers A1 through A8 on target 6E the checksum is always the identifier plus 2,
    ''' because the header sum 0x202 adds 02 to the low byte and no carry occurs in that range; A1
    ''' gives A3.
    ''' </summary>
    Public Function read_trame_6E21A1() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA1, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA3, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A2 gives checksum A4.
    ''' </summary>
    Public Function read_trame_6E21A2() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA2, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA4, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A3 gives checksum A5.
    ''' </summary>
    Public Function read_trame_6E21A3() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA3, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA5, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A4 gives checksum A6.
    ''' </summary>
    Public Function read_trame_6E21A4() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA4, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA6, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A5 gives checksum A7.
    ''' </summary>
    Public Function read_trame_6E21A5() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA5, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA7, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A6 gives checksum A8.
    ''' </summary>
    Public Function read_trame_6E21A6() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA6, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA8, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A7 gives checksum A9.
    ''' </summary>
    Public Function read_trame_6E21A7() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA7, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA9, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function

    ''' <summary>
    ''' A8 gives checksum AA, still below FF, so the plus-2 rule holds to the end of this group.
    ''' </summary>
    Public Function read_trame_6E21A8() As String
        Dim data_read As String = " "

        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6E, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HA8, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAA, 1, 1)
        Thread.Sleep(50)
        data_read = read_line_obd2("> ")
        Return data_read
    End Function
End Module
