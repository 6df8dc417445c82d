' Queries a device over an FTDI D2XX link by writing fixed request frames one byte at a time,
' waiting a fixed delay, then returning whatever read_line_obd2 collects with the "> " marker.
' There are two frame shapes. Short frames are three bytes starting with 2. Long frames are six
' bytes built as 130, x, 241, 33, y, followed by a final byte. In every frame the last byte is the
' sum of the earlier bytes modulo 256. All methods write to the shared D2XX_Unit_NET.FT_Handle, so
' the handle must be open first, and overlapping calls would interleave their bytes.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends 2, 86, 88. The middle byte 86 is 0x56 from the method name, and 88 = 2 + 86 is the
    ''' trailing sum byte.
    ''' </summary>
    Public Function read_trame_56() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 2, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 86, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 88, 1, 1)
        ' Reading starts only after this fixed 200 ms wait, so each call blocks the calling thread
        ' for at least that long.
        System.Threading.Thread.Sleep(200)
        ' The result is whatever read_line_obd2 returns for the "> " marker, and its content is
        ' not checked here.
        reponse = read_line_obd2("> ")
        read_trame_56 = reponse
    End Function

    ''' <summary>
    ''' Same pattern as read_trame_56 with 87 (0x57), so the sum byte is 2 + 87 = 89. Changing the
    ''' middle byte means changing the last one too.
    ''' </summary>
    Public Function read_trame_57() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 2, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 87, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 89, 1, 1)
        System.Threading.Thread.Sleep(200)
        reponse = read_line_obd2("> ")
        read_trame_57 = reponse
    End Function

    ''' <summary>
    ''' Middle byte 89 (0x59), so the sum byte is 2 + 89 = 91.
    ''' </summary>
    Public Function read_trame_59() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 2, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 89, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 91, 1, 1)
        System.Threading.Thread.Sleep(200)
        reponse = read_line_obd2("> ")
        read_trame_59 = reponse
    End Function

    ''' <summary>
    ''' Middle byte 90 (0x5A), so the sum byte is 2 + 90 = 92.
    ''' </summary>
    Public Function read_trame_5A() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 2, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 90, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 92, 1, 1)
        System.Threading.Thread.Sleep(200)
        reponse = read_line_obd2("> ")
        read_trame_5A = reponse
    End Function
    ''' <summary>
    ''' Long frame: the bytes 0x26 (38), 0x21 (33) and 0x80 (128) match the name's digits, placed
    ''' around the fixed 130 and 241.
    ''' </summary>
    Public Function read_trame_id_262180() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 130, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 38, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 241, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 33, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 128, 1, 1)
        ' Worked sum: 130 + 38 + 241 + 33 + 128 = 570, and 570 − 512 = 58. Editing any earlier
        ' byte requires recomputing this one.
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 58, 1, 1)
        ' This long frame waits only 50 ms before reading, while read_trame_id_072180 and
        ' read_trame_0721C0 wait 200 ms.
        System.Threading.Thread.Sleep(50)
        reponse = read_line_obd2("> ")
        read_trame_id_262180 = reponse
    End Function

    Public Function read_trame_id_292180() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 130, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 41, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 241, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 33, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 128, 1, 1)
        ' 130 + 41 + 241 + 33 + 128 = 573, and 573 − 512 = 61.
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 61, 1, 1)
        System.Threading.Thread.Sleep(50)
        reponse = read_line_obd2("> ")
        read_trame_id_292180 = reponse
    End Function


    Public Function read_trame_id_072180() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 130, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 7, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 241, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 33, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 128, 1, 1)
        ' 130 + 7 + 241 + 33 + 128 = 539, and 539 − 512 = 27.
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 27, 1, 1)
        System.Threading.Thread.Sleep(200)
        reponse = read_line_obd2("> ")
        read_trame_id_072180 = reponse
    End Function

    Public Function read_trame_0721C0() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 130, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 7, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 241, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 33, 1, 1)
        ' This frame differs from read_trame_id_072180 only here, using 192 (0xC0) instead of 128.
        ' That moves the sum byte from 27 to 603 − 512 = 91.
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 192, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 91, 1, 1)
        System.Threading.Thread.Sleep(200)
        reponse = read_line_obd2("> ")
        read_trame_0721C0 = reponse
    End Function

    Public Function read_trame_id_6E2180() As String
        Dim reponse As String = " "
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 130, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 110, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 241, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 33, 1, 1)
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 128, 1, 1)
        ' 130 + 110 + 241 + 33 + 128 = 642, and 642 − 512 = 130, so the sum byte equals the first
        ' byte.
        D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, 130, 1, 1)
        System.Threading.Thread.Sleep(50)
        reponse = read_line_obd2("> ")
        read_trame_id_6E2180 = reponse
    End Function


End Class
