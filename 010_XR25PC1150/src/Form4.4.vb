Imports System.Threading
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the first listed adapter, resets and purges it, then runs the wake-up sequence for the
    ''' unit chosen in Form2.ComboBox1. Each block compares the whole selection text exactly, and no
    ''' two blocks share a value, so at most one block runs. Text that matches none of them sends
    ''' nothing and starts no timer. Every Thread.Sleep blocks the calling thread for its full time,
    ''' so a branch takes at least the sum of its sleeps.
    ''' </summary>
    Private Sub obd_5baud_init()
        ' x is never assigned before the device queries, so it stays 0. The serial number and
        ' description therefore come from index 0, the first adapter the driver lists.
        Dim x, y As Integer
        Dim AvDev As Integer
        Dim Status As Integer
        y = 1

        Static nb_pass_dial As Integer = 0

        Static counter1_TR3150 As Integer = 0
        Dim sup_add_connu As String
        Dim sirius_req_key_Dialog2 As String
        Dim NV_Tx_start As String
        Dim test_type_CLIM As String
        Dim PH2_Status As String
        Dim test_value_DA83 As String
        Dim accessory As String
        Dim aa1, aa2 As String

        ' "99" is the value left in id_ when the chosen branch reads no identification.
        Dim id_$ = ""
        Dim s_cdc As String

        Dim buff1 As Byte

        sup_add_connu = " "
        s_cdc = " "
        'reset sirius dialog2 req key****************
        sirius_req_key_Dialog2 = " "

        id_ = "99"

        PH2_Status = "0"
        aa1 = ""
        NV_Tx_start = ""
        accessory = ""


        ' With FT_LIST_NUMBER_ONLY the driver writes only the device count into AvDev. Any status
        ' other than FT_OK ends the method before anything is opened.
        FT_Status = FT_GetNumberOfDevices(AvDev, vbNullChar, FT_LIST_NUMBER_ONLY)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If

        ' The count is only displayed. Whether index 0 exists is left to the status of the next
        ' call.
        TextBox1.Text = AvDev.ToString

        ' The driver fills this pre-sized string in place. 16 characters are allowed for the
        ' serial number.
        aa2 = Space(16)
        ' FT_LIST_BY_INDEX together with FT_OPEN_BY_SERIAL_NUMBER asks for the serial-number
        ' string of the device at index x.
        FT_Status = FT_GetDeviceString(x, aa2, FT_LIST_BY_INDEX Or FT_OPEN_BY_SERIAL_NUMBER)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If
        ' Everything before the first Chr(0) is kept. For example, "ABCD" followed by a null and
        ' padding spaces gives "ABCD". The string must contain a Chr(0) for the length to be
        ' positive.
        FT_Serial_Number = Strings.Left(aa2, InStr(1, aa2, Chr(0), vbBinaryCompare) - 1)
        TextBox2.Text = FT_Serial_Number

        ' The buffer is sized again, to 64 characters, for the longer description string.
        aa2 = Space(64)
        ' The same call with FT_OPEN_BY_DESCRIPTION returns the description string instead of the
        ' serial number.
        FT_Status = FT_GetDeviceString(x, aa2, FT_LIST_BY_INDEX Or FT_OPEN_BY_DESCRIPTION)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If
        FT_Description = Strings.Left(aa2, InStr(1, aa2, Chr(0), vbBinaryCompare) - 1)
        TextBox3.Text = FT_Description


        ' The open is keyed on the description text, not on index x. FT_Handle from here on is the
        ' handle every write in this method uses.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If (FT_Status <> FT_OK) Then
            MsgBox("Failed to open device.")
            Exit Sub
        End If

        ' All exits above this point happen before a handle exists.
        FT_Status = FT_ResetDevice(FT_Handle)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If

        ' Both queues are purged after the reset, so the first line read later is the reply to
        ' this init and not bytes left over from an earlier session.
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If

        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "A1" Then
            ' Selections giving this message have no K-line dialogue. Only TextBox9 is set: no
            ' address is sent and no timer is enabled.
            TextBox9.Text = "No K-L commun."
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "1" Then

            TextBox9.Text = "No K-L commun."
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "2" Then

            TextBox9.Text = "No K-L commun."

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "3" Then

            TextBox9.Text = "No K-L commun."

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "4" Then

            TextBox9.Text = "No K-L commun."

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "5" Then

            ' In every branch that sets them, Timer5 runs at half the interval of Timer4. Here
            ' that is 2000 and 1000 ms; the slower units use 4000 and 2000 ms. Branches that set
            ' no interval keep the values from an earlier run.
            Timer4.Interval = 2000
            Timer5.Interval = 1000

            'code here the serial init command, with 5 baud address send
            accessory = init_a("01")
            ' dialog takes the bit rate first: 2400, 9600 or 10400 in this method. init_a is
            ' called just before with the address so that its result can go in as the third
            ' argument.
            dialog(9600, "01", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time

            System.Threading.Thread.Sleep(300)

            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            ' The timers are enabled only after the reply has been read, so their first tick is
            ' counted from the end of the init rather than from the start.
            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            ' TextBox5 shows the address that was sent and TextBox9 the raw reply line.
            TextBox5.Text = "01"
            TextBox9.Text = NV_Tx_start
            id_ = read_trame_id_0151()

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "6" Then

            Timer4.Interval = 4000
            Timer5.Interval = 2000

            ' The Form2 keep-alive timers are stopped before the address goes out and are enabled
            ' again only after the reply read, so their frames stay off the line while the slow
            ' init runs.
            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC

            'code here the serial init command, with 5 baud address send
            accessory = init_a("2A")
            ' This branch has no 300 ms sleep between dialog and wait_00. Only the 200 ms after
            ' wait_00 comes before the read.
            dialog(9600, "2A", accessory)

            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any proble
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car anwer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time
            ticking = 0
            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "2A"
            TextBox9.Text = NV_Tx_start
            id_ = read_trame_id_2A50()

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "7" Then

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("29")
            dialog(9600, "29", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time

            System.Threading.Thread.Sleep(300)

            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "29"
            TextBox9.Text = NV_Tx_start
            id_ = read_trame_id_293150()

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "8" Then

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("02")
            dialog(9600, "02", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time

            System.Threading.Thread.Sleep(300)

            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "02"
            TextBox9.Text = NV_Tx_start


        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "9" Then

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("04")
            dialog(9600, "04", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time


            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "04"
            TextBox9.Text = NV_Tx_start
            id_ = read_trame_id_043150()

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "11" Then

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("01")
            dialog(9600, "01", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time


            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "11"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "12" Then

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("01")
            dialog(9600, "01", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time

            System.Threading.Thread.Sleep(300)

            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "01"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "13" Then

            TextBox9.Text = "No K-L commun."
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "14" Then

            TextBox9.Text = "No K-L commun."
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "16-1" Or Form2.ComboBox1.Text = "16-2" Then  ''Peugeot 607 2003 / Citroen C5

            Timer4.Interval = 4000
            Timer5.Interval = 2000

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC


            'code here the serial init command, with 5 baud address send
            accessory = init_a("2A")
            ' The 400 ms wait comes after wait_00 here, twice the 200 ms most 9600 branches use
            ' before the read.
            dialog(9600, "2A", accessory)

            wait_00()
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            System.Threading.Thread.Sleep(400)
            NV_Tx_start = read_line_obd2("> ")

            ' A reply under 10 characters is taken as no answer at 9600. The same address is then
            ' tried once more at 10400, with the accessory value from the first init_a call.
            If Len(NV_Tx_start) < 10 Then
                dialog(10400, "2A", accessory)
                wait_00()
                System.Threading.Thread.Sleep(400)
                NV_Tx_start = read_line_obd2("> ")
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "2A"

            TextBox9.Text = NV_Tx_start
            id_ = read_trame_id_2A3150() ' GA 

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "17" Then

            x = 0

            Timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC

            id_ = ""
            ' This loop ends when one of the three signature checks below fills id_ with 30
            ' or more characters, or after twenty passes. id_ starts empty, so the first pass
            ' always runs. A reply matching none of the signatures leaves id_ empty, and the whole
            ' init is sent again until the twentieth pass.
            While Len(id_) < 30 'supposed climatiseur X54,SYP X56
                accessory = init_a("29")
                dialog(9600, "29", accessory)
                ' The wait before wait_00 shrinks by 10 ms on each pass. Pass 1 waits 1000 ms
                ' and pass 20 waits 810 ms, so repeated attempts read the reply at different
                ' delays.
                System.Threading.Thread.Sleep(1000 - (10 * x))
                wait_00()
                System.Threading.Thread.Sleep(50)
                NV_Tx_start = read_line_obd2("> ")
                System.Threading.Thread.Sleep(50)

                ' Offsets 12 and 15 are three characters apart in the reply text, which is one "XX
                ' " group. A two-byte signature is therefore accepted in either of two
                ' neighbouring positions.
                If Mid(NV_Tx_start, 12, 5) = "DF 83" Or Mid(NV_Tx_start, 15, 5) = "DF 83" Then
                    id_ = read_trame_id_293251()
                End If
                If Mid(NV_Tx_start, 12, 5) = "23 07" Or Mid(NV_Tx_start, 15, 5) = "23 07" Then
                    id_ = read_trame_id_293150()
                End If
                If Mid(NV_Tx_start, 12, 5) = "41 31" Or Mid(NV_Tx_start, 15, 5) = "41 31" Then
                    id_ = read_trame_id_293150()
                End If
                x = x + 1
                ' The loop stops after the twentieth pass, so 1000 - 10 * x stays between 810 and
                ' 1000 ms.
                If x = 20 Then
                    x = 0
                    Exit While
                End If
            End While

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True ' enable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = True '  enable alive ID_ESP command after ID_AC

            ' Only branch 17 sets the Form2 keep-alive intervals, and it does so after enabling
            ' them. Timer1 gets 2000 ms and Timer2 1000 ms, the same 2:1 ratio used for Timer4 and
            ' Timer5.
            Form2.Timer1.Interval = 2000 ' ID_ESP 2 sec KEEP ALIVE DELAY
            Form2.Timer2.Interval = 1000 ' ID_AC  1 sec KEEP ALIVE DELAY

            Form2.TextBox7.Text = "2.CL1"

            ' The label and tree are chosen from the reply of the pass that ended the loop. When
            ' two tests could match, the later one leaves its label.
            If Mid(NV_Tx_start, 12, 5) = "41 31" Or Mid(NV_Tx_start, 15, 5) = "41 31" Then
                ComboBox1.Text = "CLIM X54"
                Call Tree_Aircon_X54()
            End If
            If Mid(NV_Tx_start, 12, 5) = "23 07" Or Mid(NV_Tx_start, 15, 5) = "23 07" Then
                ComboBox1.Text = "CLIM X54 PH2"
                Call Tree_Aircon_X54()
            End If


            If Mid(NV_Tx_start, 12, 5) = "DF 83" Or Mid(NV_Tx_start, 15, 5) = "DF 83" Then
                ComboBox1.Text = "CLIM X56"
                Call Tree_Aircon_X54_X56()
            End If
            TextBox5.Text = "29"
            ' Only the five characters at offset 15 are shown here, not the whole reply. A
            ' signature found at offset 12 therefore does not appear in TextBox9 as such.
            TextBox9.Text = Mid(NV_Tx_start, 15, 5)

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "18" Then ' PSA DAV 94-98 FAP feature
            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("02")
            dialog(9600, "02", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time


            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "02"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "19" Then ''PSA DAV 97-98 DEPOL + DAV 99 

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("04")
            dialog(9600, "04", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time


            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            ' Replies of 12 characters or fewer skip the signature tests. Mid would return a
            ' shorter or empty string on them, which matches none of the pairs.
            If Len(NV_Tx_start) > 12 Then
                If Mid(NV_Tx_start, 12, 5) = "DA 83" Or Mid(NV_Tx_start, 15, 5) = "DA 83" Then
                    ComboBox1.Text = "DAV X54"
                    Call Tree_DAV_X54_X56()
                End If
                If Mid(NV_Tx_start, 12, 5) = "5B 83" Or Mid(NV_Tx_start, 15, 5) = "5B 83" Then
                    ComboBox1.Text = "DAV X54 PH2"
                    Call Tree_DAV_X54_X56()
                End If
                If Mid(NV_Tx_start, 12, 5) = "A7 52" Or Mid(NV_Tx_start, 15, 5) = "A7 52" Then
                    ComboBox1.Text = "DAV X56"
                    Call Tree_DAV_X54_X56()
                End If
                If Mid(NV_Tx_start, 12, 5) = "AD 07" Or Mid(NV_Tx_start, 15, 5) = "AD 07" Then
                    ComboBox1.Text = "DAV X56 PH2"
                    Call Tree_DAV_X54_X56()
                End If

            End If
            ' The identification is read whatever the reply, whether or not a signature matched,
            ' and its result is not kept.
            read_trame_id_043150()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "04"
            TextBox9.Text = NV_Tx_start

        End If


        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "20" Then ''PSA SYP 94-98

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("52")
            dialog(2400, "52", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time

            System.Threading.Thread.Sleep(300)

            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            ' Only a reply longer than 10 characters is searched for the 2400 signature, and only
            ' a reply shorter than 10 triggers the 10400 retry. A reply of exactly 10 characters
            ' takes neither path.
            If Len(NV_Tx_start) > 10 Then
                If Mid(NV_Tx_start, 12, 5) = "7F 00" Or Mid(NV_Tx_start, 15, 5) = "7F 00" Then
                    ComboBox1.Text = "SYP X54"
                End If
            End If

            If Len(NV_Tx_start) < 10 Then
                ' Before the 10400 attempt init_a is run again. Branch 16 instead reuses the
                ' accessory value built for the 9600 try.
                accessory = init_a("52")
                dialog(10400, "52", accessory)
                System.Threading.Thread.Sleep(300)
                wait_00()
                System.Threading.Thread.Sleep(200)
                NV_Tx_start = read_line_obd2("> ")

                If Mid(NV_Tx_start, 12, 5) = "70 86" Or Mid(NV_Tx_start, 15, 5) = "70 86" Then
                    ComboBox1.Text = "SYP X54 PH2"
                End If

                If Mid(NV_Tx_start, 12, 5) = "8A 85" Or Mid(NV_Tx_start, 15, 5) = "8A 85" Then
                    ComboBox1.Text = "SYP X56"
                End If
                If Mid(NV_Tx_start, 12, 5) = "8A 85" Or Mid(NV_Tx_start, 15, 5) = "8A 85" Then
                    ComboBox1.Text = "SYP X56 PH2"
                End If
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True


            TextBox5.Text = "52"
            TextBox9.Text = NV_Tx_start
            id_ = read_trame_id_523150()

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "21" Then ''PSA DMSP X54 94-98 NO COM

            Timer4.Interval = 2000
            Timer5.Interval = 1000


            'code here the serial init command, with 5 baud address send
            accessory = init_a("52")
            dialog(2400, "52", accessory)
            'here we have to send the required key Dialog2 ING10 "01",
            'but we do not know how long we have to wait for this required key Dialog2
            'the serial init may take 25 s
            'we know that the serial init command can take 25 s
            'but, adding the maximum possible value of wait time
            'may not be good
            'indeed, a car can answer before 2seconds without any problem
            'so, adding 25 s Each time we try to init a car without success
            'would be criminal toward the technician 
            'so, we can add a little value of sleep time
            'in the case the car answer immediatly
            'but not too big a value to avoid an excessive increase in interrogation time

            System.Threading.Thread.Sleep(300)

            wait_00()

            System.Threading.Thread.Sleep(200)
            'reading the echo of the init command 5 baud
            'and also reading the required key DIALOG2
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "52"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "22" Then ''PSA DMSP X54 94-98 NO COM

            TextBox9.Text = "No K-L commun."
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "23" Then ''Fenix F31 5  (for C5 minus 2003)

            Timer4.Interval = 4000
            Timer5.Interval = 2000

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC


            'code here the serial init command, with 5 baud address send
            accessory = init_a("7A")
            dialog(9600, "7A", accessory)

            ' The one-second wait comes before wait_00 here. The other 9600 branches sleep 300 ms
            ' or nothing at this point.
            System.Threading.Thread.Sleep(1000)
            wait_00()
            System.Threading.Thread.Sleep(50)
            NV_Tx_start = read_line_obd2("> ")
            System.Threading.Thread.Sleep(50)


            read_trame_id_7A3150()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            Form2.TextBox7.Text = "5.INJ"

            ' If neither pair matches, ComboBox1 keeps its earlier text, while TextBox5 and
            ' TextBox9 are still set below.
            If Mid(NV_Tx_start, 12, 5) = "C1 85" Or Mid(NV_Tx_start, 15, 5) = "C1 85" Then ' C1 85 = 06R 
                ComboBox1.Text = "MM 06R"
            End If
            If Mid(NV_Tx_start, 12, 5) = "C2 85" Or Mid(NV_Tx_start, 15, 5) = "C2 85" Then
                ComboBox1.Text = "MM 08R"
            End If

            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start

        End If

        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("7A")
            dialog(10400, "7A", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            ' This branch tests offsets 9 and 12, one "XX " group earlier than the 12 and 15 used
            ' in branches 17 to 23.
            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                System.Threading.Thread.Sleep(50)
                'The 70h (112d) communication identifier 
                'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)

                buff1 = &H70
                ' The 0x70 byte goes out only after the D0 8F pair has been seen. The line read
                ' right after it is not kept, so the identification read that follows starts after
                ' it.
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(100)
                ' Every 0x70 send is logged to TextBox7 in this same " T KW2\ 0x70" form, appended
                ' on a new line.
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")
                ' The tree is built and the label set before the identification is requested.
                Call Tree_Sirius()
                ComboBox1.Text = "Sirius 32"
                System.Threading.Thread.Sleep(50)
                read_trame_id()

            End If

            ' This test runs even after the D0 8F path has already sent 0x70 and read the
            ' identification.
            If Mid(NV_Tx_start, 9, 5) = "0B 85" Or Mid(NV_Tx_start, 12, 5) = "0B 85" Then

                Call Tree_Fenix5()
                ComboBox1.Text = "Fenix 5"
                System.Threading.Thread.Sleep(50)
                read_trame_id_7A3150()

            End If


            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "29" Then ''CLIM X51 'not always

            'for Renault X51,  X64 (after 2003)
            'code here the serial init command, with 5 baud address send
            accessory = init_a("29")
            dialog(10400, "29", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True


            TextBox5.Text = "29"
            TextBox9.Text = NV_Tx_start
            ComboBox1.Text = "--"

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "31" Then  ''MSP34 by combi
            'number is OK, for Ford Mustang 1996, vehicle speed signal from ABS, speed/combi to BSI ect ( MSP 34)

            'code here the serial init command, with 5 baud address send
            accessory = init_a("01")
            dialog(9600, "01", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()
            System.Threading.Thread.Sleep(200)
            NV_Tx_start = read_line_obd2("> ")

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "01"
            TextBox9.Text = NV_Tx_start


            ComboBox1.Text = "TEVES MK20"
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "32" Then  ''UCH1
            'number is OK

            'code here the serial init command, with 5 baud address send
            accessory = init_a("51")
            dialog(10400, "51", accessory)
            wait_00()
            ' No sleep comes between wait_00 and this read, so the line is read as soon as wait_00
            ' returns.
            NV_Tx_start = read_line_obd2("> ")
            System.Threading.Thread.Sleep(50)

            read_trame_id_513150()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "51"
            TextBox9.Text = NV_Tx_start


        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "36" Then ''Head light
            'code here the serial init command, with 5 baud address send
            accessory = init_a("7A")
            dialog(10400, "7A", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            'only confirmation of sirius 
            NV_Tx_start = read_line_obd2("> ")
            System.Threading.Thread.Sleep(50)


            'The 70h (112d) communication identifier 
            'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)


            buff1 = &H70
            ' Here 0x70 is sent without first testing the reply for D0 8F, as in branches 54, 55,
            ' 56 and 63. Branches 27, 43, 46, 47, 59, 60, 61 and 62 send it only when that pair
            ' matched.
            FT_Write_Bytes(FT_Handle, buff1, 1, y)
            System.Threading.Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
            read_line_obd2("> ")
            System.Threading.Thread.Sleep(50)

            id_ = read_trame_id()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "39" Then ''sagem
            'clavier  sur 3éme colonne 
            'double pulse reset 

            'ANOMALIE 5-6 SI INIT A 39 APRES UN SAGEM
            'SAGEM * PLANTE (source vol. enfoncé) + INIT A 39 : REPONSE 31150063 KEY DIALOG2 
            'mais 31150061 et 31150065 en mode 0001 0010 avec total 6 trames

            Timer4.Interval = 4000
            Timer5.Interval = 2000

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC

            'code here the serial init command, with 5 baud address send
            accessory = init_a("2F")
            dialog(9600, "2F", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()
            ' This is the longest wait in the method. With the 300 ms before wait_00, 5300 ms pass
            ' before the reply is read, and 50 ms more before the identification request.
            System.Threading.Thread.Sleep(5000)

            NV_Tx_start = read_line_obd2("> ")
            System.Threading.Thread.Sleep(50)

            id_ = read_trame_id_2F_3150()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "1TIR"
            ComboBox1.Text = "TIR ISO-8"
            TextBox5.Text = "2F"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "40" Then
            'number is OK, for 307 SW diesel
            'code here the serial init command, with 5 baud address send
            accessory = init_a("32")

            dialog(10400, "32", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "32"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "41" Then 'Sagem Peugeot 307 XU10 2002 petrol

            'code here the serial init command, with 5 baud address send
            accessory = init_a("37")

            dialog(10400, "37", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "37"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "43" Then  ''Dcu 3R (Z,R,L,Ph1) (protocole ?)
            'There is the key dialog2 so the protocole is not 2A ?
            'code here the serial init command, with 5 baud address send

            accessory = init_a("7A")
            dialog(10400, "7A", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                System.Threading.Thread.Sleep(50)
                'The 70h (112d) communication identifier 
                'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(100)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "DCU 3R"
                System.Threading.Thread.Sleep(50)
                id_ = read_trame_id()
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "44" Then '' 2C313xxx id since 96 ,2A313xxx id with no lambda 98 clio one

            'TEST THE HARDWARE BOXES
            'code here the serial init command, with 5 baud address send

            accessory = init_a("6E")
            dialog(10400, "6E", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)


            ' A match only changes the label. No 0x70 byte is sent and no identification is read
            ' in this branch.
            If Mid(NV_Tx_start, 9, 5) = "5D 86" Or Mid(NV_Tx_start, 12, 5) = "5D 86" Then  '507F31 five speed box 1996
                System.Threading.Thread.Sleep(50)
                ComboBox1.Text = "AISIN WARNER"
                System.Threading.Thread.Sleep(50)
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "6E"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then

            Timer4.Interval = 4000
            Timer5.Interval = 2000
            'code here the serial init command, with 5 baud address send
            accessory = init_a("AE")
            dialog(10400, "AE1", accessory)
            System.Threading.Thread.Sleep(200)
            wait_00()


            'now we read the answer
            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)


            '=========================================
            'test and capture of the car ant the associated frames
            '=========================================
            'FOR RENAULT 19 CLIO ( maybe from 94 95 96 )
            ' MULTIPLEXED UNITS CONTROL UNIT
            'POSSIBLE FAULTS WITH COMMUNICATION

            If Mid(NV_Tx_start, 12, 5) = "46 86" Or Mid(NV_Tx_start, 15, 5) = "46 86" Then
                'rapid dialog (8 second timeout)
                ComboBox1.Text = "UCBIC"
            End If
            If Mid(NV_Tx_start, 12, 5) = "46 86" Or Mid(NV_Tx_start, 15, 5) = "46 86" Then
                ComboBox1.Text = "UCH1 B"
            End If
            If Mid(NV_Tx_start, 12, 5) = "49 86" Or Mid(NV_Tx_start, 15, 5) = "49 86" Then
                'rapid dialog (8 second timeout)
                ComboBox1.Text = "UCH1 C"
            End If
            If Mid(NV_Tx_start, 12, 5) = "49 86" Or Mid(NV_Tx_start, 15, 5) = "49 86" Then
                'rapid dialog (8 second timeout)
                ComboBox1.Text = "UCH2 B"
            End If

            id_ = read_trame_id_ae3150()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "AE"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "46-1" Or Form2.ComboBox1.Text = "46-2" Then
            'code here the serial init command, with 5 baud address send
            accessory = init_a("73")
            dialog(10400, "73", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                System.Threading.Thread.Sleep(50)
                'The 70h (112d) communication identifier 
                'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(100)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "Embr. Piloté X64"
                System.Threading.Thread.Sleep(50)


            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "73"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then
            'code here the serial init command, with 5 baud address send
            accessory = init_a("7A")
            dialog(10400, "7A", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)
            If Mid(NV_Tx_start, 9, 5) = "26 07" Or Mid(NV_Tx_start, 12, 5) = "26 07" Then
                Call tree_BOSCH4()
                ComboBox1.Text = "Motronic 1.7"
                System.Threading.Thread.Sleep(50)
                read_trame_id_7A3150()
            End If
            If Mid(NV_Tx_start, 9, 5) = "B6 02" Or Mid(NV_Tx_start, 12, 5) = "B6 02" Then
                Call tree_BOSCH4()
                ComboBox1.Text = "Motronic 4.4.2"
                System.Threading.Thread.Sleep(50)
                read_trame_id_7A3150()
            End If
            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                Call tree_BOSCHMP7()
                ComboBox1.Text = "Motronic 7.0"
                System.Threading.Thread.Sleep(50)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(50)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")

                System.Threading.Thread.Sleep(50)


                read_trame_id()

            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start

        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "48" Then    '' 2C old renault cars

            '81245----4141363233 (id) babylon (bosch) date 65524F
            id_ = "00"
            ' Same rule as branch 17: the full init is repeated until the identification text
            ' reaches 30 characters, or after twenty passes. id_ starts at "00", which is shorter
            ' than 30, so the first pass always runs.
            While Len(id_) < 30

                'code here the serial init command, with 5 baud address send
                accessory = init_a("2C")
                dialog(10400, "2C", accessory)
                System.Threading.Thread.Sleep(500)
                wait_00()
                System.Threading.Thread.Sleep(50)
                NV_Tx_start = read_line_obd2("> ")
                System.Threading.Thread.Sleep(100)

                ' A second line is read and not kept before the identification is requested.
                read_line_obd2("> ")
                System.Threading.Thread.Sleep(50)
                read_trame_id_2C3150()
                ' Only this second call's result is the one the loop tests. The call just
                ' above reads the identification without keeping it.
                id_ = read_trame_id_2C3150()
                x = x + 1
                If x = 20 Then Exit While
            End While
            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "2.AB"

            ' NV_Tx_start here is the reply from the last pass of the loop.
            If Mid(NV_Tx_start, 12, 5) = "D0 8F" Or Mid(NV_Tx_start, 15, 5) = "D0 8F" Then ' ID BOSCH
                ComboBox1.Text = "Bosch"
            End If
            TextBox5.Text = "2C"
            TextBox9.Text = NV_Tx_start
        End If

        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "49" Then    '' 2C old renault 407519---ence 18/05/98 slow response
            'can work at the same time initializing with 5 baud speed and displaying the answer with greater baudrate speed

            id_ = "00"

            While Len(id_) < 30
                'code here the serial init command, with 5 baud address send
                accessory = init_a("2C")
                dialog(10400, "2C", accessory)
                System.Threading.Thread.Sleep(500)
                wait_00()
                System.Threading.Thread.Sleep(50)
                NV_Tx_start = read_line_obd2("> ")
                System.Threading.Thread.Sleep(100)

                read_line_obd2("> ")
                System.Threading.Thread.Sleep(50)
                read_trame_id_2C3150()
                id_ = read_trame_id_2C3150()
                x = x + 1
                If x = 20 Then Exit While
            End While

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "1.AB"
            ' The type label comes from the last pass's reply. If no pair matches, ComboBox1 keeps
            ' its earlier text.
            If Mid(NV_Tx_start, 12, 5) = "76 86" Or Mid(NV_Tx_start, 15, 5) = "76 86" Then
                ComboBox1.Text = "AC4"
            End If
            If Mid(NV_Tx_start, 12, 5) = "61 07" Or Mid(NV_Tx_start, 15, 5) = "61 07" Then
                ComboBox1.Text = "AC4 PH2"
            End If
            If Mid(NV_Tx_start, 12, 5) = "43 07" Or Mid(NV_Tx_start, 15, 5) = "43 07" Then
                ComboBox1.Text = "AC6"
            End If
            If Mid(NV_Tx_start, 12, 5) = "62 07" Or Mid(NV_Tx_start, 15, 5) = "62 07" Then
                ComboBox1.Text = "AC6 PH2"
            End If
            TextBox5.Text = "2C"
            TextBox9.Text = NV_Tx_start
        End If

        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "51-1" Or Form2.ComboBox1.Text = "51-2" Then  ''66 line of babylon 5.1

            'code here the serial init command, with 5 baud address send
            accessory = init_a("7A")
            dialog(10400, "7A", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)
            ' The label "Bosch 5.0" is set below whatever the reply or identification, and the
            ' result of this read is not kept.
            read_trame_id_0151()        'test ID BOSCH

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Bosch 5.0"
            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "52" Then  ''Clio2 Ultrasonic Alarm
            'code here the serial init command, with 5 baud address send
            accessory = init_a("38")
            dialog(10400, "38", accessory)
            System.Threading.Thread.Sleep(300)

            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)
            read_trame_id()


            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ' The label is fixed whatever the reply holds.
            ComboBox1.Text = "Ultrasonic Alarm"
            TextBox5.Text = "38"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "53" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("01")
            dialog(10400, "01", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)


            id_ = read_trame_id_0151()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Bosch 5.0"
            TextBox5.Text = "01"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "54" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("07")
            dialog(10400, "07", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            buff1 = &H70
            FT_Write_Bytes(FT_Handle, buff1, 1, y)
            System.Threading.Thread.Sleep(100)
            TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
            read_line_obd2("> ")
            ' The identification is read right after the line that follows 0x70, with no sleep
            ' between them.
            read_trame_id_072180()


            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Head light"
            TextBox5.Text = "07"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "55" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("26")
            dialog(10400, "26", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            buff1 = &H70
            FT_Write_Bytes(FT_Handle, buff1, 1, y)
            System.Threading.Thread.Sleep(100)
            TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
            read_line_obd2("> ")
            read_trame_id_262180()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Instr. Panel Espace"
            TextBox5.Text = "26"
            TextBox9.Text = NV_Tx_start
        End If

        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "56" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("26")
            dialog(10400, "26", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            buff1 = &H70
            FT_Write_Bytes(FT_Handle, buff1, 1, y)
            System.Threading.Thread.Sleep(100)
            TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
            read_line_obd2("> ")
            read_trame_id_262180()


            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Immobiliser"
            TextBox5.Text = "26"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "57" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("26")
            dialog(10400, "26", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            read_trame_id() 'test de BC # 26803016


            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Instr. Panel Espace"
            TextBox5.Text = "26"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "58" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("AB")
            dialog(10400, "AB", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            id_ = read_trame_id_293150()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Speed regulator"
            TextBox5.Text = "AB"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "59" Then ''key for cabrio hood (must use id mob to recover it)
            'if the key is sent, after failing first attempt, we get nothing : THIS IS DIFFERENT # 508c00 with id mob 5B (AMC, missing date)

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC
            'code here the serial init command, with 5 baud address send
            accessory = init_a("1C")
            dialog(10400, "1C", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)
            ' The Form2 keep-alive timers stay off through this test and are enabled again below
            ' whether or not the pair matched.
            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                System.Threading.Thread.Sleep(50)
                'The 70h (112d) communication identifier 
                'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(100)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "CABRIO HOOD"
                System.Threading.Thread.Sleep(50)

            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "1C"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "60-1" Or Form2.ComboBox1.Text = "60-2" Then

            'code here the serial init command, with 5 baud address send
            accessory = init_a("7A")
            dialog(10400, "7A", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)
            If Mid(NV_Tx_start, 9, 5) = "26 07" Or Mid(NV_Tx_start, 12, 5) = "26 07" Then
                Call tree_BOSCH4()
                ComboBox1.Text = "Motronic 1.7"
                System.Threading.Thread.Sleep(50)
                read_trame_id_7A3150()
            End If

            If Mid(NV_Tx_start, 9, 5) = "B6 02" Or Mid(NV_Tx_start, 12, 5) = "B6 02" Then
                Call tree_BOSCH4()
                ComboBox1.Text = "Motronic 4.4.2"
                System.Threading.Thread.Sleep(50)
                read_trame_id_7A3150()
            End If

            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                Call tree_BOSCHMP7()
                ComboBox1.Text = "Motronic 7.0"
                System.Threading.Thread.Sleep(50)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(50)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")

                System.Threading.Thread.Sleep(50)

                read_trame_id()

            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "7A"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "61" Then

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC

            'code here the serial init command, with 5 baud address send
            accessory = init_a("29")
            dialog(10400, "29", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            ' When the pair matches, the identification is read here and then once more below. The
            ' read below runs in every case.
            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                System.Threading.Thread.Sleep(50)
                'The 70h (112d) communication identifier 
                'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(100)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "AIRCON"
                System.Threading.Thread.Sleep(50)

                id_ = read_trame_id_292180()


            End If

            id_ = read_trame_id_292180()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "29"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "62" Then

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC

            'code here the serial init command, with 5 baud address send

            accessory = init_a("6E")
            dialog(10400, "6E", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()

            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)

            If Mid(NV_Tx_start, 9, 5) = "D0 8F" Or Mid(NV_Tx_start, 12, 5) = "D0 8F" Then
                System.Threading.Thread.Sleep(50)
                'The 70h (112d) communication identifier 
                'is transmitted with the data transmission rate 7812.5 baud (80 microseconds per bit)

                buff1 = &H70
                FT_Write_Bytes(FT_Handle, buff1, 1, y)
                System.Threading.Thread.Sleep(100)
                TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "BVA LMO"
                System.Threading.Thread.Sleep(50)
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "6E"
            TextBox9.Text = NV_Tx_start
        End If
        '*******************************************************************************************************************
        If Form2.ComboBox1.Text = "63-1" Or Form2.ComboBox1.Text = "63-2" Then

            Form2.Timer1.Enabled = False ' disable alive frame key16 command after ID_ESP
            Form2.Timer2.Enabled = False '  disable alive ID_ESP command after ID_AC

            'code here the serial init command, with 5 baud address send
            accessory = init_a("6E")
            dialog(10400, "6E", accessory)
            System.Threading.Thread.Sleep(300)
            wait_00()
            NV_Tx_start = read_line_obd2("> ")

            System.Threading.Thread.Sleep(50)


            buff1 = &H70
            FT_Write_Bytes(FT_Handle, buff1, 1, y)
            System.Threading.Thread.Sleep(100)
            TextBox7.Text = TextBox7.Text + ControlChars.NewLine + " T KW2\ " + "0x70"
            read_line_obd2("> ")
            ' The 0x70 send and the identification read run whatever the first reply holds.
            id_ = read_trame_id_6E2180()

            Timer4.Enabled = True
            Timer5.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            TextBox5.Text = "6E"
            TextBox9.Text = NV_Tx_start
        End If


    End Sub

End Class
