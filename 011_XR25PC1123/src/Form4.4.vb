' Sends fixed request frames to a device through the shared FT_Handle and returns the text that
' read_line_obd2 reads back after each one. Every function follows the same path: it writes its
' frame one byte per FT_Write_Bytes call, sleeps a fixed time, then calls read_line_obd2("> ") and
' returns that string unchanged. In every frame the last byte is the low byte of the sum of all
' the bytes before it, so changing any other byte means recomputing the last one. Every function
' writes to and then reads from the same handle, so two calls that overlap would mix their bytes
' and replies.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region " read trame "
    ''' <summary>
    ''' The longest frame here: six bytes, with the shortest wait before reading.
    ''' </summary>
    Public Function read_trame_AF() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte

        ' The checksum works modulo 256: 0x82+0x7A+0xF1+0x21+0xAF = 0x2BD, whose low byte 0xBD is
        ' written last.
        Bytes_To_Send(0) = &H82
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H7A
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &HF1
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H21
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &HAF
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &HBD
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)

        ' Thread.Sleep blocks the calling thread. If this is called from the form's UI thread, the
        ' form stops responding for the whole wait.
        System.Threading.Thread.Sleep(50)
        ' The initial " " in trame is always overwritten here, so the caller gets whatever
        ' read_line_obd2 returns.
        trame = read_line_obd2("> ")
        Return trame
    End Function

    ''' <summary>
    ''' Frame 03 31 50 84. The first byte, 3, matches the number of bytes after it, and the checksum
    ''' is 0x03+0x31+0x50 = 0x84.
    ''' </summary>
    Public Function read_trame_id_2C3150() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H50
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H84
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        ' The four-byte frames wait 100 ms, except three of them that wait 1000 ms.
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Sends the same four bytes as read_trame_id_2C3150. The part of the name before 3150 changes
    ''' nothing in the frame.
    ''' </summary>
    Public Function read_trame_id_7A3150() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H50
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H84
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function

    ''' <summary>
    ''' Differs from the 3150 frame only in the third byte, 0x51. The checksum rises by one to 0x85.
    ''' </summary>
    Public Function read_trame_7A_3151() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H51
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H85
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' The third byte is 0x52, so the checksum is 0x03+0x31+0x52 = 0x86.
    ''' </summary>
    Public Function read_trame_7A_3152() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H52
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H86
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)

        trame = read_line_obd2("> ")
        Return trame
    End Function

    ''' <summary>
    ''' Sends the same bytes, and waits the same time, as read_trame_7A_3151.
    ''' </summary>
    Public Function read_trame_2C_3151() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H51
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H85
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Sends the same bytes, and waits the same time, as read_trame_7A_3152.
    ''' </summary>
    Public Function read_trame_2C_3152() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H52
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H86
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)

        trame = read_line_obd2("> ")
        Return trame
    End Function

    ''' <summary>
    ''' Frame 03 32 51 86: the second byte is 0x32, and 0x03+0x32+0x51 = 0x86. It waits ten times
    ''' longer than the 3150-style reads.
    ''' </summary>
    Public Function read_trame_id_293251() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H32
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H51
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H86
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        ' Holds the calling thread for a full second before any reply is read.
        System.Threading.Thread.Sleep(1000)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Sends 03 31 52 86, the same bytes as read_trame_7A_3152, but waits 1000 ms instead of 100
    ''' ms.
    ''' </summary>
    Public Function read_trame_293152() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H52
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H86
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(1000)
        trame = read_line_obd2("> ")
        Return trame
    End Function

    ''' <summary>
    ''' Frame 03 32 50 85, where 0x03+0x32+0x50 = 0x85, followed by the 1000 ms wait.
    ''' </summary>
    Public Function read_trame_293250() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H32
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H50
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H85
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(1000)
        trame = read_line_obd2("> ")
        Return trame
    End Function

    ''' <summary>
    ''' Three-byte frame. The first byte, 2, matches the two bytes after it, and the checksum is
    ''' 0x02+0x51 = 0x53.
    ''' </summary>
    Public Function read_trame_id_0151() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H2
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H51
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H53
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        ' The three-byte frames wait 200 ms before reading.
        System.Threading.Thread.Sleep(200)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Frame 02 58 5A, where 0x02+0x58 = 0x5A.
    ''' </summary>
    Public Function read_trame_01_58() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H2
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H58
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H5A
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(200)
        trame = read_line_obd2("> ")

        Return trame
    End Function
    ''' <summary>
    ''' Frame 02 71 73, where 0x02+0x71 = 0x73.
    ''' </summary>
    Public Function read_trame_01_71() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H2
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H71
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H73
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(200)
        trame = read_line_obd2("> ")

        Return trame
    End Function

    ''' <summary>
    ''' Sends the same four bytes as read_trame_id_2C3150 and read_trame_id_7A3150, with the same
    ''' 100 ms wait.
    ''' </summary>
    Public Function read_trame_id_2F_3150() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H50
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H84
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Sends the same bytes as read_trame_7A_3151 and read_trame_2C_3151.
    ''' </summary>
    Public Function read_trame_2F_3151() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H51
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H85
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Sends the same bytes as read_trame_7A_3152 and read_trame_2C_3152. read_trame_293152 also
    ''' sends them, but waits longer.
    ''' </summary>
    Public Function read_trame_2F_3152() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H52
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H86
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)

        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Sends the same bytes as read_trame_id_293251 but reads after only 100 ms instead of 1000 ms.
    ''' </summary>
    Public Function read_trame_2F_3251() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H32
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H51
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H86
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Frame 03 33 53 89. The checksum is 0x03+0x33+0x53 = 0x89, the largest last byte among the
    ''' four-byte frames.
    ''' </summary>
    Public Function read_trame_2F_3353() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte

        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H33
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H53
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H89
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")

        Return trame
    End Function
    ''' <summary>
    ''' Sends the same 03 31 50 84 frame as the other 3150 reads.
    ''' </summary>
    Public Function read_trame_id_513150() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H3
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H31
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H50
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H84
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(100)
        trame = read_line_obd2("> ")
        Return trame
    End Function
    ''' <summary>
    ''' Three-byte frame 02 50 52, where 0x02+0x50 = 0x52, read after 200 ms like the other
    ''' three-byte frames.
    ''' </summary>
    Public Function read_trame_id_ae50() As String
        Dim trame As String = " "

        Dim Bytes_To_Send(0) As Byte
        Bytes_To_Send(0) = &H2
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H50
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        Bytes_To_Send(0) = &H52
        FT_Write_Bytes(FT_Handle, Bytes_To_Send(0), 1, 1)
        System.Threading.Thread.Sleep(200)
        trame = read_line_obd2("> ")
        Return trame
    End Function
#End Region

End Class
