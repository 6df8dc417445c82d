' Sends fixed byte requests to a device through the D2XX handle and returns the text read back.
' Each public function writes its bytes one at a time with D2XX_Unit_NET.FT_Write_Bytes on the
' shared D2XX_Unit_NET.FT_Handle, waits with Thread.Sleep, then calls read_line_obd2 with "> " and
' returns what that gives. That handle is the only state the functions share, and nothing here
' stops two callers from overlapping, so one request's write, wait and read must finish before
' another starts. Every sequence ends with the low byte of the sum of the bytes before it, and
' waits range from 50 to 800 milliseconds.
Imports System.Threading
Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sends the six bytes 82 7A F1 21 AF BD and waits only 50 ms, the shortest wait in the file.
    ''' The last byte follows the sum rule: 82+7A+F1+21+AF = 1BD hex, whose low byte BD is sent
    ''' last, so changing any earlier byte means recomputing BD.
    ''' </summary>
    Public Function read_trame_AF() As String
        ' Placeholder that the read below overwrites. The space is never what the function
        ' returns.
        Dim str_lect As String = " "

        ' Each call writes a single byte, and the order of these calls is the order on the wire,
        ' so they must not be reordered.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H82, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H7A, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &HF1, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H21, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &HAF, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &HBD, 1, 1)

        ' Blocks the calling thread for 50 ms so the reply has time to arrive before the read. If
        ' this runs on the form's UI thread, the window does not respond during the wait.
        Thread.Sleep(50)

        ' The text from read_line_obd2 is returned unchanged. Nothing here parses or checks it, so
        ' callers must handle an empty or partial reply.
        str_lect = read_line_obd2("> ")

        Return str_lect
    End Function


    ''TRAME DE RECONVERSION 294FC01BE1">7969AABCC0130F210FF0130F2F0060000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000"""

    Public Function read_trame_id_2C3150() As String

        Dim str_lect As String = " "


        ' Sends 03 31 50 84, where 03+31+50 = 84 hex. read_trame_id_7A3150, read_trame_id_293150,
        ' read_trame_id_043150, read_trame_id_2F_3150, read_trame_id_513150, read_trame_id_523150
        ' and read_trame_id_2A3150 send these same four bytes and differ only in their wait. The
        ' hex in each name is not part of what is sent.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)
        ' A 100 ms wait, as in most of the four-byte 03 requests. Shortening it risks reading
        ' before the reply is complete.
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function


    '''''TRAME DE RECONVERSION  (TEMPERATURE EXTERIEURE)#; EN DUREE SUR 2 BYTE , ON RECUPERE 2 VALEURE DECIMALES SUR 1 BYTE.

    Public Function read_trame_id_7A3150() As String

        Dim str_lect As String = " "

        ' Identical to read_trame_id_2C3150 on the wire and in timing: same four bytes and the
        ' same 100 ms wait.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function


    ''''TRAME DE RECONVERSION 0631947A3150 562B """ TEMPERATURE EXTERIEURE : CAPTEUR 1 7A3150
    '''''' TEMPERATURE EXTERIEURE : CAPTEUR 2 7A3151
    ''''''''CODE D3E=Variable,7A3150,9,*A, ,"°C"
    ''''''''A3150 CAPTEUR TEMPERATURE EXTERIEURE ETAT DU DOSSIER OU TEMPERATURE EXTERIEURE()

    Public Function read_trame_7A_3151() As String

        Dim str_lect As String = " "

        ' Sends 03 31 51 85. The third byte goes from 50 to 51, so the last byte rises by one to
        ' keep the sum: 03+31+51 = 85 hex.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H85, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function


    ''''TRAME DE RECONVERSION 0631947A3151 562B
    '''''''' TEMPERATURE EXTERIEURE :CAPTEUR 2 7A3151 ETAT AMALGAME OU TEMPERATURE EXTERIEURE.
    '''''''' CODE Variable,7A3151,9
    '''''''' TEMPERATURE EXTERIEURE : CAPTEUR 3 7A3152

    Public Function read_trame_7A_3152() As String

        Dim str_lect As String = " "
        ' Sends 03 31 52 86, where 03+31+52 = 86 hex. read_trame_2C_3152 and read_trame_2F_3152
        ' match this exactly, while read_trame_293152 sends the same bytes but waits 800 ms.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function


    ''' <summary>
    ''' Writes 03 31 51 85 with a 100 ms wait, exactly as read_trame_7A_3151 and read_trame_2F_3151
    ''' do, so all three return replies to the same request.
    ''' </summary>
    Public Function read_trame_2C_3151() As String

        Dim str_lect As String = " "

        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H85, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function


    '''TRAME LUS POUR LA TEMPERATURE EXTERIEURE
    '''Variable d3f = Temperature exterieur,2c3152,9,*a, ,"°C"

    Public Function read_trame_2C_3152() As String

        Dim str_lect As String = " "


        ' Same four bytes and 100 ms wait as read_trame_7A_3152.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    ''''''''' DEMANDE TRAME PARAMETRES PWM DE VITESSE DU VENTILATEUR DE REFROIDISSEMENT
    ''''''''' """TRAME DE RECONVERSION ""   >2E31508484840055077100AA00000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000 """"""

    '''''''''CODE D4D=Variable, 293150, 7, *A*100, ,"%"

    Public Function read_trame_id_293150() As String


        Dim str_lect As String = " "
        ' Same four bytes as read_trame_id_2C3150.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)

        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)

        ' Waits 800 ms, eight times as long as read_trame_id_2C3150 for the same bytes, giving a
        ' slow reply more time to arrive. This is one of four requests here that wait 800 ms, with
        ' read_trame_id_293251, read_trame_293152 and read_trame_293250.
        Thread.Sleep(800)

        Return read_line_obd2("> ")
    End Function

    ''TRAME DE RECONVERSION """292551>841v8400550871 04D30D8333840000C84347 00001A25EE0000000000000000000000"""

    'CODE PARAM Sortie VD1 52
    'CODE PARAM Sortie VD2 53
    'CODE PARAM SOrtie VD3 54

    Public Function read_trame_id_293251() As String
        Dim str_lect As String = " "
        ' Sends 03 32 51 86. The second byte is 32, not 31, and 03+32+51 = 86 hex, so this ends
        ' with the same byte as the 03 31 52 86 requests even though the bytes differ. The last
        ' byte alone therefore does not identify a request.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H32, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)
        Thread.Sleep(800)
        Return read_line_obd2("> ")
    End Function

    ''''TRAME DE RECONVERSION """FAFFF0051843131389"""""

    Public Function read_trame_293152() As String
        Dim str_lect As String = " "
        ' Sends 03 31 52 86, the same as read_trame_7A_3152, but waits 800 ms instead of 100 ms.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)
        Thread.Sleep(800)
        Return read_line_obd2("> ")
    End Function


    Public Function read_trame_293250() As String
        Dim str_lect As String = " "

        ' Sends 03 32 50 85, where 03+32+50 = 85 hex. No other function here sends this sequence.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H32, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H85, 1, 1)

        Thread.Sleep(800)

        Return read_line_obd2("> ")
    End Function
    ''TRAME DE RECONVERSION """>290450 080000FE7A6AAC0099CDA0000000F803 D000000"""""""VITESSE DU VEHICULE.

    Public Function read_trame_id_2A50() As String
        Dim str_lect As String = " "
        ' A three-byte request, 02 50 52. With one middle byte, the sum rule gives 02+50 = 52 hex.
        ' Every three-byte request in the file waits 200 ms.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)

        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")

        Return str_lect
    End Function

    ''TRAME DE RECONVERSION """>8513F11010001C0010000010015A024E03590001506007104218468C74E1C600000000"""""



    Public Function read_trame_id_0151() As String
        Dim str_lect As String = " "
        ' Sends 02 51 53, where 02+51 = 53 hex. read_trame_51 writes these same three bytes with
        ' the same 200 ms wait.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H53, 1, 1)

        Thread.Sleep(200)

        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function

    ''90 Kw/h sortie injecteur 1 VD1
    'Entrée variable 89 VD1

    Public Function read_trame_01_58() As String

        Dim str_lect As String = " "
        ' Sends 02 58 5A, where 02+58 = 5A hex.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H58, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H5A, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    ''' <summary>
    ''' Sends 02 71 73, where 02+71 = 73 hex, followed by the usual 200 ms wait for a three-byte
    ''' request.
    ''' </summary>
    Public Function read_trame_01_71() As String
        Dim str_lect As String = " "
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H71, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H73, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    'NOTA Le VD 1 est un framer dans un B0 sur 3 octets : 058:4A89

    ''158 Hex sortie injecteur 2 VD2

    ''''TRAME DE RECONVERSION '213150 32469AAC5F307F497F3D35988700408E44094BFE643FE9253C3DFE9F0000000000000"""

    Public Function read_trame_id_043150() As String
        Dim str_lect As String = " "
        ' Same bytes and 100 ms wait as read_trame_id_2C3150.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)

        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function


    ''TRAME DE RECONVERSION  """>213150 32469AAC5F307F497F3D35988700408E44094BFE643FE9253C3DFE9F0000000000000"""
    'Code pour le PWM %
    'C Code EGR temperature Sortie VD2
    ''C'est pour le NTC de régulation, mais analysé sur la trame eeprom en 38 ie 149 VDY$2F apparaitrait à 2f31 51 83 85

    Public Function read_trame_id_2F_3150() As String

        Dim str_lect As String = " "

        ' Again 03 31 50 84 with 100 ms, matching read_trame_id_2C3150 and read_trame_id_043150.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function
    'Code EGR TEMP
    Public Function read_trame_2F_3151() As String

        Dim str_lect As String = " "

        ' Same as read_trame_7A_3151: 03 31 51 85 with a 100 ms wait.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H85, 1, 1)

        Thread.Sleep(100)

        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function
    'CODE EGR PWM "%"
    Public Function read_trame_2F_3152() As String

        Dim str_lect As String = " "

        ' Same as read_trame_7A_3152: 03 31 52 86 with a 100 ms wait.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)

        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function

    'CODE EGR VD1
    Public Function read_trame_2F_3251() As String

        Dim str_lect As String = " "

        ' Same four bytes as read_trame_id_293251 (03 32 51 86), but waits 100 ms instead of 800
        ' ms.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H32, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)

        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function
    'CODE EGR VD2
    Public Function read_trame_2F_3353() As String

        Dim str_lect As String = " "

        ' Sends 03 33 53 89, where 03+33+53 = 89 hex. It is the only request here with 33 as its
        ' second byte.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H33, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H53, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H89, 1, 1)

        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function
    ''TRAME DE RECONVERSION DE LA TENSION SUR EGR PWM

    Public Function read_trame_id_513150() As String
        Dim str_lect As String = " "
        ' Another 03 31 50 84 request with a 100 ms wait.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)
        Thread.Sleep(100)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function
    ''''TRAME DE RECONVERSION """123150 32469AACFE9E51002CCBE1DC852C3CA4623C05630C000000000000000000000"""

    Public Function read_trame_id_523150() As String

        Dim str_lect As String = " "
        ' Same bytes as read_trame_id_2C3150.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)
        ' Waits 500 ms, between the 100 ms and 800 ms variants of the same request.
        ' read_trame_id_2A3150 matches this function in both bytes and wait.
        Thread.Sleep(500)
        str_lect = read_line_obd2("> ")

        Return str_lect

    End Function
    '         """ON DESSINE STARTER INJECT """>21AE31508C13CAE2EE0B12320BD401AB01C00041995E00923AE2824B0002FF0188000000000000000000000"""

    Public Function read_trame_id_2A3150() As String
        Dim str_lect As String = " "
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H3, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)

        Thread.Sleep(500)

        str_lect = read_line_obd2("> ")

        Return str_lect
    End Function

    '''''TRAME DE RECONVERSION"""">297e31 82 0503 00 00 4F 40 02 08 06 05 02 00 00 00 08 06 00 00 00 FF 15 20 <Ui 01 20 0F A0 CB 20 00 37 20 00 0B 20 00 0C 0C 08 02 28 FF 2C 2C 54 FF FF 64 FF FF FF FF FF FF FF FF FF E4"""

    Public Function read_trame_id_ae3150() As String

        Dim str_lect As String = " "
        ' Starts with 02 rather than 03 even though four bytes are sent: 02 31 50 83. The sum rule
        ' still holds, since 02+31+50 = 83 hex, one lower than the last byte of the 03 31 50 84
        ' requests.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H50, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H83, 1, 1)

        ' All four-byte requests that begin with 02 wait 500 ms.
        Thread.Sleep(500)

        str_lect = read_line_obd2("> ")

        Return str_lect
    End Function
    '''''''TRAME DE RECONVERSION RO>29 3150 80210FBBFF141E08361412132C1C00000000000000000000000000000000000000000"""


    Public Function read_trame_3151() As String
        Dim str_lect As String = " "
        ' Sends 02 31 51 84, where 02+31+51 = 84 hex. This final 84 is also the last byte of the
        ' 03 31 50 84 requests.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H84, 1, 1)

        Thread.Sleep(500)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    ''"""TRAME DE RECONVERSION
    ''ACE1375B3635D414032643FF32DA0E063F09E333101438E8D0CC0FBCE60D0192320160109416C214D765407"""""


    Public Function read_trame_3152() As String
        Dim str_lect As String = " "
        ' Sends 02 31 52 85, where 02+31+52 = 85 hex.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H85, 1, 1)

        Thread.Sleep(500)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    Public Function read_trame_3153() As String
        Dim str_lect As String = " "
        ' Sends 02 31 53 86, where 02+31+53 = 86 hex. It completes the 02 31 50 to 02 31 53 run,
        ' in which the last byte climbs from 83 to 86 along with the third byte.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H31, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H53, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H86, 1, 1)

        Thread.Sleep(500)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    ''''TRAME DE RECONVERSION """'ACE117612085044C5990180F110885DA707D7F00882B0800C0 08FF28FFFE13B378FAC83F936200D401F201D5004C"""""""""""""

    Public Function read_trame_51() As String
        Dim str_lect As String = " "
        ' Same three bytes and 200 ms wait as read_trame_id_0151.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H51, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H53, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    'TRAME DE RECONVERSION """'ACE1347148080492DF2B11900AA00620603300A150200B"""
    ''L'OCTET 4 - 1bit + 1 octet PLUS

    'SENSIBILITE HYSTERESIS
    Public Function read_trame_52() As String

        Dim str_lect As String = " "
        ' Sends 02 52 54, where 02+52 = 54 hex.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H52, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H54, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    Public Function read_trame_53() As String

        Dim str_lect As String = " "

        ' Sends 02 53 55, where 02+53 = 55 hex.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H53, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H55, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    Public Function read_trame_54() As String
        Dim str_lect As String = " "
        ' Sends 02 54 56, where 02+54 = 56 hex.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H54, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H56, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function

    Public Function read_trame_55() As String
        Dim str_lect As String = " "
        ' Sends 02 55 57. From read_trame_51 to read_trame_55 the middle byte steps from 51 to 55
        ' and the last byte from 53 to 57, always two above the middle byte, as the sum rule with
        ' a leading 02 requires.
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H2, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H55, 1, 1)
        Call D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, &H57, 1, 1)
        Thread.Sleep(200)
        str_lect = read_line_obd2("> ")
        Return str_lect
    End Function


End Class
