' Opens a USB serial adapter through the FT_ device calls and runs one start-up sequence on the
' diagnostic line, chosen by the text of Form2.ComboBox1. The adapter setup comes first: it counts
' devices, reads the serial number and description of the first one listed, opens it by that
' description, then resets and purges it. The handle stored in FT_Handle is then used by every
' helper call on the line: init_a builds a start frame, dialog sends it at a given baud rate,
' wait_00 and read_line_obd2 collect the reply, and the read_trame_id_* readers fetch an
' identification frame. Results go to this form's text boxes and ComboBox1, and most branches turn
' Timer4, Timer5 and Form2's two timers on again at the end.
Imports System.IO.Ports
Imports System.Threading.Thread


Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region " obd_5baud_init "
    ''' <summary>
    ''' Takes no arguments and returns nothing; all results go to form controls and the shared FT_
    ''' fields. Each unit branch below starts with an If on a different Form2.ComboBox1.Text value,
    ''' so at most one branch runs per call. A value that matches no branch leaves the adapter open
    ''' and reset, and changes nothing else after the device text boxes.
    ''' </summary>
    Private Sub obd_5baud_init()
        'connexion KL et 5 baud init
        Dim numDevs As Integer
        ' device_index is declared but not assigned, so it keeps its default of 0.
        Dim device_index As Integer
        Dim n As String
        Dim trame_id As String
        Dim trame_rep_init As String
        Dim init_reply As String
        Dim compt_read_line1 As Integer = 1
        Static compteur_touche_send As Integer = 0
        '----------------
        Static compteur_touche_arret As Integer = 0

        trame_rep_init = ""
        Dim eto As String
        Dim device_string As String
        Dim tmp1 As String = " "
        Dim tmp_s1 As String = " "
        Dim tx_byte As Byte
        Dim Buffer1 As String = " "

        ' trame_id is filled in by the identification readers in several branches. Only the loops
        ' in the "17", "48" and "49" branches read it back, as their stop condition.
        trame_id = "99"
        eto = "0"
        n = ""
        init_reply = ""
        Dim trame_start As String = ""
        ' One-character buffer passed to the device count call. The count itself comes back in
        ' numDevs.
        Dim s As String = Chr(0)

        ' If the count call fails, the method returns quietly before TextBox1 is written and
        ' before any device is opened.
        FT_Status = FT_GetNumberOfDevices(numDevs, s, &H80000000)

        If FT_Status = FT_OK Then
            TextBox1.Text = numDevs.ToString
        Else
            Exit Sub
        End If

        ' The string is pre-sized with spaces so the call has room to write into it: 16 characters
        ' for the serial number here and 64 for the description below.
        device_string = Space(16)

        ' device_index is never assigned, so it stays 0 and the strings come from the first adapter
        ' listed.
        FT_Status = FT_GetDeviceString(device_index, device_string, FT_LIST_BY_INDEX Or FT_OPEN_BY_SERIAL_NUMBER)
        If FT_Status <> FT_OK Then
            Exit Sub
        Else
            ' Keeps the text before the first Chr(0) terminator. For example, "AB12" followed by
            ' Chr(0) and spaces gives InStr = 5, so Left takes 4 characters and returns "AB12".
            FT_Serial_Number = Microsoft.VisualBasic.Left(device_string, InStr(1, device_string, Chr(0)) - 1)
            TextBox2.Text = FT_Serial_Number
        End If

        device_string = Space(64)

        ' Same index and same trimming as the serial-number read, this time with the description
        ' flag and a 64-character buffer.
        FT_Status = FT_GetDeviceString(device_index, device_string, FT_LIST_BY_INDEX Or FT_OPEN_BY_DESCRIPTION)

        If FT_Status <> FT_OK Then
            Exit Sub
        Else
            FT_Description = Microsoft.VisualBasic.Left(device_string, InStr(1, device_string, Chr(0)) - 1)
            TextBox3.Text = FT_Description
        End If

        ' The device is opened by the description just read, not by index. FT_Handle is set here
        ' and used by every later reset, purge, break and byte write in this method.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)

        If FT_Status <> FT_OK Then
            ' This is the only setup failure that tells the user anything; every other failed step
            ' above and below exits without a message.
            MsgBox("Failed to open device.")
            Exit Sub
        End If

        ' The reset and purge run before any branch, so every start sequence begins with empty
        ' receive and transmit buffers. Without the purge, bytes left from an earlier session
        ' could reach the first read_line_obd2 call.
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then
            Exit Sub
        End If

        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then
            Exit Sub
        End If


        ' This branch and those for "1", "2", "3", "4", "13", "14" and "22" only write "No K-L
        ' commun." to TextBox9. They send nothing and leave the timers as they were.
        If Form2.ComboBox1.Text = "A1" Then 'KWP2000
            TextBox9.Text = "No K-L commun." '"TEVES MK70 EVO1"
        End If

        If Form2.ComboBox1.Text = "1" Then 'OBD2 init fast
            TextBox9.Text = "No K-L commun." '"TEVES MK70 S5"
        End If

        If Form2.ComboBox1.Text = "2" Then 'OBD2 init fast
            TextBox9.Text = "No K-L commun." '"TEVES"
        End If

        If Form2.ComboBox1.Text = "3" Then 'OBD2 init fast
            TextBox9.Text = "No K-L commun." '"SIRIUS 32 NT RT"
        End If

        If Form2.ComboBox1.Text = "4" Then 'KWP2000
            TextBox9.Text = "No K-L commun." '"REGUL. REGIME"
        End If

        If Form2.ComboBox1.Text = "5" Then 'OBD2 init fast
            ' The usual sequence follows. Set the timer intervals, build the start frame with
            ' init_a, send it with dialog at the given baud rate, pause, call wait_00, then read
            ' the reply up to the "> " prompt. After that the timers are enabled, the start code
            ' and the reply are shown, and an identification reader runs.
            Timer4.Interval = 2000
            Timer5.Interval = 1000
            trame_start = init_a("01")
            dialog(9600, "01", trame_start)
            Sleep(300)

            wait_00()

            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "01"
            TextBox9.Text = init_reply
            trame_id = read_trame_id_0151()
        End If

        If Form2.ComboBox1.Text = "6" Then 'init 5 baud
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            ' Form2's timers are turned off before the 9600-baud exchange in this branch and back
            ' on once the reply is read. The "5" branch leaves them in whatever state they were
            ' in.
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            trame_start = init_a("2A")
            dialog(9600, "2A", trame_start)
            ' ticking is reset to 0 only in this branch, just before wait_00.
            ticking = 0
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "2A"
            TextBox9.Text = init_reply
            trame_id = read_trame_id_2A50()
        End If

        If Form2.ComboBox1.Text = "7" Then 'init fast init KWP2000
            Dim byte0 As Integer
            byte0 = 0
            ' The intervals are set twice. The second pair is the one that takes effect, so this
            ' branch runs with 2000 and 1000 ms.
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            Timer4.Interval = 2000
            Timer5.Interval = 1000

            ' FT_Status still holds the purge result at this point. A failed purge has already
            ' left the method, so this test always passes and the break sequence always runs.
            If FT_Status = FT_OK Then

                ' Break is cleared first and the line is given 300 ms before the pattern starts.
                FT_Status = FT_SetBreakOff(FT_Handle)
                Sleep(300)

                Dim compteur As Integer
                'init 5_baud

                compteur = 0

                ' Each pulse is a 10 ms break followed by a break-off pause of a fixed length. The
                ' loop starts with compteur = 1 and stops once it passes 2, so the pattern runs
                ' twice. One pass is 1650+450+750+350+1050+2300 ms of pauses plus six 10 ms
                ' pulses, which is 6610 ms, so the loop takes about 13.2 s.
                FT_Status = FT_SetBreakOn(FT_Handle)
                Sleep(10)
                compteur = 1
                Do
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Sleep(1650)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Sleep(10)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Sleep(450)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Sleep(10)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Sleep(750)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Sleep(10)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Sleep(350)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Sleep(10)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Sleep(1050)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Sleep(10)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Sleep(2300)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Sleep(10)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    compteur = compteur + 1
                Loop Until compteur > 2
                ' The method waits another 200 ms after the last break-off before the fast-init
                ' dialog.
                Sleep(200)
            End If


            'init fast
            dialog(9600, "--", "33-9-15-7-21-46 Fast Init") 'dav.vt2.x56
            ' In this branch dialog gets the code "--" and a fixed text label instead of a frame
            ' from init_a. The reply is still read and parsed with read_trame_id_2A50 like the "6"
            ' branch.
            Sleep(300)
            wait_00()
            Sleep(500)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "--"
            TextBox9.Text = init_reply
            trame_id = read_trame_id_2A50()
        End If

        If Form2.ComboBox1.Text = "8" Then 'init KWP2000 ou KWP1281 OK
            Timer4.Interval = 2000
            Timer5.Interval = 1000
            ' Same sequence as "5" with code "02". The result of read_trame_id_043150 is not
            ' stored here, so trame_id keeps "99".
            trame_start = init_a("02")
            dialog(9600, "02", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "02"
            TextBox9.Text = init_reply
            read_trame_id_043150()
        End If

        If Form2.ComboBox1.Text = "9" Then 'init KWP2000 reveil
            Timer4.Interval = 2000
            Timer5.Interval = 1000
            ' Unlike most 9600-baud branches, this one goes straight from dialog to wait_00 with
            ' no pause in between.
            trame_start = init_a("04")
            dialog(9600, "04", trame_start)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "04"
            TextBox9.Text = init_reply
            trame_id = read_trame_id_043150()
        End If

        If Form2.ComboBox1.Text = "11" Then 'init OBD2 OK BOSCH ME1.5.5 DCU_87
            Timer4.Interval = 2000
            Timer5.Interval = 1000
            ' Sends the "01" frame but shows "11" in TextBox5, and runs no identification reader.
            trame_start = init_a("01")
            dialog(9600, "01", trame_start)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "11"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "12" Then 'init OBD2 fast
            Timer4.Interval = 2000
            Timer5.Interval = 1000
            ' The steps match the "5" branch except that no identification reader follows.
            trame_start = init_a("01")
            dialog(9600, "01", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "01"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "13" Then 'init Fast KWP2000 UCF0 A1
            TextBox9.Text = "No K-L commun." '"TEVES MK70"
        End If

        If Form2.ComboBox1.Text = "14" Then 'init Fast KWP2000 FRX OD
            TextBox9.Text = "No K-L commun." '"FRX OD"
        End If

        If Form2.ComboBox1.Text = "16-1" Or Form2.ComboBox1.Text = "16-2" Then 'init 5 baud
            ' Both "16-1" and "16-2" run this branch. Form2's timers stay off through both the
            ' 9600 and the 10400-baud attempts.
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            trame_start = init_a("2A")
            dialog(9600, "2A", trame_start)
            wait_00()
            Sleep(400)
            init_reply = read_line_obd2("> ")

            ' A reply under 10 characters is taken as no answer at 9600 baud. The same start frame
            ' is then sent at 10400 baud, and its reply replaces init_reply.
            If Len(init_reply) < 10 Then
                ' The retry reuses the frame built at the start; init_a is not called again.
                dialog(10400, "2A", trame_start)
                wait_00()
                Sleep(400)
                init_reply = read_line_obd2("> ")
            End If

            ' The timers are enabled whichever of the two attempts answered, and even if neither
            ' did.
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "2A"
            TextBox9.Text = init_reply
            trame_id = read_trame_id_2A3150()

        End If

        If Form2.ComboBox1.Text = "17" Then 'init fast 9600 a confirmer
            Dim byte0 As Integer
            byte0 = 0

            ' byte0 counts the attempts and also shortens the pre-read wait. The intervals set
            ' here are 4000 and 2000 ms.
            Timer4.Interval = 4000
            Timer5.Interval = 2000

            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            ' trame_id starts empty, so the loop below runs at least once. The loop ends when one
            ' of the three signatures is seen and the matching reader returns 30 characters or
            ' more, or after twenty attempts. Form2's timers stay off until then.
            trame_id = ""

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            While Len(trame_id) < 30

                ' A new start frame is built and sent on every pass, so each attempt is a full
                ' restart, not just a fresh read.
                trame_start = init_a("29")
                dialog(9600, "29", trame_start)
                ' The wait before wait_00 shrinks by 10 ms on each failed attempt, from 1000 ms
                ' down to 810 ms for byte0 = 0 to 19. The loop stops when byte0 reaches 20.
                Sleep(1000 - 10 * byte0)
                wait_00()
                Sleep(50)
                init_reply = read_line_obd2("> ")
                Sleep(50)
                ' Each signature is a five-character pair such as "DF 83". It is looked for at
                ' position 12 or 15, three characters apart, which is one two-digit byte plus a
                ' space. Mid$ returns a shorter string when the reply is too short, so a reply
                ' under 16 characters matches nothing and that pass just counts as a failure.
                If Mid$(init_reply, 12, 5) = "DF 83" Or Mid$(init_reply, 15, 5) = "DF 83" Then trame_id = read_trame_id_293251()
                ' "23 07" and "41 31" both go to read_trame_id_293150. Only "DF 83" uses
                ' read_trame_id_293251.
                If Mid$(init_reply, 12, 5) = "23 07" Or Mid$(init_reply, 15, 5) = "23 07" Then trame_id = read_trame_id_293150()
                If Mid$(init_reply, 12, 5) = "41 31" Or Mid$(init_reply, 15, 5) = "41 31" Then trame_id = read_trame_id_293150()

                byte0 = byte0 + 1
                If byte0 = 20 Then Exit While

            End While
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ' Form2's timer intervals are set only in this branch, after the timers have already
            ' been enabled.
            Form2.Timer1.Interval = 2000
            Form2.Timer2.Interval = 1000
            Form2.TextBox7.Text = "2.CL1"

            ' These checks use init_reply from the last pass. If all twenty attempts missed every
            ' signature, ComboBox1 keeps its old text and no Tree_ method runs.
            If Mid$(init_reply, 12, 5) = "41 31" Or Mid$(init_reply, 15, 5) = "41 31" Then ComboBox1.Text = "CLIM X54" 'AC1_2
            If Mid$(init_reply, 12, 5) = "41 31" Or Mid$(init_reply, 15, 5) = "41 31" Then Tree_Aircon_X54()

            If Mid$(init_reply, 12, 5) = "23 07" Or Mid$(init_reply, 15, 5) = "23 07" Then ComboBox1.Text = "CLIM X54 PH2" 'AC1_2_PH2
            If Mid$(init_reply, 12, 5) = "23 07" Or Mid$(init_reply, 15, 5) = "23 07" Then Tree_Aircon_X54()

            '+++VT2 a mettre comm 0E 1535 1 +++
            If Mid$(init_reply, 12, 5) = "DF 83" Or Mid$(init_reply, 15, 5) = "DF 83" Then ComboBox1.Text = "CLIM X56" 'CLIM_VT2
            ' "DF 83" is the only signature here that calls Tree_Aircon_X54_X56; the other two
            ' call Tree_Aircon_X54.
            If Mid$(init_reply, 12, 5) = "DF 83" Or Mid$(init_reply, 15, 5) = "DF 83" Then Tree_Aircon_X54_X56()

            TextBox5.Text = "29"
            ' Unlike most branches, TextBox9 gets only the five characters at position 15, not the
            ' whole reply. A short reply gives an empty or partial string.
            TextBox9.Text = Mid$(init_reply, 15, 5)

        End If

        If Form2.ComboBox1.Text = "18" Then 'init KWP2000 init standard

            Timer4.Interval = 2000
            Timer5.Interval = 1000
            ' Same steps and same unused reader result as the "8" branch.
            trame_start = init_a("02")
            dialog(9600, "02", trame_start)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "02"
            TextBox9.Text = init_reply
            read_trame_id_043150()
        End If

        If Form2.ComboBox1.Text = "19" Then 'init KWP2000

            Timer4.Interval = 2000
            Timer5.Interval = 1000
            trame_start = init_a("04")
            dialog(9600, "04", trame_start)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            ' The checks below need at least 16 characters to match. This guard only skips them
            ' for replies of 12 characters or fewer, which could not match anyway.
            If Len(init_reply) > 12 Then
                ' Each signature sets a name, then calls Tree_DAV_X54_X56. All four signatures
                ' lead to the same tree call and differ only in the name.
                If Mid$(init_reply, 12, 5) = "DA 83" Or Mid$(init_reply, 15, 5) = "DA 83" Then ComboBox1.Text = "DAV X54" 'DAV_ind_v1.1
                If Mid$(init_reply, 12, 5) = "DA 83" Or Mid$(init_reply, 15, 5) = "DA 83" Then Tree_DAV_X54_X56()

                If Mid$(init_reply, 12, 5) = "5B 83" Or Mid$(init_reply, 15, 5) = "5B 83" Then ComboBox1.Text = "DAV X54 PH2" 'DAV_ind_PH2
                If Mid$(init_reply, 12, 5) = "5B 83" Or Mid$(init_reply, 15, 5) = "5B 83" Then Tree_DAV_X54_X56()


                If Mid$(init_reply, 12, 5) = "A7 52" Or Mid$(init_reply, 15, 5) = "A7 52" Then ComboBox1.Text = "DAV X56" 'DAV_ind_VT2_X56
                If Mid$(init_reply, 12, 5) = "A7 52" Or Mid$(init_reply, 15, 5) = "A7 52" Then Tree_DAV_X54_X56()

                If Mid$(init_reply, 12, 5) = "AD 07" Or Mid$(init_reply, 15, 5) = "AD 07" Then ComboBox1.Text = "DAV X56 PH2" 'DAV_ind_VT2_X56 PH2
                If Mid$(init_reply, 12, 5) = "AD 07" Or Mid$(init_reply, 15, 5) = "AD 07" Then Tree_DAV_X54_X56()

            End If

            ' The identification reader runs before the timers are enabled, and its result is not
            ' stored.
            read_trame_id_043150()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "04"
            TextBox9.Text = init_reply
        End If


        If Form2.ComboBox1.Text = "20" Then 'init SYP2000 init no echo

            Timer4.Interval = 2000
            Timer5.Interval = 1000
            trame_start = init_a("52")
            ' This is the only code sent at 2400 baud first.
            dialog(2400, "52", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            ' A reply of exactly 10 characters passes neither length test. It is neither checked
            ' for a signature nor retried at 10400 baud.
            If Len(init_reply) > 10 Then
                If Mid$(init_reply, 12, 5) = "7F 00" Or Mid$(init_reply, 15, 5) = "7F 00" Then ComboBox1.Text = "SYP X54"
            End If
            '----
            If Len(init_reply) < 10 Then
                trame_start = init_a("52")
                ' The frame is rebuilt with init_a before the 10400-baud retry. The "16" branch
                ' reuses its first frame instead.
                dialog(10400, "52", trame_start)
                Sleep(300)
                wait_00()
                Sleep(200)
                init_reply = read_line_obd2("> ")

                ' This check has no length guard; a short reply makes Mid$ return a shorter
                ' string, so it simply doesn't match.
                If Mid$(init_reply, 12, 5) = "70 86" Or Mid$(init_reply, 15, 5) = "70 86" Then ComboBox1.Text = "SYP X54 PH2"
            End If
            '---
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "52"
            TextBox9.Text = init_reply
            ' read_trame_id_523150 runs whether the unit answered at 2400 baud, at 10400 baud or
            ' not at all.
            trame_id = read_trame_id_523150()
        End If

        If Form2.ComboBox1.Text = "21" Then 'init SYP2000 init no echo

            Timer4.Interval = 2000
            Timer5.Interval = 1000
            ' Same first attempt as "20", but with no retry, no signature test and no
            ' identification reader.
            trame_start = init_a("52")
            dialog(2400, "52", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")


            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "52"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "22" Then 'init SYP2000 init no echo
            TextBox9.Text = "No K-L commun." '"ALARME K34-AV.M3-PUISE"

        End If

        If Form2.ComboBox1.Text = "23" Then 'KWP2000
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False 'pour etre sur de ne pas interferer affichage et donnees
            ' The pause before wait_00 is 1000 ms here, longer than the 300 ms most other branches
            ' use after dialog.
            trame_start = init_a("7A")
            dialog(9600, "7A", trame_start)
            Sleep(1000)
            wait_00()
            Sleep(50)
            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' The identification frame is read before the timers come back on, and its result is
            ' not stored.
            read_trame_id_7A3150()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "5.INJ"

            ' Only the two signatures below set a name; any other reply leaves ComboBox1 as it
            ' was.
            If Mid$(init_reply, 12, 5) = "C1 85" Or Mid$(init_reply, 15, 5) = "C1 85" Then ComboBox1.Text = "MM 06R" 'Motronic 7.2 06R
            If Mid$(init_reply, 12, 5) = "C2 85" Or Mid$(init_reply, 15, 5) = "C2 85" Then ComboBox1.Text = "MM 08R" 'Motronic 8.9 08R

            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then 'init Fast KWP2000

            ' No timer intervals are set in this branch, so the timers restart with whatever
            ' intervals they already had.
            trame_start = init_a("7A")
            dialog(10400, "7A", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")

            ' Here the signature is looked for at positions 9 and 12, three characters earlier
            ' than the 12 and 15 used by most other branches.
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                Sleep(50)

                ' The single byte 112 is 0x70, as the TextBox7 log line below shows. The byte is
                ' written only after the "D0 8F" reply, and the line read after it is not kept.
                tx_byte = 112 'demande init sous tension Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(100)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                Tree_Sirius()
                ComboBox1.Text = "Sirius 32"
                Sleep(50)
                read_trame_id()
            End If

            ' A "0B 85" reply goes straight to read_trame_id_7A3150, with no extra byte written
            ' first.
            If Mid$(init_reply, 9, 5) = "0B 85" Or Mid$(init_reply, 12, 5) = "0B 85" Then
                Tree_Fenix5()
                ComboBox1.Text = "Fenix 5"
                Sleep(50)
                read_trame_id_7A3150()

            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "29" Then 'init Fast KWP2000 A1
            'MK70 CC
            trame_start = init_a("73")
            ' Sends code "73" at 10400 baud. ComboBox1 is set to "1EP" whatever the reply.
            dialog(10400, "73", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "73"
            TextBox9.Text = init_reply
            ComboBox1.Text = "1EP"
        End If

        If Form2.ComboBox1.Text = "30" Then 'ISO 14230-4
            trame_start = init_a("29")
            ' The identification frame is read only after the timers are back on. This differs
            ' from the "23" and "19" branches, which read it first.
            dialog(10400, "29", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            read_trame_id_292180()
            TextBox5.Text = "29"
            TextBox9.Text = init_reply
            ComboBox1.Text = "CLIM"
        End If

        If Form2.ComboBox1.Text = "31" Then 'OBD2 reveil
            trame_start = init_a("01")
            ' Same steps as "33" apart from the name. Both send "01" at 10400 baud and set
            ' ComboBox1 whatever the reply.
            dialog(10400, "01", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "01"
            TextBox9.Text = init_reply
            ComboBox1.Text = "TEVES MK20"
        End If

        If Form2.ComboBox1.Text = "32" Then 'ISO 14230-4
            trame_start = init_a("51")
            dialog(10400, "51", trame_start)

            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' The reader result is not stored, so trame_id keeps "99".
            read_trame_id_513150()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "51"
            TextBox9.Text = init_reply
            ' Both lines test the same signature, so the second assignment overwrites the first.
            ' An "8A 85" reply ends with "SYP X56 PH2".
            If Mid$(init_reply, 12, 5) = "8A 85" Or Mid$(init_reply, 15, 5) = "8A 85" Then ComboBox1.Text = "SYP X56"

            If Mid$(init_reply, 12, 5) = "8A 85" Or Mid$(init_reply, 15, 5) = "8A 85" Then ComboBox1.Text = "SYP X56 PH2"

        End If

        If Form2.ComboBox1.Text = "33" Then 'KWP2000
            trame_start = init_a("01")
            dialog(10400, "01", trame_start)
            Sleep(300)
            wait_00()
            Sleep(200)
            init_reply = read_line_obd2("> ")
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "01"
            TextBox9.Text = init_reply
            ComboBox1.Text = "TEVES MK20 X06" 'Bosch ME1.5.5
        End If

        If Form2.ComboBox1.Text = "36" Then 'sauvegarde
            trame_start = init_a("7A")
            ' The 0x70 byte is sent whatever the init reply says; this branch does not test for a
            ' signature first.
            dialog(10400, "7A", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            tx_byte = 112 'init Sirius

            FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
            Sleep(50)
            TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
            read_line_obd2("> ")
            Sleep(50)
            trame_id = read_trame_id()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If


        If Form2.ComboBox1.Text = "37" Then 'init OBD2 fast
            ' Same pattern as "36" but with code "04" and the byte 251, which is 0xFB in the log
            ' line.
            trame_start = init_a("04")
            dialog(10400, "04", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)

            '----------------------
            tx_byte = 251 '0xFB

            FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
            Sleep(50)
            TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0xFB"
            ' The line read after the single-byte write is not kept. read_trame_id reads the
            ' identification frame that follows it.
            read_line_obd2("> ")
            Sleep(50)
            trame_id = read_trame_id()
            '---------------------

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "04"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "38" Then 'Initstart communication KW2000 with fast 2er 1994 95 ALARM-MODUL
            ' Form2's timers are turned off before the retry loop and stay off until it ends.
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False

            ' init_reply is seeded with 5 characters, so the loop runs at least once. It repeats until
            ' a reply of 12 characters or more arrives or the user stops it after a shorter one, and
            ' each pass waits at least 2500 + 1000 ms.
            trame_id = "00"
            init_reply = "00 00"
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            While Len(init_reply) < 12

                ' Each pass waits 2500 ms after dialog before wait_00, far longer than the 300 ms
                ' used in most fast-init branches.
                trame_start = init_a("2F")
                dialog(10400, "2F", trame_start)
                Sleep(2500)
                wait_00()
                Sleep(50)
                init_reply = read_line_obd2("> ")
                ' A match at position 12 needs at least 16 characters and one at position 9 needs
                ' at least 13. A reply that matches is therefore always long enough to end the
                ' loop without the retry prompt.
                If Mid$(init_reply, 9, 5) = "D1 8E" Or Mid$(init_reply, 12, 5) = "D1 8E" Then
                    Sleep(50)

                    tx_byte = 112 'demande init sous tension Sirius

                    FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                    Sleep(100)
                    TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                    read_line_obd2("> ")
                    ComboBox1.Text = "CLE"
                    Sleep(50)
                    trame_id = read_trame_id()
                End If
                Sleep(1000)
                If Len(init_reply) < 12 AndAlso MsgBox("No init reply received. Retry?", MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                    Exit While
                End If

            End While
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "1CLE"
            ' These names are set after the loop whatever the reply. "CLE ISO-8" overwrites the
            ' "CLE" set inside the loop.
            ComboBox1.Text = "CLE ISO-8"
            TextBox5.Text = "2F"
            TextBox9.Text = init_reply  'MK20 = "80 F1"
        End If

        If Form2.ComboBox1.Text = "39" Then
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            trame_start = init_a("2F")
            dialog(9600, "2F", trame_start)
            Sleep(300)
            wait_00()
            ' The 5000 ms pause between wait_00 and the read is the longest in this method.
            Sleep(5000)
            init_reply = read_line_obd2("> ")
            Sleep(50)

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            trame_id = read_trame_id_2F_3150()
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "1TIR"
            ComboBox1.Text = "TIR ISO-8"
            TextBox5.Text = "2F"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "40" Then 'IS0 14230.4
            trame_start = init_a("32")
            ' Code "32" runs without an identification reader or a name, and only the init reply
            ' is shown.
            dialog(10400, "32", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "32"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "41" Then 'init fast 9600 a confirmer comm PSA
            trame_start = init_a("37")
            ' Despite sending at 10400 baud, this branch does only the basic send, read and
            ' display steps.
            dialog(10400, "37", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "37"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "43" Then 'comm Sirius initialisés par Scanner
            trame_start = init_a("7A")
            dialog(10400, "7A", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' A "D0 8F" reply is followed by the 0x70 byte, a discarded line and read_trame_id.
            ' Any other reply skips all three.
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                Sleep(50)

                tx_byte = 112 'demande init sous tension Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(100)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "DCU 3R"
                Sleep(50)
                trame_id = read_trame_id()
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If

        'TOYOTA4
        If Form2.ComboBox1.Text = "44" Then 'KWP2000 init fast init (a confirmer)
            ' A match only sets the name; no byte is written and no identification frame is read.
            trame_start = init_a("6E")
            dialog(10400, "6E", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            If Mid$(init_reply, 9, 5) = "5D 86" Or Mid$(init_reply, 12, 5) = "5D 86" Then
                Sleep(50)
                ComboBox1.Text = "AISIN WARNER"
                Sleep(50)
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "6E" 'Changé
            TextBox9.Text = init_reply
        End If

        'NISSAN1
        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then 'init fast loop on AE50
            Timer4.Interval = 4000
            Timer5.Interval = 2000
            ' dialog gets "AE1" as its code label while the frame is built from "AE", and TextBox5
            ' shows "AE".
            trame_start = init_a("AE")
            dialog(10400, "AE1", trame_start)

            Sleep(200)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' The signatures are tested in pairs, so the later line wins. "46 86" ends as "UCH1 B"
            ' and "49 86" ends as "UCH2 B".
            If Mid$(init_reply, 12, 5) = "46 86" Or Mid$(init_reply, 15, 5) = "46 86" Then ComboBox1.Text = "UCBIC"

            If Mid$(init_reply, 12, 5) = "46 86" Or Mid$(init_reply, 15, 5) = "46 86" Then ComboBox1.Text = "UCH1 B"

            If Mid$(init_reply, 12, 5) = "49 86" Or Mid$(init_reply, 15, 5) = "49 86" Then ComboBox1.Text = "UCH1 C"

            If Mid$(init_reply, 12, 5) = "49 86" Or Mid$(init_reply, 15, 5) = "49 86" Then ComboBox1.Text = "UCH2 B"

            ' read_trame_id_ae50 runs whatever the reply, even when no signature matched.
            trame_id = read_trame_id_ae50()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "AE"
            TextBox9.Text = init_reply

        End If

        If Form2.ComboBox1.Text = "46-1" Or Form2.ComboBox1.Text = "46-2" Then 'init fast
            'MK70 CC
            trame_start = init_a("73")
            ' Same code "73" as the "29" branch, but here the name is set only after a "D0 8F"
            ' reply, and that reply also triggers the 0x70 write.
            dialog(10400, "73", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")

            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                Sleep(50)

                tx_byte = 112 'demande init sous tension Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(100)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "Embr. Piloté X64"
                Sleep(50)
            End If


            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "73"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then 'KWP2000
            trame_start = init_a("7A")
            dialog(10400, "7A", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            '++++++++++++++++++++ LAMBDA +++++++++++++++++
            If Mid$(init_reply, 9, 5) = "26 07" Or Mid$(init_reply, 12, 5) = "26 07" Then  'mise en route Lambda OK
                tree_BOSCH4()
                ComboBox1.Text = "Motronic 1.7"
                Sleep(50)
                read_trame_id_7A3150()
            End If

            If Mid$(init_reply, 9, 5) = "B6 02" Or Mid$(init_reply, 12, 5) = "B6 02" Then  'mise en route Lambda OK
                tree_BOSCH4()
                ComboBox1.Text = "Motronic 4.4.2"
                Sleep(50)
                read_trame_id_7A3150()
            End If

            '++++++++++++++++++++ SIRIUS +++++++++++++++++
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                ' The "D0 8F" path is the only one in this branch that writes 0x70 and reads the
                ' line after it before read_trame_id.
                tree_BOSCHMP7()
                ComboBox1.Text = "Motronic 7.0"
                Sleep(50)

                tx_byte = 112 'init Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(50)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"

                read_line_obd2("> ")

                Sleep(50)
                read_trame_id()
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "48" Then 'KWP2000 init standard
            ' trame_id is seeded with 2 characters, so the loop runs at least once. It repeats until
            ' read_trame_id_2C3150 returns 30 characters or more or the user stops it after a shorter
            ' answer.
            trame_id = "00"
            ' Each pass rebuilds and resends the start frame at 10400 baud. There is no cap on the
            ' number of passes apart from the user pressing Cancel.
            While Len(trame_id) < 30
                trame_start = init_a("2C")
                dialog(10400, "2C", trame_start)
                Sleep(500)

                wait_00()
                Sleep(50)
                init_reply = read_line_obd2("> ")
                Sleep(100)

                ' The line after the init reply is read and dropped. init_reply keeps the init
                ' reply, which is checked after the loop.
                read_line_obd2("> ")
                Sleep(50)
                ' read_trame_id_2C3150 is called twice in a row. The first result is not stored,
                ' and only the second decides whether the loop ends.
                read_trame_id_2C3150()
                trame_id = read_trame_id_2C3150()
                If Len(trame_id) < 30 AndAlso MsgBox("No identification frame received. Retry?", MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                    Exit While
                End If
            End While

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ' Only the text written to Form2.TextBox7 and the names chosen afterwards differ
            ' between this branch and "49".
            Form2.TextBox7.Text = "2.AB"
            ' init_reply holds the init reply of the last pass, so the unit name depends on the pass
            ' that ended the loop.
            If Mid$(init_reply, 12, 5) = "D0 8F" Or Mid$(init_reply, 15, 5) = "D0 8F" Then ComboBox1.Text = "Bosch" 'init Sirius
            TextBox5.Text = "2C"
            TextBox9.Text = init_reply
        End If


        If Form2.ComboBox1.Text = "49" Then 'KWP2000 init standard
            trame_id = "00"
            ' Same loop as the "48" branch; the labels and the names set afterwards differ.
            While Len(trame_id) < 30
                trame_start = init_a("2C")
                dialog(10400, "2C", trame_start)
                Sleep(500)

                wait_00()
                Sleep(50)
                init_reply = read_line_obd2("> ")
                Sleep(100)

                read_line_obd2("> ")
                Sleep(50)
                ' As in "48", the first call's result is not stored and the second one decides the
                ' loop.
                read_trame_id_2C3150()
                trame_id = read_trame_id_2C3150()
                If Len(trame_id) < 30 AndAlso MsgBox("No identification frame received. Retry?", MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                    Exit While
                End If
            End While

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            Form2.TextBox7.Text = "1.AB"
            ' Four signatures map to four names. If none matches, ComboBox1 keeps its earlier
            ' text.
            If Mid$(init_reply, 12, 5) = "76 86" Or Mid$(init_reply, 15, 5) = "76 86" Then ComboBox1.Text = "AC4" 'Bosch MP72 HDI99_ALL8_9V2 MED8.7
            If Mid$(init_reply, 12, 5) = "61 07" Or Mid$(init_reply, 15, 5) = "61 07" Then ComboBox1.Text = "AC4 PH2" 'ME7.9.7
            If Mid$(init_reply, 12, 5) = "43 07" Or Mid$(init_reply, 15, 5) = "43 07" Then ComboBox1.Text = "AC6" 'MED17.74 VT2 and SirisNT5
            If Mid$(init_reply, 12, 5) = "62 07" Or Mid$(init_reply, 15, 5) = "62 07" Then ComboBox1.Text = "AC6 PH2" 'MD172 VN ME9.6.2
            TextBox5.Text = "2C"
            TextBox9.Text = init_reply
        End If

        'TOYOTA5
        If Form2.ComboBox1.Text = "51-1" Or Form2.ComboBox1.Text = "51-2" Then 'KWP2000
            ' Both "51-1" and "51-2" run this branch. It uses the 0151 reader on a "7A" frame and
            ' does not store the result.
            trame_start = init_a("7A")
            dialog(10400, "7A", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            read_trame_id_0151()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Bosch 5.0"
            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "52" Then 'comm. OBD2 ok
            trame_start = init_a("38")
            ' Code "38" is followed by read_trame_id without an extra byte written first, and the
            ' name is set whatever the reply.
            dialog(10400, "38", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            read_trame_id()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Ultrasonic Alarm"
            TextBox5.Text = "38"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "53" Then 'OBD2 init OK
            trame_start = init_a("01")
            ' Same name and reader as the "51" branch, but sends the "01" frame and stores the
            ' reader result.
            dialog(10400, "01", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            trame_id = read_trame_id_0151()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Bosch 5.0"
            TextBox5.Text = "01"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "54" Then 'init fast
            trame_start = init_a("07")
            dialog(10400, "07", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)

            ' The 0x70 byte is sent whatever the init reply, then the discarded line, then
            ' read_trame_id_072180.
            tx_byte = 112 'init Sirius

            FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
            Sleep(100)
            TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
            read_line_obd2("> ")

            read_trame_id_072180()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Head light"
            TextBox5.Text = "07"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "55" Then 'init fast
            ' "55" and "56" send the same "26" frame and run the same steps; only the name set at
            ' the end differs.
            trame_start = init_a("26")
            dialog(10400, "26", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)

            tx_byte = 112 'init Sirius

            FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
            Sleep(100)
            TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
            read_line_obd2("> ")

            read_trame_id_262180()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Instr. Panel Espace"
            TextBox5.Text = "26"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "56" Then 'init fast
            trame_start = init_a("26")
            dialog(10400, "26", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)

            tx_byte = 112 'init Sirius

            FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
            Sleep(100)
            TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
            read_line_obd2("> ")

            read_trame_id_262180()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Immobiliser"
            TextBox5.Text = "26"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "57" Then 'init fast 9600 a confirmer
            ' Same "26" frame as "55", but no extra byte is written and read_trame_id is used in
            ' place of read_trame_id_262180.
            trame_start = init_a("26")
            dialog(10400, "26", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            read_trame_id()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Instr. Panel Espace"
            TextBox5.Text = "26"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "58" Then 'IS0 14230.4
            trame_start = init_a("AB")
            dialog(10400, "AB", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' Code "AB" reuses the 293150 reader, the same one used for two of the "17"
            ' signatures.
            trame_id = read_trame_id_293150()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            ComboBox1.Text = "Speed regulator"
            TextBox5.Text = "AB"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "59" Then 'init fast
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False 'pour etre sur de ne pas interferer affichage et donnees
            trame_start = init_a("1C")
            dialog(10400, "1C", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' Only the name and the 0x70 exchange depend on the reply; no identification frame is
            ' read in this branch.
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                Sleep(50)

                tx_byte = 112 'demande init sous tension Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(100)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "CABRIO HOOD"
                Sleep(50)
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "1C" 'Changé
            TextBox9.Text = init_reply
        End If

        '---------------------------------------------------------------
        If Form2.ComboBox1.Text = "60-1" Or Form2.ComboBox1.Text = "60-2" Then 'KWP2000
            ' Both "60-1" and "60-2" run this branch, and it matches the "47" branch step for
            ' step.
            trame_start = init_a("7A")
            dialog(10400, "7A", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            '++++++++++++++++++++ LAMBDA +++++++++++++++++
            If Mid$(init_reply, 9, 5) = "26 07" Or Mid$(init_reply, 12, 5) = "26 07" Then  'mise en route Lambda OK
                tree_BOSCH4()
                ComboBox1.Text = "Motronic 1.7"
                Sleep(50)
                read_trame_id_7A3150()
            End If

            If Mid$(init_reply, 9, 5) = "B6 02" Or Mid$(init_reply, 12, 5) = "B6 02" Then  'mise en route Lambda OK
                tree_BOSCH4()
                ComboBox1.Text = "Motronic 4.4.2"
                Sleep(50)
                read_trame_id_7A3150()
            End If

            '++++++++++++++++++++ SIRIUS +++++++++++++++++
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                tree_BOSCHMP7()
                ComboBox1.Text = "Motronic 7.0"
                Sleep(50)

                tx_byte = 112 'init Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(50)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                Sleep(50)
                read_trame_id()
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "7A"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "61" Then 'init fast
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False 'pour etre sur de ne pas interferer affichage et donnees
            trame_start = init_a("29")
            dialog(10400, "29", trame_start)
            Sleep(300)
            wait_00()

            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' When "D0 8F" matches, read_trame_id_292180 is called here and again below. The
            ' second, unconditional call is the one whose result stays in trame_id.
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                Sleep(50)

                tx_byte = 112 'demande init sous tension Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(100)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "AIRCON"
                Sleep(50)
                trame_id = read_trame_id_292180()
            End If

            trame_id = read_trame_id_292180()
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "29" 'Changé
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "62" Then 'init fast
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False 'pour etre sur de ne pas interferer affichage et donnees
            trame_start = init_a("6E")
            dialog(10400, "6E", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' A match sets the name after the 0x70 exchange. This branch reads no identification
            ' frame.
            If Mid$(init_reply, 9, 5) = "D0 8F" Or Mid$(init_reply, 12, 5) = "D0 8F" Then
                Sleep(50)

                tx_byte = 112 'demande init sous tension Sirius

                FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
                Sleep(100)
                TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
                read_line_obd2("> ")
                ComboBox1.Text = "BVA LMO"
                Sleep(50)
            End If

            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "6E"
            TextBox9.Text = init_reply
        End If

        If Form2.ComboBox1.Text = "63-1" Or Form2.ComboBox1.Text = "63-2" Then 'init fast
            'valeo sur trame 6E fonctionne pas car pb ISO-tp car il n'y a pas 0x10 ligne 1 et 0x90 ligne 2

            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False 'pour etre sur de ne pas interferer affichage et donnees
            trame_start = init_a("6E")
            dialog(10400, "6E", trame_start)
            Sleep(300)
            wait_00()
            init_reply = read_line_obd2("> ")
            Sleep(50)
            ' Unlike "62", which sends the same "6E" frame, this branch writes 0x70 and reads
            ' read_trame_id_6E2180 without testing the reply for a signature.
            tx_byte = 112 'demande init sous tension Sirius

            FT_Write_Bytes(FT_Handle, tx_byte, 1, 1)
            Sleep(100)
            TextBox7.Text = TextBox7.Text + Chr(13) & Chr(10) & " T KW2\ 0x70"
            read_line_obd2("> ")

            trame_id = read_trame_id_6E2180()

            ' After a successful setup, each branch that talks to the unit re-enables both
            ' Timer4/Timer5 and Form2's timers before returning. The branches that only write "No
            ' K-L commun." leave them untouched.
            Timer4.Enabled = True
            Timer5.Enabled = True
            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True
            TextBox5.Text = "6E" 'Changé
            TextBox9.Text = init_reply
        End If

    End Sub
#End Region


End Class
