' Sends short fixed byte frames over the device opened as FT_Handle and returns the text that
' read_line_obd2 reads back. Each frame starts with a count byte giving how many bytes follow.
' Then come one or two payload bytes, and a last byte equal to the sum of all earlier bytes in
' that frame: 02 5A gives 5C, and 03 31 50 gives 84. Each function writes its bytes one at a time
' in order, pauses with Thread.Sleep, then makes one read, so the pause is the only wait between
' request and reply. The functions named with ae first send the frame 02 31 33 (the frame
' read_trame_31 sends alone), wait 50 ms, then send a second frame before reading.
Imports System
Imports System.Threading
Imports System.Math
Imports System.String

Partial Module Adress_call


    ' envoi bye variable


    Public Function read_trame_01_5A() As String
        ' Frame 02 5A 5C: the count 2 means two bytes follow, the payload 5A and the checksum
        ' 02+5A=5C, so changing the payload means changing the checksum byte to match.
        Dim n_trame As String
        ' This blank value is overwritten by the result of read_line_obd2 below.
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5A, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5C, 1, 1)
        ' The read starts only after this pause, which is 250 ms here against 300 ms for the other
        ' single-payload frames in this group.
        Thread.Sleep(250)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_01_71() As String
        ' Payload 71, checksum 02+71=73.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H71, 1, 1)
        FT_Write_Bytes(FT_Handle, &H73, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_01_F6() As String
        ' Payload F6, checksum 02+F6=F8, which still fits in one byte.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF6, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF8, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_01_03() As String
        ' Payload 03, checksum 02+03=05.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_01_06() As String
        ' Payload 06, checksum 02+06=08; read_trame_id_ae0650 sends this same frame as its first
        ' one.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6, 1, 1)
        FT_Write_Bytes(FT_Handle, &H8, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_01_FB() As String
        ' Payload FB, checksum 02+FB=FD.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &HFB, 1, 1)
        FT_Write_Bytes(FT_Handle, &HFD, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function

    Public Function read_trame_01_FC() As String
        ' Payload FC, checksum 02+FC=FE, the largest checksum in this module; a payload above FD
        ' would push the sum past FF.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &HFC, 1, 1)
        FT_Write_Bytes(FT_Handle, &HFE, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_id_043150() As String
        ' Three-byte frame: the count is 03, the payload is 31 50, and the checksum is
        ' 03+31+50=84.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        ' The 100 ms pause is shorter than the 500 ms that read_trame_id_513150 uses for the same
        ' frame.
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_id_02_3150() As String
        ' Same bytes and the same 100 ms pause as read_trame_id_043150; nothing in the name
        ' reaches the wire.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_id_2F_3150() As String
        ' Also identical on the wire to read_trame_id_043150, so callers of these three get the
        ' same request.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_2F_3151() As String
        ' A second payload byte of 51 raises the checksum by one, to 85; read_trame_02_3151 and
        ' read_trame_293151 send these same bytes.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_2F_3152() As String
        ' Payload 31 52, checksum 03+31+52=86.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_02_3151() As String
        ' Same frame as read_trame_2F_3151, including the 100 ms pause.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function

    Public Function read_trame_293151() As String
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_02_3152() As String
        ' Same frame as read_trame_2F_3152.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_2F_3251() As String
        ' Payload 32 51 gives 03+32+51=86, the same checksum as 31 52, so the checksum alone does
        ' not tell these two frames apart.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H32, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_2F_3353() As String
        ' Payload 33 53, checksum 03+33+53=89.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        FT_Write_Bytes(FT_Handle, &H89, 1, 1)
        Thread.Sleep(100)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function

    Public Function read_trame_id_513150() As String
        ' Same frame as read_trame_id_043150, but with a 500 ms wait before the read;
        ' read_trame_id_2A3150 and read_trame_id_523150 do the same.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Thread.Sleep(500)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_id_2A3150() As String
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Thread.Sleep(500)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function

    Public Function read_trame_id_523150() As String
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Thread.Sleep(500)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_31() As String
        ' Sends frame 02 31 33 alone and waits 500 ms; the ae functions send this frame first but
        ' wait only 50 ms before their second frame.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(500)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_id_ae3150() As String
        ' Sends two frames back to back, 02 31 33 and then 02 50 52 (02+50=52), with no read
        ' between them, so read_line_obd2 is called once, after both.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        ' The only gap between the two frames is this 50 ms pause; nothing is read here.
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        Thread.Sleep(200)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_id_ae0650() As String
        ' The first frame here is 02 06 08 instead of 02 31 33; the second is 02 50 52, as in
        ' read_trame_id_ae3150.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H6, 1, 1)
        FT_Write_Bytes(FT_Handle, &H8, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        Thread.Sleep(200)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function

    Public Function read_trame_ae4300() As String
        ' The second frame has three bytes, 03 43 00 46; the zero payload byte adds nothing to the
        ' sum, so the checksum is 03+43=46.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H43, 1, 1)
        FT_Write_Bytes(FT_Handle, &H0, 1, 1)
        FT_Write_Bytes(FT_Handle, &H46, 1, 1)
        ' Waits 300 ms, as read_trame_ae3151 does; the other ae functions wait 200 ms.
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_ae3151() As String
        ' Across read_trame_ae3151 to read_trame_ae3156, the second frame's payload runs 51 to 56,
        ' and each checksum is the payload plus 2, e.g. 51 gives 53.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        Thread.Sleep(300)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_ae3152() As String
        ' Second frame is 02 52 54.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H54, 1, 1)
        Thread.Sleep(200)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_ae3153() As String
        ' Second frame is 02 53 55.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        FT_Write_Bytes(FT_Handle, &H55, 1, 1)
        Thread.Sleep(200)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_ae3154() As String
        ' Second frame is 02 54 56.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H54, 1, 1)
        FT_Write_Bytes(FT_Handle, &H56, 1, 1)
        Thread.Sleep(200)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_ae3155() As String
        ' Second frame is 02 55 57.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H55, 1, 1)
        FT_Write_Bytes(FT_Handle, &H57, 1, 1)
        Thread.Sleep(200)
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function
    Public Function read_trame_ae3156() As String
        ' Second frame is 02 56 58, the last in the 51 to 56 run.
        Dim n_trame As String
        n_trame = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        Thread.Sleep(50)
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H56, 1, 1)
        FT_Write_Bytes(FT_Handle, &H58, 1, 1)
        Thread.Sleep(200)
        ' The whole reply to both frames comes from this single read after the 200 ms pause.
        n_trame = read_line_obd2("> ")
        Return n_trame
    End Function

End Module
