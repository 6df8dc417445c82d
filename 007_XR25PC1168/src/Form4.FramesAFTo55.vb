' Sends fixed byte frames out through FT_Handle and returns the reply line for each one. Every
' function follows the same steps. It makes one FT_Write_Bytes call per byte of its frame, pauses
' the calling thread for a fixed time, then returns whatever read_line_obd2 gives for the "> "
' argument, unchanged. FT_Handle is the only state the functions share, and each one writes its
' full frame before it reads. In every frame here, the last byte equals the low byte of the sum of
' the bytes before it.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'READ TRAME AF
    Function read_trame_AF() As String
        Dim i As String = " "
        ' The five bytes before the last sum to 0x82+0x7A+0xF1+0x21+0xAF = 701 = 0x2BD, and the
        ' final 0xBD is that total's low byte. Changing any earlier byte without recomputing the
        ' last one breaks the relation that every frame in this class keeps.
        FT_Write_Bytes(FT_Handle, &H82, 1, 1)
        FT_Write_Bytes(FT_Handle, &H7A, 1, 1)
        FT_Write_Bytes(FT_Handle, &HF1, 1, 1)
        FT_Write_Bytes(FT_Handle, &H21, 1, 1)
        FT_Write_Bytes(FT_Handle, &HAF, 1, 1)
        FT_Write_Bytes(FT_Handle, &HBD, 1, 1)
        ' At 50 ms this is the shortest pause here; the other functions wait 100, 200, 500 or 800
        ' ms. The read only starts once the pause is over.
        Threading.Thread.Sleep(50)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_AF = i
    End Function

    ''' <summary>
    ''' Sends 03 31 50 84, where 3+0x31+0x50 = 132 = 0x84, then waits 100 ms. read_trame_id_7A3150,
    ''' read_trame_id_043150 and read_trame_id_2F_3150 send the same four bytes with the same wait,
    ''' so the different names do not change the request.
    ''' </summary>
    Function read_trame_id_2C3150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_2C3150 = i
    End Function

    Function read_trame_id_7A3150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_7A3150 = i
    End Function

    ''' <summary>
    ''' Differs from the 3150 frame only in its third byte, 0x51, which raises the final byte by one
    ''' to 0x85. read_trame_2C_3151 and read_trame_2F_3151 send exactly these bytes with the same
    ''' 100 ms wait.
    ''' </summary>
    Function read_trame_7A_3151() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_7A_3151 = i
    End Function

    ''' <summary>
    ''' With a third byte of 0x52, the final byte is 3+0x31+0x52 = 134 = 0x86. read_trame_2C_3152
    ''' and read_trame_2F_3152 are identical to this function.
    ''' </summary>
    Function read_trame_7A_3152() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_7A_3152 = i
    End Function

    Function read_trame_2C_3151() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_2C_3151 = i
    End Function

    Function read_trame_2C_3152() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_2C_3152 = i
    End Function

    ''' <summary>
    ''' Sends the same 03 31 50 84 frame as read_trame_id_2C3150 but waits 800 ms. It returns the
    ''' read_line_obd2 result directly instead of going through the local i.
    ''' </summary>
    Function read_trame_id_293150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(800)
        'lecture ligne 1
        read_trame_id_293150 = read_line_obd2("> ")
    End Function

    ''' <summary>
    ''' The second byte is 0x32 rather than 0x31, so the final byte is 3+0x32+0x51 = 134 = 0x86.
    ''' That matches the final byte of the 03 31 52 frame even though the middle bytes differ.
    ''' </summary>
    Function read_trame_id_293251() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H32, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(800)
        'lecture ligne 1
        read_trame_id_293251 = read_line_obd2("> ")
    End Function

    ''' <summary>
    ''' Sends the same bytes as read_trame_7A_3152 (03 31 52 86), but with an 800 ms pause instead
    ''' of 100 ms.
    ''' </summary>
    Function read_trame_293152() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(800)
        'lecture ligne 1
        read_trame_293152 = read_line_obd2("> ")
    End Function

    ''' <summary>
    ''' 3+0x32+0x50 = 133 = 0x85, one below the 03 32 51 frame, because only the third byte changes.
    ''' </summary>
    Function read_trame_293250() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H32, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Threading.Thread.Sleep(800)
        'lecture ligne 1
        read_trame_293250 = read_line_obd2("> ")
    End Function
    ''' <summary>
    ''' Sends a three-byte frame, 02 50 52, where 2+0x50 = 0x52, then waits 200 ms. All three-byte
    ''' frames here start with 0x02.
    ''' </summary>
    Function read_trame_id_2A50() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_2A50 = i
    End Function

    ''' <summary>
    ''' Sends 02 51 53 with a 200 ms wait, the same bytes and timing as read_trame_51.
    ''' </summary>
    Function read_trame_id_0151() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_0151 = i
    End Function

    ''' <summary>
    ''' 2+0x58 = 0x5A, so the last byte stays the second byte plus 2, as in every three-byte frame
    ''' here.
    ''' </summary>
    Function read_trame_01_58() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H58, 1, 1)
        FT_Write_Bytes(FT_Handle, &H5A, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_01_58 = i
    End Function

    ''' <summary>
    ''' 2+0x71 = 0x73. Beyond 0xFD, the second byte plus 2 would wrap around, and only the low byte
    ''' would be sent.
    ''' </summary>
    Function read_trame_01_71() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H71, 1, 1)
        FT_Write_Bytes(FT_Handle, &H73, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_01_71 = i
    End Function

    ''' <summary>
    ''' Identical bytes and 100 ms wait to read_trame_id_2C3150.
    ''' </summary>
    Function read_trame_id_043150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_043150 = i
    End Function

    Function read_trame_id_2F_3150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_2F_3150 = i
    End Function

    Function read_trame_2F_3151() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_2F_3151 = i
    End Function

    Function read_trame_2F_3152() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_2F_3152 = i
    End Function

    ''' <summary>
    ''' Sends 03 32 51 86, the same frame as read_trame_id_293251, but waits 100 ms instead of 800.
    ''' </summary>
    Function read_trame_2F_3251() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H32, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_2F_3251 = i
    End Function

    ''' <summary>
    ''' 3+0x33+0x53 = 137 = 0x89, the largest final byte among the 0x03 frames.
    ''' </summary>
    Function read_trame_2F_3353() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        FT_Write_Bytes(FT_Handle, &H89, 1, 1)
        Threading.Thread.Sleep(100)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_2F_3353 = i
    End Function

    ''' <summary>
    ''' Sends the 03 31 50 84 frame with a 500 ms wait. read_trame_id_2A3150 and
    ''' read_trame_id_523150 are identical to this function.
    ''' </summary>
    Function read_trame_id_513150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_513150 = i
    End Function

    Function read_trame_id_2A3150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_2A3150 = i
    End Function

    Function read_trame_id_523150() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_523150 = i
    End Function

    ''' <summary>
    ''' Sends 03 33 50 86, where 3+0x33+0x50 = 134 = 0x86, then waits 500 ms.
    ''' </summary>
    Function read_trame_id_ae50() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H3, 1, 1)
        FT_Write_Bytes(FT_Handle, &H33, 1, 1)
        FT_Write_Bytes(FT_Handle, &H50, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_id_ae50 = i
    End Function

    ''' <summary>
    ''' Starts with 0x02 but sends four bytes. The final byte is 2+0x31+0x51 = 132 = 0x84, one less
    ''' than the 0x85 that ends the 03 31 51 frame, because only the first byte differs.
    ''' </summary>
    Function read_trame_3151() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H84, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_3151 = i
    End Function

    ''' <summary>
    ''' 2+0x31+0x52 = 133 = 0x85. This shares its final byte with the 03 31 51 frames, so the
    ''' leading byte alone tells the two apart.
    ''' </summary>
    Function read_trame_3152() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H85, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_3152 = i
    End Function

    ''' <summary>
    ''' 2+0x31+0x53 = 134 = 0x86, again with a 500 ms pause.
    ''' </summary>
    Function read_trame_3153() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H31, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        FT_Write_Bytes(FT_Handle, &H86, 1, 1)
        Threading.Thread.Sleep(500)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_3153 = i
    End Function

    ''' <summary>
    ''' read_trame_51 through read_trame_55 step the second byte from 0x51 to 0x55. Their last byte
    ''' follows from 0x53 to 0x57, since it is the second byte plus 2.
    ''' </summary>
    Function read_trame_51() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H51, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_51 = i
    End Function

    ''' <summary>
    ''' 2+0x52 = 0x54, and this function uses the same 200 ms wait as the rest of the series.
    ''' </summary>
    Function read_trame_52() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H52, 1, 1)
        FT_Write_Bytes(FT_Handle, &H54, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_52 = i
    End Function

    ''' <summary>
    ''' 2+0x53 = 0x55.
    ''' </summary>
    Function read_trame_53() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H53, 1, 1)
        FT_Write_Bytes(FT_Handle, &H55, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_53 = i
    End Function

    ''' <summary>
    ''' 2+0x54 = 0x56.
    ''' </summary>
    Function read_trame_54() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H54, 1, 1)
        FT_Write_Bytes(FT_Handle, &H56, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_54 = i
    End Function

    ''' <summary>
    ''' The last of the series: 0x55+2 = 0x57. A frame with 0x56 as its second byte would end in
    ''' 0x58.
    ''' </summary>
    Function read_trame_55() As String
        Dim i As String = " "
        FT_Write_Bytes(FT_Handle, &H2, 1, 1)
        FT_Write_Bytes(FT_Handle, &H55, 1, 1)
        FT_Write_Bytes(FT_Handle, &H57, 1, 1)
        Threading.Thread.Sleep(200)
        'lecture ligne 1
        i = read_line_obd2("> ")
        read_trame_55 = i
    End Function

End Class
