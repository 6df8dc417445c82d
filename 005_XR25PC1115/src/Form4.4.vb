' Sends fixed byte requests to the device behind FT_Handle and returns the text read back. Each
' function writes its bytes one at a time with FT_Write_Bytes, then sleeps for a fixed time (100,
' 200 or 1000 ms), then makes a single call to read_line_obd2 with "> " and returns that string.
' The functions take no parameters, keep no state of their own, and differ only in the bytes sent
' and the length of the pause. All of them share FT_Handle, so the handle must be open before any
' call, and one request should return before another starts; otherwise the bytes and replies of
' two requests could interleave. Thread.Sleep blocks the calling thread, so a call from the form's
' UI thread freezes the window for the whole pause.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region "Fonction FT"

    Function read_trame_2C_3152() As String
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 3
        charac_lu = 1
        ' Every byte is sent in its own write with a count of 1. charac_lu is set back to 1 before
        ' each call, and every function below repeats this pattern.
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H31
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H52
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H86
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        ' The pause runs before any read starts, so the reply has this long to arrive.
        ' read_line_obd2 is only called once the pause ends.
        System.Threading.Thread.Sleep(100)

        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        ' The result is the string exactly as read_line_obd2 returns it, with no parsing here.
        read_trame_2C_3152 = chaine_lue_obd2

    End Function

    Function read_trame_id_293251() As String
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 3
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H32
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H51
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H86
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        ' This has the same structure as read_trame_2C_3152 but with a 1000 ms pause, ten times
        ' longer, so the caller is blocked for a full second.
        System.Threading.Thread.Sleep(1000)

        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        read_trame_id_293251 = chaine_lue_obd2

    End Function

    Function read_trame_293152() As String
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 3
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H31
        charac_lu = 1
        ' These bytes are the same as in read_trame_2C_3152. The two functions differ only in the
        ' pause, 1000 ms here against 100 ms there, so switching a caller between them changes the
        ' timing but not the request.
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H52
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H86
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        System.Threading.Thread.Sleep(1000)

        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        read_trame_293152 = chaine_lue_obd2

    End Function

    Function read_trame_293250() As String
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String


        chaine_lue_obd2 = " "
        charac = 3
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        ' This function starts with the same first two bytes as read_trame_id_293251 but ends with
        ' &H50, &H85 instead of &H51, &H86. That makes it a distinct four-byte request with the
        ' same 1000 ms wait.
        charac = &H32
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H50
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H85
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        System.Threading.Thread.Sleep(1000)

        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        read_trame_293250 = chaine_lue_obd2

    End Function

    Function read_trame_id_0151() As String

        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 2
        charac_lu = 1
        ' This request is three writes long, one fewer than the functions that start with 3, and
        ' the 2 is followed by exactly two more bytes.
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H51
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H53
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)


        ' Every three-write request in this region uses the same 200 ms pause, halfway between the
        ' 100 ms and 1000 ms waits of the four-write requests.
        System.Threading.Thread.Sleep(200)
        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        read_trame_id_0151 = chaine_lue_obd2

    End Function

    Function read_trame_01_58() As String

        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 2
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H58
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H5A
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)


        System.Threading.Thread.Sleep(200)
        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        read_trame_01_58 = chaine_lue_obd2

    End Function

    Function read_trame_01_71() As String

        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 2
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H71
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H73
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)


        System.Threading.Thread.Sleep(200)
        ' attente réception
        chaine_lue_obd2 = read_line_obd2("> ")
        read_trame_01_71 = chaine_lue_obd2

    End Function

    Function read_trame_id_2F_2180() As String
        ' envoi demande id ecu, code defaut
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 3
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H21
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H80
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &HA4
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        ' This 100 ms pause matches read_trame_2C_3152 and read_trame_id_513150 and is the
        ' shortest wait used in this region.
        System.Threading.Thread.Sleep(100)

        chaine_lue_obd2 = read_line_obd2("> ")

        read_trame_id_2F_2180 = chaine_lue_obd2


    End Function

    Function read_trame_id_513150() As String
        ' envoi demande id ecu, code defaut
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 3
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H31
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H50
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H84
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        System.Threading.Thread.Sleep(100)

        chaine_lue_obd2 = read_line_obd2("> ")

        read_trame_id_513150 = chaine_lue_obd2


    End Function


    Function read_trame_id_ae50() As String
        ' envoi demande id ecu, code defaut
        Dim charac_lu As Integer
        Dim charac As Byte
        Dim chaine_lue_obd2 As String

        chaine_lue_obd2 = " "
        charac = 2
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        charac = &H50
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)
        charac = &H52
        charac_lu = 1
        Call FT_Write_Bytes(FT_Handle, charac, 1, charac_lu)

        System.Threading.Thread.Sleep(200)

        chaine_lue_obd2 = read_line_obd2("> ")

        ' The string is handed back as read_line_obd2 returns it. Interpreting or checking the
        ' reply is left to the caller, as in every function here.
        read_trame_id_ae50 = chaine_lue_obd2


    End Function

#End Region

End Class
