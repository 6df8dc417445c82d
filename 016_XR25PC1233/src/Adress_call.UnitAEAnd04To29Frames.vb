' Sends fixed byte frames to the device behind the shared module-level FT_Handle, waits a fixed
' delay, and returns whatever read_line_obd2 yields when given "> ". Each frame goes out one byte
' per FT_Write_Bytes call, reusing a one-element buffer. In every frame the last byte is the low
' eight bits of the sum of the bytes before it. The frames come in three shapes: three bytes
' starting with 2, four bytes starting with 3, and six bytes starting with 130, then 4, 38 or 41,
' then 241 and 33. The AE functions send two three-byte frames with a 50 ms pause between them.
' None of the functions keeps state of its own, but they all write to the same handle, so calls
' must not overlap or their bytes would interleave on the line.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Module Adress_call

#Region " READ TRAME AE3157 "
    ''' <summary>
    ''' Sends two three-byte frames, 2-49-51 and then 2-87-89, and returns the text read afterwards.
    ''' The second frame is byte for byte the frame read_trame_57 sends, so the only difference
    ''' between the two functions is the leading 2-49-51 frame and its 50 ms gap.
    ''' </summary>
    Public Function read_trame_ae3157() As String
        Dim line As String
        ' A single-slot buffer; only index 0 is ever written and passed to FT_Write_Bytes, so each
        ' call puts exactly one byte on the line.
        Dim Data2(0) As Byte
        line = " "

        ' The leading 2 of a three-byte frame equals the number of bytes that follow it: 49 and
        ' the check byte.
        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 49
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' The check byte is the sum of the earlier bytes, 2 + 49 = 51. Editing 49 means
        ' recomputing this byte as well.
        Data2(0) = 51
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)
        ' This 50 ms pause separates the first frame from the second. All four AE functions use
        ' the same gap.
        System.Threading.Thread.Sleep(50)

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 87
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' Check byte of the second frame: 2 + 87 = 89.
        Data2(0) = 89
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' The read only starts after this fixed 200 ms wait. The result is whatever read_line_obd2
        ' returns for "> ", passed back unchanged without any check.
        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME AE3159 "
    ''' <summary>
    ''' Same as read_trame_ae3157 except for the second frame, 2-89-91, which matches the frame
    ''' read_trame_59 sends.
    ''' </summary>
    Public Function read_trame_ae3159() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 49
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 51
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)
        System.Threading.Thread.Sleep(50)

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 89
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' Check byte: 2 + 89 = 91.
        Data2(0) = 91
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME AE315A "
    ''' <summary>
    ''' Both frames differ from the other AE functions. The first is 2-52-54 instead of 2-49-51, the
    ''' second is 2-90-92 (the read_trame_5A frame), and the final wait is longer.
    ''' </summary>
    Public Function read_trame_ae315A() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 52
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' Check byte of the first frame: 2 + 52 = 54.
        Data2(0) = 54
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)
        System.Threading.Thread.Sleep(50)

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 90
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 92
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' At 250 ms, this is the only final wait of that length in the module. The other AE
        ' functions wait 200 ms before reading.
        System.Threading.Thread.Sleep(250)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME AE3172 "
    ''' <summary>
    ''' Its first frame is 2-50-52 and its second is 2-114-116. No single-frame function in this
    ''' module sends either of these frames.
    ''' </summary>
    Public Function read_trame_ae3172() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 50
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 52
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)
        System.Threading.Thread.Sleep(50)

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 114
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 116
        ' Check byte: 2 + 114 = 116.
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 3151 "
    ''' <summary>
    ''' Sends one four-byte frame. The leading 3 equals the number of bytes after it, and the check
    ''' byte is 3 + 49 + 81 = 133, which still fits in one byte without wrapping.
    ''' </summary>
    Public Function read_trame_3151() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 3
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 49
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 81
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 133
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' The three four-byte functions all wait 500 ms before reading, longer than the three-byte
        ' ones.
        System.Threading.Thread.Sleep(500)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 3152 "
    ''' <summary>
    ''' Differs from read_trame_3151 only in the third byte, 82, and its check byte 3 + 49 + 82 =
    ''' 134.
    ''' </summary>
    Public Function read_trame_3152() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 3
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 49
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 82
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 134
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(500)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 3153 "
    ''' <summary>
    ''' Third byte 83 gives check byte 3 + 49 + 83 = 135.
    ''' </summary>
    Public Function read_trame_3153() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 3
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 49
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 83
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 135
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(500)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 51 "
    ''' <summary>
    ''' Sends one three-byte frame, 2-81-83, with 83 = 2 + 81, then waits 200 ms and reads.
    ''' </summary>
    Public Function read_trame_51() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 81
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 83
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 52 "
    ''' <summary>
    ''' The functions from here down to read_trame_5A differ only in the middle byte. Their check
    ''' byte is always that byte plus 2; here 82 gives 84.
    ''' </summary>
    Public Function read_trame_52() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 82
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 84
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 53 "
    ''' <summary>
    ''' Middle byte 83, check byte 85.
    ''' </summary>
    Public Function read_trame_53() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 83
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 85
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 54 "
    ''' <summary>
    ''' Middle byte 84, check byte 86.
    ''' </summary>
    Public Function read_trame_54() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 84
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 86
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 55 "
    ''' <summary>
    ''' Middle byte 85, check byte 87.
    ''' </summary>
    Public Function read_trame_55() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 85
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 87
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 56 "
    ''' <summary>
    ''' Middle byte 86, check byte 88.
    ''' </summary>
    Public Function read_trame_56() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 86
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 88
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 57 "
    ''' <summary>
    ''' This same frame is the second half of read_trame_ae3157. Middle byte 87, check byte 89.
    ''' </summary>
    Public Function read_trame_57() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 87
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 89
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 59 "
    ''' <summary>
    ''' This same frame is the second half of read_trame_ae3159. Middle byte 89, check byte 91.
    ''' </summary>
    Public Function read_trame_59() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 89
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 91
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 5A "
    ''' <summary>
    ''' This same frame is the second half of read_trame_ae315A. Middle byte 90, check byte 92.
    ''' </summary>
    Public Function read_trame_5A() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 2
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 90
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 92
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(200)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME ID 042180 "
    ''' <summary>
    ''' Sends one six-byte frame, 130-4-241-33-128-24. Here the running sum exceeds a byte: 130 + 4
    ''' + 241 + 33 + 128 = 536, and 536 − 512 = 24 is what is sent. Any edit to the first five bytes
    ''' needs the same modulo-256 recomputation.
    ''' </summary>
    Public Function read_trame_id_042180() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        ' The 130-?-241-33 header is shared by every six-byte frame. Only the second byte changes
        ' between groups: 4 here and in the two 0421 functions, 38 in the 26 group, and 41 in the
        ' 29 group.
        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 4
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 128
        Data2(0) = 128
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 24
        Data2(0) = 24
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' This function waits 550 ms before reading, the same as the 38-group functions. The other
        ' two 4-group functions wait only 50 ms.
        System.Threading.Thread.Sleep(550)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 4 21 C2 "
    ''' <summary>
    ''' Same header as read_trame_id_042180, with fifth byte 194. The check byte is 130 + 4 + 241 +
    ''' 33 + 194 = 602, and 602 − 512 = 90.
    ''' </summary>
    Public Function read_trame_0421C2() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 4
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 194
        Data2(0) = 194
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 90
        Data2(0) = 90
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' Only 50 ms passes between the last byte written and the read, so the read begins much
        ' sooner than for the 550 ms functions.
        System.Threading.Thread.Sleep(50)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 4 21 C5 "
    ''' <summary>
    ''' Fifth byte 197 gives a sum of 605, so the check byte is 605 − 512 = 93. The wait is again 50
    ''' ms.
    ''' </summary>
    Public Function read_trame_0421C5() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 4
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 197
        Data2(0) = 197
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 93
        Data2(0) = 93
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(50)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME ID 262180 "
    ''' <summary>
    ''' Second byte 38 instead of 4, fifth byte 128. The check byte is 130 + 38 + 241 + 33 + 128 =
    ''' 570, and 570 − 512 = 58.
    ''' </summary>
    Public Function read_trame_id_262180() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 38
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 128
        Data2(0) = 128
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 58
        Data2(0) = 58
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' All four functions with second byte 38 wait 550 ms before reading.
        System.Threading.Thread.Sleep(550)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 26 21 C0 "
    ''' <summary>
    ''' Fifth byte 192 gives a sum of 634, so the check byte is 634 − 512 = 122.
    ''' </summary>
    Public Function read_trame_2621C0() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 38
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 192
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 122
        Data2(0) = 122
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(550)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 26 21 C1 "
    ''' <summary>
    ''' Fifth byte 193 gives a sum of 635, so the check byte is 123. Each step of the fifth byte
    ''' within a group moves the check byte by one.
    ''' </summary>
    Public Function read_trame_2621C1() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 38
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 193
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 123
        Data2(0) = 123
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(550)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 26 21 C2 "
    ''' <summary>
    ''' Fifth byte 194 gives a sum of 636, so the check byte is 124.
    ''' </summary>
    Public Function read_trame_2621C2() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 38
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 194
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 124
        Data2(0) = 124
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(550)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME ID 292180 "
    ''' <summary>
    ''' Second byte 41, fifth byte 128. The check byte is 130 + 41 + 241 + 33 + 128 = 573, and 573 −
    ''' 512 = 61.
    ''' </summary>
    Public Function read_trame_id_292180() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 41
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 128
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 61
        Data2(0) = 61
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        ' All four functions with second byte 41 wait only 50 ms before reading, unlike the 550 ms
        ' used by the 38 group.
        System.Threading.Thread.Sleep(50)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 29 21 A0 "
    ''' <summary>
    ''' Fifth byte 160 gives a sum of 605, so the check byte is 93. The same check byte appears in
    ''' read_trame_0421C5 because both sums come to 605.
    ''' </summary>
    Public Function read_trame_2921A0() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 41
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 160
        Data2(0) = 160
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 93
        Data2(0) = 93
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(50)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 29 21 A1 "
    ''' <summary>
    ''' Fifth byte 161 gives a sum of 606, so the check byte is 94.
    ''' </summary>
    Public Function read_trame_2921A1() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 41
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 161
        Data2(0) = 161
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 94
        Data2(0) = 94
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(50)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

#Region " READ TRAME 29 21 A2 "
    ''' <summary>
    ''' Fifth byte 162 gives a sum of 607, so the check byte is 95. The sequence otherwise matches
    ''' the two functions above.
    ''' </summary>
    Public Function read_trame_2921A2() As String
        Dim line As String
        Dim Data2(0) As Byte
        line = " "

        Data2(0) = 130
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 41
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        Data2(0) = 241
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 33
        Data2(0) = 33
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 162
        Data2(0) = 162
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        'ENVOI LA TRAME = 95
        Data2(0) = 95
        D2XX_Unit_NET.FT_Write_Bytes(FT_Handle, Data2(0), 1, 1)

        System.Threading.Thread.Sleep(50)
        line = read_line_obd2("> ")
        Return line

    End Function
#End Region

End Module
